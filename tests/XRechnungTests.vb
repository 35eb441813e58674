Imports <xmlns:cac="urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2">
Imports <xmlns:cbc="urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2">

''' <summary>
''' Tests drive the form through the TestHilfen helpers, so every value passes through the same
''' leave and cell-end handlers that real typing triggers, and they run one after another because of
''' the assembly attribute.
''' </summary>
Public Class XRechnungTests

    ''' <summary>Eine vollständige Rechnung, wie ein Benutzer sie eingibt.</summary>
    Public Shared Function Vollständig(Optional strAnlage As String = "") As XRechnung.frm_XRechnung
        ' Fields are filled in German formats with decimal commas and dd.MM.yyyy dates, which the
        ' XML test later expects as 2025-03-05.
        Dim frm = NeuesFormular()
        Eingeben(frm.txt_BT_27, "Muster GmbH")
        Eingeben(frm.txt_BT_28, "Muster Handel")
        Eingeben(frm.txt_BT_34, "rechnung@muster.de")
        Eingeben(frm.txt_BT_35, "Hauptstraße 1")
        Eingeben(frm.txt_BT_38, "10115")
        Eingeben(frm.txt_BT_37, "Berlin")
        Eingeben(frm.txt_BT_31, "DE123456789")
        Eingeben(frm.txt_BT_41, "Max Muster")
        Eingeben(frm.txt_BT_42, "030 123456")
        Eingeben(frm.txt_BT_43, "max@muster.de")
        Eingeben(frm.txt_BT_44, "Kunde AG")
        Eingeben(frm.txt_BT_49, "einkauf@kunde.de")
        Eingeben(frm.txt_BT_50, "Marktplatz 5")
        Eingeben(frm.txt_BT_53, "80331")
        Eingeben(frm.txt_BT_52, "München")
        Eingeben(frm.txt_BT_01, "R-2025-001")
        Eingeben(frm.txt_BT_02, "05.03.2025")
        Eingeben(frm.txt_BT_10, "04011000-12345-67")
        Eingeben(frm.txt_BT_72, "28.02.2025")
        Eingeben(frm.txt_BT_84, "DE02120300000000202051")
        Eingeben(frm.txt_BT_85, "Muster GmbH")
        frm.cmb_BT_20.SelectedIndex = 9
        ' Expected line totals are 2 × 100 = 200.00 and 1 × 50 = 50.00 at 19 %, plus 3 × 10,5 =
        ' 31.50 at 7 %, together 281.50 as asserted at 195.
        Position(frm, 0, "Beratung", "2", "h - Stunde(n)", "100", "0,19")
        Position(frm, 1, "Buch", "3", "Stk - Stück", "10,5", "0,07")
        Position(frm, 2, "Reisekosten", "1", "Stk - Stück", "50", "0,19")
        ' The negative net amount is expected as a document allowance of 20.00 at 19 %, so the 19
        ' % basis becomes 250 − 20 = 230.00 with tax 43.70.
        Eingeben(frm.txt_BT_136_Netto, "-20")
        Eingeben(frm.txt_BT_136_USt_Satz, "0,19")
        ' This 100 is expected as PrepaidAmount and is deducted from the gross 307.41, leaving
        ' 207.41 payable.
        Eingeben(frm.txt_BT_113, "100")
        ' With the empty default nothing is attached, so only the embedding test carries an
        ' attachment.
        If strAnlage <> "" Then frm.subAnlage_übernehmen(strAnlage)
        Return frm
    End Function

    <Fact>
    Public Sub XCheck_listet_und_markiert_fehlende_Angaben()
        Dim frm = NeuesFormular()
        Dim blnErgebnis As Boolean
        ' Meldungen closes each message window while XCheck runs, and the result goes into a local
        ' because an Action cannot return it.
        Dim lstTexte = Meldungen(Sub() blnErgebnis = frm.XCheck())
        Assert.False(blnErgebnis)
        Dim strMeldung = Assert.Single(lstTexte)
        Assert.Contains("BT-01 Rechnungsnummer", strMeldung)
        Assert.Contains("BT-31 Umsatzsteuer ID", strMeldung)
        Assert.Contains("mindestens eine Rechnungsposition", strMeldung)
        ' The colour turns LightGreen only after Eingeben leaves the field, so the check relies on
        ' the OnLeave handler, not on XCheck.
        Assert.NotEqual(Color.LightGreen, frm.txt_BT_01.BackColor)
        Eingeben(frm.txt_BT_01, "R-1")
        Assert.Equal(Color.LightGreen, frm.txt_BT_01.BackColor)
    End Sub

    <Fact>
    Public Sub XCheck_Paare_und_unvollständige_Position()
        Dim frm = Vollständig()
        Eingeben(frm.txt_BT_73, "01.02.2025")
        ' Setting Text without Eingeben clears BT-72 without running its leave handler, and XCheck
        ' is then expected to report BT-72 and BT-74 alongside the entered BT-73.
        frm.txt_BT_72.Text = ""
        Eingeben(frm.txt_BT_31, "")
        ' With BT-32 filled instead of BT-31, BT-31 must not be reported, so the two are checked
        ' as alternatives.
        Eingeben(frm.txt_BT_32, "DE12345")
        ' Row index 3 is reported one-based as Position 4, and because only the service is set,
        ' the missing quantity is expected in the message.
        Zelle(frm, 3, 0, "Versand")
        Dim lstTexte = Meldungen(Sub() frm.XCheck())
        Dim strMeldung = Assert.Single(lstTexte)
        Assert.Contains("BT-72", strMeldung)
        Assert.Contains("BT-74", strMeldung)
        Assert.DoesNotContain("BT-31", strMeldung)
        Assert.Contains("Position 4: Menge", strMeldung)
        Assert.DoesNotContain("Position 1", strMeldung)
    End Sub

    <Fact>
    Public Sub XCheck_ohne_Fehler_meldet_keine_Fehler()
        Dim frm = Vollständig()
        Dim lstTexte = Meldungen(Sub() frm.ToolStripButton1.PerformClick())
        Assert.Equal("Es wurden keine Fehler gefunden.", Assert.Single(lstTexte))
    End Sub

    <Fact>
    Public Sub XRechnung_enthält_Eingaben_Positionen_Steuern_Summen_und_Anlage()
        Dim strPdf = Path.GetTempFileName()
        ' The bytes include 0 and 255, so the Base64 round trip at 205 is checked on content that
        ' is not text.
        File.WriteAllBytes(strPdf, {37, 80, 68, 70, 45, 49, 46, 52, 10, 0, 255})
        Dim frm = Vollständig(strPdf)
        Dim strDatei = Path.GetTempFileName()
        frm.subXRechnung_schreiben(strDatei)
        Dim x = XDocument.Load(strDatei).Root

        Assert.Equal("R-2025-001", x.<cbc:ID>.Value)
        Assert.Equal("2025-03-05", x.<cbc:IssueDate>.Value)
        Assert.Equal("380", x.<cbc:InvoiceTypeCode>.Value)
        Assert.Equal("Muster GmbH", x.<cac:AccountingSupplierParty>...<cbc:RegistrationName>.Value)
        Assert.Equal("Kunde AG", x.<cac:AccountingCustomerParty>...<cbc:RegistrationName>.Value)
        Assert.Equal("München", x.<cac:AccountingCustomerParty>...<cbc:CityName>.Value)
        Assert.StartsWith("#SKONTO#TAGE=10#PROZENT=2.00#", x.<cac:PaymentTerms>.<cbc:Note>.Value)

        Dim lstZeilen = x.<cac:InvoiceLine>.ToList
        Assert.Equal(3, lstZeilen.Count)
        Assert.Equal("3", lstZeilen(1).<cbc:InvoicedQuantity>.Value)
        Assert.Equal("C62", lstZeilen(1).<cbc:InvoicedQuantity>.@unitCode)
        Assert.Equal("31.50", lstZeilen(1).<cbc:LineExtensionAmount>.Value)
        Assert.Equal("7", lstZeilen(1)...<cbc:Percent>.Value)
        Assert.Equal("10.50", lstZeilen(1)...<cbc:PriceAmount>.Value)

        Dim lstSätze = x.<cac:TaxTotal>.<cac:TaxSubtotal>.ToList
        Assert.Equal(2, lstSätze.Count)
        Assert.Equal("230.00", lstSätze(0).<cbc:TaxableAmount>.Value)
        Assert.Equal("43.70", lstSätze(0).<cbc:TaxAmount>.Value)
        Assert.Equal("19", lstSätze(0)...<cbc:Percent>.Value)
        Assert.Equal("31.50", lstSätze(1).<cbc:TaxableAmount>.Value)
        ' 31.50 × 0.07 = 2.205 is expected to round to 2.21, which together with 43.70 gives the
        ' total of 45.91.
        Assert.Equal("2.21", lstSätze(1).<cbc:TaxAmount>.Value)
        Assert.Equal("45.91", x.<cac:TaxTotal>.<cbc:TaxAmount>.Value)
        Assert.Equal("false", x.<cac:AllowanceCharge>.<cbc:ChargeIndicator>.Value)
        Assert.Equal("20.00", x.<cac:AllowanceCharge>.<cbc:Amount>.Value)

        Dim xSummen = x.<cac:LegalMonetaryTotal>
        Assert.Equal("281.50", xSummen.<cbc:LineExtensionAmount>.Value)
        Assert.Equal("261.50", xSummen.<cbc:TaxExclusiveAmount>.Value)
        Assert.Equal("307.41", xSummen.<cbc:TaxInclusiveAmount>.Value)
        Assert.Equal("20.00", xSummen.<cbc:AllowanceTotalAmount>.Value)
        ' Without any charges the element is expected to be absent, not zero.
        Assert.Empty(xSummen.<cbc:ChargeTotalAmount>)
        Assert.Equal("100.00", xSummen.<cbc:PrepaidAmount>.Value)
        Assert.Equal("207.41", xSummen.<cbc:PayableAmount>.Value)

        Dim xPdf = x...<cbc:EmbeddedDocumentBinaryObject>.Single
        Assert.Equal(Path.GetFileName(strPdf), xPdf.@filename)
        Assert.Equal(File.ReadAllBytes(strPdf), Convert.FromBase64String(xPdf.Value))
        File.Delete(strDatei)
        File.Delete(strPdf)
    End Sub

    <Fact>
    Public Sub XRechnung_besteht_die_Prüfung_nach_XRechnung_3()
        Dim frm = Vollständig()
        Dim strDatei = Path.GetTempFileName()
        frm.subXRechnung_schreiben(strDatei)
        Dim strPrüfung = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../shared/xr-validate/validate.sh")
        ' The script path is resolved five levels up from the test output directory, its exit code
        ' decides the result, and its output becomes the failure message.
        Dim prozess = Process.Start(New ProcessStartInfo("bash", """" & strPrüfung & """ " & strDatei) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' Standard output is read to the end before WaitForExit, so a full pipe cannot block both
        ' the child process and the wait.
        Dim strAusgabe = prozess.StandardOutput.ReadToEnd()
        prozess.WaitForExit()
        Assert.True(prozess.ExitCode = 0, strAusgabe)
        File.Delete(strDatei)
    End Sub

End Class
