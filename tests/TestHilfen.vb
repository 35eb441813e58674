Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Hilfen der Tests: das Formular wie beim Start, Ereignisse wie vom Benutzer ausgelöst, und die
''' Antwort auf Meldungsfenster.
''' </summary>
Module TestHilfen

    Public Function NeuesFormular() As XRechnung.frm_XRechnung
        Dim frm As New XRechnung.frm_XRechnung
        frm.Show()
        Return frm
    End Function

    ''' <summary>Ruft die geschützte Methode (OnLeave, OnCellEndEdit ...) eines Steuerelements auf.</summary>
    Public Sub Auslösen(ctl As Control, strMethode As String, e As EventArgs)
        Dim m = ctl.GetType.GetMethod(strMethode, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType}, Nothing)
        m.Invoke(ctl, {e})
    End Sub

    ''' <summary>Der Benutzer tippt einen Text und verlässt das Feld.</summary>
    Public Sub Eingeben(txt As Control, strText As String)
        txt.Text = strText
        Auslösen(txt, "OnLeave", EventArgs.Empty)
    End Sub

    ''' <summary>Der Benutzer trägt einen Wert in eine Zelle der Positionen ein und beendet die Bearbeitung.</summary>
    Public Sub Zelle(frm As XRechnung.frm_XRechnung, intZeile As Integer, intSpalte As Integer, wert As Object)
        With frm.Grid_Details2
            Do While .Rows.Count - 1 <= intZeile
                .Rows.Add()
            Loop
            .Rows(intZeile).Cells(intSpalte).Value = wert
            Auslösen(frm.Grid_Details2, "OnCellEndEdit", New DataGridViewCellEventArgs(intSpalte, intZeile))
        End With
    End Sub

    ''' <summary>Eine ganze Position: Leistung, Menge, Einheit, Einzelpreis, USt-Satz.</summary>
    Public Sub Position(frm As XRechnung.frm_XRechnung, intZeile As Integer, strLeistung As String, strMenge As String, strEinheit As String, strPreis As String, strSatz As String)
        Zelle(frm, intZeile, 0, strLeistung)
        Zelle(frm, intZeile, 1, strMenge)
        Zelle(frm, intZeile, 2, strEinheit)
        Zelle(frm, intZeile, 3, strPreis)
        Zelle(frm, intZeile, 4, strSatz)
    End Sub

    ''' <summary>
    ''' Führt die Aktion aus, beantwortet jedes Meldungsfenster mit OK und gibt die Texte der
    ''' Meldungen zurück.
    ''' </summary>
    Public Function Meldungen(aktion As Action) As List(Of String)
        Dim lstTexte As New List(Of String)
        Dim tmr As New Timer With {.Interval = 50}
        AddHandler tmr.Tick,
            Sub()
                For Each frmOffen As Form In Application.OpenForms.Cast(Of Form).ToList()
                    Dim feld = frmOffen.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                    If feld IsNot Nothing Then
                        lstTexte.Add(CStr(feld.GetValue(frmOffen)))
                        frmOffen.Close()
                    End If
                Next
            End Sub
        tmr.Start()
        Try
            aktion()
        Finally
            tmr.Stop()
            tmr.Dispose()
        End Try
        Return lstTexte
    End Function

End Module
