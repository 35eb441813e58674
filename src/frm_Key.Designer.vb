<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Key
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Key))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_Firma = New System.Windows.Forms.TextBox()
        Me.txt_Benutzername = New System.Windows.Forms.TextBox()
        Me.txtKey = New System.Windows.Forms.TextBox()
        Me.btn_OK = New System.Windows.Forms.Button()
        Me.btn_Abbrechen = New System.Windows.Forms.Button()
        Me.lbl_Lizenzinfo = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(26, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Firma"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(26, 106)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 20)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Benutzername"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(26, 170)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 20)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Schlüssel"
        '
        'txt_Firma
        '
        Me.txt_Firma.Location = New System.Drawing.Point(184, 41)
        Me.txt_Firma.Name = "txt_Firma"
        Me.txt_Firma.Size = New System.Drawing.Size(230, 27)
        Me.txt_Firma.TabIndex = 3
        '
        'txt_Benutzername
        '
        Me.txt_Benutzername.Location = New System.Drawing.Point(184, 103)
        Me.txt_Benutzername.Name = "txt_Benutzername"
        Me.txt_Benutzername.Size = New System.Drawing.Size(230, 27)
        Me.txt_Benutzername.TabIndex = 4
        '
        'txtKey
        '
        Me.txtKey.Location = New System.Drawing.Point(184, 170)
        Me.txtKey.Name = "txtKey"
        Me.txtKey.Size = New System.Drawing.Size(230, 27)
        Me.txtKey.TabIndex = 5
        '
        'btn_OK
        '
        Me.btn_OK.Location = New System.Drawing.Point(26, 293)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(177, 47)
        Me.btn_OK.TabIndex = 6
        Me.btn_OK.Text = "OK"
        Me.btn_OK.UseVisualStyleBackColor = True
        '
        'btn_Abbrechen
        '
        Me.btn_Abbrechen.Location = New System.Drawing.Point(237, 293)
        Me.btn_Abbrechen.Name = "btn_Abbrechen"
        Me.btn_Abbrechen.Size = New System.Drawing.Size(177, 47)
        Me.btn_Abbrechen.TabIndex = 7
        Me.btn_Abbrechen.Text = "Abbrechen"
        Me.btn_Abbrechen.UseVisualStyleBackColor = True
        '
        'lbl_Lizenzinfo
        '
        Me.lbl_Lizenzinfo.Location = New System.Drawing.Point(26, 239)
        Me.lbl_Lizenzinfo.Name = "lbl_Lizenzinfo"
        Me.lbl_Lizenzinfo.Size = New System.Drawing.Size(388, 28)
        Me.lbl_Lizenzinfo.TabIndex = 8
        Me.lbl_Lizenzinfo.Text = "Lizenzinfo"
        '
        'frm_Key
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(501, 382)
        Me.Controls.Add(Me.lbl_Lizenzinfo)
        Me.Controls.Add(Me.btn_Abbrechen)
        Me.Controls.Add(Me.btn_OK)
        Me.Controls.Add(Me.txtKey)
        Me.Controls.Add(Me.txt_Benutzername)
        Me.Controls.Add(Me.txt_Firma)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_Key"
        Me.Text = "Benutzerdaten"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_Firma As System.Windows.Forms.TextBox
    Friend WithEvents txt_Benutzername As System.Windows.Forms.TextBox
    Friend WithEvents txtKey As System.Windows.Forms.TextBox
    Friend WithEvents btn_OK As System.Windows.Forms.Button
    Friend WithEvents btn_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents lbl_Lizenzinfo As System.Windows.Forms.Label
End Class
