' Keeps the invoice line grid Grid_Details2 and its per-VAT-rate summary grid Grid_Summen2
' consistent as the user edits or deletes lines. Ending an edit checks and formats quantity, unit
' price or rate. It then recomputes that line's net, tax and gross and re-sums every line.
' Changing a rate first rebuilds the list of distinct rates, because the summing step only fills
' summary rows that already exist. The totals end up in the labels and in the BT-109, BT-110 and
' BT-112 boxes before subRechnungsinhalte_addieren runs.
Partial Public Class frm_XRechnung
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Body matches Grid_Details2_CellEndEdit_1 below; without a Handles clause it runs only if
    ''' wired up with AddHandler.
    ''' </summary>
    Private Sub Grid_Details2_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs)
        Dim row As Short
        Dim cell As Short
        Dim value As String
        Dim dblNetto, dblSteuer, dblBrutto As Double

        If TypeOf Grid_Details2.Rows(e.RowIndex).Cells(e.ColumnIndex) Is DataGridViewComboBoxCell Then
            Dim CB As DataGridViewComboBoxCell = CType(Grid_Details2.Rows(e.RowIndex).Cells(e.ColumnIndex), DataGridViewComboBoxCell)
            If Grid_Details2.Rows(e.RowIndex).Cells(e.ColumnIndex).Value <> "" Then
                Dim intEinheit As Integer = CB.Items.IndexOf(CB.Value)
                Grid_Details2.Rows(e.RowIndex).Cells(8).Value = tblEinheiten(intEinheit, 1)      'Einheit übertragen
            End If
        End If

        row = e.RowIndex
        cell = e.ColumnIndex

        value = Grid_Details2.Rows(e.RowIndex).Cells(e.ColumnIndex).Value

        If (cell = 1 Or cell = 3 Or cell = 4) Then
            If Not IsNumeric(value) Then
                MsgBox("Es sind hier nur Zahleneinträge erlaubt.")
                Grid_Details2.Rows(row).Cells(cell).Value = ""
                Exit Sub
            End If
        End If

        ' 0: Bezeichnung, 1: Menge, 2: EH, 3: Einzelpreis, 4: Ust %, 5: Netto, 6: USt, 7: Brutto, 8:Einheit, 9: ID 
        If (cell = 0 Or cell > 4) Then
            Exit Sub
        Else
            If (cell = 1) Then
                Grid_Details2.Rows(row).Cells(cell).Value = Format(CDbl(value), "#,##0.0000")
            ElseIf (cell = 3) Then
                Grid_Details2.Rows(row).Cells(cell).Value = Format(CDbl(value), "#,##0.00")
            ElseIf (cell = 4) Then
                Grid_Details2.Rows(row).Cells(cell).Value = Format(CDbl(value), "##0.00%")
                subUStSätze2_ermitteln()
            End If

            'Berechnung von: Netto, Steuer, Brutto
            dblNetto = mod_XRechnung.Rund(zahl(Grid_Details2.Rows(row).Cells(1).Value) * zahl(Grid_Details2.Rows(row).Cells(3).Value))    'Menge * Einzelpreis
            dblSteuer = mod_XRechnung.Rund(dblNetto * ProzentZahl(Grid_Details2.Rows(row).Cells(4).Value))                                   'Netto * USt in %
            dblBrutto = dblNetto + dblSteuer

            Grid_Details2.Rows(row).Cells(5).Value = Format(dblNetto, "#,##0.00")

            Grid_Details2.Rows(row).Cells(6).Value = Format(dblSteuer, "#,##0.00")

            Grid_Details2.Rows(row).Cells(7).Value = Format(dblBrutto, "#,##0.00")

            Call subGrid2_addieren()

        End If


    End Sub

    ''' <summary>
    ''' Builds every total from the formatted strings in columns 5 to 7 rather than from quantity
    ''' and price, so those cells must already be current.
    ''' </summary>
    Sub subGrid2_addieren()
        Dim row, i As Integer
        Dim dblSumGesamt, dblBrutto, dblSumBrutto, dblSumSteuer, dblSumIST, dblSumUST As Double
        Dim sngUSt As Single

        ' Existing summary rows are zeroed, not removed; rows are only created by
        ' subUStSätze2_ermitteln.
        If Grid_Summen2.Rows.Count > 0 Then
            For row = 0 To Grid_Summen2.Rows.Count - 1
                Grid_Summen2.Rows(row).Cells(1).Value = 0
                Grid_Summen2.Rows(row).Cells(2).Value = 0
            Next
        End If

        ' Stops one row short of the end, so the grid's last row is never summed.
        For row = 0 To Grid_Details2.Rows.Count - 2            'Geht durch alle Zeilen der Tabelle 
            dblSumIST = zahl(Grid_Details2.Rows(row).Cells(5).Value)
            dblSumUST = zahl(Grid_Details2.Rows(row).Cells(6).Value)

            sngUSt = ProzentZahl(Grid_Details2.Rows(row).Cells(4).Value)

            ' The grand totals take each summed line, even one whose rate has no matching summary
            ' row.
            dblSumGesamt += dblSumIST
            dblSumSteuer += dblSumUST

            dblBrutto = zahl(Grid_Details2.Rows(row).Cells(7).Value)

            dblSumBrutto += dblBrutto

            'Suchen der USt.-Prozente und dann den betroffenen Wert addieren.
            For i = 0 To Grid_Summen2.Rows.Count - 2
                ' Only summary rows up to the second-to-last are searched; a row with this line's
                ' rate gets the line's net added in column 1 and its tax in column 2.
                If (sngUSt = ProzentZahl(Grid_Summen2.Rows(i).Cells(0).Value)) Then
                    dblSumIST = 0 + zahl(Grid_Summen2.Rows(i).Cells(1).Value) + dblSumIST
                    Grid_Summen2.Rows(i).Cells(1).Value = Format(dblSumIST, "##,##0.00")
                    ' dblSumIST is reused here to hold the tax sum; the grand total already took
                    ' the line's net above, so overwriting it does not change dblSumGesamt.
                    dblSumIST = 0 + zahl(Grid_Summen2.Rows(i).Cells(2).Value) + dblSumUST
                    Grid_Summen2.Rows(i).Cells(2).Value = Format(dblSumIST, "##,##0.00")
                End If
            Next

        Next

        lbl_Netto_2.Text = Format(dblSumGesamt, "##,##0.00")
        lbl_USt_2.Text = Format(dblSumSteuer, "##,##0.00")
        lbl_Brutto_2.Text = Format(dblSumBrutto, "##,##0.00")

        ' The invoice fields take the already formatted label strings, so they show the same
        ' rounding and grouping as the labels.
        txt_BT_109.Text = lbl_Netto_2.Text
        txt_BT_110.Text = lbl_USt_2.Text
        txt_BT_112.Text = lbl_Brutto_2.Text
        Call subRechnungsinhalte_addieren()

    End Sub
    ''' <summary>
    ''' Rebuilds Grid_Summen2 with one row per distinct rate in column 4, keeping the rates in
    ''' USt_Sätze as integers after multiplying by 100.
    ''' </summary>
    Sub subUStSätze2_ermitteln()
        Dim row As Integer
        Dim USt_Sätze() As Integer
        Dim i As Integer

        Grid_Summen2.Rows.Clear()
        ' i is still 0 here, so the array starts with a single slot.
        ReDim Preserve USt_Sätze(i)

        If Grid_Details2.RowCount > 0 Then
            ' Example: if ProzentZahl gives 0.19, the stored value is 19, and the row added next
            ' shows 19.00%.
            USt_Sätze(0) = CInt(ProzentZahl(Grid_Details2.Rows(0).Cells(4).Value) * 100)
        End If
        ' A first summary row is always added, showing 0.00% when the grid has no rows.
        Grid_Summen2.Rows.Add(Format(USt_Sätze(0) / 100, "#0.00%"), 0, 0)

        'Aufteilung der USt.-Prozentsätze:
        If Grid_Details2.Rows.Count > 2 Then
            ' Row 0 is already registered, so scanning starts at row 1 and, like the summing loop,
            ' leaves out the last row.
            For row = 1 To Grid_Details2.Rows.Count - 2
                Dim sngUSt_Prozent As Single
                Dim intZähler As Integer = 0
                For i = 0 To UBound(USt_Sätze)
                    ' Counts the stored rates equal to this line's rate; each unequal comparison
                    ' records the line's rate for a possible append.
                    If ProzentZahl(Grid_Details2.Rows(row).Cells(4).Value) * 100 = USt_Sätze(i) Then
                        intZähler += 1
                    Else
                        sngUSt_Prozent = ProzentZahl(Grid_Details2.Rows(row).Cells(4).Value) * 100
                    End If
                Next
                ' No match means a new rate: the array grows by one, and a summary row with zero
                ' sums is added in the same order.
                If intZähler = 0 Then
                    ReDim Preserve USt_Sätze(UBound(USt_Sätze) + 1)
                    USt_Sätze(UBound(USt_Sätze)) = sngUSt_Prozent
                    Grid_Summen2.Rows.Add(Format(sngUSt_Prozent / 100, "#0.00%"), 0, 0)
                End If
            Next
        End If
    End Sub
    '--------------------------------------------- (Aufruf beim Löschen einer Zeile)
    Private Sub Grid_Details2_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles Grid_Details2.RowsRemoved
        ' Closing the form empties the grids as they are disposed: there is nothing to recompute then.
        If Disposing Then Exit Sub
        ' Rates first, because summing only fills summary rows that already exist.
        Call subUStSätze2_ermitteln()
        Call subGrid2_addieren()
    End Sub

    Private Sub txt_BT_136_USt_TextChanged(sender As Object, e As EventArgs) Handles txt_BT_136_USt.TextChanged

    End Sub
    ''' <summary>
    ''' Shows a fixed German help and disclaimer text in a message box.
    ''' </summary>
    Private Sub HilfeToolStripButton_Click(sender As Object, e As EventArgs) Handles HilfeToolStripButton.Click

        MsgBox("Durch das Wachstumschancengesetz soll die elektronische Rechnung ab 2025 (mit Übergangsfristen) im B2B Bereich obligatorisch werden. " &
               "Durch die automatische Verarbeitung von elektronischen Rechnungen können hohe Effizienzsteigerungen erzielt werden. " &
               "Im öffentlichen Sektor setzt sich aktuell das Format XRechnung durch. " & vbNewLine & vbNewLine &
               "Mit der vorliegenden App werden auf einfache Art XRechnungen im XML-Format erzeugt. " & vbNewLine & vbNewLine &
               "Bitte beachten Sie folgende Hinweise:" & vbNewLine &
               "- Eingaben werden durch die 'TAB' Taste bestätigt, oder durch Wechseln in ein anderes Feld." & vbNewLine &
               "- Pflichteingaben sind grün markiert." & vbNewLine &
               "- Prozentangaben werden im Hunderstelformat eingegeben: 0,19 werden somit zu 19%. " & vbNewLine &
               "-Datumseingaben können mit einem Komma erfolgen (24,7 --> 24.07.Jahr / 14,4,24 --> 14.04.2024" & vbNewLine &
               "- Vor Generierung der XML-Datei wird ein Check der Mindestanforderungen durchgeführt. Dieser Check kann auch manuell " &
               " gestartet werden. " & vbNewLine & vbNewLine &
               "Diese Software wird 'wie besehen' bereitgestellt, ohne jegliche ausdrückliche oder stillschweigende Gewährleistung. " &
               "Der Entwickler übernimmt keine Haftung für Schäden, die durch die Nutzung dieser Software entstehen. " &
               "Die Nutzung erfolgt auf eigenes Risiko des Anwenders. Es wird keine Garantie für die Fehlerfreiheit " &
               "oder die Eignung der Software für einen bestimmten Zweck übernommen." & vbNewLine & vbNewLine &
               "© 2024 LannoZa Max Mustermann")

    End Sub

    Private Sub Grid_Details2_CellEndEdit_1(sender As Object, e As DataGridViewCellEventArgs) Handles Grid_Details2.CellEndEdit

        Dim row As Short
        Dim cell As Short
        Dim value As String
        Dim dblNetto, dblSteuer, dblBrutto As Double

        ' A unit picked from the combo box is looked up by its position in the list, and column 1
        ' of that row in tblEinheiten is copied into column 8, so the list order must match the
        ' table's row order.
        If TypeOf Grid_Details2.Rows(e.RowIndex).Cells(e.ColumnIndex) Is DataGridViewComboBoxCell Then
            Dim CB As DataGridViewComboBoxCell = CType(Grid_Details2.Rows(e.RowIndex).Cells(e.ColumnIndex), DataGridViewComboBoxCell)
            If Grid_Details2.Rows(e.RowIndex).Cells(e.ColumnIndex).Value <> "" Then
                Dim intEinheit As Integer = CB.Items.IndexOf(CB.Value)
                Grid_Details2.Rows(e.RowIndex).Cells(8).Value = tblEinheiten(intEinheit, 1)      'Einheit übertragen
            End If
        End If

        row = e.RowIndex
        cell = e.ColumnIndex

        value = Grid_Details2.Rows(e.RowIndex).Cells(e.ColumnIndex).Value

        ' Quantity, price and rate must be numeric; otherwise the cell is emptied and nothing is
        ' recalculated, so the line's old net, tax and gross stay in place.
        If (cell = 1 Or cell = 3 Or cell = 4) Then
            If Not IsNumeric(value) Then
                MsgBox("Es sind hier nur Zahleneinträge erlaubt.")
                Grid_Details2.Rows(row).Cells(cell).Value = ""
                Exit Sub
            End If
        End If

        ' 0: Bezeichnung, 1: Menge, 2: EH, 3: Einzelpreis, 4: Ust %, 5: Netto, 6: USt, 7: Brutto, 8:Einheit, 9: ID 
        If (cell = 0 Or cell > 4) Then
            Exit Sub
        Else
            ' Quantity is stored with four decimals and unit price with two, both with thousands
            ' grouping.
            If (cell = 1) Then
                Grid_Details2.Rows(row).Cells(cell).Value = Format(CDbl(value), "#,##0.0000")
            ElseIf (cell = 3) Then
                Grid_Details2.Rows(row).Cells(cell).Value = Format(CDbl(value), "#,##0.00")
            ElseIf (cell = 4) Then
                ' The percent format multiplies by 100, so entering 0.19 shows 19.00%; the rate
                ' list is rebuilt here because a new or vanished rate changes which summary rows
                ' exist.
                Grid_Details2.Rows(row).Cells(cell).Value = Format(CDbl(value), "##0.00%")
                subUStSätze2_ermitteln()
            End If

            'Berechnung von: Netto, Steuer, Brutto
            dblNetto = mod_XRechnung.Rund(zahl(Grid_Details2.Rows(row).Cells(1).Value) * zahl(Grid_Details2.Rows(row).Cells(3).Value)) 'Menge * Einzelpreis
            dblSteuer = mod_XRechnung.Rund(dblNetto * ProzentZahl(Grid_Details2.Rows(row).Cells(4).Value))                                   'Netto * USt in %
            dblBrutto = dblNetto + dblSteuer

            Grid_Details2.Rows(row).Cells(5).Value = Format(dblNetto, "#,##0.00")

            Grid_Details2.Rows(row).Cells(6).Value = Format(dblSteuer, "#,##0.00")

            Grid_Details2.Rows(row).Cells(7).Value = Format(dblBrutto, "#,##0.00")

            ' Re-sums all lines so the summary grid and totals include this change.
            Call subGrid2_addieren()

        End If

    End Sub

    ''' <summary>
    ''' On leaving, text that parses as a date is rewritten as dd.MM.yyyy; anything else resets the
    ''' box to its placeholder text.
    ''' </summary>
    Private Sub txt_BT_74_Leave(sender As Object, e As EventArgs) Handles txt_BT_74.Leave
        If IsDate(txt_BT_74.Text) Then
            txt_BT_74.Text = CDate(txt_BT_74.Text).ToString("dd.MM.yyyy")
        Else
            txt_BT_74.Text = "BT-74 Abrechnungszeitraum bis"
        End If

        ' Both period boxes turn light green whatever the outcome, the colour the help text gives
        ' to mandatory entries.
        txt_BT_73.BackColor = System.Drawing.Color.LightGreen
        txt_BT_74.BackColor = System.Drawing.Color.LightGreen
    End Sub
End Class
