' Sets up the invoice form when it loads: it fills a unit table that pairs display text with unit
' codes, colours the tab pages, aligns the grid columns, locks some grid cells and picks default
' combo entries. It also routes toolbar and button clicks to the class's load, save, attachment
' and print routines. Printing takes two paths. PrintDocument1 keeps a static page counter and
' hands each page to subDrucken, while a Textdocument is drawn line by line in MyDoc_PrintPage,
' with its Offset and PageNumber kept on the document between pages. Leaving the BT_136 net field
' recomputes VAT and gross and then re-adds the invoice totals.
Imports System.ComponentModel
Imports System.Net.Mail
Imports System.Xml.Schema
Imports System.Xml.XPath
Imports System.Runtime.InteropServices

Partial Public Class frm_XRechnung
    Inherits System.Windows.Forms.Form

    Private Sub frm_XRechnung_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Seite 2 vorbelegen

        'Tabellendaten Einheiten
        tblEinheiten(0, 0) = "Stk - Stück"
        ' Column 0 of each row holds the display text and column 1 holds the code. Rows 2 to 25
        ' get their codes in a second block below, so when adding a unit, row n's code must stay
        ' on the same index as row n's text.
        tblEinheiten(0, 1) = "C62"

        tblEinheiten(1, 0) = "Pakete"
        tblEinheiten(1, 1) = "NMP"

        tblEinheiten(2, 0) = "mm -Millimeter"
        tblEinheiten(3, 0) = "cm -Centimeter"
        tblEinheiten(4, 0) = "m -Meter"
        tblEinheiten(5, 0) = "km -Kilometer"
        tblEinheiten(6, 0) = "mm² - Quadratmillimeter"
        tblEinheiten(7, 0) = "cm² - Quadratcentimeter"
        tblEinheiten(8, 0) = "m² - Quadratmeter"
        tblEinheiten(9, 0) = "km² - Quadratkilometer"
        tblEinheiten(10, 0) = "ml -Milliliter"
        tblEinheiten(11, 0) = "l -Liter"
        tblEinheiten(12, 0) = "hl -Hektoliter"
        tblEinheiten(13, 0) = "kl -Kiloliter"
        tblEinheiten(14, 0) = "µg -Mikrogramm"
        tblEinheiten(15, 0) = "mg -Milligramm"
        tblEinheiten(16, 0) = "g -Gramm"
        tblEinheiten(17, 0) = "kg -Kilogramm"
        tblEinheiten(18, 0) = "t -Tonne"
        tblEinheiten(19, 0) = "min -Minute"
        tblEinheiten(20, 0) = "h -Stunde"
        tblEinheiten(21, 0) = "d -Tag"
        tblEinheiten(22, 0) = "wk -Woche"
        tblEinheiten(23, 0) = "mm³ - Kubikmilliliter"
        tblEinheiten(24, 0) = "cm³ - Kubikcentimeter"
        tblEinheiten(25, 0) = "m³ - Kubikmeter"

        tblEinheiten(2, 1) = "MMT"
        tblEinheiten(3, 1) = "CMT"
        tblEinheiten(4, 1) = "MTR"
        tblEinheiten(5, 1) = "KMT"
        tblEinheiten(6, 1) = "MMK"
        tblEinheiten(7, 1) = "CMK"
        tblEinheiten(8, 1) = "MTK"
        tblEinheiten(9, 1) = "KMK"
        tblEinheiten(10, 1) = "MLT"
        tblEinheiten(11, 1) = "LTR"
        tblEinheiten(12, 1) = "HLT"
        tblEinheiten(13, 1) = "K6"
        tblEinheiten(14, 1) = "MC"
        tblEinheiten(15, 1) = "MGM"
        tblEinheiten(16, 1) = "GRM"
        tblEinheiten(17, 1) = "KGM"
        tblEinheiten(18, 1) = "TNE"
        tblEinheiten(19, 1) = "MIN"
        tblEinheiten(20, 1) = "HUR"
        tblEinheiten(21, 1) = "DAY"
        tblEinheiten(22, 1) = "WEE"
        tblEinheiten(23, 1) = "MMQ"
        tblEinheiten(24, 1) = "CMQ"
        tblEinheiten(25, 1) = "MTQ"

        'Farbe für TabControl1 festlegen
        Dim intZähler As Integer

        ' Indices 0 to 6 need at least seven tab pages, or an index-out-of-range exception is
        ' raised.
        For intZähler = 0 To 6
            TabControl1.TabPages(intZähler).BackColor = Color.PeachPuff
        Next

        For intZähler = 0 To 7
            ' Only columns 3 to 7 are right-aligned and columns 0 to 2 keep their default.
            ' Together with the ReadOnly lines below, Grid_Details2 needs at least nine columns.
            If intZähler > 2 Then Grid_Details2.Columns.Item(intZähler).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            If intZähler > 2 Then Grid_Details2.Columns(intZähler).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        Next

        For intZähler = 1 To 2
            ' Columns 1 and 2 of the totals grid are right-aligned, and column 0 keeps its
            ' default.
            Grid_Summen2.Columns.Item(intZähler).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Grid_Summen2.Columns(intZähler).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        Next

        ' Columns 5 to 8 become read-only, so they cannot be edited in the grid.
        Grid_Details2.Columns(5).ReadOnly = True
        Grid_Details2.Columns(6).ReadOnly = True
        Grid_Details2.Columns(7).ReadOnly = True
        Grid_Details2.Columns(8).ReadOnly = True

        Grid_Summen2.ReadOnly = True

        'BT_3: Rechnung
        cmb_BT_3.SelectedIndex = 1
        'BT_81: ZahlungsCode
        cmb_BT_81.SelectedIndex = 0
        'Pflichtelemente
        subPflichtelemente()

        subZahlungsbedingungen()

        fKennwortInName(My.Settings.Key)

        ' The licence text on the default frm_Key instance is set once here, from the flag's value
        ' at this point of loading.
        If blnXRechnung_Lizenz Then
            frm_Key.lbl_Lizenzinfo.Text = "Der Lizenzschlüssel ist gültig."
        Else
            frm_Key.lbl_Lizenzinfo.Text = "Der eingegebene Lizenzschlüssel ist nicht gültig."
        End If

    End Sub

    Private Sub cmd_Seller_speichern_Click(sender As Object, e As EventArgs) Handles cmd_Seller_speichern.Click
        subXSpeichern()
    End Sub

    Private Sub cmd_seller_öffnen_Click(sender As Object, e As EventArgs) Handles cmd_seller_öffnen.Click
        subXladen()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' The array has 101 entries (0 to 100), but the loop fills only index 0, so the others
        ' stay Nothing.
        Dim ausdruck(100) As String
        Dim intZeile As Integer

        For intZeile = 0 To 0
            ausdruck(intZeile) = intZeile.ToString
            ausdruck(intZeile) += "lorum ipso factolorum ipso factolorum lorum ipso factolorum ipso factolorum lorum ipso factolorum ipso "
        Next

        Dim print1 As New Textdocument(ausdruck)

        ' The handler must be attached before Print or Show, because MyDoc_PrintPage draws every
        ' page from print1's Text and Offset.
        AddHandler print1.PrintPage, New System.Drawing.Printing.PrintPageEventHandler(AddressOf MyDoc_PrintPage)
        ' After For intZeile = 0 To 0 finishes, intZeile is 1, so this test is false and the
        ' preview branch runs.
        If intZeile = 0 Then
            Dim pd1 As New PrintDialog
            pd1.Document = print1
            If pd1.ShowDialog = Windows.Forms.DialogResult.OK Then
                print1.Print()
            End If
        Else
            Dim pp1 As New PrintPreviewDialog
            pp1.Document = print1
            pp1.Show()

        End If

    End Sub


    ''' <summary>
    ''' Draws entries of Text starting at Offset and moves down one font height per line until the
    ''' next line would cross the bottom margin or the last entry has been drawn. Offset lives on
    ''' the document, so each page resumes where the previous one stopped. The Do loop always draws
    ''' at least one line per page.
    ''' </summary>
    Private Sub MyDoc_PrintPage(ByVal sender As Object, _
ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        'This is were we pass the values from my sub containing the document
        'class to the printed page. We are using print fonts of 10, Arial and
        'a y-axis value that increases with each loop while the x valup remains
        ' the same.
        Dim doctoprint As Textdocument
        ' The sender is the Textdocument that raised PrintPage, converted implicitly.
        doctoprint = sender
        Dim printFont As System.Drawing. _
                 Font = New System.Drawing.Font("Arial", 10)

        ' The height is measured for the target Graphics. For example, with a margin top of 100, a
        ' bottom of 1000 and a height of 16, the loop stops once y + 16 > 1000, which gives 56
        ' lines per page.
        Dim FontHeight As Single = _
            printFont.GetHeight(e.Graphics)

        Dim sngYAxis As Single
        Dim sngXAxis As Single

        sngXAxis = e.MarginBounds.Left
        sngYAxis = e.MarginBounds.Top

        ' Counts the pages printed on the document object itself.
        doctoprint.PageNumber += 1
        Do
            'Print the line
            e.Graphics.DrawString(doctoprint.Text(doctoprint.Offset), _
                    printFont, System.Drawing.Brushes.Black, sngXAxis, sngYAxis)

            doctoprint.Offset += 1
            sngYAxis += FontHeight

        Loop Until (sngYAxis + FontHeight > e.MarginBounds.Bottom) _
            Or (doctoprint.Offset > doctoprint.Text.GetUpperBound(0))

        ' A further page is requested while Offset has not passed the upper bound of Text.
        If doctoprint.Offset <= doctoprint.Text.GetUpperBound(0) Then
            e.HasMorePages = True
        Else 'This is the end of the document.

            ' Resetting Offset lets the same document be printed again from its first line.
            doctoprint.Offset = 0

        End If
        ' A new font is created for every page, so it is disposed at the end of each page.
        printFont.Dispose()
    End Sub

    Public Sub subUStSätze_ermitteln()

    End Sub

    Public Sub subGrid_addieren()

    End Sub

    Private Sub SpeichernToolStripButton_Click(sender As Object, e As EventArgs) Handles SpeichernToolStripButton.Click
        subXR_speichern()
    End Sub


    Private Sub cmd_Anlagen_hinzufügen_Click(sender As Object, e As EventArgs) Handles cmd_Anlagen_hinzufügen.Click
        Anlagenpfad_ermitteln()
    End Sub

    Private Sub txt_Anlage_löschen_Click(sender As Object, e As EventArgs) Handles txt_Anlage_löschen.Click
        txt_Dateiname.Text = ""
        txt_Pfad_Anlage.Text = ""
    End Sub

    Private Sub ÖffnenToolStripButton_Click(sender As Object, e As EventArgs) Handles ÖffnenToolStripButton.Click
        ' The required-element check, VAT rates and grid totals run after loading, so they work on
        ' the loaded data.
        subXR_laden()
        subPflichtelemente()
        subUStSätze2_ermitteln()
        subGrid2_addieren()
    End Sub



    Private Sub DruckenToolStripButton_Click(sender As Object, e As EventArgs) Handles DruckenToolStripButton.Click
        ' The dialog opens with the document's current printer settings, and the chosen settings
        ' are copied back only on OK.
        PrintDialog1.PrinterSettings = PrintDocument1.PrinterSettings
        If PrintDialog1.ShowDialog = DialogResult.OK Then
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' Landscape from the first page on, and printed to the printer even after a preview.
            PrintDocument1.DefaultPageSettings.Landscape = True
            PrintDocument1.PrintController = New Printing.StandardPrintController
            PrintDocument1.Print()
        End If

    End Sub


    Private Sub PrintDocument1_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Static keeps the counter across PrintPage calls. It returns to 1 once subDrucken clears
        ' HasMorePages, so a three-page job passes 1, 2 and 3, and the next job starts at 1 again.
        Static pageNumber As Short = 1

        PrintDocument1.DefaultPageSettings.Landscape = True

        ' subDrucken sets e.HasMorePages, and the counter logic below depends on that.
        Call subDrucken(e, pageNumber)

        If e.HasMorePages = False Then
            pageNumber = 1
        Else
            pageNumber = pageNumber + 1
        End If

    End Sub
    Private Sub PrintPreview_Click(sender As Object, e As EventArgs) Handles PrintPreview.Click
        ' The preview uses the same PrintDocument1 and handler, so it shares the static page
        ' counter with printing.
        PrintPreviewDialog1.Document = PrintDocument1
        PrintDocument1.DefaultPageSettings.Landscape = True

        PrintPreviewDialog1.ShowDialog()

    End Sub


    ''' <summary>
    ''' An empty field restores the three placeholder texts. Otherwise VAT is the rounded net times
    ''' the rate, and gross is net plus VAT. For example, a net of 100 with a rate giving 0.19
    ''' yields 19.00 VAT and 119.00 gross.
    ''' </summary>
    Private Sub txt_BT_136_Netto_Leave(sender As Object, e As EventArgs) Handles txt_BT_136_Netto.Leave
        If txt_BT_136_Netto.Text = "" Then
            txt_BT_136_Netto.Text = "Netto"
            txt_BT_136_Brutto.Text = "BT_136 Zuschlag/Nachlass"
            txt_BT_136_USt.Text = "USt Betrag"
        Else
            If IsNumeric(zahl(txt_BT_136_Netto.Text)) = True Then
                txt_BT_136_USt.Text = Format(Rund(zahl(Me.txt_BT_136_Netto.Text) * ProzentZahl(txt_BT_136_USt_Satz.Text)), "#,##0.00")
                ' VAT is read back from the text formatted just above, so gross uses the rounded
                ' VAT.
                txt_BT_136_Brutto.Text = Format(0 + zahl(Me.txt_BT_136_Netto.Text) + zahl(Me.txt_BT_136_USt.Text), "#,##0.00")
                txt_BT_136_Netto.Text = Format(0 + zahl(Me.txt_BT_136_Netto.Text), "#,##0.00")

            End If
        End If
        ' The totals are re-added in both branches, including after the placeholders are restored.
        subRechnungsinhalte_addieren()
    End Sub

    Private Sub txt_BT_136_Netto_TextChanged(sender As Object, e As EventArgs) Handles txt_BT_136_Netto.TextChanged

    End Sub

End Class
