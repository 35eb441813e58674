' Event handlers for the invoice entry form. Most handlers run when a text box loses focus: an
' empty box gets its placeholder label back, dates are rewritten as dd.MM.yyyy, amounts are
' reformatted, and many boxes are tinted light green. The placeholder text also works as the "no
' value" marker, and the checks here compare against those exact strings, so changing a label
' means changing its comparison too. The surcharge tax-rate handler checks the rate against the
' rates in Grid_Summen2 and recomputes tax and gross before the totals are added again. The
' payment-terms table fills the terms combo, and a selection copies that row's XML text into the
' combo's Tag.
Imports XRechnung.mod_XRechnung

Partial Public Class frm_XRechnung
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Checks the entered surcharge tax rate against column 0 of Grid_Summen2, counting the rows
    ''' whose rate compares equal. If none match, it shows a message and restores the placeholder.
    ''' Tax and gross are then derived from the net box, and the rate box is rewritten as a
    ''' percentage. Totals are refreshed at the end whether or not the entry was accepted.
    ''' </summary>
    Private Sub txt_BT_136_USt_Satz_Leave(sender As Object, e As EventArgs) Handles txt_BT_136_USt_Satz.Leave
        Dim counter As Integer = 0

        If txt_BT_136_USt_Satz.Text <> "USt-Satz" Then
            Dim sngSatz As Single
            ' The bound Rows.Count - 2 leaves out the grid's last row, so with one row or none the
            ' loop body never runs and counter stays 0.
            For i = 0 To Grid_Summen2.Rows.Count - 2
                ' An entry ending in "%" goes through ProzentZahl on both sides. Without the sign,
                ' the entry is read with zahl and compared to ProzentZahl of the cell. Both
                ' comparisons use exact Single equality.
                If Strings.Right(txt_BT_136_USt_Satz.Text, 1) = "%" Then
                    If ProzentZahl(txt_BT_136_USt_Satz.Text) = ProzentZahl(Grid_Summen2.Rows(i).Cells(0).Value) Then
                        counter = counter + 1
                    End If
                Else
                    Dim sngEingabe As Single = zahl(txt_BT_136_USt_Satz.Text)
                    sngSatz = ProzentZahl(Grid_Summen2.Rows(i).Cells(0).Value)
                    If sngEingabe = sngSatz Then
                        counter = counter + 1
                    End If

                End If

            Next
            ' An empty entry also goes through the loop above. Unless some grid rate compares
            ' equal to it, it has already been replaced by the placeholder before the empty test
            ' below.
            If counter = 0 Then
                MsgBox("Es dürfen nur Steuersätze angegeben werden, die in der Detailliste enthalten sind.")
                txt_BT_136_USt_Satz.Text = "USt-Satz"
            End If
        End If


        ' Clearing the rate resets the tax and gross boxes to their labels as well, so no stale
        ' amounts remain next to an empty rate.
        If txt_BT_136_USt_Satz.Text = "" Then
            txt_BT_136_USt_Satz.Text = "USt-Satz"
            txt_BT_136_Brutto.Text = "BT_136 Zuschlag/Nachlass"
            txt_BT_136_USt.Text = "USt Betrag"
        Else
            ' Tax and gross are only recalculated when the net text yields a number and a rate
            ' stands in place of the placeholder. Otherwise both keep their previous text.
            If IsNumeric(zahl(txt_BT_136_Netto.Text)) And txt_BT_136_USt_Satz.Text <> "USt-Satz" Then
                ' The two branches differ only in the factor 100 applied to ProzentZahl of the
                ' entry. The same choice is repeated for the tax amount and for the rewritten rate
                ' text.
                If Strings.Right(txt_BT_136_USt_Satz.Text, 1) = "%" Then
                    ' Tax is Rund(net × rate) shown with two decimals. The rate text is still the
                    ' user's input here, because it is rewritten only after both amounts are
                    ' computed.
                    txt_BT_136_USt.Text = (Format(Rund(zahl(txt_BT_136_Netto.Text) * ProzentZahl(txt_BT_136_USt_Satz.Text)), "#,##0.00"))
                    ' Gross reads the tax back from the box just written, so it adds the displayed
                    ' rounded tax and not an unrounded product. The leading 0 + keeps the +
                    ' numeric.
                    txt_BT_136_Brutto.Text = (Format(0 + zahl(txt_BT_136_Netto.Text) + zahl(txt_BT_136_USt.Text), "#,##0.00"))
                    ' The "#0.00%" pattern multiplies its value by 100 before appending the sign.
                    ' For example, 0.19 becomes 19.00% with the culture's decimal separator.
                    txt_BT_136_USt_Satz.Text = Format(ProzentZahl(txt_BT_136_USt_Satz.Text), "#0.00%")
                Else
                    txt_BT_136_USt.Text = (Format(Rund(zahl(txt_BT_136_Netto.Text) * ProzentZahl(txt_BT_136_USt_Satz.Text) * 100), "#,##0.00"))
                    txt_BT_136_Brutto.Text = (Format(0 + zahl(txt_BT_136_Netto.Text) + zahl(txt_BT_136_USt.Text), "#,##0.00"))
                    txt_BT_136_USt_Satz.Text = Format(ProzentZahl(txt_BT_136_USt_Satz.Text) * 100, "#0.00%")
                End If
            End If
        End If

        ' Totals are re-added after every exit from the rate box, including after a rejected
        ' entry.
        subRechnungsinhalte_addieren()
    End Sub

    Private Sub txt_BT_115_Leave(sender As Object, e As EventArgs) Handles txt_BT_115.Leave

    End Sub

    Private Sub txt_BT_115_TextChanged(sender As Object, e As EventArgs) Handles txt_BT_115.TextChanged

    End Sub


    ''' <summary>
    ''' The gross advance payment box goes back to its label when empty. Text that zahl turns into a
    ''' number is rewritten with thousands separators and two decimals. Any other text is left
    ''' unchanged, and totals are re-added in every case.
    ''' </summary>
    Private Sub txt_BT_113_Leave(sender As Object, e As EventArgs) Handles txt_BT_113.Leave

        If txt_BT_113.Text = "" Then
            txt_BT_113.Text = "BT-113 Abschlagszahlungen Brutto"
        Else
            If IsNumeric(zahl(txt_BT_113.Text)) = True Then
                txt_BT_113.Text = Format(0 + zahl(txt_BT_113.Text), "#,##0.00")
            End If
        End If

        subRechnungsinhalte_addieren()

    End Sub

    Private Sub txt_BT_136_USt_Satz_TextChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Same pattern as most handlers below: an empty box gets its label back. The green tint is
    ''' applied even when only the label remains.
    ''' </summary>
    Private Sub txt_BT_27_Leave(sender As Object, e As EventArgs) Handles txt_BT_27.Leave
        If txt_BT_27.Text = "" Then
            txt_BT_27.Text = "BT - 27 Registername des leistenden Unternehmens"
        End If
        txt_BT_27.BackColor = Color.LightGreen
    End Sub

    ''' <summary>
    ''' Starts a new invoice by delegating entirely to subClear.
    ''' </summary>
    Private Sub NeuToolStripButton_Click(sender As Object, e As EventArgs) Handles NeuToolStripButton.Click
        subClear()
    End Sub


    Private Sub txt_BT_28_Leave(sender As Object, e As EventArgs) Handles txt_BT_28.Leave
        If txt_BT_28.Text = "" Then
            txt_BT_28.Text = "BT - 28 Handelsname des leistenden Unternehmens"
        End If

    End Sub

    Private Sub txt_BT_34_Leave(sender As Object, e As EventArgs) Handles txt_BT_34.Leave
        If txt_BT_34.Text = "" Then
            txt_BT_34.Text = "BT-34 elektronische Adresse des leistenden Unternehmens (Email)"
        End If
        txt_BT_34.BackColor = Color.LightGreen
    End Sub

    Private Sub txt_BT_35_Leave(sender As Object, e As EventArgs) Handles txt_BT_35.Leave
        If txt_BT_35.Text = "" Then
            txt_BT_35.Text = "BT-35 Straße und Hausnummer"
        End If
        txt_BT_35.BackColor = Color.LightGreen
    End Sub

    Private Sub txt_BT_38_Leave(sender As Object, e As EventArgs) Handles txt_BT_38.Leave
        If txt_BT_38.Text = "" Then
            txt_BT_38.Text = "BT-38 Postleitzahl"
        End If
        txt_BT_38.BackColor = Color.LightGreen
    End Sub

    Private Sub txt_BT_37_Leave(sender As Object, e As EventArgs) Handles txt_BT_37.Leave
        If txt_BT_37.Text = "" Then
            txt_BT_37.Text = "BT-37 Ort"
        End If
        txt_BT_37.BackColor = Color.LightGreen
    End Sub

    ''' <summary>
    ''' Besides restoring the label, this warns when the VAT ID does not start with "DE" or is not
    ''' exactly 11 characters long. For example, "DE" followed by nine digits passes. The entry is
    ''' kept even after the warning. Both the VAT ID and tax number boxes turn green, since either
    ''' one may identify the seller.
    ''' </summary>
    Private Sub txt_BT_31_Leave(sender As Object, e As EventArgs) Handles txt_BT_31.Leave
        If txt_BT_31.Text = "" Then
            txt_BT_31.Text = "BT-31 Umsatzsteuer ID"
        End If
        If txt_BT_31.Text <> "BT-31 Umsatzsteuer ID" AndAlso (Strings.Left(txt_BT_31.Text, 2) <> "DE" Or Len(txt_BT_31.Text) <> 11) Then
            MsgBox("Die eingegebene Umsatzsteuer-ID enstspricht nicht dem deutschen Format. Bitte überprüfen Sie Ihre Eingabe.")
        End If
        txt_BT_31.BackColor = Color.LightGreen
        txt_BT_32.BackColor = Color.LightGreen
    End Sub

    ''' <summary>
    ''' Unlike the VAT ID check, a tax number not starting with "DE" is discarded and the label
    ''' restored after the message. Both the tax number and VAT ID boxes are tinted.
    ''' </summary>
    Private Sub txt_BT_32_Leave(sender As Object, e As EventArgs) Handles txt_BT_32.Leave
        If txt_BT_32.Text = "" Then
            txt_BT_32.Text = "BT-32 Steuernummer"
        End If
        If txt_BT_32.Text <> "BT-32 Steuernummer" AndAlso Strings.Left(txt_BT_32.Text, 2) <> "DE" Then
            MsgBox("Die Steuernummer muss mit DE beginnen.")
            txt_BT_32.Text = "BT-32 Steuernummer"
        End If
        txt_BT_32.BackColor = Color.LightGreen
        txt_BT_31.BackColor = Color.LightGreen
    End Sub

    Private Sub txt_BT_29_Leave(sender As Object, e As EventArgs) Handles txt_BT_29.Leave
        If txt_BT_29.Text = "" Then
            txt_BT_29.Text = "BT-29 Kennung (z.B. Kreditorennummer)"
        End If
    End Sub

    Private Sub txt_BT_41_Leave(sender As Object, e As EventArgs) Handles txt_BT_41.Leave
        If txt_BT_41.Text = "" Then
            txt_BT_41.Text = "BT-41 Kontakt (Name)"
        End If
        txt_BT_41.BackColor = Color.LightGreen
    End Sub

    Private Sub txt_BT_42_Leave(sender As Object, e As EventArgs) Handles txt_BT_42.Leave
        If txt_BT_42.Text = "" Then
            txt_BT_42.Text = "BT-42 Kontakt (Telefon)"
        End If
        txt_BT_42.BackColor = Color.LightGreen
    End Sub

    Private Sub txt_BT_43_Leave(sender As Object, e As EventArgs) Handles txt_BT_43.Leave
        If txt_BT_43.Text = "" Then
            txt_BT_43.Text = "BT-43 Kontakt (Email)"
        End If
        txt_BT_43.BackColor = Color.LightGreen
    End Sub

    Private Sub txt_BT_44_Leave(sender As Object, e As EventArgs) Handles txt_BT_44.Leave
        If txt_BT_44.Text = "" Then
            txt_BT_44.Text = "BT-44 Registername des Rechnungsempfängers"
        End If
        txt_BT_44.BackColor = Color.LightGreen
    End Sub

    Private Sub txt_BT_45_Leave(sender As Object, e As EventArgs) Handles txt_BT_45.Leave
        If txt_BT_45.Text = "" Then
            txt_BT_45.Text = "BT-45 Handelsname des Rechnungsempfängers"
        End If
    End Sub

    Private Sub txt_BT_49_Leave(sender As Object, e As EventArgs) Handles txt_BT_49.Leave
        If txt_BT_49.Text = "" Then
            txt_BT_49.Text = "BT-49 elektronische Adresse des Rechnungsempfängers (z.B. Email)"
        End If
        txt_BT_49.BackColor = Color.LightGreen
    End Sub

    Private Sub txt_BT_50_Leave(sender As Object, e As EventArgs) Handles txt_BT_50.Leave
        If txt_BT_50.Text = "" Then
            txt_BT_50.Text = "BT-50 Straße und Hausnummer"
        End If
        txt_BT_50.BackColor = Color.LightGreen
    End Sub

    Private Sub txt_BT_53_Leave(sender As Object, e As EventArgs) Handles txt_BT_53.Leave
        If txt_BT_53.Text = "" Then
            txt_BT_53.Text = "BT-53 Postleitzahl"
        End If
        txt_BT_53.BackColor = Color.LightGreen
    End Sub

    Private Sub txt_BT_52_Leave(sender As Object, e As EventArgs) Handles txt_BT_52.Leave
        If txt_BT_52.Text = "" Then
            txt_BT_52.Text = "BT-52 Ort"
        End If
        txt_BT_52.BackColor = Color.LightGreen
    End Sub

    ''' <summary>
    ''' Same VAT ID format warning as for the seller, but the buyer's box is not tinted.
    ''' </summary>
    Private Sub txt_BT_48_Leave(sender As Object, e As EventArgs) Handles txt_BT_48.Leave
        If txt_BT_48.Text = "" Then
            txt_BT_48.Text = "BT-48 Umsatzsteuer ID"
        End If
        If txt_BT_48.Text <> "BT-48 Umsatzsteuer ID" AndAlso (Strings.Left(txt_BT_48.Text, 2) <> "DE" Or Len(txt_BT_48.Text) <> 11) Then
            MsgBox("Die eingegebene Umsatzsteuer-ID enstspricht nicht dem deutschen Format. Bitte überprüfen Sie Ihre Eingabe.")
        End If
    End Sub


    Private Sub txt_BT_46_Leave(sender As Object, e As EventArgs) Handles txt_BT_46.Leave
        If txt_BT_46.Text = "" Then
            txt_BT_46.Text = "BT-46 Kennung (z.B. Kreditorennummer)"
        End If
    End Sub

    Private Sub txt_BT_56_Leave(sender As Object, e As EventArgs) Handles txt_BT_56.Leave
        If txt_BT_56.Text = "" Then
            txt_BT_56.Text = "BT-56 Kontakt (Name)"
        End If
    End Sub

    Private Sub txt_BT_57_Leave(sender As Object, e As EventArgs) Handles txt_BT_57.Leave
        If txt_BT_57.Text = "" Then
            txt_BT_57.Text = "BT-57 Kontakt (Telefon)"
        End If
    End Sub

    Private Sub txt_BT_58_Leave(sender As Object, e As EventArgs) Handles txt_BT_58.Leave
        If txt_BT_58.Text = "" Then
            txt_BT_58.Text = "BT-58 Kontakt (Email)"
        End If
    End Sub

    Private Sub txt_BT_11_Leave(sender As Object, e As EventArgs) Handles txt_BT_11.Leave
        If txt_BT_11.Text = "" Then
            txt_BT_11.Text = "BT-11 Projektreferenz"
        End If
    End Sub

    Private Sub txt_BT_25_Leave(sender As Object, e As EventArgs) Handles txt_BT_25.Leave
        If txt_BT_25.Text = "" Then
            txt_BT_25.Text = "BT-25 Kennung der vorausgegangenen Rechnung"
        End If
    End Sub

    ''' <summary>
    ''' IsDate and CDate follow the current culture. Empty and unreadable text both end as the
    ''' label, and a readable date is normalized, for example with day and month padded to two
    ''' digits.
    ''' </summary>
    Private Sub txt_BT_26_Leave(sender As Object, e As EventArgs) Handles txt_BT_26.Leave
        If IsDate(txt_BT_26.Text) Then
            txt_BT_26.Text = CDate(txt_BT_26.Text).ToString("dd.MM.yyyy")
        Else
            txt_BT_26.Text = "BT-26 Datum der vorausgegangenen Rechnung"
        End If
    End Sub

    Private Sub txt_BT_10_Leave(sender As Object, e As EventArgs) Handles txt_BT_10.Leave
        If txt_BT_10.Text = "" Then
            txt_BT_10.Text = "BT-10 Kundenreferenz / Leitweg ID"
        End If
        txt_BT_10.BackColor = Color.LightGreen
    End Sub

    Private Sub txt_BT_13_Leave(sender As Object, e As EventArgs) Handles txt_BT_13.Leave
        If txt_BT_13.Text = "" Then
            txt_BT_13.Text = "BT-13 Bestellnummer"
        End If
    End Sub

    ''' <summary>
    ''' The currency box falls back to "EUR", a real value rather than a descriptive label like the
    ''' other boxes use.
    ''' </summary>
    Private Sub txt_BT_05_Leave(sender As Object, e As EventArgs) Handles txt_BT_05.Leave
        If txt_BT_05.Text = "" Then
            txt_BT_05.Text = "EUR"
        End If
    End Sub

    Private Sub txt_BT_01_Leave(sender As Object, e As EventArgs) Handles txt_BT_01.Leave
        If txt_BT_01.Text = "" Then
            txt_BT_01.Text = "BT-1 Rechnungsnummer"
        End If
        txt_BT_01.BackColor = Color.LightGreen
    End Sub

    Private Sub txt_BT_02_Leave(sender As Object, e As EventArgs) Handles txt_BT_02.Leave
        If IsDate(txt_BT_02.Text) Then
            txt_BT_02.Text = CDate(txt_BT_02.Text).ToString("dd.MM.yyyy")
        Else
            txt_BT_02.Text = "BT-2 Rechnungsdatum"
        End If
        txt_BT_02.BackColor = Color.LightGreen
    End Sub


    ''' <summary>
    ''' Leaving the start of the billing period also tints the period-end box, so both period boxes
    ''' turn green together.
    ''' </summary>
    Private Sub txt_BT_73_Leave(sender As Object, e As EventArgs) Handles txt_BT_73.Leave
        If IsDate(txt_BT_73.Text) Then
            txt_BT_73.Text = CDate(txt_BT_73.Text).ToString("dd.MM.yyyy")
        Else
            txt_BT_73.Text = "BT-73 Abrechnungszeitraum von"
        End If
        txt_BT_73.BackColor = Color.LightGreen
        txt_BT_74.BackColor = Color.LightGreen
    End Sub

    Private Sub txt_BT_72_Leave(sender As Object, e As EventArgs) Handles txt_BT_72.Leave
        If IsDate(txt_BT_72.Text) Then
            txt_BT_72.Text = CDate(txt_BT_72.Text).ToString("dd.MM.yyyy")
        Else
            txt_BT_72.Text = "BT-72 Leistungszeitpunkt / Datum der Lieferung"
        End If
        txt_BT_72.BackColor = Color.LightGreen
    End Sub

    Private Sub txt_BT_59_Leave(sender As Object, e As EventArgs) Handles txt_BT_59.Leave
        If txt_BT_59.Text = "" Then
            txt_BT_59.Text = "BT-59 Zahlungsempfänger, wenn abweichend"
        End If

    End Sub

    Private Sub txt_BT_84_Leave(sender As Object, e As EventArgs) Handles txt_BT_84.Leave
        If txt_BT_84.Text = "" Then
            txt_BT_84.Text = "BT-84 Kontonummer IBAN"
        End If
    End Sub

    Private Sub txt_BT_85_Leave(sender As Object, e As EventArgs) Handles txt_BT_85.Leave
        If txt_BT_85.Text = "" Then
            txt_BT_85.Text = "BT-85 Kontoinhaber"
        End If
    End Sub

    Private Sub txt_BT_83_Leave(sender As Object, e As EventArgs) Handles txt_BT_83.Leave
        If txt_BT_83.Text = "" Then
            txt_BT_83.Text = "BT-83 Verwendungszweck"
        End If
    End Sub


    Private Sub txt_pauschaler_Nachlass_Leave(sender As Object, e As EventArgs) Handles txt_pauschaler_Nachlass.Leave
        If txt_pauschaler_Nachlass.Text = "" Then
            txt_pauschaler_Nachlass.Text = "Summe der Zuschläge oder Nachlässe zum Regelsteuersatz"
        End If
    End Sub

    Private Sub txt_BT_22_Leave(sender As Object, e As EventArgs) Handles txt_BT_22.Leave
        If txt_BT_22.Text = "" Then
            txt_BT_22.Text = "in gezahlten Abschlägen enthaltene Umsatzsteuer"
        End If
    End Sub

    ''' <summary>
    ''' This check uses IsNumeric and CDbl on the raw text, so the text must parse under the current
    ''' culture itself. Non-numeric text is thrown away and the label restored, instead of being
    ''' kept as in the advance payment box.
    ''' </summary>
    Private Sub txt_BT_22_Betrag_Leave(sender As Object, e As EventArgs) Handles txt_BT_22_Betrag.Leave
        If txt_BT_22_Betrag.Text = "" Then
            txt_BT_22_Betrag.Text = "in Abschlag enth. USt"
        Else
            If IsNumeric(txt_BT_22_Betrag.Text) Then
                txt_BT_22_Betrag.Text = Format(zahl(0.0 + CDbl(txt_BT_22_Betrag.Text)), "##,##0.00")
            Else
                txt_BT_22_Betrag.Text = "in Abschlag enth. USt"
            End If
        End If

    End Sub


    Private Sub txt_BT_022_Leave(sender As Object, e As EventArgs) Handles txt_BT_022.Leave
        If txt_BT_022.Text = "" Then
            txt_BT_022.Text = "BT-22 Notiz zur Rechnung"
        End If
    End Sub

    Private Sub txt_BT_113_TextChanged(sender As Object, e As EventArgs) Handles txt_BT_113.TextChanged

    End Sub

    ''' <summary>
    ''' The success message appears only when XCheck returns True. This handler shows nothing for a
    ''' False result.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        If XCheck() Then
            MsgBox("Es wurden keine Fehler gefunden.")
        End If
    End Sub

    ''' <summary>
    ''' Tax rates are determined before the grid sums are added, so the sums are built on the rate
    ''' list that matches the remaining rows.
    ''' </summary>
    Private Sub GridX_Details_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs)
        subUStSätze2_ermitteln()
        subGrid2_addieren()
    End Sub

    ''' <summary>
    ''' Building the invoice output is left entirely to subXRechnung_erstellen_neu.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        subXRechnung_erstellen_neu()
    End Sub

    Private Sub cmb_BT_20_Leave(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' The selected index is used directly as the table row. This relies on the combo items having
    ''' been added in table order, as subZahlungsbedingungen does. The Tag then holds column 1, the
    ''' text meant for the XML output.
    ''' </summary>
    Private Sub cmb_BT_20_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_BT_20.SelectedIndexChanged
        cmb_BT_20.Tag = strZahlungsbedingungen(cmb_BT_20.SelectedIndex, 1)
    End Sub


    ''' <summary>
    ''' Opens the key form non-modally through its default instance, so this form stays usable.
    ''' </summary>
    Private Sub KeyCode_Click(sender As Object, e As EventArgs) Handles KeyCode.Click
        frm_Key.Show()
    End Sub

    ''' <summary>
    ''' Builds the payment-terms table and fills the combo from it. Column 0 is the text shown in
    ''' the combo, and column 1 is the XML text. The items are not cleared first, so a second call
    ''' would add all 15 entries again.
    ''' </summary>
    Private Sub subZahlungsbedingungen()
        ' ReDim discards any earlier contents and gives rows 0 to 14 with two columns each.
        ReDim strZahlungsbedingungen(14, 1)
        'Text xml-Code
        strZahlungsbedingungen(0, 0) = "sofort ohne Abzug"
        strZahlungsbedingungen(1, 0) = " 7 Tage Netto"
        strZahlungsbedingungen(2, 0) = " 8 Tage Netto"
        strZahlungsbedingungen(3, 0) = "10 Tage Netto"
        strZahlungsbedingungen(4, 0) = "14 Tage Netto"
        strZahlungsbedingungen(5, 0) = "20 Tage Netto"
        strZahlungsbedingungen(6, 0) = "30 Tage Netto"
        strZahlungsbedingungen(7, 0) = " 7 Tage 2% Skonto, 30 Tage Netto"
        strZahlungsbedingungen(8, 0) = " 8 Tage 2% Skonto, 30 Tage Netto"
        strZahlungsbedingungen(9, 0) = "10 Tage 2% Skonto, 30 Tage Netto"
        strZahlungsbedingungen(10, 0) = "14 Tage 2% Skonto, 30 Tage Netto"
        strZahlungsbedingungen(11, 0) = " 7 Tage 3% Skonto, 30 Tage Netto"
        strZahlungsbedingungen(12, 0) = " 8 Tage 3% Skonto, 30 Tage Netto"
        strZahlungsbedingungen(13, 0) = "10 Tage 3% Skonto, 30 Tage Netto"
        strZahlungsbedingungen(14, 0) = "14 Tage 3% Skonto, 30 Tage Netto"

        'XML-Code
        strZahlungsbedingungen(0, 1) = "sofort ohne Abzug"
        strZahlungsbedingungen(1, 1) = " 7 Tage Netto"
        strZahlungsbedingungen(2, 1) = " 8 Tage Netto"
        strZahlungsbedingungen(3, 1) = "10 Tage Netto"
        strZahlungsbedingungen(4, 1) = "14 Tage Netto"
        strZahlungsbedingungen(5, 1) = "20 Tage Netto"
        strZahlungsbedingungen(6, 1) = "30 Tage Netto"
        ' Discount terms are encoded as #-delimited days and percent. A line break then separates
        ' the net term: 30 days with 0.00 percent. For example, row 7 means 2 percent within 7
        ' days, otherwise net within 30.
        strZahlungsbedingungen(7, 1) = "#SKONTO#TAGE=7#PROZENT=2.00#" & vbNewLine & "SKONTOTAGE=30#PROZENT=0.00"
        strZahlungsbedingungen(8, 1) = "#SKONTO#TAGE=8#PROZENT=2.00#" & vbNewLine & "SKONTOTAGE=30#PROZENT=0.00"
        strZahlungsbedingungen(9, 1) = "#SKONTO#TAGE=10#PROZENT=2.00#" & vbNewLine & "SKONTOTAGE=30#PROZENT=0.00"
        strZahlungsbedingungen(10, 1) = "#SKONTO#TAGE=14#PROZENT=2.00#" & vbNewLine & "SKONTOTAGE=30#PROZENT=0.00"
        strZahlungsbedingungen(11, 1) = "#SKONTO#TAGE=7#PROZENT=3.00#" & vbNewLine & "SKONTOTAGE=30#PROZENT=0.00"
        strZahlungsbedingungen(12, 1) = "#SKONTO#TAGE=8#PROZENT=3.00#" & vbNewLine & "SKONTOTAGE=30#PROZENT=0.00"
        strZahlungsbedingungen(13, 1) = "#SKONTO#TAGE=10#PROZENT=3.00#" & vbNewLine & "SKONTOTAGE=30#PROZENT=0.00"
        strZahlungsbedingungen(14, 1) = "#SKONTO#TAGE=14#PROZENT=3.00#" & vbNewLine & "SKONTOTAGE=30#PROZENT=0.00"


        With cmb_BT_20
            ' UBound without a dimension argument returns the upper bound of the first dimension,
            ' 14, so exactly the 15 display texts are added.
            For intZeile = 0 To UBound(strZahlungsbedingungen)
                .Items.Add(strZahlungsbedingungen(intZeile, 0))
            Next
        End With
        ' Setting the index raises SelectedIndexChanged, so the Tag already holds row 0's XML text
        ' before the user touches the combo.
        cmb_BT_20.SelectedIndex = 0

    End Sub


End Class
