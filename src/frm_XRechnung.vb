' Designer-generated part of a Windows Forms form that holds its control fields, a printing pair
' and a public string table. The constructor calls InitializeComponent, and Dispose releases the
' components container before handing off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_XRechnung
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Construction only runs InitializeComponent. Each WithEvents field stays Nothing until
    ''' something assigns it, and Handles clauses attach only once a value is set.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The component container is released only on an explicit dispose (disposing True) and
            ' only if it was created. The finalizer path skips it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This runs in Finally so the base form is disposed even if releasing the container
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As PrintPreviewDialog
    ''' <summary>
    ''' Bounds are inclusive, so indices 0..25 by 0..1 give 26 rows of two columns, 52 entries, all
    ''' Nothing until filled. It is Public, so other code can change it directly.
    ''' </summary>
    Public tblEinheiten(25, 1) As String
    Friend WithEvents txt_BT_05 As TextBox
    Friend WithEvents PrintPreview As ToolStripButton
    Friend WithEvents txt_BT_TAXScheme As TextBox
    Friend WithEvents KeyCode As ToolStripButton
    Friend WithEvents TabPage8 As TabPage
    Friend WithEvents Grid_Details2 As DataGridView
    Friend WithEvents lbl_Brutto_2 As Label
    Friend WithEvents lbl_USt_2 As Label
    Friend WithEvents lbl_Netto_2 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Grid_Summen2 As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As DataGridViewTextBoxColumn
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    ''' <summary>
    ''' Column5 is the only combo-box column among these grid column fields.
    ''' </summary>
    Friend WithEvents Column5 As DataGridViewComboBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents Hidden As DataGridViewTextBoxColumn
End Class
