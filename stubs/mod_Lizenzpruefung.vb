' STAND-IN: the maker's licence key check is not part of these files. This replacement only lets
' the program run: it refuses every key, so blnXRechnung_Lizenz is always False.
Module mod_Lizenzpruefung

    Public Sub fKennwortInName(ByVal strKey As String)
        blnXRechnung_Lizenz = False
    End Sub

End Module
