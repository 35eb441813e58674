Imports System.Drawing.Printing

''' <summary>
''' Drives printing through PrintDocument1 with a PreviewPrintController, so pages are rendered as
''' images and no printer is needed.
''' </summary>
Public Class DruckTests

    Private Shared Function Vorschauseiten(frm As XRechnung.frm_XRechnung) As PreviewPageInfo()
        'wie PrintPreview_Click, nur ohne den Dialog
        Dim controller As New PreviewPrintController
        ' Landscape is set as in the print preview; Print then raises the page events in turn and
        ' the controller keeps one image per page.
        frm.PrintDocument1.DefaultPageSettings.Landscape = True
        frm.PrintDocument1.PrintController = controller
        frm.PrintDocument1.Print()
        Return controller.GetPreviewPageInfo()
    End Function

    <Fact>
    Public Sub Vorschau_zeigt_eine_Seite_mit_der_Rechnungsnummer()
        Dim frm = XRechnungTests.Vollständig()
        Dim seiten = Vorschauseiten(frm)
        Dim seite = Assert.Single(seiten)
        Dim bild As New Bitmap(seite.Image)
        'Die Überschrift steht oben links
        Dim intDunkel = 0
        ' Counts dark pixels (brightness below 0.5) in the left half of the top tenth of the page;
        ' more than 20 is taken as a drawn heading.
        For x = 0 To bild.Width \ 2
            For y = 0 To bild.Height \ 10
                If bild.GetPixel(x, y).GetBrightness < 0.5 Then intDunkel += 1
            Next
        Next
        Assert.True(intDunkel > 20, "Überschrift fehlt")
    End Sub

    <Fact>
    Public Sub Viele_Positionen_gehen_über_mehrere_Seiten()
        Dim frm = XRechnungTests.Vollständig()
        ' Rows 3 to 40 add 38 more positions, which is more than one landscape page can hold.
        For i = 3 To 40
            Position(frm, i, "Teil " & i, "1", "Stk - Stück", "1", "0,19")
        Next
        Assert.True(Vorschauseiten(frm).Length > 1)
    End Sub

    <Fact>
    Public Sub Drucken_beginnt_mit_der_ersten_Seite_quer()
        Dim frm = XRechnungTests.Vollständig()
        Dim lstQuer As New List(Of Boolean)
        ' Records the Landscape setting of every printed page so that the orientation of the first
        ' page can be checked.
        AddHandler frm.PrintDocument1.PrintPage, Sub(s, e) lstQuer.Add(e.PageSettings.Landscape)
        'Der Druckdialog wird mit OK bestätigt
        Dim tmr As New Timer With {.Interval = 100}
        ' The print dialog is modal, so PerformClick does not return until it closes; the timer
        ' keeps ticking inside the dialog's message loop and confirms any other form that has an
        ' AcceptButton.
        AddHandler tmr.Tick,
            Sub()
                For Each frmOffen As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If frmOffen IsNot frm AndAlso frmOffen.AcceptButton IsNot Nothing Then frmOffen.AcceptButton.PerformClick()
                Next
            End Sub
        tmr.Start()
        frm.DruckenToolStripButton.PerformClick()
        tmr.Stop()
        Assert.True(lstQuer(0))
    End Sub

    <Fact>
    Public Sub Textdokument_druckt_auch_die_letzte_Zeile_nach_einer_vollen_Seite()
        Dim frm = NeuesFormular()
        'Der Handler, den Button1_Click an das Textdocument hängt
        Dim m = frm.GetType.GetMethod("MyDoc_PrintPage", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim doc As New XRechnung.Textdocument(Enumerable.Repeat("Zeile", 300).ToArray)
        AddHandler doc.PrintPage, CType([Delegate].CreateDelegate(GetType(PrintPageEventHandler), frm, m), PrintPageEventHandler)
        Dim intJeSeite = 0
        ' Handlers run in the order they were added, so once the first page has been drawn,
        ' doc.Offset is taken as the number of lines that fit on one page.
        AddHandler doc.PrintPage, Sub(s, e) If intJeSeite = 0 Then intJeSeite = doc.Offset
        doc.PrintController = New PreviewPrintController
        doc.Print()
        'Eine Zeile mehr, als auf die erste Seite passt
        doc.Text = Enumerable.Repeat("Zeile", intJeSeite + 1).ToArray
        Dim controller As New PreviewPrintController
        doc.PrintController = controller
        doc.Print()
        Assert.Equal(2, controller.GetPreviewPageInfo.Length)
    End Sub

End Class
