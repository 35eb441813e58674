''' <summary>
''' Druckdokument mit den Zeilen eines Textes; Offset ist die nächste zu druckende Zeile,
''' PageNumber die Zahl der gedruckten Seiten.
''' </summary>
Public Class Textdocument
    Inherits Printing.PrintDocument

    Public Text() As String
    Public Offset As Integer
    Public PageNumber As Integer

    Public Sub New(ByVal lines() As String)
        Text = lines
    End Sub
End Class
