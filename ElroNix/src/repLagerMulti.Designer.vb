<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class repLagerMulti
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ReportDataSource1 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.panKopf = New System.Windows.Forms.Panel()
        Me.panSteuerung = New System.Windows.Forms.Panel()
        Me.btnWahlReset = New System.Windows.Forms.Button()
        Me.btnNeueWahl = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.scParameter_Report = New System.Windows.Forms.SplitContainer()
        Me.gbSelektion = New System.Windows.Forms.GroupBox()
        Me.scDW__Klasse = New System.Windows.Forms.SplitContainer()
        Me.gbDW = New System.Windows.Forms.GroupBox()
        Me.panDW = New System.Windows.Forms.Panel()
        Me.chbKombiSelect = New System.Windows.Forms.CheckBox()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.txbSuchbegriff = New System.Windows.Forms.TextBox()
        Me.chbDW = New System.Windows.Forms.CheckBox()
        Me.dgvDW = New System.Windows.Forms.DataGridView()
        Me.scKlasse__Qual = New System.Windows.Forms.SplitContainer()
        Me.gbKlasse = New System.Windows.Forms.GroupBox()
        Me.panKlasse = New System.Windows.Forms.Panel()
        Me.cbLagerME = New System.Windows.Forms.ComboBox()
        Me.cbFENBETO = New System.Windows.Forms.ComboBox()
        Me.cbWG = New System.Windows.Forms.ComboBox()
        Me.lblWG = New System.Windows.Forms.Label()
        Me.lblME = New System.Windows.Forms.Label()
        Me.lblFENBETO = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.cbStatus = New System.Windows.Forms.ComboBox()
        Me.scQual__LPos = New System.Windows.Forms.SplitContainer()
        Me.gbQual = New System.Windows.Forms.GroupBox()
        Me.panQual = New System.Windows.Forms.Panel()
        Me.txbQualID2 = New System.Windows.Forms.TextBox()
        Me.lblQualID2 = New System.Windows.Forms.Label()
        Me.txbQualID1 = New System.Windows.Forms.TextBox()
        Me.lblQualID1 = New System.Windows.Forms.Label()
        Me.scLPos__Sperre = New System.Windows.Forms.SplitContainer()
        Me.gbLPos = New System.Windows.Forms.GroupBox()
        Me.panLPos = New System.Windows.Forms.Panel()
        Me.txbLID5 = New System.Windows.Forms.TextBox()
        Me.lblLID5 = New System.Windows.Forms.Label()
        Me.txbLID4 = New System.Windows.Forms.TextBox()
        Me.lblLID4 = New System.Windows.Forms.Label()
        Me.txbLID3 = New System.Windows.Forms.TextBox()
        Me.lblLID3 = New System.Windows.Forms.Label()
        Me.txbLID2 = New System.Windows.Forms.TextBox()
        Me.lblLID2 = New System.Windows.Forms.Label()
        Me.txbLID1 = New System.Windows.Forms.TextBox()
        Me.lblLID1 = New System.Windows.Forms.Label()
        Me.gbSperre = New System.Windows.Forms.GroupBox()
        Me.panSperre = New System.Windows.Forms.Panel()
        Me.rbSperreNein = New System.Windows.Forms.RadioButton()
        Me.rbSperreJa = New System.Windows.Forms.RadioButton()
        Me.rbSperreAlle = New System.Windows.Forms.RadioButton()
        Me.ReportViewer1 = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.ElroNixDataSet = New ElroNix.ElroNixDataSet()
        Me.UspRepLagerMultiBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Usp_RepLagerMultiTableAdapter = New ElroNix.ElroNixDataSetTableAdapters.usp_RepLagerMultiTableAdapter()
        Me.lblSuchtext = New System.Windows.Forms.Label()
        Me.AW = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ArtikelIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ArtikelNummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ArtikelBezeichnung1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ArtikelBezeichnung2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SerienBezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SoundexID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KurzBezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Warengruppe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KurzBezeichnungNummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DelFlag = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MerkmalText = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PreisText = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NeueArtikelNummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MatchCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panSteuerung.SuspendLayout()
        CType(Me.scParameter_Report, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scParameter_Report.Panel1.SuspendLayout()
        Me.scParameter_Report.Panel2.SuspendLayout()
        Me.scParameter_Report.SuspendLayout()
        Me.gbSelektion.SuspendLayout()
        CType(Me.scDW__Klasse, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scDW__Klasse.Panel1.SuspendLayout()
        Me.scDW__Klasse.Panel2.SuspendLayout()
        Me.scDW__Klasse.SuspendLayout()
        Me.gbDW.SuspendLayout()
        Me.panDW.SuspendLayout()
        CType(Me.dgvDW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.scKlasse__Qual, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scKlasse__Qual.Panel1.SuspendLayout()
        Me.scKlasse__Qual.Panel2.SuspendLayout()
        Me.scKlasse__Qual.SuspendLayout()
        Me.gbKlasse.SuspendLayout()
        Me.panKlasse.SuspendLayout()
        CType(Me.scQual__LPos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scQual__LPos.Panel1.SuspendLayout()
        Me.scQual__LPos.Panel2.SuspendLayout()
        Me.scQual__LPos.SuspendLayout()
        Me.gbQual.SuspendLayout()
        Me.panQual.SuspendLayout()
        CType(Me.scLPos__Sperre, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scLPos__Sperre.Panel1.SuspendLayout()
        Me.scLPos__Sperre.Panel2.SuspendLayout()
        Me.scLPos__Sperre.SuspendLayout()
        Me.gbLPos.SuspendLayout()
        Me.panLPos.SuspendLayout()
        Me.gbSperre.SuspendLayout()
        Me.panSperre.SuspendLayout()
        CType(Me.ElroNixDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UspRepLagerMultiBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panKopf
        '
        Me.panKopf.BackColor = System.Drawing.SystemColors.Control
        Me.panKopf.Dock = System.Windows.Forms.DockStyle.Top
        Me.panKopf.Location = New System.Drawing.Point(0, 0)
        Me.panKopf.Name = "panKopf"
        Me.panKopf.Size = New System.Drawing.Size(845, 44)
        Me.panKopf.TabIndex = 0
        Me.panKopf.Visible = False
        '
        'panSteuerung
        '
        Me.panSteuerung.BackColor = System.Drawing.Color.LightSteelBlue
        Me.panSteuerung.Controls.Add(Me.btnWahlReset)
        Me.panSteuerung.Controls.Add(Me.btnNeueWahl)
        Me.panSteuerung.Controls.Add(Me.btnOK)
        Me.panSteuerung.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panSteuerung.Location = New System.Drawing.Point(0, 544)
        Me.panSteuerung.Name = "panSteuerung"
        Me.panSteuerung.Size = New System.Drawing.Size(845, 35)
        Me.panSteuerung.TabIndex = 3
        '
        'btnWahlReset
        '
        Me.btnWahlReset.Location = New System.Drawing.Point(102, 2)
        Me.btnWahlReset.Name = "btnWahlReset"
        Me.btnWahlReset.Size = New System.Drawing.Size(133, 30)
        Me.btnWahlReset.TabIndex = 2
        Me.btnWahlReset.Text = "Daten zurücksetzen"
        Me.btnWahlReset.UseVisualStyleBackColor = True
        '
        'btnNeueWahl
        '
        Me.btnNeueWahl.Location = New System.Drawing.Point(6, 2)
        Me.btnNeueWahl.Name = "btnNeueWahl"
        Me.btnNeueWahl.Size = New System.Drawing.Size(90, 30)
        Me.btnNeueWahl.TabIndex = 1
        Me.btnNeueWahl.Text = "Neuer Bericht"
        Me.btnNeueWahl.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(746, 2)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(90, 30)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "Schließen"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(64, 26)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(221, 21)
        Me.ComboBox1.TabIndex = 0
        '
        'scParameter_Report
        '
        Me.scParameter_Report.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scParameter_Report.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.scParameter_Report.Location = New System.Drawing.Point(0, 44)
        Me.scParameter_Report.Name = "scParameter_Report"
        Me.scParameter_Report.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'scParameter_Report.Panel1
        '
        Me.scParameter_Report.Panel1.Controls.Add(Me.gbSelektion)
        Me.scParameter_Report.Panel1.Padding = New System.Windows.Forms.Padding(3)
        '
        'scParameter_Report.Panel2
        '
        Me.scParameter_Report.Panel2.Controls.Add(Me.ReportViewer1)
        Me.scParameter_Report.Size = New System.Drawing.Size(845, 500)
        Me.scParameter_Report.SplitterDistance = 270
        Me.scParameter_Report.TabIndex = 4
        '
        'gbSelektion
        '
        Me.gbSelektion.Controls.Add(Me.scDW__Klasse)
        Me.gbSelektion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbSelektion.Location = New System.Drawing.Point(3, 3)
        Me.gbSelektion.Name = "gbSelektion"
        Me.gbSelektion.Size = New System.Drawing.Size(839, 264)
        Me.gbSelektion.TabIndex = 0
        Me.gbSelektion.TabStop = False
        Me.gbSelektion.Text = "Selektieren der gewünschten Bereiche"
        '
        'scDW__Klasse
        '
        Me.scDW__Klasse.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scDW__Klasse.Location = New System.Drawing.Point(3, 16)
        Me.scDW__Klasse.Name = "scDW__Klasse"
        '
        'scDW__Klasse.Panel1
        '
        Me.scDW__Klasse.Panel1.Controls.Add(Me.gbDW)
        '
        'scDW__Klasse.Panel2
        '
        Me.scDW__Klasse.Panel2.Controls.Add(Me.scKlasse__Qual)
        Me.scDW__Klasse.Size = New System.Drawing.Size(833, 245)
        Me.scDW__Klasse.SplitterDistance = 357
        Me.scDW__Klasse.TabIndex = 0
        '
        'gbDW
        '
        Me.gbDW.Controls.Add(Me.panDW)
        Me.gbDW.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbDW.Location = New System.Drawing.Point(0, 0)
        Me.gbDW.Name = "gbDW"
        Me.gbDW.Size = New System.Drawing.Size(357, 245)
        Me.gbDW.TabIndex = 5
        Me.gbDW.TabStop = False
        Me.gbDW.Text = "Direkt-Wahl"
        '
        'panDW
        '
        Me.panDW.AutoScroll = True
        Me.panDW.Controls.Add(Me.lblSuchtext)
        Me.panDW.Controls.Add(Me.chbKombiSelect)
        Me.panDW.Controls.Add(Me.btnReset)
        Me.panDW.Controls.Add(Me.txbSuchbegriff)
        Me.panDW.Controls.Add(Me.chbDW)
        Me.panDW.Controls.Add(Me.dgvDW)
        Me.panDW.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panDW.Location = New System.Drawing.Point(3, 16)
        Me.panDW.Name = "panDW"
        Me.panDW.Size = New System.Drawing.Size(351, 226)
        Me.panDW.TabIndex = 2
        '
        'chbKombiSelect
        '
        Me.chbKombiSelect.AutoSize = True
        Me.chbKombiSelect.Location = New System.Drawing.Point(66, 2)
        Me.chbKombiSelect.Name = "chbKombiSelect"
        Me.chbKombiSelect.Size = New System.Drawing.Size(66, 30)
        Me.chbKombiSelect.TabIndex = 53
        Me.chbKombiSelect.Text = "Kombi-" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Auswahl"
        Me.chbKombiSelect.UseVisualStyleBackColor = True
        '
        'btnReset
        '
        Me.btnReset.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReset.Location = New System.Drawing.Point(294, 3)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(53, 25)
        Me.btnReset.TabIndex = 52
        Me.btnReset.Text = "Reset"
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'txbSuchbegriff
        '
        Me.txbSuchbegriff.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbSuchbegriff.Location = New System.Drawing.Point(193, 4)
        Me.txbSuchbegriff.Name = "txbSuchbegriff"
        Me.txbSuchbegriff.Size = New System.Drawing.Size(97, 20)
        Me.txbSuchbegriff.TabIndex = 1
        '
        'chbDW
        '
        Me.chbDW.AutoSize = True
        Me.chbDW.Location = New System.Drawing.Point(3, 3)
        Me.chbDW.Name = "chbDW"
        Me.chbDW.Size = New System.Drawing.Size(57, 30)
        Me.chbDW.TabIndex = 51
        Me.chbDW.Text = "Direkt-" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "wahl"
        Me.chbDW.UseVisualStyleBackColor = True
        '
        'dgvDW
        '
        Me.dgvDW.AllowUserToAddRows = False
        Me.dgvDW.AllowUserToDeleteRows = False
        Me.dgvDW.AllowUserToOrderColumns = True
        Me.dgvDW.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvDW.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDW.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.AW, Me.ArtikelIdent, Me.ArtikelNummer, Me.ArtikelBezeichnung1, Me.ArtikelBezeichnung2, Me.SerienBezeichnung, Me.SoundexID, Me.KurzBezeichnung, Me.Warengruppe, Me.KurzBezeichnungNummer, Me.DelFlag, Me.MerkmalText, Me.PreisText, Me.Status, Me.NeueArtikelNummer, Me.MatchCode})
        Me.dgvDW.Location = New System.Drawing.Point(3, 34)
        Me.dgvDW.Name = "dgvDW"
        Me.dgvDW.RowHeadersVisible = False
        Me.dgvDW.Size = New System.Drawing.Size(344, 188)
        Me.dgvDW.TabIndex = 51
        '
        'scKlasse__Qual
        '
        Me.scKlasse__Qual.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scKlasse__Qual.Location = New System.Drawing.Point(0, 0)
        Me.scKlasse__Qual.Name = "scKlasse__Qual"
        '
        'scKlasse__Qual.Panel1
        '
        Me.scKlasse__Qual.Panel1.Controls.Add(Me.gbKlasse)
        '
        'scKlasse__Qual.Panel2
        '
        Me.scKlasse__Qual.Panel2.Controls.Add(Me.scQual__LPos)
        Me.scKlasse__Qual.Size = New System.Drawing.Size(472, 245)
        Me.scKlasse__Qual.SplitterDistance = 111
        Me.scKlasse__Qual.TabIndex = 0
        '
        'gbKlasse
        '
        Me.gbKlasse.Controls.Add(Me.panKlasse)
        Me.gbKlasse.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbKlasse.Location = New System.Drawing.Point(0, 0)
        Me.gbKlasse.Name = "gbKlasse"
        Me.gbKlasse.Size = New System.Drawing.Size(111, 245)
        Me.gbKlasse.TabIndex = 0
        Me.gbKlasse.TabStop = False
        Me.gbKlasse.Text = "Klassifizierung"
        '
        'panKlasse
        '
        Me.panKlasse.AutoScroll = True
        Me.panKlasse.Controls.Add(Me.cbLagerME)
        Me.panKlasse.Controls.Add(Me.cbFENBETO)
        Me.panKlasse.Controls.Add(Me.cbWG)
        Me.panKlasse.Controls.Add(Me.lblWG)
        Me.panKlasse.Controls.Add(Me.lblME)
        Me.panKlasse.Controls.Add(Me.lblFENBETO)
        Me.panKlasse.Controls.Add(Me.lblStatus)
        Me.panKlasse.Controls.Add(Me.cbStatus)
        Me.panKlasse.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panKlasse.Location = New System.Drawing.Point(3, 16)
        Me.panKlasse.Name = "panKlasse"
        Me.panKlasse.Size = New System.Drawing.Size(105, 226)
        Me.panKlasse.TabIndex = 0
        '
        'cbLagerME
        '
        Me.cbLagerME.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbLagerME.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cbLagerME.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbLagerME.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbLagerME.FormattingEnabled = True
        Me.cbLagerME.Location = New System.Drawing.Point(3, 154)
        Me.cbLagerME.Name = "cbLagerME"
        Me.cbLagerME.Size = New System.Drawing.Size(99, 24)
        Me.cbLagerME.TabIndex = 17
        '
        'cbFENBETO
        '
        Me.cbFENBETO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbFENBETO.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cbFENBETO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFENBETO.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFENBETO.FormattingEnabled = True
        Me.cbFENBETO.Location = New System.Drawing.Point(3, 109)
        Me.cbFENBETO.Name = "cbFENBETO"
        Me.cbFENBETO.Size = New System.Drawing.Size(99, 24)
        Me.cbFENBETO.TabIndex = 15
        '
        'cbWG
        '
        Me.cbWG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbWG.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cbWG.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbWG.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbWG.FormattingEnabled = True
        Me.cbWG.Location = New System.Drawing.Point(3, 64)
        Me.cbWG.Name = "cbWG"
        Me.cbWG.Size = New System.Drawing.Size(99, 24)
        Me.cbWG.TabIndex = 13
        '
        'lblWG
        '
        Me.lblWG.AutoSize = True
        Me.lblWG.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWG.Location = New System.Drawing.Point(3, 47)
        Me.lblWG.Name = "lblWG"
        Me.lblWG.Size = New System.Drawing.Size(73, 13)
        Me.lblWG.TabIndex = 12
        Me.lblWG.Text = "Warengruppe"
        '
        'lblME
        '
        Me.lblME.AutoSize = True
        Me.lblME.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblME.Location = New System.Drawing.Point(3, 137)
        Me.lblME.Name = "lblME"
        Me.lblME.Size = New System.Drawing.Size(52, 13)
        Me.lblME.TabIndex = 16
        Me.lblME.Text = "Lager-ME"
        '
        'lblFENBETO
        '
        Me.lblFENBETO.AutoSize = True
        Me.lblFENBETO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFENBETO.Location = New System.Drawing.Point(3, 92)
        Me.lblFENBETO.Name = "lblFENBETO"
        Me.lblFENBETO.Size = New System.Drawing.Size(26, 13)
        Me.lblFENBETO.TabIndex = 14
        Me.lblFENBETO.Text = "FENBETO"
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(3, 2)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(38, 13)
        Me.lblStatus.TabIndex = 10
        Me.lblStatus.Text = "Status"
        '
        'cbStatus
        '
        Me.cbStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbStatus.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbStatus.FormattingEnabled = True
        Me.cbStatus.Location = New System.Drawing.Point(3, 19)
        Me.cbStatus.Name = "cbStatus"
        Me.cbStatus.Size = New System.Drawing.Size(99, 24)
        Me.cbStatus.TabIndex = 11
        '
        'scQual__LPos
        '
        Me.scQual__LPos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scQual__LPos.Location = New System.Drawing.Point(0, 0)
        Me.scQual__LPos.Name = "scQual__LPos"
        '
        'scQual__LPos.Panel1
        '
        Me.scQual__LPos.Panel1.Controls.Add(Me.gbQual)
        '
        'scQual__LPos.Panel2
        '
        Me.scQual__LPos.Panel2.Controls.Add(Me.scLPos__Sperre)
        Me.scQual__LPos.Size = New System.Drawing.Size(357, 245)
        Me.scQual__LPos.SplitterDistance = 108
        Me.scQual__LPos.TabIndex = 0
        '
        'gbQual
        '
        Me.gbQual.Controls.Add(Me.panQual)
        Me.gbQual.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbQual.Location = New System.Drawing.Point(0, 0)
        Me.gbQual.Name = "gbQual"
        Me.gbQual.Size = New System.Drawing.Size(108, 245)
        Me.gbQual.TabIndex = 0
        Me.gbQual.TabStop = False
        Me.gbQual.Text = "Qualitäten"
        '
        'panQual
        '
        Me.panQual.AutoScroll = True
        Me.panQual.Controls.Add(Me.txbQualID2)
        Me.panQual.Controls.Add(Me.lblQualID2)
        Me.panQual.Controls.Add(Me.txbQualID1)
        Me.panQual.Controls.Add(Me.lblQualID1)
        Me.panQual.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panQual.Location = New System.Drawing.Point(3, 16)
        Me.panQual.Name = "panQual"
        Me.panQual.Size = New System.Drawing.Size(102, 226)
        Me.panQual.TabIndex = 0
        '
        'txbQualID2
        '
        Me.txbQualID2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbQualID2.BackColor = System.Drawing.SystemColors.Window
        Me.txbQualID2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbQualID2.HideSelection = False
        Me.txbQualID2.Location = New System.Drawing.Point(3, 64)
        Me.txbQualID2.Margin = New System.Windows.Forms.Padding(0)
        Me.txbQualID2.MaxLength = 10
        Me.txbQualID2.Name = "txbQualID2"
        Me.txbQualID2.Size = New System.Drawing.Size(95, 22)
        Me.txbQualID2.TabIndex = 49
        '
        'lblQualID2
        '
        Me.lblQualID2.AutoSize = True
        Me.lblQualID2.BackColor = System.Drawing.Color.Transparent
        Me.lblQualID2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQualID2.Location = New System.Drawing.Point(3, 47)
        Me.lblQualID2.Margin = New System.Windows.Forms.Padding(0)
        Me.lblQualID2.Name = "lblQualID2"
        Me.lblQualID2.Size = New System.Drawing.Size(25, 13)
        Me.lblQualID2.TabIndex = 50
        Me.lblQualID2.Text = "Ton"
        '
        'txbQualID1
        '
        Me.txbQualID1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbQualID1.BackColor = System.Drawing.SystemColors.Window
        Me.txbQualID1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbQualID1.HideSelection = False
        Me.txbQualID1.Location = New System.Drawing.Point(3, 19)
        Me.txbQualID1.Margin = New System.Windows.Forms.Padding(0)
        Me.txbQualID1.MaxLength = 10
        Me.txbQualID1.Name = "txbQualID1"
        Me.txbQualID1.Size = New System.Drawing.Size(95, 22)
        Me.txbQualID1.TabIndex = 47
        '
        'lblQualID1
        '
        Me.lblQualID1.AutoSize = True
        Me.lblQualID1.BackColor = System.Drawing.Color.Transparent
        Me.lblQualID1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQualID1.Location = New System.Drawing.Point(3, 2)
        Me.lblQualID1.Margin = New System.Windows.Forms.Padding(0)
        Me.lblQualID1.Name = "lblQualID1"
        Me.lblQualID1.Size = New System.Drawing.Size(30, 13)
        Me.lblQualID1.TabIndex = 48
        Me.lblQualID1.Text = "Güte"
        '
        'scLPos__Sperre
        '
        Me.scLPos__Sperre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scLPos__Sperre.Location = New System.Drawing.Point(0, 0)
        Me.scLPos__Sperre.Name = "scLPos__Sperre"
        '
        'scLPos__Sperre.Panel1
        '
        Me.scLPos__Sperre.Panel1.Controls.Add(Me.gbLPos)
        '
        'scLPos__Sperre.Panel2
        '
        Me.scLPos__Sperre.Panel2.Controls.Add(Me.gbSperre)
        Me.scLPos__Sperre.Size = New System.Drawing.Size(245, 245)
        Me.scLPos__Sperre.SplitterDistance = 112
        Me.scLPos__Sperre.TabIndex = 0
        '
        'gbLPos
        '
        Me.gbLPos.Controls.Add(Me.panLPos)
        Me.gbLPos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbLPos.Location = New System.Drawing.Point(0, 0)
        Me.gbLPos.Name = "gbLPos"
        Me.gbLPos.Size = New System.Drawing.Size(112, 245)
        Me.gbLPos.TabIndex = 0
        Me.gbLPos.TabStop = False
        Me.gbLPos.Text = "Lager-Positionen"
        '
        'panLPos
        '
        Me.panLPos.AutoScroll = True
        Me.panLPos.Controls.Add(Me.txbLID5)
        Me.panLPos.Controls.Add(Me.lblLID5)
        Me.panLPos.Controls.Add(Me.txbLID4)
        Me.panLPos.Controls.Add(Me.lblLID4)
        Me.panLPos.Controls.Add(Me.txbLID3)
        Me.panLPos.Controls.Add(Me.lblLID3)
        Me.panLPos.Controls.Add(Me.txbLID2)
        Me.panLPos.Controls.Add(Me.lblLID2)
        Me.panLPos.Controls.Add(Me.txbLID1)
        Me.panLPos.Controls.Add(Me.lblLID1)
        Me.panLPos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panLPos.Location = New System.Drawing.Point(3, 16)
        Me.panLPos.Name = "panLPos"
        Me.panLPos.Size = New System.Drawing.Size(106, 226)
        Me.panLPos.TabIndex = 0
        '
        'txbLID5
        '
        Me.txbLID5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbLID5.BackColor = System.Drawing.SystemColors.Window
        Me.txbLID5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbLID5.HideSelection = False
        Me.txbLID5.Location = New System.Drawing.Point(3, 197)
        Me.txbLID5.Margin = New System.Windows.Forms.Padding(0)
        Me.txbLID5.MaxLength = 10
        Me.txbLID5.Name = "txbLID5"
        Me.txbLID5.Size = New System.Drawing.Size(98, 22)
        Me.txbLID5.TabIndex = 59
        '
        'lblLID5
        '
        Me.lblLID5.AutoSize = True
        Me.lblLID5.BackColor = System.Drawing.Color.Transparent
        Me.lblLID5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLID5.Location = New System.Drawing.Point(3, 180)
        Me.lblLID5.Margin = New System.Windows.Forms.Padding(0)
        Me.lblLID5.Name = "lblLID5"
        Me.lblLID5.Size = New System.Drawing.Size(30, 13)
        Me.lblLID5.TabIndex = 60
        Me.lblLID5.Text = "Fach"
        '
        'txbLID4
        '
        Me.txbLID4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbLID4.BackColor = System.Drawing.SystemColors.Window
        Me.txbLID4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbLID4.HideSelection = False
        Me.txbLID4.Location = New System.Drawing.Point(3, 154)
        Me.txbLID4.Margin = New System.Windows.Forms.Padding(0)
        Me.txbLID4.MaxLength = 10
        Me.txbLID4.Name = "txbLID4"
        Me.txbLID4.Size = New System.Drawing.Size(98, 22)
        Me.txbLID4.TabIndex = 57
        '
        'lblLID4
        '
        Me.lblLID4.AutoSize = True
        Me.lblLID4.BackColor = System.Drawing.Color.Transparent
        Me.lblLID4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLID4.Location = New System.Drawing.Point(3, 137)
        Me.lblLID4.Margin = New System.Windows.Forms.Padding(0)
        Me.lblLID4.Name = "lblLID4"
        Me.lblLID4.Size = New System.Drawing.Size(25, 13)
        Me.lblLID4.TabIndex = 58
        Me.lblLID4.Text = "Flur"
        '
        'txbLID3
        '
        Me.txbLID3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbLID3.BackColor = System.Drawing.SystemColors.Window
        Me.txbLID3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbLID3.HideSelection = False
        Me.txbLID3.Location = New System.Drawing.Point(3, 109)
        Me.txbLID3.Margin = New System.Windows.Forms.Padding(0)
        Me.txbLID3.MaxLength = 10
        Me.txbLID3.Name = "txbLID3"
        Me.txbLID3.Size = New System.Drawing.Size(98, 22)
        Me.txbLID3.TabIndex = 55
        '
        'lblLID3
        '
        Me.lblLID3.AutoSize = True
        Me.lblLID3.BackColor = System.Drawing.Color.Transparent
        Me.lblLID3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLID3.Location = New System.Drawing.Point(3, 92)
        Me.lblLID3.Margin = New System.Windows.Forms.Padding(0)
        Me.lblLID3.Name = "lblLID3"
        Me.lblLID3.Size = New System.Drawing.Size(32, 13)
        Me.lblLID3.TabIndex = 56
        Me.lblLID3.Text = "Gang"
        '
        'txbLID2
        '
        Me.txbLID2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbLID2.BackColor = System.Drawing.SystemColors.Window
        Me.txbLID2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbLID2.HideSelection = False
        Me.txbLID2.Location = New System.Drawing.Point(3, 64)
        Me.txbLID2.Margin = New System.Windows.Forms.Padding(0)
        Me.txbLID2.MaxLength = 10
        Me.txbLID2.Name = "txbLID2"
        Me.txbLID2.Size = New System.Drawing.Size(98, 22)
        Me.txbLID2.TabIndex = 53
        '
        'lblLID2
        '
        Me.lblLID2.AutoSize = True
        Me.lblLID2.BackColor = System.Drawing.Color.Transparent
        Me.lblLID2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLID2.Location = New System.Drawing.Point(3, 47)
        Me.lblLID2.Margin = New System.Windows.Forms.Padding(0)
        Me.lblLID2.Name = "lblLID2"
        Me.lblLID2.Size = New System.Drawing.Size(42, 13)
        Me.lblLID2.TabIndex = 54
        Me.lblLID2.Text = "Bereich"
        '
        'txbLID1
        '
        Me.txbLID1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbLID1.BackColor = System.Drawing.SystemColors.Window
        Me.txbLID1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbLID1.HideSelection = False
        Me.txbLID1.Location = New System.Drawing.Point(3, 19)
        Me.txbLID1.Margin = New System.Windows.Forms.Padding(0)
        Me.txbLID1.MaxLength = 10
        Me.txbLID1.Name = "txbLID1"
        Me.txbLID1.Size = New System.Drawing.Size(98, 22)
        Me.txbLID1.TabIndex = 51
        '
        'lblLID1
        '
        Me.lblLID1.AutoSize = True
        Me.lblLID1.BackColor = System.Drawing.Color.Transparent
        Me.lblLID1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLID1.Location = New System.Drawing.Point(3, 2)
        Me.lblLID1.Margin = New System.Windows.Forms.Padding(0)
        Me.lblLID1.Name = "lblLID1"
        Me.lblLID1.Size = New System.Drawing.Size(50, 13)
        Me.lblLID1.TabIndex = 52
        Me.lblLID1.Text = "Gebäude"
        '
        'gbSperre
        '
        Me.gbSperre.Controls.Add(Me.panSperre)
        Me.gbSperre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbSperre.Location = New System.Drawing.Point(0, 0)
        Me.gbSperre.Name = "gbSperre"
        Me.gbSperre.Size = New System.Drawing.Size(129, 245)
        Me.gbSperre.TabIndex = 0
        Me.gbSperre.TabStop = False
        Me.gbSperre.Text = "Sperre"
        '
        'panSperre
        '
        Me.panSperre.AutoScroll = True
        Me.panSperre.Controls.Add(Me.rbSperreNein)
        Me.panSperre.Controls.Add(Me.rbSperreJa)
        Me.panSperre.Controls.Add(Me.rbSperreAlle)
        Me.panSperre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panSperre.Location = New System.Drawing.Point(3, 16)
        Me.panSperre.Name = "panSperre"
        Me.panSperre.Size = New System.Drawing.Size(123, 226)
        Me.panSperre.TabIndex = 0
        '
        'rbSperreNein
        '
        Me.rbSperreNein.AutoSize = True
        Me.rbSperreNein.Location = New System.Drawing.Point(11, 60)
        Me.rbSperreNein.Name = "rbSperreNein"
        Me.rbSperreNein.Size = New System.Drawing.Size(47, 17)
        Me.rbSperreNein.TabIndex = 2
        Me.rbSperreNein.Text = "Nein"
        Me.rbSperreNein.UseVisualStyleBackColor = True
        '
        'rbSperreJa
        '
        Me.rbSperreJa.AutoSize = True
        Me.rbSperreJa.Location = New System.Drawing.Point(11, 35)
        Me.rbSperreJa.Name = "rbSperreJa"
        Me.rbSperreJa.Size = New System.Drawing.Size(36, 17)
        Me.rbSperreJa.TabIndex = 1
        Me.rbSperreJa.TabStop = True
        Me.rbSperreJa.Text = "Ja"
        Me.rbSperreJa.UseVisualStyleBackColor = True
        '
        'rbSperreAlle
        '
        Me.rbSperreAlle.AutoSize = True
        Me.rbSperreAlle.Checked = True
        Me.rbSperreAlle.Location = New System.Drawing.Point(11, 10)
        Me.rbSperreAlle.Name = "rbSperreAlle"
        Me.rbSperreAlle.Size = New System.Drawing.Size(52, 17)
        Me.rbSperreAlle.TabIndex = 0
        Me.rbSperreAlle.TabStop = True
        Me.rbSperreAlle.Text = "Keine"
        Me.rbSperreAlle.UseVisualStyleBackColor = True
        '
        'ReportViewer1
        '
        Me.ReportViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource1.Name = "DataSet1"
        ReportDataSource1.Value = Me.UspRepLagerMultiBindingSource
        Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource1)
        Me.ReportViewer1.LocalReport.ReportEmbeddedResource = "ElroNix.repLagerMulti.rdlc"
        Me.ReportViewer1.Location = New System.Drawing.Point(0, 0)
        Me.ReportViewer1.Name = "ReportViewer1"
        Me.ReportViewer1.Size = New System.Drawing.Size(845, 226)
        Me.ReportViewer1.TabIndex = 0
        '
        'ElroNixDataSet
        '
        Me.ElroNixDataSet.DataSetName = "ElroNixDataSet"
        Me.ElroNixDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'UspRepLagerMultiBindingSource
        '
        Me.UspRepLagerMultiBindingSource.DataMember = "usp_RepLagerMulti"
        Me.UspRepLagerMultiBindingSource.DataSource = Me.ElroNixDataSet
        '
        'Usp_RepLagerMultiTableAdapter
        '
        Me.Usp_RepLagerMultiTableAdapter.ClearBeforeFill = True
        '
        'lblSuchtext
        '
        Me.lblSuchtext.AutoSize = True
        Me.lblSuchtext.Location = New System.Drawing.Point(138, 9)
        Me.lblSuchtext.Name = "lblSuchtext"
        Me.lblSuchtext.Size = New System.Drawing.Size(49, 13)
        Me.lblSuchtext.TabIndex = 54
        Me.lblSuchtext.Text = "Suchtext"
        '
        'AW
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle1.NullValue = False
        Me.AW.DefaultCellStyle = DataGridViewCellStyle1
        Me.AW.Frozen = True
        Me.AW.HeaderText = "AW"
        Me.AW.Name = "AW"
        '
        'ArtikelIdent
        '
        Me.ArtikelIdent.DataPropertyName = "ArtikelIdent"
        Me.ArtikelIdent.HeaderText = "ArtikelIdent"
        Me.ArtikelIdent.Name = "ArtikelIdent"
        Me.ArtikelIdent.Visible = False
        '
        'ArtikelNummer
        '
        Me.ArtikelNummer.DataPropertyName = "ArtikelNummer"
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ArtikelNummer.DefaultCellStyle = DataGridViewCellStyle2
        Me.ArtikelNummer.HeaderText = "Art.-Nr"
        Me.ArtikelNummer.Name = "ArtikelNummer"
        '
        'ArtikelBezeichnung1
        '
        Me.ArtikelBezeichnung1.DataPropertyName = "ArtikelBezeichnung1"
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ArtikelBezeichnung1.DefaultCellStyle = DataGridViewCellStyle3
        Me.ArtikelBezeichnung1.HeaderText = "Art.-Bez. 1"
        Me.ArtikelBezeichnung1.Name = "ArtikelBezeichnung1"
        '
        'ArtikelBezeichnung2
        '
        Me.ArtikelBezeichnung2.DataPropertyName = "ArtikelBezeichnung2"
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ArtikelBezeichnung2.DefaultCellStyle = DataGridViewCellStyle4
        Me.ArtikelBezeichnung2.HeaderText = "Art.-Bez. 2"
        Me.ArtikelBezeichnung2.Name = "ArtikelBezeichnung2"
        '
        'SerienBezeichnung
        '
        Me.SerienBezeichnung.DataPropertyName = "SerienBezeichnung"
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SerienBezeichnung.DefaultCellStyle = DataGridViewCellStyle5
        Me.SerienBezeichnung.HeaderText = "Serie"
        Me.SerienBezeichnung.Name = "SerienBezeichnung"
        '
        'SoundexID
        '
        Me.SoundexID.DataPropertyName = "SoundexID"
        Me.SoundexID.HeaderText = "SoundexID"
        Me.SoundexID.Name = "SoundexID"
        Me.SoundexID.Visible = False
        '
        'KurzBezeichnung
        '
        Me.KurzBezeichnung.DataPropertyName = "KurzBezeichnung"
        Me.KurzBezeichnung.HeaderText = "KurzBezeichnung"
        Me.KurzBezeichnung.Name = "KurzBezeichnung"
        Me.KurzBezeichnung.Visible = False
        '
        'Warengruppe
        '
        Me.Warengruppe.DataPropertyName = "Warengruppe"
        Me.Warengruppe.HeaderText = "Waren-Gruppe"
        Me.Warengruppe.Name = "Warengruppe"
        '
        'KurzBezeichnungNummer
        '
        Me.KurzBezeichnungNummer.DataPropertyName = "KurzBezeichnungNummer"
        Me.KurzBezeichnungNummer.HeaderText = "KurzBezeichnungNummer"
        Me.KurzBezeichnungNummer.Name = "KurzBezeichnungNummer"
        Me.KurzBezeichnungNummer.Visible = False
        '
        'DelFlag
        '
        Me.DelFlag.DataPropertyName = "DelFlag"
        Me.DelFlag.HeaderText = "DelFlag"
        Me.DelFlag.Name = "DelFlag"
        Me.DelFlag.Visible = False
        '
        'MerkmalText
        '
        Me.MerkmalText.DataPropertyName = "MerkmalText"
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MerkmalText.DefaultCellStyle = DataGridViewCellStyle6
        Me.MerkmalText.HeaderText = "Merkmal-Text"
        Me.MerkmalText.Name = "MerkmalText"
        '
        'PreisText
        '
        Me.PreisText.DataPropertyName = "PreisText"
        Me.PreisText.HeaderText = "PreisText"
        Me.PreisText.Name = "PreisText"
        Me.PreisText.Visible = False
        '
        'Status
        '
        Me.Status.DataPropertyName = "Status"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Status.DefaultCellStyle = DataGridViewCellStyle7
        Me.Status.HeaderText = "S"
        Me.Status.Name = "Status"
        Me.Status.ToolTipText = "Status"
        '
        'NeueArtikelNummer
        '
        Me.NeueArtikelNummer.DataPropertyName = "NeueArtikelNummer"
        Me.NeueArtikelNummer.HeaderText = "NeueArtikelNummer"
        Me.NeueArtikelNummer.Name = "NeueArtikelNummer"
        Me.NeueArtikelNummer.Visible = False
        '
        'MatchCode
        '
        Me.MatchCode.DataPropertyName = "MatchCode"
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MatchCode.DefaultCellStyle = DataGridViewCellStyle8
        Me.MatchCode.HeaderText = "MatchCode"
        Me.MatchCode.Name = "MatchCode"
        '
        'repLagerMulti
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(845, 579)
        Me.Controls.Add(Me.scParameter_Report)
        Me.Controls.Add(Me.panSteuerung)
        Me.Controls.Add(Me.panKopf)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "repLagerMulti"
        Me.ShowIcon = False
        Me.Text = "Bericht Lagerdaten / Inventurliste"
        Me.panSteuerung.ResumeLayout(False)
        Me.scParameter_Report.Panel1.ResumeLayout(False)
        Me.scParameter_Report.Panel2.ResumeLayout(False)
        CType(Me.scParameter_Report, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scParameter_Report.ResumeLayout(False)
        Me.gbSelektion.ResumeLayout(False)
        Me.scDW__Klasse.Panel1.ResumeLayout(False)
        Me.scDW__Klasse.Panel2.ResumeLayout(False)
        CType(Me.scDW__Klasse, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scDW__Klasse.ResumeLayout(False)
        Me.gbDW.ResumeLayout(False)
        Me.panDW.ResumeLayout(False)
        Me.panDW.PerformLayout()
        CType(Me.dgvDW, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scKlasse__Qual.Panel1.ResumeLayout(False)
        Me.scKlasse__Qual.Panel2.ResumeLayout(False)
        CType(Me.scKlasse__Qual, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scKlasse__Qual.ResumeLayout(False)
        Me.gbKlasse.ResumeLayout(False)
        Me.panKlasse.ResumeLayout(False)
        Me.panKlasse.PerformLayout()
        Me.scQual__LPos.Panel1.ResumeLayout(False)
        Me.scQual__LPos.Panel2.ResumeLayout(False)
        CType(Me.scQual__LPos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scQual__LPos.ResumeLayout(False)
        Me.gbQual.ResumeLayout(False)
        Me.panQual.ResumeLayout(False)
        Me.panQual.PerformLayout()
        Me.scLPos__Sperre.Panel1.ResumeLayout(False)
        Me.scLPos__Sperre.Panel2.ResumeLayout(False)
        CType(Me.scLPos__Sperre, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scLPos__Sperre.ResumeLayout(False)
        Me.gbLPos.ResumeLayout(False)
        Me.panLPos.ResumeLayout(False)
        Me.panLPos.PerformLayout()
        Me.gbSperre.ResumeLayout(False)
        Me.panSperre.ResumeLayout(False)
        Me.panSperre.PerformLayout()
        CType(Me.ElroNixDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UspRepLagerMultiBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panKopf As System.Windows.Forms.Panel
    Friend WithEvents panSteuerung As System.Windows.Forms.Panel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents scParameter_Report As System.Windows.Forms.SplitContainer
    Friend WithEvents gbSelektion As System.Windows.Forms.GroupBox
    Friend WithEvents btnNeueWahl As System.Windows.Forms.Button
    Friend WithEvents scDW__Klasse As System.Windows.Forms.SplitContainer
    Friend WithEvents scQual__LPos As System.Windows.Forms.SplitContainer
    Friend WithEvents gbQual As System.Windows.Forms.GroupBox
    Friend WithEvents gbDW As System.Windows.Forms.GroupBox
    Friend WithEvents scKlasse__Qual As System.Windows.Forms.SplitContainer
    Friend WithEvents gbKlasse As System.Windows.Forms.GroupBox
    Friend WithEvents cbLagerME As System.Windows.Forms.ComboBox
    Friend WithEvents lblME As System.Windows.Forms.Label
    Friend WithEvents cbFENBETO As System.Windows.Forms.ComboBox
    Friend WithEvents lblFENBETO As System.Windows.Forms.Label
    Friend WithEvents cbWG As System.Windows.Forms.ComboBox
    Friend WithEvents lblWG As System.Windows.Forms.Label
    Friend WithEvents cbStatus As System.Windows.Forms.ComboBox
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents txbQualID1 As System.Windows.Forms.TextBox
    Friend WithEvents lblQualID1 As System.Windows.Forms.Label
    Friend WithEvents panKlasse As System.Windows.Forms.Panel
    Friend WithEvents panQual As System.Windows.Forms.Panel
    Friend WithEvents txbQualID2 As System.Windows.Forms.TextBox
    Friend WithEvents lblQualID2 As System.Windows.Forms.Label
    Friend WithEvents scLPos__Sperre As System.Windows.Forms.SplitContainer
    Friend WithEvents gbLPos As System.Windows.Forms.GroupBox
    Friend WithEvents panLPos As System.Windows.Forms.Panel
    Friend WithEvents gbSperre As System.Windows.Forms.GroupBox
    Friend WithEvents panSperre As System.Windows.Forms.Panel
    Friend WithEvents txbLID2 As System.Windows.Forms.TextBox
    Friend WithEvents lblLID2 As System.Windows.Forms.Label
    Friend WithEvents txbLID1 As System.Windows.Forms.TextBox
    Friend WithEvents lblLID1 As System.Windows.Forms.Label
    Friend WithEvents panDW As System.Windows.Forms.Panel
    Friend WithEvents txbLID5 As System.Windows.Forms.TextBox
    Friend WithEvents lblLID5 As System.Windows.Forms.Label
    Friend WithEvents txbLID4 As System.Windows.Forms.TextBox
    Friend WithEvents lblLID4 As System.Windows.Forms.Label
    Friend WithEvents txbLID3 As System.Windows.Forms.TextBox
    Friend WithEvents lblLID3 As System.Windows.Forms.Label
    Friend WithEvents dgvDW As System.Windows.Forms.DataGridView
    Friend WithEvents chbDW As System.Windows.Forms.CheckBox
    Friend WithEvents txbSuchbegriff As System.Windows.Forms.TextBox
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents chbKombiSelect As System.Windows.Forms.CheckBox
    Friend WithEvents rbSperreNein As System.Windows.Forms.RadioButton
    Friend WithEvents rbSperreJa As System.Windows.Forms.RadioButton
    Friend WithEvents rbSperreAlle As System.Windows.Forms.RadioButton
    Friend WithEvents btnWahlReset As System.Windows.Forms.Button
    Friend WithEvents ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents UspRepLagerMultiBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ElroNixDataSet As ElroNix.ElroNixDataSet
    Friend WithEvents Usp_RepLagerMultiTableAdapter As ElroNix.ElroNixDataSetTableAdapters.usp_RepLagerMultiTableAdapter
    Friend WithEvents lblSuchtext As System.Windows.Forms.Label
    Friend WithEvents AW As DataGridViewCheckBoxColumn
    Friend WithEvents ArtikelIdent As DataGridViewTextBoxColumn
    Friend WithEvents ArtikelNummer As DataGridViewTextBoxColumn
    Friend WithEvents ArtikelBezeichnung1 As DataGridViewTextBoxColumn
    Friend WithEvents ArtikelBezeichnung2 As DataGridViewTextBoxColumn
    Friend WithEvents SerienBezeichnung As DataGridViewTextBoxColumn
    Friend WithEvents SoundexID As DataGridViewTextBoxColumn
    Friend WithEvents KurzBezeichnung As DataGridViewTextBoxColumn
    Friend WithEvents Warengruppe As DataGridViewTextBoxColumn
    Friend WithEvents KurzBezeichnungNummer As DataGridViewTextBoxColumn
    Friend WithEvents DelFlag As DataGridViewTextBoxColumn
    Friend WithEvents MerkmalText As DataGridViewTextBoxColumn
    Friend WithEvents PreisText As DataGridViewTextBoxColumn
    Friend WithEvents Status As DataGridViewTextBoxColumn
    Friend WithEvents NeueArtikelNummer As DataGridViewTextBoxColumn
    Friend WithEvents MatchCode As DataGridViewTextBoxColumn
End Class
