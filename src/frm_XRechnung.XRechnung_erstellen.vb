Imports <xmlns="urn:oasis:names:specification:ubl:schema:xsd:Invoice-2">
Imports <xmlns:cac="urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2">
Imports <xmlns:cbc="urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2">
Imports System.Globalization

Partial Public Class frm_XRechnung
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Check der Mindestanforderungen: alle Pflichtfelder gefüllt (BT-31 oder BT-32; BT-72 oder
    ''' BT-73 mit BT-74) und mindestens eine vollständige Position. Fehlende Felder werden markiert
    ''' und in einer Meldung aufgeführt.
    ''' </summary>
    Public Function XCheck() As Boolean
        ' A field counts as missing when it is blank after trimming or when its text still begins
        ' with "BT", which is the form of the placeholder texts the Leave handlers put back, such
        ' as "BT-74 Abrechnungszeitraum bis".
        Dim fehlt = Function(txt As TextBox) txt.Text.Trim = "" OrElse txt.Text.StartsWith("BT")
        ' The candidates are the same fields that subPflichtelemente colours green, so a field
        ' added to fPflichtfelder is both marked and checked here.
        Dim lstMarkieren As List(Of TextBox) = fPflichtfelder().Where(fehlt).ToList

        'Eines von beiden genügt: BT-31 oder BT-32
        If Not fehlt(txt_BT_31) OrElse Not fehlt(txt_BT_32) Then
            ' If either tax number is filled, both boxes are dropped from the list, so neither is
            ' marked or reported even though the other one is empty.
            lstMarkieren.RemoveAll(Function(t) t Is txt_BT_31 OrElse t Is txt_BT_32)
        End If
        'BT-72 oder BT-73 zusammen mit BT-74
        If Not fehlt(txt_BT_72) OrElse (Not fehlt(txt_BT_73) AndAlso Not fehlt(txt_BT_74)) Then
            ' A delivery date in BT-72 alone is enough, or a full period in BT-73 and BT-74.
            ' Example: only BT-73 filled means the condition fails, so BT-72 and BT-74 stay in the
            ' list and are reported, while BT-73 is not, because fehlt never put it there.
            lstMarkieren.RemoveAll(Function(t) t Is txt_BT_72 OrElse t Is txt_BT_73 OrElse t Is txt_BT_74)
        End If
        ' The message text for each field is its start text, looked up by control name, so every
        ' field in the list must have its Name as a key in dicStarttexte.
        Dim lstFehlt As List(Of String) = lstMarkieren.Select(Function(t) dicStarttexte(t.Name).Trim).ToList

        'Positionen: Leistung, Menge, Einheit, Einzelpreis und USt-Satz
        Dim lstPositionen = fPositionen()
        ' An empty position grid is reported as a single entry rather than once per column.
        If lstPositionen.Count = 0 Then lstFehlt.Add("mindestens eine Rechnungsposition")
        ' Each filled row must have all of columns 0 to 4 set. The reported number is the grid
        ' index plus one, so an empty unit price in the second grid row is listed as "Position 2:
        ' " followed by the header of column 3.
        For Each row In lstPositionen
            For intSpalte = 0 To 4
                ' An empty cell reaches Trim as Nothing, which Trim turns into "", so it counts as
                ' missing.
                If Trim(row.Cells(intSpalte).Value) = "" Then
                    lstFehlt.Add("Position " & row.Index + 1 & ": " & Grid_Details2.Columns(intSpalte).HeaderText)
                End If
            Next
        Next

        ' Only missing fields change colour. Fields that pass keep whatever colour they already
        ' had, because nothing here sets them back to green.
        For Each txt In lstMarkieren
            txt.BackColor = Color.LightCoral
        Next
        ' All missing items are gathered first and shown in one message, and False tells callers
        ' such as subXRechnung_erstellen_neu to stop before asking for a file.
        If lstFehlt.Count > 0 Then
            MsgBox("Folgende Pflichtangaben fehlen:" & vbNewLine & vbNewLine & String.Join(vbNewLine, lstFehlt))
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Die ausgefüllten Zeilen der Rechnungspositionen.
    ''' </summary>
    Private Function fPositionen() As List(Of DataGridViewRow)
        ' The grid's new-row placeholder is skipped, and so is any row whose columns 0 to 4 are
        ' all blank. XCheck and subXRechnung_schreiben both use this list, so the position numbers
        ' in messages and the InvoiceLine IDs follow the same rows.
        Return Grid_Details2.Rows.Cast(Of DataGridViewRow).Where(
            Function(row) Not row.IsNewRow AndAlso Enumerable.Range(0, 5).Any(Function(i) Trim(row.Cells(i).Value) <> "")).ToList
    End Function

    ''' <summary>
    ''' Runs the check, asks for a target file named after the invoice number from BT-1, and writes
    ''' the XML only when the dialog gives a path.
    ''' </summary>
    Public Sub subXRechnung_erstellen_neu()
        If Not XCheck() Then Exit Sub

        ' The suggested name is the raw text of txt_BT_01 with ".xml" added.
        Dim strDatei As String = fDateiwahl(SaveFileDialog1, "XML-Dateien (*.xml)|*.xml", txt_BT_01.Text & ".xml")
        If strDatei <> "" Then
            subXRechnung_schreiben(strDatei)
            MsgBox("Die XRechnung wurde gespeichert unter:" & vbNewLine & strDatei)
        End If
    End Sub

    ''' <summary>
    ''' Text eines Feldes für die XRechnung; ein Platzhalter (beginnt mit "BT" oder ist der
    ''' Starttext) ergibt "".
    ''' </summary>
    Private Function fText(ctl As Control) As String
        ' The text is trimmed before the comparison, so a start text padded with spaces still
        ' counts as a placeholder. ContainsKey is checked first, so controls without a start text
        ' are handled too.
        Dim strText As String = ctl.Text.Trim
        ' Returning "" lets fElement and the If expressions in the invoice drop optional elements
        ' that were never filled in.
        If strText.StartsWith("BT") OrElse (dicStarttexte.ContainsKey(ctl.Name) AndAlso strText = dicStarttexte(ctl.Name).Trim) Then Return ""
        Return strText
    End Function

    'Datum tt.MM.jjjj als jjjj-MM-tt
    Private Function fDatum(ctl As Control) As String
        ' Text that is not a date gives "", so the date element is left out. CDate reads the text
        ' in the current culture, and "14.04.2024" becomes "2024-04-14".
        If Not IsDate(ctl.Text) Then Return ""
        Return CDate(ctl.Text).ToString("yyyy-MM-dd")
    End Function

    'Betrag mit zwei Nachkommastellen, unabhängig von der Kultur
    Private Function fXBetrag(dblBetrag As Double) As String
        ' The amount is rounded with Rund and written with a dot and no group separator, so 1234.5
        ' becomes "1234.50" on any system culture.
        Return Rund(dblBetrag).ToString("0.00", CultureInfo.InvariantCulture)
    End Function

    'Prozentsatz als Zahl: 19,00% ergibt 19
    Private Function fXProzent(sngSatz As Single) As String
        ' Takes a rate held as a fraction: 0.19 gives "19" and 0.075 gives "7.5", because "0.##"
        ' drops trailing zeros.
        Return Math.Round(CDbl(sngSatz) * 100, 2).ToString("0.##", CultureInfo.InvariantCulture)
    End Function

    'Ein Element nur dann, wenn es einen Wert hat
    Private Function fElement(xName As XName, strWert As String) As XElement
        ' Nothing embedded in an XML literal adds no content, so an empty value leaves out the
        ' whole element.
        If strWert = "" Then Return Nothing
        Return New XElement(xName, strWert)
    End Function

    ''' <summary>
    ''' Category Z is used for a zero rate and S for every other rate. The same structure serves
    ''' invoice lines, rate subtotals and the BT-136 allowance or charge.
    ''' </summary>
    Private Function fSteuerkategorie(xName As XName, sngSatz As Single) As XElement
        Return New XElement(xName,
                            <cbc:ID><%= If(sngSatz = 0, "Z", "S") %></cbc:ID>,
                            <cbc:Percent><%= fXProzent(sngSatz) %></cbc:Percent>,
                            <cac:TaxScheme><cbc:ID>VAT</cbc:ID></cac:TaxScheme>)
    End Function

    ''' <summary>
    ''' Street, city and postcode are left out when they hold placeholders. The country code always
    ''' comes from txt_BT_40, unfiltered, for both the seller and the buyer address.
    ''' </summary>
    Private Function fAnschrift(txtStraße As TextBox, txtOrt As TextBox, txtPLZ As TextBox) As XElement
        Return <cac:PostalAddress>
                   <%= fElement(GetXmlNamespace(cbc) + "StreetName", fText(txtStraße)) %>
                   <%= fElement(GetXmlNamespace(cbc) + "CityName", fText(txtOrt)) %>
                   <%= fElement(GetXmlNamespace(cbc) + "PostalZone", fText(txtPLZ)) %>
                   <cac:Country><cbc:IdentificationCode><%= txt_BT_40.Text %></cbc:IdentificationCode></cac:Country>
               </cac:PostalAddress>
    End Function

    ''' <summary>
    ''' No tax scheme element is written for an empty number. The scheme ID is passed in as given,
    ''' from txt_BT_TAXScheme for the VAT number and "FC" for the tax number.
    ''' </summary>
    Private Function fSteuernummer(strNummer As String, strSchema As String) As XElement
        If strNummer = "" Then Return Nothing
        Return <cac:PartyTaxScheme>
                   <cbc:CompanyID><%= strNummer %></cbc:CompanyID>
                   <cac:TaxScheme><cbc:ID><%= strSchema %></cbc:ID></cac:TaxScheme>
               </cac:PartyTaxScheme>
    End Function

    ''' <summary>
    ''' The joined text is empty only when all three fields are empty, and only then is the Contact
    ''' element left out.
    ''' </summary>
    Private Function fKontakt(txtName As TextBox, txtTelefon As TextBox, txtEmail As TextBox) As XElement
        If fText(txtName) & fText(txtTelefon) & fText(txtEmail) = "" Then Return Nothing
        Return <cac:Contact>
                   <%= fElement(GetXmlNamespace(cbc) + "Name", fText(txtName)) %>
                   <%= fElement(GetXmlNamespace(cbc) + "Telephone", fText(txtTelefon)) %>
                   <%= fElement(GetXmlNamespace(cbc) + "ElectronicMail", fText(txtEmail)) %>
               </cac:Contact>
    End Function

    ''' <summary>
    ''' Schreibt die Eingaben als XRechnung 3.0 (UBL 2.1) in die Datei.
    ''' </summary>
    Public Sub subXRechnung_schreiben(strDatei As String)
        ' Every amount built through betrag carries the currency from BT-5 as its currencyID
        ' attribute.
        Dim strWährung As String = txt_BT_05.Text
        Dim betrag = Function(xName As XName, dblBetrag As Double) New XElement(xName, New XAttribute("currencyID", strWährung), fXBetrag(dblBetrag))

        'Zuschlag/Nachlass BT-136
        Dim blnBT136 As Boolean = IsNumeric(zahl(txt_BT_136_Netto.Text))
        ' The net and VAT of BT-136 keep their sign: a positive net is a charge and a negative one
        ' an allowance. Both are 0 when the net box is not numeric, so later additions are
        ' unaffected.
        Dim dblNetto136 As Double = If(blnBT136, fBetrag(txt_BT_136_Netto.Text), 0)
        Dim dblUSt136 As Double = If(blnBT136, fBetrag(txt_BT_136_USt.Text), 0)
        ' The rate is read even when there is no BT-136 amount, but it is used only when blnBT136
        ' is set.
        Dim sngSatz136 As Single = ProzentZahl(txt_BT_136_USt_Satz.Text)

        Dim strNotiz22 As String = ""
        ' The second note is the BT-22 text followed by the amount, and it is written only when
        ' the amount box is numeric.
        If IsNumeric(txt_BT_22_Betrag.Text) Then strNotiz22 = txt_BT_22.Text & " " & txt_BT_22_Betrag.Text

        Dim xAnlage As XElement = Nothing
        ' The file is read from disk at write time and embedded as Base64 with a fixed PDF MIME
        ' type. If the path no longer exists, ReadAllBytes throws.
        If txt_Pfad_Anlage.Text <> "" Then
            xAnlage = <cac:AdditionalDocumentReference>
                          <cbc:ID><%= txt_Dateiname.Text %></cbc:ID>
                          <cac:Attachment>
                              <cbc:EmbeddedDocumentBinaryObject mimeCode="application/pdf" filename=<%= txt_Dateiname.Text %>>
                                  <%= Convert.ToBase64String(IO.File.ReadAllBytes(txt_Pfad_Anlage.Text)) %>
                              </cbc:EmbeddedDocumentBinaryObject>
                          </cac:Attachment>
                      </cac:AdditionalDocumentReference>
        End If

        Dim xZeitraum As XElement = Nothing
        ' A period element is written when at least one of the two dates is valid, and each date
        ' appears only if it is valid itself.
        If fDatum(txt_BT_73) & fDatum(txt_BT_74) <> "" Then
            xZeitraum = <cac:InvoicePeriod>
                            <%= fElement(GetXmlNamespace(cbc) + "StartDate", fDatum(txt_BT_73)) %>
                            <%= fElement(GetXmlNamespace(cbc) + "EndDate", fDatum(txt_BT_74)) %>
                        </cac:InvoicePeriod>
        End If

        Dim xZuschlag As XElement = Nothing
        If blnBT136 Then
            ' ChargeIndicator is true only for a positive net, and Amount is always the absolute
            ' value. Example: a net of -50 gives false and 50.00.
            xZuschlag = <cac:AllowanceCharge>
                            <cbc:ChargeIndicator><%= If(dblNetto136 > 0, "true", "false") %></cbc:ChargeIndicator>
                            <cbc:AllowanceChargeReason><%= txt_pauschaler_Nachlass.Text %></cbc:AllowanceChargeReason>
                            <%= betrag(GetXmlNamespace(cbc) + "Amount", Math.Abs(dblNetto136)) %>
                            <%= fSteuerkategorie(GetXmlNamespace(cac) + "TaxCategory", sngSatz136) %>
                        </cac:AllowanceCharge>
        End If

        'Umsatzsteuer je Steuersatz, einschließlich Zuschlag/Nachlass zu diesem Satz
        Dim xSteuersätze As New List(Of XElement)
        ' There is one TaxSubtotal for each rate row, with the grid's new row skipped. The BT-136
        ' net and VAT go into the subtotal whose rate equals the BT-136 rate. Example: 19% with
        ' 1000.00 and 190.00, plus an allowance of -100 and -19, gives 900.00 and 171.00.
        For Each row As DataGridViewRow In Grid_Summen2.Rows
            If row.IsNewRow Then Continue For
            Dim sngSatz As Single = ProzentZahl(row.Cells(0).Value)
            ' If no rate row matches the BT-136 rate, the allowance or charge appears in no
            ' subtotal, only in the TaxTotal amount and the monetary totals.
            Dim blnZuschlag As Boolean = blnBT136 AndAlso sngSatz = sngSatz136
            xSteuersätze.Add(<cac:TaxSubtotal>
                                 <%= betrag(GetXmlNamespace(cbc) + "TaxableAmount", fBetrag(row.Cells(1).Value) + If(blnZuschlag, dblNetto136, 0)) %>
                                 <%= betrag(GetXmlNamespace(cbc) + "TaxAmount", fBetrag(row.Cells(2).Value) + If(blnZuschlag, dblUSt136, 0)) %>
                                 <%= fSteuerkategorie(GetXmlNamespace(cac) + "TaxCategory", sngSatz) %>
                             </cac:TaxSubtotal>)
        Next

        Dim xPositionen As New List(Of XElement)
        ' The amounts are taken from the formatted cells that the CellEndEdit handler wrote, not
        ' recalculated here.
        For Each row In fPositionen()
            Dim dblMenge As Double = fBetrag(row.Cells(1).Value)
            ' IDs run 1, 2, 3 because Count is read before each Add. The quantity keeps up to four
            ' decimals in invariant format, and unitCode is the code that the combo choice copied
            ' into column 8.
            xPositionen.Add(<cac:InvoiceLine>
                                <cbc:ID><%= xPositionen.Count + 1 %></cbc:ID>
                                <cbc:InvoicedQuantity unitCode=<%= row.Cells(8).Value %>><%= dblMenge.ToString("0.####", CultureInfo.InvariantCulture) %></cbc:InvoicedQuantity>
                                <%= betrag(GetXmlNamespace(cbc) + "LineExtensionAmount", fBetrag(row.Cells(5).Value)) %>
                                <cac:Item>
                                    <cbc:Name><%= row.Cells(0).Value %></cbc:Name>
                                    <%= fSteuerkategorie(GetXmlNamespace(cac) + "ClassifiedTaxCategory", ProzentZahl(row.Cells(4).Value)) %>
                                </cac:Item>
                                <cac:Price>
                                    <%= betrag(GetXmlNamespace(cbc) + "PriceAmount", fBetrag(row.Cells(3).Value)) %>
                                </cac:Price>
                            </cac:InvoiceLine>)
        Next

        ' Sections that are Nothing drop out. The totals come from the text boxes that
        ' subGrid2_addieren and subRechnungsinhalte_addieren last filled, with BT-136 added on
        ' top. Example: BT-109 of 1000.00 and an allowance of -100 give TaxExclusiveAmount 900.00
        ' and AllowanceTotalAmount 100.00. InvoiceTypeCode takes the first three characters of
        ' cmb_BT_3 and PaymentMeansCode the first two of cmb_BT_81.
        Dim xRechnung = <?xml version="1.0" encoding="UTF-8"?>
                        <Invoice>
                            <cbc:CustomizationID>urn:cen.eu:en16931:2017#compliant#urn:xeinkauf.de:kosit:xrechnung_3.0</cbc:CustomizationID>
                            <cbc:ProfileID>urn:fdc:peppol.eu:2017:poacc:billing:01:1.0</cbc:ProfileID>
                            <cbc:ID><%= fText(txt_BT_01) %></cbc:ID>
                            <cbc:IssueDate><%= fDatum(txt_BT_02) %></cbc:IssueDate>
                            <cbc:InvoiceTypeCode><%= Strings.Left(cmb_BT_3.Text, 3) %></cbc:InvoiceTypeCode>
                            <%= fElement(GetXmlNamespace(cbc) + "Note", fText(txt_BT_022)) %>
                            <%= fElement(GetXmlNamespace(cbc) + "Note", strNotiz22) %>
                            <cbc:DocumentCurrencyCode><%= strWährung %></cbc:DocumentCurrencyCode>
                            <%= fElement(GetXmlNamespace(cbc) + "BuyerReference", fText(txt_BT_10)) %>
                            <%= xZeitraum %>
                            <%= If(fText(txt_BT_13) = "", Nothing, <cac:OrderReference><cbc:ID><%= fText(txt_BT_13) %></cbc:ID></cac:OrderReference>) %>
                            <%= If(fText(txt_BT_25) = "", Nothing,
                                <cac:BillingReference>
                                    <cac:InvoiceDocumentReference>
                                        <cbc:ID><%= fText(txt_BT_25) %></cbc:ID>
                                        <%= fElement(GetXmlNamespace(cbc) + "IssueDate", fDatum(txt_BT_26)) %>
                                    </cac:InvoiceDocumentReference>
                                </cac:BillingReference>) %>
                            <%= xAnlage %>
                            <%= If(fText(txt_BT_11) = "", Nothing, <cac:ProjectReference><cbc:ID><%= fText(txt_BT_11) %></cbc:ID></cac:ProjectReference>) %>
                            <cac:AccountingSupplierParty>
                                <cac:Party>
                                    <cbc:EndpointID schemeID="EM"><%= fText(txt_BT_34) %></cbc:EndpointID>
                                    <%= If(fText(txt_BT_29) = "", Nothing, <cac:PartyIdentification><cbc:ID><%= fText(txt_BT_29) %></cbc:ID></cac:PartyIdentification>) %>
                                    <%= If(fText(txt_BT_28) = "", Nothing, <cac:PartyName><cbc:Name><%= fText(txt_BT_28) %></cbc:Name></cac:PartyName>) %>
                                    <%= fAnschrift(txt_BT_35, txt_BT_37, txt_BT_38) %>
                                    <%= fSteuernummer(fText(txt_BT_31), txt_BT_TAXScheme.Text) %>
                                    <%= fSteuernummer(fText(txt_BT_32), "FC") %>
                                    <cac:PartyLegalEntity><cbc:RegistrationName><%= fText(txt_BT_27) %></cbc:RegistrationName></cac:PartyLegalEntity>
                                    <%= fKontakt(txt_BT_41, txt_BT_42, txt_BT_43) %>
                                </cac:Party>
                            </cac:AccountingSupplierParty>
                            <cac:AccountingCustomerParty>
                                <cac:Party>
                                    <cbc:EndpointID schemeID="EM"><%= fText(txt_BT_49) %></cbc:EndpointID>
                                    <%= If(fText(txt_BT_46) = "", Nothing, <cac:PartyIdentification><cbc:ID><%= fText(txt_BT_46) %></cbc:ID></cac:PartyIdentification>) %>
                                    <%= If(fText(txt_BT_45) = "", Nothing, <cac:PartyName><cbc:Name><%= fText(txt_BT_45) %></cbc:Name></cac:PartyName>) %>
                                    <%= fAnschrift(txt_BT_50, txt_BT_52, txt_BT_53) %>
                                    <%= fSteuernummer(fText(txt_BT_48), txt_BT_TAXScheme.Text) %>
                                    <cac:PartyLegalEntity><cbc:RegistrationName><%= fText(txt_BT_44) %></cbc:RegistrationName></cac:PartyLegalEntity>
                                    <%= fKontakt(txt_BT_56, txt_BT_57, txt_BT_58) %>
                                </cac:Party>
                            </cac:AccountingCustomerParty>
                            <%= If(fText(txt_BT_59) = "", Nothing, <cac:PayeeParty><cac:PartyName><cbc:Name><%= fText(txt_BT_59) %></cbc:Name></cac:PartyName></cac:PayeeParty>) %>
                            <%= If(fDatum(txt_BT_72) = "", Nothing, <cac:Delivery><cbc:ActualDeliveryDate><%= fDatum(txt_BT_72) %></cbc:ActualDeliveryDate></cac:Delivery>) %>
                            <cac:PaymentMeans>
                                <cbc:PaymentMeansCode><%= Strings.Left(cmb_BT_81.Text, 2) %></cbc:PaymentMeansCode>
                                <%= fElement(GetXmlNamespace(cbc) + "PaymentID", fText(txt_BT_83)) %>
                                <%= If(fText(txt_BT_84) = "", Nothing,
                                    <cac:PayeeFinancialAccount>
                                        <cbc:ID><%= fText(txt_BT_84).Replace(" ", "") %></cbc:ID>
                                        <%= fElement(GetXmlNamespace(cbc) + "Name", fText(txt_BT_85)) %>
                                    </cac:PayeeFinancialAccount>) %>
                            </cac:PaymentMeans>
                            <cac:PaymentTerms><cbc:Note><%= cmb_BT_20.Tag %></cbc:Note></cac:PaymentTerms>
                            <%= xZuschlag %>
                            <cac:TaxTotal>
                                <%= betrag(GetXmlNamespace(cbc) + "TaxAmount", fBetrag(txt_BT_110.Text) + dblUSt136) %>
                                <%= xSteuersätze %>
                            </cac:TaxTotal>
                            <cac:LegalMonetaryTotal>
                                <%= betrag(GetXmlNamespace(cbc) + "LineExtensionAmount", fBetrag(txt_BT_109.Text)) %>
                                <%= betrag(GetXmlNamespace(cbc) + "TaxExclusiveAmount", fBetrag(txt_BT_109.Text) + dblNetto136) %>
                                <%= betrag(GetXmlNamespace(cbc) + "TaxInclusiveAmount", fBetrag(txt_Brutto_nach_Zuschlag.Text)) %>
                                <%= If(dblNetto136 < 0, betrag(GetXmlNamespace(cbc) + "AllowanceTotalAmount", -dblNetto136), Nothing) %>
                                <%= If(dblNetto136 > 0, betrag(GetXmlNamespace(cbc) + "ChargeTotalAmount", dblNetto136), Nothing) %>
                                <%= If(fText(txt_BT_113) = "", Nothing, betrag(GetXmlNamespace(cbc) + "PrepaidAmount", fBetrag(txt_BT_113.Text))) %>
                                <%= betrag(GetXmlNamespace(cbc) + "PayableAmount", fBetrag(txt_BT_115.Text)) %>
                            </cac:LegalMonetaryTotal>
                            <%= xPositionen %>
                        </Invoice>
        'Die Namensräume stehen einmal am Wurzelelement
        xRechnung.Root.Descendants.Attributes.Where(Function(a) a.IsNamespaceDeclaration).Remove()
        ' XDocument.Save creates the file or overwrites an existing one at the chosen path.
        xRechnung.Save(strDatei)
    End Sub

End Class
