Partial Class frm_XRechnung
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_XRechnung))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.txt_BT_40 = New System.Windows.Forms.TextBox()
        Me.cmd_Seller_speichern = New System.Windows.Forms.Button()
        Me.cmd_seller_öffnen = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_BT_29 = New System.Windows.Forms.TextBox()
        Me.txt_BT_41 = New System.Windows.Forms.TextBox()
        Me.txt_BT_43 = New System.Windows.Forms.TextBox()
        Me.txt_BT_42 = New System.Windows.Forms.TextBox()
        Me.txt_BT_38 = New System.Windows.Forms.TextBox()
        Me.txt_BT_32 = New System.Windows.Forms.TextBox()
        Me.txt_BT_31 = New System.Windows.Forms.TextBox()
        Me.txt_BT_35 = New System.Windows.Forms.TextBox()
        Me.txt_BT_37 = New System.Windows.Forms.TextBox()
        Me.txt_BT_34 = New System.Windows.Forms.TextBox()
        Me.txt_BT_27 = New System.Windows.Forms.TextBox()
        Me.txt_BT_28 = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_BT_46 = New System.Windows.Forms.TextBox()
        Me.txt_BT_56 = New System.Windows.Forms.TextBox()
        Me.txt_BT_58 = New System.Windows.Forms.TextBox()
        Me.txt_BT_57 = New System.Windows.Forms.TextBox()
        Me.txt_BT_53 = New System.Windows.Forms.TextBox()
        Me.txt_BT_48 = New System.Windows.Forms.TextBox()
        Me.txt_BT_50 = New System.Windows.Forms.TextBox()
        Me.txt_BT_52 = New System.Windows.Forms.TextBox()
        Me.txt_BT_49 = New System.Windows.Forms.TextBox()
        Me.txt_BT_45 = New System.Windows.Forms.TextBox()
        Me.txt_BT_44 = New System.Windows.Forms.TextBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt_BT_TAXScheme = New System.Windows.Forms.TextBox()
        Me.txt_BT_05 = New System.Windows.Forms.TextBox()
        Me.cmb_BT_3 = New System.Windows.Forms.ComboBox()
        Me.txt_BT_73 = New System.Windows.Forms.TextBox()
        Me.txt_BT_74 = New System.Windows.Forms.TextBox()
        Me.txt_BT_72 = New System.Windows.Forms.TextBox()
        Me.txt_BT_02 = New System.Windows.Forms.TextBox()
        Me.txt_BT_26 = New System.Windows.Forms.TextBox()
        Me.txt_BT_01 = New System.Windows.Forms.TextBox()
        Me.txt_BT_10 = New System.Windows.Forms.TextBox()
        Me.txt_BT_13 = New System.Windows.Forms.TextBox()
        Me.txt_BT_25 = New System.Windows.Forms.TextBox()
        Me.txt_BT_11 = New System.Windows.Forms.TextBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmb_BT_20 = New System.Windows.Forms.ComboBox()
        Me.cmb_BT_81 = New System.Windows.Forms.ComboBox()
        Me.txt_BT_85 = New System.Windows.Forms.TextBox()
        Me.txt_BT_83 = New System.Windows.Forms.TextBox()
        Me.txt_BT_84 = New System.Windows.Forms.TextBox()
        Me.txt_BT_59 = New System.Windows.Forms.TextBox()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lbl_Brutto_2 = New System.Windows.Forms.Label()
        Me.lbl_USt_2 = New System.Windows.Forms.Label()
        Me.lbl_Netto_2 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Grid_Summen2 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Grid_Details2 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hidden = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txt_BT_22_Betrag = New System.Windows.Forms.TextBox()
        Me.txt_BT_115 = New System.Windows.Forms.TextBox()
        Me.txt_BT_113 = New System.Windows.Forms.TextBox()
        Me.txt_Brutto_nach_Zuschlag = New System.Windows.Forms.TextBox()
        Me.txt_BT_022 = New System.Windows.Forms.TextBox()
        Me.txt_BT_136_Brutto = New System.Windows.Forms.TextBox()
        Me.txt_pauschaler_Nachlass = New System.Windows.Forms.TextBox()
        Me.txt_BT_136_Netto = New System.Windows.Forms.TextBox()
        Me.txt_BT_136_USt_Satz = New System.Windows.Forms.TextBox()
        Me.txt_BT_136_USt = New System.Windows.Forms.TextBox()
        Me.txt_BT_22 = New System.Windows.Forms.TextBox()
        Me.txt_BT_115_Text = New System.Windows.Forms.TextBox()
        Me.txt_BT_113_Text = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.txt_BT_112 = New System.Windows.Forms.TextBox()
        Me.txt_BT_110 = New System.Windows.Forms.TextBox()
        Me.txt_BT_109 = New System.Windows.Forms.TextBox()
        Me.txt_BT_112_Text = New System.Windows.Forms.TextBox()
        Me.txt_BT_110_Text = New System.Windows.Forms.TextBox()
        Me.txt_BT_109_Text = New System.Windows.Forms.TextBox()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txt_Anlage_löschen = New System.Windows.Forms.Button()
        Me.txt_Dateiname = New System.Windows.Forms.TextBox()
        Me.txt_Pfad_Anlage = New System.Windows.Forms.TextBox()
        Me.cmd_Anlagen_hinzufügen = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.NeuToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ÖffnenToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.SpeichernToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.PrintPreview = New System.Windows.Forms.ToolStripButton()
        Me.DruckenToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.HilfeToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.KeyCode = New System.Windows.Forms.ToolStripButton()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        CType(Me.Grid_Summen2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid_Details2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Location = New System.Drawing.Point(12, 51)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1182, 543)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.PeachPuff
        Me.TabPage1.Controls.Add(Me.txt_BT_40)
        Me.TabPage1.Controls.Add(Me.cmd_Seller_speichern)
        Me.TabPage1.Controls.Add(Me.cmd_seller_öffnen)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.txt_BT_29)
        Me.TabPage1.Controls.Add(Me.txt_BT_41)
        Me.TabPage1.Controls.Add(Me.txt_BT_43)
        Me.TabPage1.Controls.Add(Me.txt_BT_42)
        Me.TabPage1.Controls.Add(Me.txt_BT_38)
        Me.TabPage1.Controls.Add(Me.txt_BT_32)
        Me.TabPage1.Controls.Add(Me.txt_BT_31)
        Me.TabPage1.Controls.Add(Me.txt_BT_35)
        Me.TabPage1.Controls.Add(Me.txt_BT_37)
        Me.TabPage1.Controls.Add(Me.txt_BT_34)
        Me.TabPage1.Controls.Add(Me.txt_BT_27)
        Me.TabPage1.Controls.Add(Me.txt_BT_28)
        Me.TabPage1.Location = New System.Drawing.Point(4, 29)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1174, 510)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Seller"
        '
        'txt_BT_40
        '
        Me.txt_BT_40.Location = New System.Drawing.Point(695, 244)
        Me.txt_BT_40.Name = "txt_BT_40"
        Me.txt_BT_40.ReadOnly = True
        Me.txt_BT_40.Size = New System.Drawing.Size(63, 27)
        Me.txt_BT_40.TabIndex = 22
        Me.txt_BT_40.Text = "DE"
        '
        'cmd_Seller_speichern
        '
        Me.cmd_Seller_speichern.Location = New System.Drawing.Point(877, 296)
        Me.cmd_Seller_speichern.Name = "cmd_Seller_speichern"
        Me.cmd_Seller_speichern.Size = New System.Drawing.Size(174, 77)
        Me.cmd_Seller_speichern.TabIndex = 21
        Me.cmd_Seller_speichern.Text = "Grunddaten des Verkäufers speichen (einschl. IBAN)"
        Me.cmd_Seller_speichern.UseVisualStyleBackColor = True
        '
        'cmd_seller_öffnen
        '
        Me.cmd_seller_öffnen.Location = New System.Drawing.Point(877, 74)
        Me.cmd_seller_öffnen.Name = "cmd_seller_öffnen"
        Me.cmd_seller_öffnen.Size = New System.Drawing.Size(174, 74)
        Me.cmd_seller_öffnen.TabIndex = 20
        Me.cmd_seller_öffnen.Text = "Grunddaten des Verkäufers laden (einschl. IBAN)"
        Me.cmd_seller_öffnen.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.Label1.Location = New System.Drawing.Point(23, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(735, 27)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Verkäufer"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_BT_29
        '
        Me.txt_BT_29.Location = New System.Drawing.Point(23, 338)
        Me.txt_BT_29.Name = "txt_BT_29"
        Me.txt_BT_29.Size = New System.Drawing.Size(735, 27)
        Me.txt_BT_29.TabIndex = 8
        Me.txt_BT_29.Text = "BT-29 Kennung (z.B. Kreditorennummer)"
        '
        'txt_BT_41
        '
        Me.txt_BT_41.Location = New System.Drawing.Point(23, 385)
        Me.txt_BT_41.Name = "txt_BT_41"
        Me.txt_BT_41.Size = New System.Drawing.Size(735, 27)
        Me.txt_BT_41.TabIndex = 9
        Me.txt_BT_41.Text = "BT-41 Kontakt (Name)"
        '
        'txt_BT_43
        '
        Me.txt_BT_43.Location = New System.Drawing.Point(352, 429)
        Me.txt_BT_43.Name = "txt_BT_43"
        Me.txt_BT_43.Size = New System.Drawing.Size(406, 27)
        Me.txt_BT_43.TabIndex = 11
        Me.txt_BT_43.Text = "BT-43 Kontakt (Email)"
        '
        'txt_BT_42
        '
        Me.txt_BT_42.Location = New System.Drawing.Point(23, 429)
        Me.txt_BT_42.Name = "txt_BT_42"
        Me.txt_BT_42.Size = New System.Drawing.Size(264, 27)
        Me.txt_BT_42.TabIndex = 10
        Me.txt_BT_42.Text = "BT-42 Kontakt (Telefon)"
        '
        'txt_BT_38
        '
        Me.txt_BT_38.Location = New System.Drawing.Point(23, 244)
        Me.txt_BT_38.Name = "txt_BT_38"
        Me.txt_BT_38.Size = New System.Drawing.Size(132, 27)
        Me.txt_BT_38.TabIndex = 5
        Me.txt_BT_38.Text = "BT-38 Postleitzahl"
        '
        'txt_BT_32
        '
        Me.txt_BT_32.Location = New System.Drawing.Point(494, 293)
        Me.txt_BT_32.Name = "txt_BT_32"
        Me.txt_BT_32.Size = New System.Drawing.Size(264, 27)
        Me.txt_BT_32.TabIndex = 12
        Me.txt_BT_32.Text = "BT-32 Steuernummer"
        '
        'txt_BT_31
        '
        Me.txt_BT_31.Location = New System.Drawing.Point(23, 293)
        Me.txt_BT_31.Name = "txt_BT_31"
        Me.txt_BT_31.Size = New System.Drawing.Size(264, 27)
        Me.txt_BT_31.TabIndex = 7
        Me.txt_BT_31.Text = "BT-31 Umsatzsteuer ID"
        '
        'txt_BT_35
        '
        Me.txt_BT_35.Location = New System.Drawing.Point(23, 202)
        Me.txt_BT_35.Name = "txt_BT_35"
        Me.txt_BT_35.Size = New System.Drawing.Size(735, 27)
        Me.txt_BT_35.TabIndex = 4
        Me.txt_BT_35.Text = "BT-35 Straße und Hausnummer"
        '
        'txt_BT_37
        '
        Me.txt_BT_37.Location = New System.Drawing.Point(170, 244)
        Me.txt_BT_37.Name = "txt_BT_37"
        Me.txt_BT_37.Size = New System.Drawing.Size(501, 27)
        Me.txt_BT_37.TabIndex = 6
        Me.txt_BT_37.Text = "BT-37 Ort"
        '
        'txt_BT_34
        '
        Me.txt_BT_34.Location = New System.Drawing.Point(23, 160)
        Me.txt_BT_34.Name = "txt_BT_34"
        Me.txt_BT_34.Size = New System.Drawing.Size(735, 27)
        Me.txt_BT_34.TabIndex = 3
        Me.txt_BT_34.Text = "BT-34 elektronische Adresse des leistenden Unternehmens (Email)"
        '
        'txt_BT_27
        '
        Me.txt_BT_27.Location = New System.Drawing.Point(23, 72)
        Me.txt_BT_27.Name = "txt_BT_27"
        Me.txt_BT_27.Size = New System.Drawing.Size(735, 27)
        Me.txt_BT_27.TabIndex = 1
        Me.txt_BT_27.Text = "BT-27 Registername des leistenden Unternehmens"
        '
        'txt_BT_28
        '
        Me.txt_BT_28.Location = New System.Drawing.Point(23, 115)
        Me.txt_BT_28.Name = "txt_BT_28"
        Me.txt_BT_28.Size = New System.Drawing.Size(735, 27)
        Me.txt_BT_28.TabIndex = 2
        Me.txt_BT_28.Text = "BT-28 Handelsname des leistenden Unternehmens"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.IndianRed
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.txt_BT_46)
        Me.TabPage2.Controls.Add(Me.txt_BT_56)
        Me.TabPage2.Controls.Add(Me.txt_BT_58)
        Me.TabPage2.Controls.Add(Me.txt_BT_57)
        Me.TabPage2.Controls.Add(Me.txt_BT_53)
        Me.TabPage2.Controls.Add(Me.txt_BT_48)
        Me.TabPage2.Controls.Add(Me.txt_BT_50)
        Me.TabPage2.Controls.Add(Me.txt_BT_52)
        Me.TabPage2.Controls.Add(Me.txt_BT_49)
        Me.TabPage2.Controls.Add(Me.txt_BT_45)
        Me.TabPage2.Controls.Add(Me.txt_BT_44)
        Me.TabPage2.Location = New System.Drawing.Point(4, 29)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1174, 510)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Buyer"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.Label5.Location = New System.Drawing.Point(33, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(740, 27)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Käufer"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_BT_46
        '
        Me.txt_BT_46.Location = New System.Drawing.Point(32, 337)
        Me.txt_BT_46.Name = "txt_BT_46"
        Me.txt_BT_46.Size = New System.Drawing.Size(740, 27)
        Me.txt_BT_46.TabIndex = 15
        Me.txt_BT_46.Text = "BT-46 Kennung (z.B. Kreditorennummer)"
        '
        'txt_BT_56
        '
        Me.txt_BT_56.Location = New System.Drawing.Point(32, 384)
        Me.txt_BT_56.Name = "txt_BT_56"
        Me.txt_BT_56.Size = New System.Drawing.Size(740, 27)
        Me.txt_BT_56.TabIndex = 16
        Me.txt_BT_56.Text = "BT-56 Kontakt (Name)"
        '
        'txt_BT_58
        '
        Me.txt_BT_58.Location = New System.Drawing.Point(396, 428)
        Me.txt_BT_58.Name = "txt_BT_58"
        Me.txt_BT_58.Size = New System.Drawing.Size(376, 27)
        Me.txt_BT_58.TabIndex = 18
        Me.txt_BT_58.Text = "BT-58 Kontakt (Email)"
        '
        'txt_BT_57
        '
        Me.txt_BT_57.Location = New System.Drawing.Point(32, 428)
        Me.txt_BT_57.Name = "txt_BT_57"
        Me.txt_BT_57.Size = New System.Drawing.Size(264, 27)
        Me.txt_BT_57.TabIndex = 17
        Me.txt_BT_57.Text = "BT-57 Kontakt (Telefon)"
        '
        'txt_BT_53
        '
        Me.txt_BT_53.Location = New System.Drawing.Point(32, 243)
        Me.txt_BT_53.Name = "txt_BT_53"
        Me.txt_BT_53.Size = New System.Drawing.Size(158, 27)
        Me.txt_BT_53.TabIndex = 12
        Me.txt_BT_53.Text = "BT-53 Postleitzahl"
        '
        'txt_BT_48
        '
        Me.txt_BT_48.Location = New System.Drawing.Point(32, 292)
        Me.txt_BT_48.Name = "txt_BT_48"
        Me.txt_BT_48.Size = New System.Drawing.Size(264, 27)
        Me.txt_BT_48.TabIndex = 14
        Me.txt_BT_48.Text = "BT-48 Umsatzsteuer ID"
        '
        'txt_BT_50
        '
        Me.txt_BT_50.Location = New System.Drawing.Point(32, 201)
        Me.txt_BT_50.Name = "txt_BT_50"
        Me.txt_BT_50.Size = New System.Drawing.Size(740, 27)
        Me.txt_BT_50.TabIndex = 11
        Me.txt_BT_50.Text = "BT-50 Straße und Hausnummer"
        '
        'txt_BT_52
        '
        Me.txt_BT_52.Location = New System.Drawing.Point(212, 243)
        Me.txt_BT_52.Name = "txt_BT_52"
        Me.txt_BT_52.Size = New System.Drawing.Size(560, 27)
        Me.txt_BT_52.TabIndex = 13
        Me.txt_BT_52.Text = "BT-52 Ort"
        '
        'txt_BT_49
        '
        Me.txt_BT_49.Location = New System.Drawing.Point(32, 159)
        Me.txt_BT_49.Name = "txt_BT_49"
        Me.txt_BT_49.Size = New System.Drawing.Size(740, 27)
        Me.txt_BT_49.TabIndex = 10
        Me.txt_BT_49.Text = "BT-49 elektronische Adresse des Rechnungsempfängers (z.B. Email)"
        '
        'txt_BT_45
        '
        Me.txt_BT_45.Location = New System.Drawing.Point(33, 112)
        Me.txt_BT_45.Name = "txt_BT_45"
        Me.txt_BT_45.Size = New System.Drawing.Size(739, 27)
        Me.txt_BT_45.TabIndex = 9
        Me.txt_BT_45.Text = "BT-45 Handelsname des Rechnungsempfängers"
        '
        'txt_BT_44
        '
        Me.txt_BT_44.Location = New System.Drawing.Point(32, 67)
        Me.txt_BT_44.Name = "txt_BT_44"
        Me.txt_BT_44.Size = New System.Drawing.Size(740, 27)
        Me.txt_BT_44.TabIndex = 8
        Me.txt_BT_44.Text = "BT-44 Registername des Rechnungsempfängers "
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.YellowGreen
        Me.TabPage3.Controls.Add(Me.Label6)
        Me.TabPage3.Controls.Add(Me.txt_BT_TAXScheme)
        Me.TabPage3.Controls.Add(Me.txt_BT_05)
        Me.TabPage3.Controls.Add(Me.cmb_BT_3)
        Me.TabPage3.Controls.Add(Me.txt_BT_73)
        Me.TabPage3.Controls.Add(Me.txt_BT_74)
        Me.TabPage3.Controls.Add(Me.txt_BT_72)
        Me.TabPage3.Controls.Add(Me.txt_BT_02)
        Me.TabPage3.Controls.Add(Me.txt_BT_26)
        Me.TabPage3.Controls.Add(Me.txt_BT_01)
        Me.TabPage3.Controls.Add(Me.txt_BT_10)
        Me.TabPage3.Controls.Add(Me.txt_BT_13)
        Me.TabPage3.Controls.Add(Me.txt_BT_25)
        Me.TabPage3.Controls.Add(Me.txt_BT_11)
        Me.TabPage3.Location = New System.Drawing.Point(4, 29)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1174, 510)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Rechnungsdaten"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.Label6.Location = New System.Drawing.Point(39, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(740, 27)
        Me.Label6.TabIndex = 49
        Me.Label6.Text = "Rechnungsdaten"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_BT_TAXScheme
        '
        Me.txt_BT_TAXScheme.Location = New System.Drawing.Point(679, 240)
        Me.txt_BT_TAXScheme.Name = "txt_BT_TAXScheme"
        Me.txt_BT_TAXScheme.ReadOnly = True
        Me.txt_BT_TAXScheme.Size = New System.Drawing.Size(103, 27)
        Me.txt_BT_TAXScheme.TabIndex = 41
        Me.txt_BT_TAXScheme.TabStop = False
        Me.txt_BT_TAXScheme.Text = "VAT"
        '
        'txt_BT_05
        '
        Me.txt_BT_05.Enabled = False
        Me.txt_BT_05.Location = New System.Drawing.Point(518, 242)
        Me.txt_BT_05.Name = "txt_BT_05"
        Me.txt_BT_05.ReadOnly = True
        Me.txt_BT_05.Size = New System.Drawing.Size(133, 27)
        Me.txt_BT_05.TabIndex = 40
        Me.txt_BT_05.Text = "EUR"
        '
        'cmb_BT_3
        '
        Me.cmb_BT_3.FormattingEnabled = True
        Me.cmb_BT_3.Items.AddRange(New Object() {"326 - Partial Invoice / Teilrechnung", "380 - Commercial Invoice / Rechnung", "384 - Corrected Invoice / Korrektturrechnung", "875 - Partial Construction Invoice / Teilrechnung Bau", "876 - Partial final construction Invoice / Teilschlussrechnung Bau", "877 - Final construction Invoice / Schlussrechnung Bau"})
        Me.cmb_BT_3.Location = New System.Drawing.Point(38, 108)
        Me.cmb_BT_3.Name = "cmb_BT_3"
        Me.cmb_BT_3.Size = New System.Drawing.Size(744, 28)
        Me.cmb_BT_3.TabIndex = 30
        Me.cmb_BT_3.Text = "BT-3 Rechnungsart"
        '
        'txt_BT_73
        '
        Me.txt_BT_73.Location = New System.Drawing.Point(38, 363)
        Me.txt_BT_73.Name = "txt_BT_73"
        Me.txt_BT_73.Size = New System.Drawing.Size(264, 27)
        Me.txt_BT_73.TabIndex = 44
        Me.txt_BT_73.Text = "BT-73 Abrechnungszeitraum von"
        '
        'txt_BT_74
        '
        Me.txt_BT_74.Location = New System.Drawing.Point(518, 363)
        Me.txt_BT_74.Name = "txt_BT_74"
        Me.txt_BT_74.Size = New System.Drawing.Size(264, 27)
        Me.txt_BT_74.TabIndex = 46
        Me.txt_BT_74.Text = "BT-74 Abrechnungszeitraum bis"
        '
        'txt_BT_72
        '
        Me.txt_BT_72.Location = New System.Drawing.Point(38, 411)
        Me.txt_BT_72.Name = "txt_BT_72"
        Me.txt_BT_72.Size = New System.Drawing.Size(593, 27)
        Me.txt_BT_72.TabIndex = 48
        Me.txt_BT_72.Text = "BT-72 Leistungszeitpunkt / Datum der Lieferung"
        '
        'txt_BT_02
        '
        Me.txt_BT_02.Location = New System.Drawing.Point(518, 289)
        Me.txt_BT_02.Name = "txt_BT_02"
        Me.txt_BT_02.Size = New System.Drawing.Size(264, 27)
        Me.txt_BT_02.TabIndex = 42
        Me.txt_BT_02.Text = "BT-02 Rechnungsdatum"
        '
        'txt_BT_26
        '
        Me.txt_BT_26.Location = New System.Drawing.Point(431, 156)
        Me.txt_BT_26.Name = "txt_BT_26"
        Me.txt_BT_26.Size = New System.Drawing.Size(351, 27)
        Me.txt_BT_26.TabIndex = 34
        Me.txt_BT_26.Text = "BT-26 Datum der vorausgegangenen Rechnung"
        '
        'txt_BT_01
        '
        Me.txt_BT_01.Location = New System.Drawing.Point(38, 289)
        Me.txt_BT_01.Name = "txt_BT_01"
        Me.txt_BT_01.Size = New System.Drawing.Size(414, 27)
        Me.txt_BT_01.TabIndex = 40
        Me.txt_BT_01.Text = "BT-01 Rechnungsnummer"
        '
        'txt_BT_10
        '
        Me.txt_BT_10.Location = New System.Drawing.Point(38, 198)
        Me.txt_BT_10.Name = "txt_BT_10"
        Me.txt_BT_10.Size = New System.Drawing.Size(744, 27)
        Me.txt_BT_10.TabIndex = 36
        Me.txt_BT_10.Text = "BT-10 Kundenreferenz / Leitweg ID"
        '
        'txt_BT_13
        '
        Me.txt_BT_13.Location = New System.Drawing.Point(39, 242)
        Me.txt_BT_13.Name = "txt_BT_13"
        Me.txt_BT_13.Size = New System.Drawing.Size(413, 27)
        Me.txt_BT_13.TabIndex = 38
        Me.txt_BT_13.Text = "BT-13 Bestellnummer"
        '
        'txt_BT_25
        '
        Me.txt_BT_25.Location = New System.Drawing.Point(38, 156)
        Me.txt_BT_25.Name = "txt_BT_25"
        Me.txt_BT_25.Size = New System.Drawing.Size(355, 27)
        Me.txt_BT_25.TabIndex = 32
        Me.txt_BT_25.Text = "BT-25 Kennung der vorausgegangenen Rechnung"
        '
        'txt_BT_11
        '
        Me.txt_BT_11.Location = New System.Drawing.Point(38, 64)
        Me.txt_BT_11.Name = "txt_BT_11"
        Me.txt_BT_11.Size = New System.Drawing.Size(744, 27)
        Me.txt_BT_11.TabIndex = 28
        Me.txt_BT_11.Text = "BT-11 Projektreferenz"
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.Gold
        Me.TabPage4.Controls.Add(Me.Label7)
        Me.TabPage4.Controls.Add(Me.cmb_BT_20)
        Me.TabPage4.Controls.Add(Me.cmb_BT_81)
        Me.TabPage4.Controls.Add(Me.txt_BT_85)
        Me.TabPage4.Controls.Add(Me.txt_BT_83)
        Me.TabPage4.Controls.Add(Me.txt_BT_84)
        Me.TabPage4.Controls.Add(Me.txt_BT_59)
        Me.TabPage4.Location = New System.Drawing.Point(4, 29)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1174, 510)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Zahlungsinformationen"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.Label7.Location = New System.Drawing.Point(35, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(595, 27)
        Me.Label7.TabIndex = 50
        Me.Label7.Text = "Zahlungsinformationen"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_BT_20
        '
        Me.cmb_BT_20.FormattingEnabled = True
        Me.cmb_BT_20.Location = New System.Drawing.Point(35, 279)
        Me.cmb_BT_20.Name = "cmb_BT_20"
        Me.cmb_BT_20.Size = New System.Drawing.Size(595, 28)
        Me.cmb_BT_20.TabIndex = 47
        Me.cmb_BT_20.Text = "cmb_BT_20"
        '
        'cmb_BT_81
        '
        Me.cmb_BT_81.FormattingEnabled = True
        Me.cmb_BT_81.Items.AddRange(New Object() {"31 - IBAN Überweisung", "10 - Bar", "54 - Kreditkarte", "58 - Lastschrift SEPA"})
        Me.cmb_BT_81.Location = New System.Drawing.Point(35, 52)
        Me.cmb_BT_81.Name = "cmb_BT_81"
        Me.cmb_BT_81.Size = New System.Drawing.Size(593, 28)
        Me.cmb_BT_81.TabIndex = 38
        Me.cmb_BT_81.Text = "cmb_BT_81"
        '
        'txt_BT_85
        '
        Me.txt_BT_85.Location = New System.Drawing.Point(35, 187)
        Me.txt_BT_85.Name = "txt_BT_85"
        Me.txt_BT_85.Size = New System.Drawing.Size(593, 27)
        Me.txt_BT_85.TabIndex = 43
        Me.txt_BT_85.Text = "BT-85 Kontoinhaber"
        '
        'txt_BT_83
        '
        Me.txt_BT_83.Location = New System.Drawing.Point(36, 231)
        Me.txt_BT_83.Name = "txt_BT_83"
        Me.txt_BT_83.Size = New System.Drawing.Size(594, 27)
        Me.txt_BT_83.TabIndex = 45
        Me.txt_BT_83.Text = "BT-83 Verwendungszweck"
        '
        'txt_BT_84
        '
        Me.txt_BT_84.Location = New System.Drawing.Point(35, 145)
        Me.txt_BT_84.Name = "txt_BT_84"
        Me.txt_BT_84.Size = New System.Drawing.Size(593, 27)
        Me.txt_BT_84.TabIndex = 41
        Me.txt_BT_84.Text = "BT-84 Kontonummer IBAN"
        '
        'txt_BT_59
        '
        Me.txt_BT_59.Location = New System.Drawing.Point(36, 97)
        Me.txt_BT_59.Name = "txt_BT_59"
        Me.txt_BT_59.Size = New System.Drawing.Size(594, 27)
        Me.txt_BT_59.TabIndex = 40
        Me.txt_BT_59.Text = "BT-59 Zahlungsempfänger, wenn abweichend"
        '
        'TabPage8
        '
        Me.TabPage8.BackColor = System.Drawing.Color.RosyBrown
        Me.TabPage8.Controls.Add(Me.Label11)
        Me.TabPage8.Controls.Add(Me.lbl_Brutto_2)
        Me.TabPage8.Controls.Add(Me.lbl_USt_2)
        Me.TabPage8.Controls.Add(Me.lbl_Netto_2)
        Me.TabPage8.Controls.Add(Me.Label8)
        Me.TabPage8.Controls.Add(Me.Label9)
        Me.TabPage8.Controls.Add(Me.Label10)
        Me.TabPage8.Controls.Add(Me.Grid_Summen2)
        Me.TabPage8.Controls.Add(Me.Grid_Details2)
        Me.TabPage8.Location = New System.Drawing.Point(4, 29)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(1174, 510)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Rechnungspositionen"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.Label11.Location = New System.Drawing.Point(6, 3)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(1162, 27)
        Me.Label11.TabIndex = 51
        Me.Label11.Text = "Rechnungspositionen"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Brutto_2
        '
        Me.lbl_Brutto_2.Location = New System.Drawing.Point(968, 440)
        Me.lbl_Brutto_2.Name = "lbl_Brutto_2"
        Me.lbl_Brutto_2.Size = New System.Drawing.Size(171, 20)
        Me.lbl_Brutto_2.TabIndex = 17
        Me.lbl_Brutto_2.Text = "0,00"
        Me.lbl_Brutto_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_USt_2
        '
        Me.lbl_USt_2.Location = New System.Drawing.Point(968, 400)
        Me.lbl_USt_2.Name = "lbl_USt_2"
        Me.lbl_USt_2.Size = New System.Drawing.Size(171, 20)
        Me.lbl_USt_2.TabIndex = 16
        Me.lbl_USt_2.Text = "0,00"
        Me.lbl_USt_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Netto_2
        '
        Me.lbl_Netto_2.Location = New System.Drawing.Point(968, 365)
        Me.lbl_Netto_2.Name = "lbl_Netto_2"
        Me.lbl_Netto_2.Size = New System.Drawing.Size(171, 20)
        Me.lbl_Netto_2.TabIndex = 15
        Me.lbl_Netto_2.Text = "0,00"
        Me.lbl_Netto_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(761, 400)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(152, 20)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Summe Umsatzsteuer"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(761, 440)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(104, 20)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "Summe Brutto"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(761, 365)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(101, 20)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "Summe Netto"
        '
        'Grid_Summen2
        '
        Me.Grid_Summen2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid_Summen2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9})
        Me.Grid_Summen2.Location = New System.Drawing.Point(6, 350)
        Me.Grid_Summen2.Name = "Grid_Summen2"
        Me.Grid_Summen2.RowHeadersWidth = 51
        Me.Grid_Summen2.RowTemplate.Height = 29
        Me.Grid_Summen2.Size = New System.Drawing.Size(429, 153)
        Me.Grid_Summen2.TabIndex = 11
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "USt-Satz"
        Me.DataGridViewTextBoxColumn7.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Width = 125
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Netto"
        Me.DataGridViewTextBoxColumn8.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Width = 125
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "Steuerbetrag"
        Me.DataGridViewTextBoxColumn9.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Width = 125
        '
        'Grid_Details2
        '
        Me.Grid_Details2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid_Details2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2, Me.Column7, Me.Column5, Me.Column6, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.Hidden})
        Me.Grid_Details2.Location = New System.Drawing.Point(6, 43)
        Me.Grid_Details2.Name = "Grid_Details2"
        Me.Grid_Details2.RowHeadersWidth = 51
        Me.Grid_Details2.RowTemplate.Height = 29
        Me.Grid_Details2.Size = New System.Drawing.Size(1162, 287)
        Me.Grid_Details2.TabIndex = 4
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Leistung"
        Me.DataGridViewTextBoxColumn2.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 225
        '
        'Column7
        '
        Me.Column7.HeaderText = "Menge"
        Me.Column7.MinimumWidth = 6
        Me.Column7.Name = "Column7"
        Me.Column7.Width = 125
        '
        'Column5
        '
        Me.Column5.HeaderText = "Einheit"
        Me.Column5.Items.AddRange(New Object() {"Stk - Stück", "Paket(e)", "mm - Milliimeter", "cm - Centimeter", "m - Meter", "km - Kilometer", "mm² - Quadratmillimeter", "cm² - Quadratcentimeter", "m² - Quadratmeter", "km² - Quadratkilometer", "ml - Milliliter", "l - Liter", "hl - Hektoliter", "kl - Kiloliter", "µg - Mikrogramm", "mg - Milligramm", "g - Gramm", "kg - Kilogramm", "t - Tonne(n)", "min - Minute(n)", "h - Stunde(n)", "d - Tag(e)", "wk - Woche(n)", "mm³ - Kubikmilliliter", "cm³ - Kubikcentimeter", "m³ - Kubikmeter"})
        Me.Column5.MinimumWidth = 6
        Me.Column5.Name = "Column5"
        Me.Column5.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column5.Width = 125
        '
        'Column6
        '
        Me.Column6.HeaderText = "Einzelpreis"
        Me.Column6.MinimumWidth = 6
        Me.Column6.Name = "Column6"
        Me.Column6.Width = 125
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "USt-Satz"
        Me.DataGridViewTextBoxColumn4.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 125
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Netto"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 125
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Umsatzsteuer"
        Me.DataGridViewTextBoxColumn5.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 125
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Brutto"
        Me.DataGridViewTextBoxColumn6.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Width = 125
        '
        'Hidden
        '
        Me.Hidden.HeaderText = "IsoCode"
        Me.Hidden.MinimumWidth = 6
        Me.Hidden.Name = "Hidden"
        Me.Hidden.Visible = False
        Me.Hidden.Width = 125
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.Color.LightGreen
        Me.TabPage6.Controls.Add(Me.Label12)
        Me.TabPage6.Controls.Add(Me.txt_BT_22_Betrag)
        Me.TabPage6.Controls.Add(Me.txt_BT_115)
        Me.TabPage6.Controls.Add(Me.txt_BT_113)
        Me.TabPage6.Controls.Add(Me.txt_Brutto_nach_Zuschlag)
        Me.TabPage6.Controls.Add(Me.txt_BT_022)
        Me.TabPage6.Controls.Add(Me.txt_BT_136_Brutto)
        Me.TabPage6.Controls.Add(Me.txt_pauschaler_Nachlass)
        Me.TabPage6.Controls.Add(Me.txt_BT_136_Netto)
        Me.TabPage6.Controls.Add(Me.txt_BT_136_USt_Satz)
        Me.TabPage6.Controls.Add(Me.txt_BT_136_USt)
        Me.TabPage6.Controls.Add(Me.txt_BT_22)
        Me.TabPage6.Controls.Add(Me.txt_BT_115_Text)
        Me.TabPage6.Controls.Add(Me.txt_BT_113_Text)
        Me.TabPage6.Controls.Add(Me.TextBox1)
        Me.TabPage6.Controls.Add(Me.txt_BT_112)
        Me.TabPage6.Controls.Add(Me.txt_BT_110)
        Me.TabPage6.Controls.Add(Me.txt_BT_109)
        Me.TabPage6.Controls.Add(Me.txt_BT_112_Text)
        Me.TabPage6.Controls.Add(Me.txt_BT_110_Text)
        Me.TabPage6.Controls.Add(Me.txt_BT_109_Text)
        Me.TabPage6.Location = New System.Drawing.Point(4, 29)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(1174, 510)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Rechnungsinhalt"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.Label12.Location = New System.Drawing.Point(45, 15)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(1087, 27)
        Me.Label12.TabIndex = 61
        Me.Label12.Text = "Rechnungsinhalt"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_BT_22_Betrag
        '
        Me.txt_BT_22_Betrag.Location = New System.Drawing.Point(908, 400)
        Me.txt_BT_22_Betrag.Name = "txt_BT_22_Betrag"
        Me.txt_BT_22_Betrag.Size = New System.Drawing.Size(224, 27)
        Me.txt_BT_22_Betrag.TabIndex = 32
        Me.txt_BT_22_Betrag.Text = "in Abschlag enth. USt"
        Me.txt_BT_22_Betrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_BT_115
        '
        Me.txt_BT_115.Location = New System.Drawing.Point(908, 354)
        Me.txt_BT_115.Name = "txt_BT_115"
        Me.txt_BT_115.ReadOnly = True
        Me.txt_BT_115.Size = New System.Drawing.Size(224, 27)
        Me.txt_BT_115.TabIndex = 59
        Me.txt_BT_115.TabStop = False
        Me.txt_BT_115.Text = "BT-115 Zahlbetrag"
        Me.txt_BT_115.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_BT_113
        '
        Me.txt_BT_113.Location = New System.Drawing.Point(908, 301)
        Me.txt_BT_113.Name = "txt_BT_113"
        Me.txt_BT_113.Size = New System.Drawing.Size(224, 27)
        Me.txt_BT_113.TabIndex = 28
        Me.txt_BT_113.Text = "BT-113 Abschlagszahlungen Brutto"
        Me.txt_BT_113.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_Brutto_nach_Zuschlag
        '
        Me.txt_Brutto_nach_Zuschlag.Location = New System.Drawing.Point(908, 255)
        Me.txt_Brutto_nach_Zuschlag.Name = "txt_Brutto_nach_Zuschlag"
        Me.txt_Brutto_nach_Zuschlag.ReadOnly = True
        Me.txt_Brutto_nach_Zuschlag.Size = New System.Drawing.Size(224, 27)
        Me.txt_Brutto_nach_Zuschlag.TabIndex = 57
        Me.txt_Brutto_nach_Zuschlag.TabStop = False
        Me.txt_Brutto_nach_Zuschlag.Text = "Brutto"
        Me.txt_Brutto_nach_Zuschlag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_BT_022
        '
        Me.txt_BT_022.Location = New System.Drawing.Point(45, 449)
        Me.txt_BT_022.Name = "txt_BT_022"
        Me.txt_BT_022.Size = New System.Drawing.Size(1087, 27)
        Me.txt_BT_022.TabIndex = 36
        Me.txt_BT_022.Text = "BT-22 Notiz zur Rechnung"
        '
        'txt_BT_136_Brutto
        '
        Me.txt_BT_136_Brutto.Location = New System.Drawing.Point(908, 202)
        Me.txt_BT_136_Brutto.Name = "txt_BT_136_Brutto"
        Me.txt_BT_136_Brutto.ReadOnly = True
        Me.txt_BT_136_Brutto.Size = New System.Drawing.Size(224, 27)
        Me.txt_BT_136_Brutto.TabIndex = 55
        Me.txt_BT_136_Brutto.TabStop = False
        Me.txt_BT_136_Brutto.Text = "BT-136 Zuschlag/Nachlass"
        Me.txt_BT_136_Brutto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_pauschaler_Nachlass
        '
        Me.txt_pauschaler_Nachlass.Location = New System.Drawing.Point(45, 202)
        Me.txt_pauschaler_Nachlass.Name = "txt_pauschaler_Nachlass"
        Me.txt_pauschaler_Nachlass.Size = New System.Drawing.Size(409, 27)
        Me.txt_pauschaler_Nachlass.TabIndex = 20
        Me.txt_pauschaler_Nachlass.Text = "Summe der Zuschläge oder Nachlässe zum Regelsteuersatz"
        '
        'txt_BT_136_Netto
        '
        Me.txt_BT_136_Netto.Location = New System.Drawing.Point(492, 202)
        Me.txt_BT_136_Netto.Name = "txt_BT_136_Netto"
        Me.txt_BT_136_Netto.Size = New System.Drawing.Size(132, 27)
        Me.txt_BT_136_Netto.TabIndex = 22
        Me.txt_BT_136_Netto.Text = "Netto"
        Me.txt_BT_136_Netto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_BT_136_USt_Satz
        '
        Me.txt_BT_136_USt_Satz.Location = New System.Drawing.Point(644, 202)
        Me.txt_BT_136_USt_Satz.Name = "txt_BT_136_USt_Satz"
        Me.txt_BT_136_USt_Satz.Size = New System.Drawing.Size(66, 27)
        Me.txt_BT_136_USt_Satz.TabIndex = 24
        Me.txt_BT_136_USt_Satz.Text = "USt-Satz"
        Me.txt_BT_136_USt_Satz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_BT_136_USt
        '
        Me.txt_BT_136_USt.Location = New System.Drawing.Point(739, 202)
        Me.txt_BT_136_USt.Name = "txt_BT_136_USt"
        Me.txt_BT_136_USt.ReadOnly = True
        Me.txt_BT_136_USt.Size = New System.Drawing.Size(111, 27)
        Me.txt_BT_136_USt.TabIndex = 51
        Me.txt_BT_136_USt.TabStop = False
        Me.txt_BT_136_USt.Text = "USt Betrag"
        Me.txt_BT_136_USt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_BT_22
        '
        Me.txt_BT_22.Location = New System.Drawing.Point(45, 400)
        Me.txt_BT_22.Name = "txt_BT_22"
        Me.txt_BT_22.Size = New System.Drawing.Size(805, 27)
        Me.txt_BT_22.TabIndex = 30
        Me.txt_BT_22.Text = "in gezahlten Abschlägen enthaltene Umsatzsteuer"
        '
        'txt_BT_115_Text
        '
        Me.txt_BT_115_Text.Location = New System.Drawing.Point(45, 354)
        Me.txt_BT_115_Text.Name = "txt_BT_115_Text"
        Me.txt_BT_115_Text.ReadOnly = True
        Me.txt_BT_115_Text.Size = New System.Drawing.Size(805, 27)
        Me.txt_BT_115_Text.TabIndex = 49
        Me.txt_BT_115_Text.TabStop = False
        Me.txt_BT_115_Text.Text = "Zahlbetrag"
        '
        'txt_BT_113_Text
        '
        Me.txt_BT_113_Text.Location = New System.Drawing.Point(45, 301)
        Me.txt_BT_113_Text.Name = "txt_BT_113_Text"
        Me.txt_BT_113_Text.ReadOnly = True
        Me.txt_BT_113_Text.Size = New System.Drawing.Size(805, 27)
        Me.txt_BT_113_Text.TabIndex = 48
        Me.txt_BT_113_Text.TabStop = False
        Me.txt_BT_113_Text.Text = "Gesamtbetrag der bereits gezahlten Abschäge Brutto"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(45, 255)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(805, 27)
        Me.TextBox1.TabIndex = 47
        Me.TextBox1.TabStop = False
        Me.TextBox1.Text = "Brutto nach Zuschlägen/Nachlässen"
        '
        'txt_BT_112
        '
        Me.txt_BT_112.Location = New System.Drawing.Point(908, 152)
        Me.txt_BT_112.Name = "txt_BT_112"
        Me.txt_BT_112.ReadOnly = True
        Me.txt_BT_112.Size = New System.Drawing.Size(224, 27)
        Me.txt_BT_112.TabIndex = 46
        Me.txt_BT_112.TabStop = False
        Me.txt_BT_112.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_BT_110
        '
        Me.txt_BT_110.Location = New System.Drawing.Point(908, 107)
        Me.txt_BT_110.Name = "txt_BT_110"
        Me.txt_BT_110.ReadOnly = True
        Me.txt_BT_110.Size = New System.Drawing.Size(224, 27)
        Me.txt_BT_110.TabIndex = 45
        Me.txt_BT_110.TabStop = False
        Me.txt_BT_110.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_BT_109
        '
        Me.txt_BT_109.Location = New System.Drawing.Point(908, 65)
        Me.txt_BT_109.Name = "txt_BT_109"
        Me.txt_BT_109.ReadOnly = True
        Me.txt_BT_109.Size = New System.Drawing.Size(224, 27)
        Me.txt_BT_109.TabIndex = 44
        Me.txt_BT_109.TabStop = False
        Me.txt_BT_109.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_BT_112_Text
        '
        Me.txt_BT_112_Text.Location = New System.Drawing.Point(45, 152)
        Me.txt_BT_112_Text.Name = "txt_BT_112_Text"
        Me.txt_BT_112_Text.ReadOnly = True
        Me.txt_BT_112_Text.Size = New System.Drawing.Size(805, 27)
        Me.txt_BT_112_Text.TabIndex = 43
        Me.txt_BT_112_Text.TabStop = False
        Me.txt_BT_112_Text.Text = "Gesamtbetrag aller Rechnungspositionen Brutto"
        '
        'txt_BT_110_Text
        '
        Me.txt_BT_110_Text.Location = New System.Drawing.Point(45, 107)
        Me.txt_BT_110_Text.Name = "txt_BT_110_Text"
        Me.txt_BT_110_Text.ReadOnly = True
        Me.txt_BT_110_Text.Size = New System.Drawing.Size(805, 27)
        Me.txt_BT_110_Text.TabIndex = 42
        Me.txt_BT_110_Text.TabStop = False
        Me.txt_BT_110_Text.Text = "Gesamtbetrag der Umsatzsteuer gemäß Positionsliste"
        '
        'txt_BT_109_Text
        '
        Me.txt_BT_109_Text.Location = New System.Drawing.Point(45, 65)
        Me.txt_BT_109_Text.Name = "txt_BT_109_Text"
        Me.txt_BT_109_Text.ReadOnly = True
        Me.txt_BT_109_Text.Size = New System.Drawing.Size(805, 27)
        Me.txt_BT_109_Text.TabIndex = 41
        Me.txt_BT_109_Text.TabStop = False
        Me.txt_BT_109_Text.Text = "Summe aller Rechnungspositionen Netto"
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.Color.Plum
        Me.TabPage7.Controls.Add(Me.Label16)
        Me.TabPage7.Controls.Add(Me.Label15)
        Me.TabPage7.Controls.Add(Me.Label14)
        Me.TabPage7.Controls.Add(Me.Label13)
        Me.TabPage7.Controls.Add(Me.txt_Anlage_löschen)
        Me.TabPage7.Controls.Add(Me.txt_Dateiname)
        Me.TabPage7.Controls.Add(Me.txt_Pfad_Anlage)
        Me.TabPage7.Controls.Add(Me.cmd_Anlagen_hinzufügen)
        Me.TabPage7.Controls.Add(Me.Button1)
        Me.TabPage7.Location = New System.Drawing.Point(4, 29)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(1174, 510)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Anlage"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(72, 469)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(629, 20)
        Me.Label16.TabIndex = 54
        Me.Label16.Text = "Anmerkung: Beim Speichern wird nur der Pfad zur Anlage gespeichert, nicht die Anl" &
    "age selbst."
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(72, 358)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(114, 20)
        Me.Label15.TabIndex = 53
        Me.Label15.Text = "Pfad zur Anlage"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(72, 260)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(159, 20)
        Me.Label14.TabIndex = 52
        Me.Label14.Text = "Dateiname der Anlage"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.Label13.Location = New System.Drawing.Point(66, 20)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(860, 27)
        Me.Label13.TabIndex = 51
        Me.Label13.Text = "Anlagen"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_Anlage_löschen
        '
        Me.txt_Anlage_löschen.Location = New System.Drawing.Point(735, 169)
        Me.txt_Anlage_löschen.Name = "txt_Anlage_löschen"
        Me.txt_Anlage_löschen.Size = New System.Drawing.Size(222, 61)
        Me.txt_Anlage_löschen.TabIndex = 4
        Me.txt_Anlage_löschen.Text = "Anlage aus XRechnung entfernen"
        Me.txt_Anlage_löschen.UseVisualStyleBackColor = True
        '
        'txt_Dateiname
        '
        Me.txt_Dateiname.Location = New System.Drawing.Point(72, 302)
        Me.txt_Dateiname.Name = "txt_Dateiname"
        Me.txt_Dateiname.ReadOnly = True
        Me.txt_Dateiname.Size = New System.Drawing.Size(471, 27)
        Me.txt_Dateiname.TabIndex = 3
        '
        'txt_Pfad_Anlage
        '
        Me.txt_Pfad_Anlage.Location = New System.Drawing.Point(72, 392)
        Me.txt_Pfad_Anlage.Name = "txt_Pfad_Anlage"
        Me.txt_Pfad_Anlage.ReadOnly = True
        Me.txt_Pfad_Anlage.Size = New System.Drawing.Size(885, 27)
        Me.txt_Pfad_Anlage.TabIndex = 2
        '
        'cmd_Anlagen_hinzufügen
        '
        Me.cmd_Anlagen_hinzufügen.Location = New System.Drawing.Point(735, 77)
        Me.cmd_Anlagen_hinzufügen.Name = "cmd_Anlagen_hinzufügen"
        Me.cmd_Anlagen_hinzufügen.Size = New System.Drawing.Size(222, 65)
        Me.cmd_Anlagen_hinzufügen.TabIndex = 1
        Me.cmd_Anlagen_hinzufügen.Text = "PDF-Anlage auswählen"
        Me.cmd_Anlagen_hinzufügen.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(72, 77)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(205, 82)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'Column4
        '
        Me.Column4.HeaderText = "USt-Satz"
        Me.Column4.MinimumWidth = 6
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 125
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Netto"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 125
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NeuToolStripButton, Me.ÖffnenToolStripButton, Me.SpeichernToolStripButton, Me.PrintPreview, Me.DruckenToolStripButton, Me.toolStripSeparator, Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripSeparator1, Me.HilfeToolStripButton, Me.KeyCode})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1246, 27)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'NeuToolStripButton
        '
        Me.NeuToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NeuToolStripButton.Image = CType(resources.GetObject("NeuToolStripButton.Image"), System.Drawing.Image)
        Me.NeuToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NeuToolStripButton.Name = "NeuToolStripButton"
        Me.NeuToolStripButton.Size = New System.Drawing.Size(29, 24)
        Me.NeuToolStripButton.Text = "&Neu"
        Me.NeuToolStripButton.ToolTipText = "Neu - alle Einträge löschen"
        '
        'ÖffnenToolStripButton
        '
        Me.ÖffnenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ÖffnenToolStripButton.Image = CType(resources.GetObject("ÖffnenToolStripButton.Image"), System.Drawing.Image)
        Me.ÖffnenToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ÖffnenToolStripButton.Name = "ÖffnenToolStripButton"
        Me.ÖffnenToolStripButton.Size = New System.Drawing.Size(29, 24)
        Me.ÖffnenToolStripButton.Text = "Ö&ffnen"
        Me.ÖffnenToolStripButton.ToolTipText = "XRechnung Öffnen"
        '
        'SpeichernToolStripButton
        '
        Me.SpeichernToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SpeichernToolStripButton.Image = CType(resources.GetObject("SpeichernToolStripButton.Image"), System.Drawing.Image)
        Me.SpeichernToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SpeichernToolStripButton.Name = "SpeichernToolStripButton"
        Me.SpeichernToolStripButton.Size = New System.Drawing.Size(29, 24)
        Me.SpeichernToolStripButton.Text = "&Speichern"
        Me.SpeichernToolStripButton.ToolTipText = "XRechnung Speichern"
        '
        'PrintPreview
        '
        Me.PrintPreview.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintPreview.Image = CType(resources.GetObject("PrintPreview.Image"), System.Drawing.Image)
        Me.PrintPreview.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintPreview.Name = "PrintPreview"
        Me.PrintPreview.Size = New System.Drawing.Size(29, 24)
        Me.PrintPreview.Text = "PrintPreview"
        Me.PrintPreview.ToolTipText = "Vorschau Druck Eingaben"
        '
        'DruckenToolStripButton
        '
        Me.DruckenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.DruckenToolStripButton.Image = CType(resources.GetObject("DruckenToolStripButton.Image"), System.Drawing.Image)
        Me.DruckenToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DruckenToolStripButton.Name = "DruckenToolStripButton"
        Me.DruckenToolStripButton.Size = New System.Drawing.Size(29, 24)
        Me.DruckenToolStripButton.Text = "&Drucken"
        Me.DruckenToolStripButton.ToolTipText = "Drucken der Eingabedaten"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(6, 27)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(29, 24)
        Me.ToolStripButton1.Text = "X-Check"
        Me.ToolStripButton1.ToolTipText = "Prüfung Daten"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(29, 24)
        Me.ToolStripButton2.Text = "XRechnung erstellen"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 27)
        '
        'HilfeToolStripButton
        '
        Me.HilfeToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HilfeToolStripButton.Image = CType(resources.GetObject("HilfeToolStripButton.Image"), System.Drawing.Image)
        Me.HilfeToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HilfeToolStripButton.Name = "HilfeToolStripButton"
        Me.HilfeToolStripButton.Size = New System.Drawing.Size(29, 24)
        Me.HilfeToolStripButton.Text = "Hi&lfe"
        '
        'KeyCode
        '
        Me.KeyCode.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.KeyCode.Image = CType(resources.GetObject("KeyCode.Image"), System.Drawing.Image)
        Me.KeyCode.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.KeyCode.Name = "KeyCode"
        Me.KeyCode.Size = New System.Drawing.Size(29, 24)
        Me.KeyCode.Text = "KeyCode"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintDocument1
        '
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'frm_XRechnung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1246, 606)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_XRechnung"
        Me.Text = "XRechnung by LannoZa"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        CType(Me.Grid_Summen2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid_Details2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
