Partial Public Class frm_XRechnung
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Zeilen des Ausdrucks: ein Feld ist eine Überschrift, mehr sind die Spalten einer Zeile.
    ''' Felder mit Platzhalter werden weggelassen.
    ''' </summary>
    Private Function fDruckzeilen() As List(Of String())
        ' Each row array is one printed line: a single entry is a heading that subDrucken draws in
        ' bold across the full width, and longer arrays are split into columns of equal width.
        Dim lstZeilen As New List(Of String())
        ' A field's label is its trimmed start text, so only TextBoxes get one; combo boxes have
        ' no start text and fall back to their name, so cmb_BT_3 prints as "BT-3". Fields for
        ' which fText gives "" are left out.
        Dim abschnitt = Sub(strTitel As String, felder As Control())
                            lstZeilen.Add({strTitel})
                            'Je Zeile zwei Felder mit Bezeichnung und Wert
                            Dim lstWerte As New List(Of String)
                            For Each ctl In felder.Where(Function(c) fText(c) <> "")
                                lstWerte.Add(If(dicStarttexte.ContainsKey(ctl.Name), dicStarttexte(ctl.Name).Trim, ctl.Name.Replace("cmb_BT_", "BT-")))
                                lstWerte.Add(fText(ctl))
                            Next
                            ' Four entries make one row (two label and value pairs). An odd number
                            ' of fields leaves two entries over, which are padded to a full row: 3
                            ' fields give 6 entries, padded to 8, so two rows.
                            If lstWerte.Count Mod 4 = 2 Then lstWerte.AddRange({"", ""})
                            For i = 0 To lstWerte.Count - 1 Step 4
                                lstZeilen.Add(lstWerte.Skip(i).Take(4).ToArray)
                            Next
                        End Sub
        ' Prints a header row of the first intSpalten column titles, then each grid row except the
        ' new row, using FormattedValue so values appear as the grid shows them.
        Dim tabelle = Sub(strTitel As String, grid As DataGridView, intSpalten As Integer)
                          lstZeilen.Add({strTitel})
                          lstZeilen.Add(grid.Columns.Cast(Of DataGridViewColumn).Take(intSpalten).Select(Function(c) c.HeaderText).ToArray)
                          For Each row As DataGridViewRow In grid.Rows
                              If Not row.IsNewRow Then lstZeilen.Add(Enumerable.Range(0, intSpalten).Select(Function(i) CStr(row.Cells(i).FormattedValue)).ToArray)
                          Next
                      End Sub

        abschnitt("Verkäufer", {txt_BT_27, txt_BT_28, txt_BT_34, txt_BT_35, txt_BT_38, txt_BT_37, txt_BT_40, txt_BT_31, txt_BT_32, txt_BT_29, txt_BT_41, txt_BT_42, txt_BT_43})
        abschnitt("Käufer", {txt_BT_44, txt_BT_45, txt_BT_49, txt_BT_50, txt_BT_53, txt_BT_52, txt_BT_48, txt_BT_46, txt_BT_56, txt_BT_57, txt_BT_58})
        abschnitt("Rechnungsdaten", {txt_BT_01, txt_BT_02, cmb_BT_3, txt_BT_05, txt_BT_10, txt_BT_11, txt_BT_13, txt_BT_25, txt_BT_26, txt_BT_72, txt_BT_73, txt_BT_74})
        abschnitt("Zahlungsinformationen", {cmb_BT_20, cmb_BT_81, txt_BT_84, txt_BT_85, txt_BT_83, txt_BT_59})
        ' Only the first eight position columns are printed, while subDatei_schreiben saves nine.
        tabelle("Rechnungspositionen", Grid_Details2, 8)
        tabelle("Umsatzsteuer", Grid_Summen2, 3)

        lstZeilen.Add({"Rechnungsinhalt"})
        lstZeilen.Add({txt_BT_109_Text.Text, txt_BT_109.Text})
        lstZeilen.Add({txt_BT_110_Text.Text, txt_BT_110.Text})
        lstZeilen.Add({txt_BT_112_Text.Text, txt_BT_112.Text})
        ' The discount row, with five columns, appears only when the net amount reads as a number.
        If IsNumeric(zahl(txt_BT_136_Netto.Text)) Then
            lstZeilen.Add({fText(txt_pauschaler_Nachlass), txt_BT_136_Netto.Text, txt_BT_136_USt_Satz.Text, txt_BT_136_USt.Text, txt_BT_136_Brutto.Text})
        End If
        lstZeilen.Add({TextBox1.Text, txt_Brutto_nach_Zuschlag.Text})
        If fText(txt_BT_113) <> "" Then lstZeilen.Add({txt_BT_113_Text.Text, txt_BT_113.Text})
        lstZeilen.Add({txt_BT_115_Text.Text, txt_BT_115.Text})
        Return lstZeilen
    End Function

    ''' <summary>
    ''' Druckt Seite intSeite der Eingaben; HasMorePages, solange Zeilen für eine weitere Seite bleiben.
    ''' </summary>
    Public Sub subDrucken(ByVal e As Printing.PrintPageEventArgs, ByVal intSeite As Integer)
        'Unter Mono ist die Seite der Vorschau hochkant, die Querseite wird eingepasst; der Drucker
        'zeichnet dort in Punkten (1/72 Zoll) statt in 1/100 Zoll
        If Type.GetType("Mono.Runtime") IsNot Nothing Then
            ' For a portrait preview the factor is below 1, for example 850 / 1100 ≈ 0.77. When
            ' printing, 0.72 maps 100 hundredths of an inch to 72 points.
            Dim sngFaktor As Single = If(PrintDocument1.PrintController.IsPreview, CSng(e.PageBounds.Width / e.PageBounds.Height), 0.72F)
            e.Graphics.ScaleTransform(sngFaktor, sngFaktor)
        End If
        Dim fntText As New Font("Arial", 8)
        Dim fntFett As New Font("Arial", 8, FontStyle.Bold)
        Dim rect As Rectangle = e.MarginBounds
        Dim sngZeile As Single = fntText.GetHeight(e.Graphics) * 1.2F
        Dim lstZeilen = fDruckzeilen()
        ' Two line heights are reserved for the title and the gap below it. With a height of 1000
        ' and lines of 15, that gives 66 - 2 = 64 rows per page, and never fewer than 1.
        Dim intProSeite As Integer = Math.Max(1, CInt(Math.Floor(rect.Height / sngZeile)) - 2)
        ' The rows are rebuilt on every call, and intSeite starts at 1, so page 2 begins at row 64
        ' in that example.
        Dim intErste As Integer = (intSeite - 1) * intProSeite

        e.Graphics.DrawString("XRechnung " & fText(txt_BT_01) & " - Seite " & intSeite, fntFett, Brushes.Black, rect.Left, rect.Top)
        Dim sngY As Single = rect.Top + 2 * sngZeile
        For Each zeile In lstZeilen.Skip(intErste).Take(intProSeite)
            Dim sngBreite As Single = CSng(rect.Width / zeile.Length)
            For i = 0 To zeile.Length - 1
                'Ein zu langer Text wird auf die Breite seiner Spalte gekürzt
                Dim strText As String = zeile(i)
                Dim fnt As Font = If(zeile.Length = 1, fntFett, fntText)
                ' Cuts one character at a time until the text fits its column less 5 units, but
                ' keeps at least one character.
                Do While strText.Length > 1 AndAlso e.Graphics.MeasureString(strText, fnt).Width > sngBreite - 5
                    strText = strText.Remove(strText.Length - 1)
                Loop
                e.Graphics.DrawString(strText, fnt, Brushes.Black, rect.Left + i * sngBreite, sngY)
            Next
            sngY += sngZeile
        Next
        ' With 100 rows and 64 per page, page 1 gives 0 + 64 < 100, so another page follows, and
        ' page 2 gives 128, which ends the job.
        e.HasMorePages = intErste + intProSeite < lstZeilen.Count
        ' Both fonts are created anew for each page, so they are released here once drawing is
        ' done.
        fntText.Dispose()
        fntFett.Dispose()
    End Sub

End Class
