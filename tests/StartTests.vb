''' <summary>
''' Checks the form's state after start and the actions of its toolbar. A new form has seven tabs,
''' document type 380, payment means 31 and fifteen payment terms with the first one selected and
''' sofort ohne Abzug in Tag; choosing another term puts that term's code into Tag, such as two
''' Skonto lines for index 7. Required fields are green and the others are not. The key dialog
''' refuses the entered key, shows one message and hides on cancel. Help shows one message, and
''' closing a form run by Application.Run raises no thread exception and disposes the form.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub Start_zeigt_sieben_Reiter_und_Vorbelegungen()
        Dim frm = NeuesFormular()
        Assert.Equal(7, frm.TabControl1.TabPages.Count)
        Assert.Equal("380 - Commercial Invoice / Rechnung", frm.cmb_BT_3.Text)
        Assert.Equal("31 - IBAN Überweisung", frm.cmb_BT_81.Text)
        Assert.Equal(15, frm.cmb_BT_20.Items.Count)
        Assert.Equal(0, frm.cmb_BT_20.SelectedIndex)
        Assert.Equal("sofort ohne Abzug", frm.cmb_BT_20.Tag)
        Assert.Equal(Color.LightGreen, frm.txt_BT_01.BackColor)
        Assert.Equal(Color.LightGreen, frm.txt_BT_74.BackColor)
        Assert.NotEqual(Color.LightGreen, frm.txt_BT_28.BackColor)
        Assert.Equal("Der eingegebene Lizenzschlüssel ist nicht gültig.", XRechnung.My.MyProject.Forms.frm_Key.lbl_Lizenzinfo.Text)
    End Sub

    <Fact>
    Public Sub Zahlungsbedingung_legt_ihren_Code_in_den_Tag()
        Dim frm = NeuesFormular()
        frm.cmb_BT_20.SelectedIndex = 7
        Assert.Equal("#SKONTO#TAGE=7#PROZENT=2.00#" & vbNewLine & "SKONTOTAGE=30#PROZENT=0.00", frm.cmb_BT_20.Tag)
    End Sub

    <Fact>
    Public Sub Hilfe_zeigt_den_Hilfetext()
        Dim frm = NeuesFormular()
        Dim lstTexte = Meldungen(Sub() frm.HilfeToolStripButton.PerformClick())
        Assert.Contains("Pflichteingaben sind grün markiert", Assert.Single(lstTexte))
    End Sub

    <Fact>
    Public Sub Schlüssel_wird_abgelehnt_und_Abbrechen_blendet_aus()
        Dim frm = NeuesFormular()
        frm.KeyCode.PerformClick()
        Dim frmKey = Application.OpenForms.OfType(Of XRechnung.frm_Key).Single()
        frmKey.txt_Firma.Text = "Muster GmbH"
        frmKey.txt_Benutzername.Text = "Max Mustermann"
        frmKey.txtKey.Text = "ABCD-1234"
        Dim lstTexte = Meldungen(Sub() frmKey.btn_OK.PerformClick())
        Assert.Equal("Die Lizenz ist nicht gültig", frmKey.lbl_Lizenzinfo.Text)
        Assert.Equal("Ungültiges Kennwort. Bitte versuchen Sie es noch einmal!", Assert.Single(lstTexte))
        frmKey.btn_Abbrechen.PerformClick()
        Assert.False(frmKey.Visible)
    End Sub

    <Fact>
    Public Sub Schließen_des_Fensters_ohne_Fehler()
        Dim frm = XRechnungTests.Vollständig()
        Dim fehler As Exception = Nothing
        AddHandler Application.ThreadException, Sub(o, e) fehler = e.Exception
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 tmr.Stop()
                                 frm.Close()
                             End Sub
        tmr.Start()
        Application.Run(frm)
        Assert.Null(fehler)
        Assert.True(frm.IsDisposed)
    End Sub

End Class
