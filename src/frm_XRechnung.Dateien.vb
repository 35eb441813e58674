Partial Public Class frm_XRechnung
    Inherits System.Windows.Forms.Form

    'Texte der Eingabefelder beim Start, für Neu (subClear)
    Private dicStarttexte As New Dictionary(Of String, String)

    Private Sub subStarttexte_merken(sender As Object, e As EventArgs) Handles MyBase.Load
        For Each ctl As Control In fEingabefelder()
            If TypeOf ctl Is TextBox Then dicStarttexte(ctl.Name) = ctl.Text
        Next
    End Sub

    ''' <summary>
    ''' Alle Textfelder und Auswahllisten der sieben Reiter.
    ''' </summary>
    Private Function fEingabefelder() As List(Of Control)
        Dim lstFelder As New List(Of Control)
        For Each tabSeite As TabPage In TabControl1.TabPages
            lstFelder.AddRange(tabSeite.Controls.Cast(Of Control).Where(Function(c) TypeOf c Is TextBox OrElse TypeOf c Is ComboBox))
        Next
        Return lstFelder
    End Function

    ''' <summary>
    ''' Grunddaten des Verkäufers: die Felder des Reiters Seller und die Bankdaten BT-84, BT-85.
    ''' </summary>
    Private Function fVerkäuferfelder() As List(Of Control)
        Dim lstFelder As List(Of Control) = TabPage1.Controls.OfType(Of TextBox).Cast(Of Control).ToList
        lstFelder.Add(txt_BT_84)
        lstFelder.Add(txt_BT_85)
        Return lstFelder
    End Function

    ''' <summary>
    ''' Zeigt den Dateidialog und gibt die gewählte Datei zurück, "" bei Abbruch.
    ''' </summary>
    Private Function fDateiwahl(dlgDatei As FileDialog, strFilter As String, strVorschlag As String) As String
        dlgDatei.Filter = strFilter
        dlgDatei.FileName = strVorschlag
        If dlgDatei.ShowDialog = DialogResult.OK Then Return dlgDatei.FileName
        Return ""
    End Function

    Public Sub subXR_speichern()
        Dim strDatei As String = fDateiwahl(SaveFileDialog1, "XML-Dateien (*.xml)|*.xml", "")
        If strDatei <> "" Then subEingaben_speichern(strDatei)
    End Sub

    Public Sub subXR_laden()
        Dim strDatei As String = fDateiwahl(OpenFileDialog1, "XML-Dateien (*.xml)|*.xml", "")
        If strDatei <> "" Then subEingaben_laden(strDatei)
    End Sub

    Public Sub subXSpeichern()
        Dim strDatei As String = fDateiwahl(SaveFileDialog1, "XML-Dateien (*.xml)|*.xml", "Grunddaten.xml")
        If strDatei <> "" Then subGrunddaten_speichern(strDatei)
    End Sub

    Public Sub subXladen()
        Dim strDatei As String = fDateiwahl(OpenFileDialog1, "XML-Dateien (*.xml)|*.xml", "")
        If strDatei <> "" Then subGrunddaten_laden(strDatei)
    End Sub

    Public Sub subEingaben_speichern(strDatei As String)
        subDatei_schreiben(strDatei, fEingabefelder(), True)
    End Sub

    Public Sub subEingaben_laden(strDatei As String)
        subDatei_lesen(strDatei, True)
    End Sub

    Public Sub subGrunddaten_speichern(strDatei As String)
        subDatei_schreiben(strDatei, fVerkäuferfelder(), False)
    End Sub

    Public Sub subGrunddaten_laden(strDatei As String)
        subDatei_lesen(strDatei, False)
    End Sub

    ''' <summary>
    ''' Schreibt die Texte der Felder nach Namen und, wenn verlangt, die Positionen (Spalten 0-8).
    ''' Von der Anlage wird nur der Pfad gespeichert.
    ''' </summary>
    Private Sub subDatei_schreiben(strDatei As String, lstFelder As List(Of Control), blnPositionen As Boolean)
        Dim xEingaben = <Eingaben>
                            <%= From ctl In lstFelder Select <Feld Name=<%= ctl.Name %>><%= ctl.Text %></Feld> %>
                        </Eingaben>
        If blnPositionen Then
            For Each row As DataGridViewRow In Grid_Details2.Rows
                If Not row.IsNewRow Then
                    xEingaben.Add(<Position><%= From intSpalte In Enumerable.Range(0, 9) Select <Zelle><%= row.Cells(intSpalte).Value %></Zelle> %></Position>)
                End If
            Next
        End If
        xEingaben.Save(strDatei)
    End Sub

    ''' <summary>
    ''' Setzt die Texte der Felder aus der Datei ein; mit blnPositionen werden die Positionen ersetzt.
    ''' Die Auswahllisten stehen danach wieder auf demselben Eintrag.
    ''' </summary>
    Private Sub subDatei_lesen(strDatei As String, blnPositionen As Boolean)
        Dim xEingaben = XElement.Load(strDatei, LoadOptions.PreserveWhitespace)
        For Each xFeld In xEingaben.<Feld>
            For Each ctl In Controls.Find(xFeld.@Name, True)
                ctl.Text = xFeld.Value
            Next
        Next
        If blnPositionen Then
            Grid_Details2.Rows.Clear()
            For Each xPosition In xEingaben.<Position>
                Grid_Details2.Rows.Add(xPosition.<Zelle>.Select(Function(x) If(x.Value = "", Nothing, x.Value)).ToArray)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Neu: alle Felder wie beim Start, Positionen und Summen leer, Vorbelegungen wie beim Start.
    ''' </summary>
    Public Sub subClear()
        For Each ctl As Control In fEingabefelder()
            If dicStarttexte.ContainsKey(ctl.Name) Then ctl.Text = dicStarttexte(ctl.Name)
        Next
        Grid_Details2.Rows.Clear()
        subUStSätze2_ermitteln()
        subGrid2_addieren()

        cmb_BT_3.SelectedIndex = 1
        cmb_BT_81.SelectedIndex = 0
        cmb_BT_20.SelectedIndex = 0
        subPflichtelemente()
    End Sub

    Public Sub Anlagenpfad_ermitteln()
        Dim strDatei As String = fDateiwahl(OpenFileDialog1, "PDF-Dateien (*.pdf)|*.pdf", "")
        If strDatei <> "" Then subAnlage_übernehmen(strDatei)
    End Sub

    Public Sub subAnlage_übernehmen(strDatei As String)
        txt_Pfad_Anlage.Text = strDatei
        txt_Dateiname.Text = IO.Path.GetFileName(strDatei)
    End Sub

End Class
