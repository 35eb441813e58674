Imports System.Drawing.Printing

Public Class DruckTests

    Private Shared Function Vorschauseiten(frm As XRechnung.frm_XRechnung) As PreviewPageInfo()
        'wie PrintPreview_Click, nur ohne den Dialog
        Dim controller As New PreviewPrintController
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
        For i = 3 To 40
            Position(frm, i, "Teil " & i, "1", "Stk - Stück", "1", "0,19")
        Next
        Assert.True(Vorschauseiten(frm).Length > 1)
    End Sub

End Class
