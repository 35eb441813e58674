Partial Public Class frm_XRechnung
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Die Pflichtfelder, die ihre Leave-Prozeduren grün färben.
    ''' </summary>
    Private Function fPflichtfelder() As TextBox()
        Return {txt_BT_01, txt_BT_02, txt_BT_10, txt_BT_27, txt_BT_31, txt_BT_32, txt_BT_34, txt_BT_35,
                txt_BT_37, txt_BT_38, txt_BT_41, txt_BT_42, txt_BT_43, txt_BT_44, txt_BT_49, txt_BT_50,
                txt_BT_52, txt_BT_53, txt_BT_72, txt_BT_73, txt_BT_74}
    End Function

    Public Sub subPflichtelemente()
        'Pflichteingaben werden grün markiert
        For Each txtFeld As TextBox In fPflichtfelder()
            txtFeld.BackColor = Color.LightGreen
        Next
    End Sub

    ''' <summary>
    ''' Brutto nach Zuschlägen/Nachlässen = BT-112 + Brutto BT-136; Zahlbetrag BT-115 = dieses
    ''' abzüglich der Abschlagszahlungen BT-113.
    ''' </summary>
    Public Sub subRechnungsinhalte_addieren()
        Dim dblBrutto As Double = fBetrag(txt_BT_112.Text) + fBetrag(txt_BT_136_Brutto.Text)

        txt_Brutto_nach_Zuschlag.Text = Format(dblBrutto, "#,##0.00")
        txt_BT_115.Text = Format(dblBrutto - fBetrag(txt_BT_113.Text), "#,##0.00")
    End Sub

End Class
