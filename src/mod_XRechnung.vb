''' <summary>
''' Gemeinsame Variablen und Hilfsfunktionen der Formulare.
''' </summary>
Module mod_XRechnung

    'Zahlungsbedingungen: Spalte 0 Text der Auswahl, Spalte 1 XML-Code (gefüllt von subZahlungsbedingungen)
    Public strZahlungsbedingungen(,) As String
    'Ergebnis der Lizenzprüfung fKennwortInName
    Public blnXRechnung_Lizenz As Boolean

    ''' <summary>
    ''' Gibt eine Zahl im Format der aktuellen Kultur ("1.234,50") als Double zurück. Nothing und ""
    ''' ergeben 0, ein Text, der keine Zahl ist (z.B. ein Platzhalter), kommt unverändert zurück.
    ''' </summary>
    Public Function zahl(wert As Object) As Object
        If wert Is Nothing OrElse wert.ToString = "" Then Return 0.0
        If IsNumeric(wert) Then Return CDbl(wert)
        Return wert
    End Function

    ''' <summary>
    ''' Gibt einen Prozentwert als Anteil zurück: "19,00%" und "19%" ergeben 0,19. Ein Wert ohne %
    ''' wird ebenso durch 100 geteilt.
    ''' </summary>
    Public Function ProzentZahl(wert As Object) As Single
        If wert Is Nothing Then Return 0
        Dim strWert As String = wert.ToString.Trim.TrimEnd("%"c)
        If Not IsNumeric(strWert) Then Return 0
        Return CSng(CDbl(strWert) / 100)
    End Function

    ''' <summary>
    ''' Rundet kaufmännisch auf Cent (ab 5 von null weg), in Decimal gerechnet: 1,005 ergibt 1,01.
    ''' </summary>
    Public Function Rund(x As Double) As Double
        Return CDbl(Math.Round(CDec(x), 2, MidpointRounding.AwayFromZero))
    End Function

    ''' <summary>
    ''' Betrag eines Feldes; ein Feld, das noch seinen Platzhalter zeigt, zählt 0.
    ''' </summary>
    Public Function fBetrag(wert As Object) As Double
        Dim objZahl As Object = zahl(wert)
        If IsNumeric(objZahl) Then Return CDbl(objZahl)
        Return 0
    End Function

    Public Sub subKennwortspeichern(Firma As String, Benutzername As String, Key As String)
        My.Settings.Firma = Firma
        My.Settings.Benutzername = Benutzername
        My.Settings.Key = Key
        My.Settings.Save()
    End Sub

End Module
