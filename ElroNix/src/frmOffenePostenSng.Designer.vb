<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOffenePostenSng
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.panKopf = New System.Windows.Forms.Panel()
        Me.panSteuerung = New System.Windows.Forms.Panel()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.cmstJournal = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmstJournal_miNeu = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstJournal_miBearbeiten = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstJournal_miKopieren = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstJournal_miLoeschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.panKundenpreise = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.gbJournal = New System.Windows.Forms.GroupBox()
        Me.dgvJournal = New System.Windows.Forms.DataGridView()
        Me.scSoll__Anderen = New System.Windows.Forms.SplitContainer()
        Me.nbSoll = New NumericBox.NumericBox()
        Me.LblSoll = New System.Windows.Forms.Label()
        Me.scAnzahl__Haben = New System.Windows.Forms.SplitContainer()
        Me.nbAnzahl = New NumericBox.NumericBox()
        Me.lblAnzahl = New System.Windows.Forms.Label()
        Me.nbHaben = New NumericBox.NumericBox()
        Me.lblHaben = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.scStatus__Betrag = New System.Windows.Forms.SplitContainer()
        Me.cbStatus = New System.Windows.Forms.ComboBox()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.nbOffenerBetrag = New NumericBox.NumericBox()
        Me.lblOffenerBetrag = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cbAdressennummer = New System.Windows.Forms.ComboBox()
        Me.cbRechnungsNr = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblRechnungsnummer = New System.Windows.Forms.Label()
        Me.hpNotizen = New System.Windows.Forms.HelpProvider()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.JournalIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AdressenIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BuchungsIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LfdNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DelFlag = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BuchungsDatum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BuchungsText = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Soll = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Haben = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panSteuerung.SuspendLayout()
        Me.cmstJournal.SuspendLayout()
        Me.panKundenpreise.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.gbJournal.SuspendLayout()
        CType(Me.dgvJournal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.scSoll__Anderen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scSoll__Anderen.Panel1.SuspendLayout()
        Me.scSoll__Anderen.Panel2.SuspendLayout()
        Me.scSoll__Anderen.SuspendLayout()
        CType(Me.scAnzahl__Haben, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scAnzahl__Haben.Panel1.SuspendLayout()
        Me.scAnzahl__Haben.Panel2.SuspendLayout()
        Me.scAnzahl__Haben.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.scStatus__Betrag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scStatus__Betrag.Panel1.SuspendLayout()
        Me.scStatus__Betrag.Panel2.SuspendLayout()
        Me.scStatus__Betrag.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'panKopf
        '
        Me.panKopf.BackColor = System.Drawing.SystemColors.Control
        Me.panKopf.Dock = System.Windows.Forms.DockStyle.Top
        Me.panKopf.Location = New System.Drawing.Point(0, 0)
        Me.panKopf.Name = "panKopf"
        Me.panKopf.Size = New System.Drawing.Size(377, 44)
        Me.panKopf.TabIndex = 0
        Me.panKopf.Visible = False
        '
        'panSteuerung
        '
        Me.panSteuerung.BackColor = System.Drawing.Color.LightSteelBlue
        Me.panSteuerung.Controls.Add(Me.btnAbbrechen)
        Me.panSteuerung.Controls.Add(Me.btnOK)
        Me.panSteuerung.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panSteuerung.Location = New System.Drawing.Point(0, 525)
        Me.panSteuerung.Name = "panSteuerung"
        Me.panSteuerung.Size = New System.Drawing.Size(377, 32)
        Me.panSteuerung.TabIndex = 3
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Location = New System.Drawing.Point(205, 4)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(80, 24)
        Me.btnAbbrechen.TabIndex = 0
        Me.btnAbbrechen.Text = "Ab&brechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(289, 4)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 24)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'cmstJournal
        '
        Me.cmstJournal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstJournal_miNeu, Me.cmstJournal_miBearbeiten, Me.cmstJournal_miKopieren, Me.cmstJournal_miLoeschen})
        Me.cmstJournal.Name = "cmstDaten"
        Me.cmstJournal.Size = New System.Drawing.Size(168, 92)
        '
        'cmstJournal_miNeu
        '
        Me.cmstJournal_miNeu.Image = My.Resources.Resources.Money2_Add_24
        Me.cmstJournal_miNeu.Name = "cmstJournal_miNeu"
        Me.cmstJournal_miNeu.ShortcutKeyDisplayString = ""
        Me.cmstJournal_miNeu.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.cmstJournal_miNeu.Size = New System.Drawing.Size(167, 22)
        Me.cmstJournal_miNeu.Text = "&Neu"
        '
        'cmstJournal_miBearbeiten
        '
        Me.cmstJournal_miBearbeiten.Image = My.Resources.Resources.Money2_Write_24
        Me.cmstJournal_miBearbeiten.Name = "cmstJournal_miBearbeiten"
        Me.cmstJournal_miBearbeiten.ShortcutKeyDisplayString = ""
        Me.cmstJournal_miBearbeiten.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.cmstJournal_miBearbeiten.Size = New System.Drawing.Size(167, 22)
        Me.cmstJournal_miBearbeiten.Text = "&Bearbeiten"
        '
        'cmstJournal_miKopieren
        '
        Me.cmstJournal_miKopieren.Name = "cmstJournal_miKopieren"
        Me.cmstJournal_miKopieren.ShortcutKeyDisplayString = ""
        Me.cmstJournal_miKopieren.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.cmstJournal_miKopieren.Size = New System.Drawing.Size(167, 22)
        Me.cmstJournal_miKopieren.Text = "&Kopieren"
        '
        'cmstJournal_miLoeschen
        '
        Me.cmstJournal_miLoeschen.Image = My.Resources.Resources.Money2_Remove_24
        Me.cmstJournal_miLoeschen.Name = "cmstJournal_miLoeschen"
        Me.cmstJournal_miLoeschen.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.cmstJournal_miLoeschen.Size = New System.Drawing.Size(167, 22)
        Me.cmstJournal_miLoeschen.Text = "&Löschen"
        '
        'panKundenpreise
        '
        Me.panKundenpreise.BackColor = System.Drawing.SystemColors.Control
        Me.panKundenpreise.Controls.Add(Me.GroupBox2)
        Me.panKundenpreise.Controls.Add(Me.GroupBox1)
        Me.panKundenpreise.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panKundenpreise.Location = New System.Drawing.Point(0, 44)
        Me.panKundenpreise.Name = "panKundenpreise"
        Me.panKundenpreise.Padding = New System.Windows.Forms.Padding(3)
        Me.panKundenpreise.Size = New System.Drawing.Size(377, 481)
        Me.panKundenpreise.TabIndex = 2
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.gbJournal)
        Me.GroupBox2.Controls.Add(Me.scSoll__Anderen)
        Me.GroupBox2.Controls.Add(Me.Panel1)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(3, 113)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(371, 365)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Status und Journal"
        '
        'gbJournal
        '
        Me.gbJournal.Controls.Add(Me.dgvJournal)
        Me.gbJournal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbJournal.Location = New System.Drawing.Point(3, 115)
        Me.gbJournal.Name = "gbJournal"
        Me.gbJournal.Size = New System.Drawing.Size(365, 247)
        Me.gbJournal.TabIndex = 2
        Me.gbJournal.TabStop = False
        Me.gbJournal.Text = "Journal-Einträge"
        '
        'dgvJournal
        '
        Me.dgvJournal.AllowUserToAddRows = False
        Me.dgvJournal.AllowUserToDeleteRows = False
        Me.dgvJournal.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.dgvJournal.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvJournal.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.JournalIdent, Me.AdressenIdent, Me.BuchungsIdent, Me.LfdNr, Me.DelFlag, Me.BuchungsDatum, Me.BuchungsText, Me.Soll, Me.Haben})
        Me.dgvJournal.ContextMenuStrip = Me.cmstJournal
        Me.dgvJournal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvJournal.Location = New System.Drawing.Point(3, 16)
        Me.dgvJournal.Name = "dgvJournal"
        Me.dgvJournal.RowHeadersVisible = False
        Me.dgvJournal.Size = New System.Drawing.Size(359, 228)
        Me.dgvJournal.TabIndex = 0
        '
        'scSoll__Anderen
        '
        Me.scSoll__Anderen.Dock = System.Windows.Forms.DockStyle.Top
        Me.scSoll__Anderen.Location = New System.Drawing.Point(3, 63)
        Me.scSoll__Anderen.Name = "scSoll__Anderen"
        '
        'scSoll__Anderen.Panel1
        '
        Me.scSoll__Anderen.Panel1.Controls.Add(Me.nbSoll)
        Me.scSoll__Anderen.Panel1.Controls.Add(Me.LblSoll)
        '
        'scSoll__Anderen.Panel2
        '
        Me.scSoll__Anderen.Panel2.Controls.Add(Me.scAnzahl__Haben)
        Me.scSoll__Anderen.Size = New System.Drawing.Size(365, 52)
        Me.scSoll__Anderen.SplitterDistance = 126
        Me.scSoll__Anderen.TabIndex = 1
        Me.scSoll__Anderen.TabStop = False
        '
        'nbSoll
        '
        Me.nbSoll.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbSoll.CalculateExact = False
        Me.nbSoll.Decimale = 2
        Me.nbSoll.ErrorColor = System.Drawing.Color.Empty
        Me.nbSoll.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbSoll.ErrorMsg = "Eingabe fehlerhaft!"
        Me.nbSoll.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbSoll.ErrorMsgTitle = "NumericBox"
        Me.nbSoll.ErrorNegativMsg = Nothing
        Me.nbSoll.Location = New System.Drawing.Point(4, 21)
        Me.nbSoll.MaximumValue = 0R
        Me.nbSoll.MinimumValue = 0R
        Me.nbSoll.Name = "nbSoll"
        Me.nbSoll.NegativColor = System.Drawing.Color.Empty
        Me.nbSoll.NegativValue = False
        Me.nbSoll.NumValue = 0R
        Me.nbSoll.Size = New System.Drawing.Size(119, 20)
        Me.nbSoll.TabIndex = 24
        Me.nbSoll.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbSoll.ToolTip = Nothing
        '
        'LblSoll
        '
        Me.LblSoll.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblSoll.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSoll.Location = New System.Drawing.Point(4, 4)
        Me.LblSoll.Name = "LblSoll"
        Me.LblSoll.Size = New System.Drawing.Size(119, 13)
        Me.LblSoll.TabIndex = 23
        Me.LblSoll.Text = "(Forderungen) Soll"
        Me.LblSoll.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'scAnzahl__Haben
        '
        Me.scAnzahl__Haben.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scAnzahl__Haben.Location = New System.Drawing.Point(0, 0)
        Me.scAnzahl__Haben.Name = "scAnzahl__Haben"
        '
        'scAnzahl__Haben.Panel1
        '
        Me.scAnzahl__Haben.Panel1.Controls.Add(Me.nbAnzahl)
        Me.scAnzahl__Haben.Panel1.Controls.Add(Me.lblAnzahl)
        '
        'scAnzahl__Haben.Panel2
        '
        Me.scAnzahl__Haben.Panel2.Controls.Add(Me.nbHaben)
        Me.scAnzahl__Haben.Panel2.Controls.Add(Me.lblHaben)
        Me.scAnzahl__Haben.Size = New System.Drawing.Size(235, 52)
        Me.scAnzahl__Haben.SplitterDistance = 119
        Me.scAnzahl__Haben.TabIndex = 0
        Me.scAnzahl__Haben.TabStop = False
        '
        'nbAnzahl
        '
        Me.nbAnzahl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbAnzahl.CalculateExact = False
        Me.nbAnzahl.Decimale = 0
        Me.nbAnzahl.ErrorColor = System.Drawing.Color.Empty
        Me.nbAnzahl.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbAnzahl.ErrorMsg = "Eingabe fehlerhaft!"
        Me.nbAnzahl.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbAnzahl.ErrorMsgTitle = "NumericBox"
        Me.nbAnzahl.ErrorNegativMsg = Nothing
        Me.nbAnzahl.Location = New System.Drawing.Point(4, 21)
        Me.nbAnzahl.MaximumValue = 0R
        Me.nbAnzahl.MinimumValue = 0R
        Me.nbAnzahl.Name = "nbAnzahl"
        Me.nbAnzahl.NegativColor = System.Drawing.Color.Empty
        Me.nbAnzahl.NegativValue = False
        Me.nbAnzahl.NumValue = 0R
        Me.nbAnzahl.Size = New System.Drawing.Size(112, 20)
        Me.nbAnzahl.TabIndex = 24
        Me.nbAnzahl.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbAnzahl.ToolTip = Nothing
        '
        'lblAnzahl
        '
        Me.lblAnzahl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAnzahl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnzahl.Location = New System.Drawing.Point(4, 4)
        Me.lblAnzahl.Name = "lblAnzahl"
        Me.lblAnzahl.Size = New System.Drawing.Size(112, 13)
        Me.lblAnzahl.TabIndex = 23
        Me.lblAnzahl.Text = "Anzahl Pos."
        Me.lblAnzahl.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'nbHaben
        '
        Me.nbHaben.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbHaben.CalculateExact = False
        Me.nbHaben.ContextMenuStrip = Me.cmstJournal
        Me.nbHaben.Decimale = 2
        Me.nbHaben.ErrorColor = System.Drawing.Color.Empty
        Me.nbHaben.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbHaben.ErrorMsg = "Eingabe fehlerhaft!"
        Me.nbHaben.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbHaben.ErrorMsgTitle = "NumericBox"
        Me.nbHaben.ErrorNegativMsg = Nothing
        Me.nbHaben.Location = New System.Drawing.Point(4, 21)
        Me.nbHaben.MaximumValue = 0R
        Me.nbHaben.MinimumValue = 0R
        Me.nbHaben.Name = "nbHaben"
        Me.nbHaben.NegativColor = System.Drawing.Color.Empty
        Me.nbHaben.NegativValue = False
        Me.nbHaben.NumValue = 0R
        Me.nbHaben.Size = New System.Drawing.Size(105, 20)
        Me.nbHaben.TabIndex = 24
        Me.nbHaben.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbHaben.ToolTip = Nothing
        Me.nbHaben.WordWrap = False
        '
        'lblHaben
        '
        Me.lblHaben.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHaben.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHaben.Location = New System.Drawing.Point(4, 4)
        Me.lblHaben.Name = "lblHaben"
        Me.lblHaben.Size = New System.Drawing.Size(104, 13)
        Me.lblHaben.TabIndex = 23
        Me.lblHaben.Text = "(Zahlungseingang) Haben"
        Me.lblHaben.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.scStatus__Betrag)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 16)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(365, 47)
        Me.Panel1.TabIndex = 0
        '
        'scStatus__Betrag
        '
        Me.scStatus__Betrag.Dock = System.Windows.Forms.DockStyle.Top
        Me.scStatus__Betrag.Location = New System.Drawing.Point(0, 0)
        Me.scStatus__Betrag.Name = "scStatus__Betrag"
        '
        'scStatus__Betrag.Panel1
        '
        Me.scStatus__Betrag.Panel1.Controls.Add(Me.cbStatus)
        Me.scStatus__Betrag.Panel1.Controls.Add(Me.lblStatus)
        '
        'scStatus__Betrag.Panel2
        '
        Me.scStatus__Betrag.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.scStatus__Betrag.Panel2.Controls.Add(Me.nbOffenerBetrag)
        Me.scStatus__Betrag.Panel2.Controls.Add(Me.lblOffenerBetrag)
        Me.scStatus__Betrag.Size = New System.Drawing.Size(365, 47)
        Me.scStatus__Betrag.SplitterDistance = 233
        Me.scStatus__Betrag.TabIndex = 1
        Me.scStatus__Betrag.TabStop = False
        '
        'cbStatus
        '
        Me.cbStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbStatus.FormattingEnabled = True
        Me.cbStatus.Location = New System.Drawing.Point(2, 21)
        Me.cbStatus.Name = "cbStatus"
        Me.cbStatus.Size = New System.Drawing.Size(228, 21)
        Me.cbStatus.TabIndex = 20
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(4, 4)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(108, 13)
        Me.lblStatus.TabIndex = 19
        Me.lblStatus.Text = "Status der Rechnung"
        '
        'nbOffenerBetrag
        '
        Me.nbOffenerBetrag.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbOffenerBetrag.CalculateExact = False
        Me.nbOffenerBetrag.Decimale = 2
        Me.nbOffenerBetrag.ErrorColor = System.Drawing.Color.Empty
        Me.nbOffenerBetrag.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbOffenerBetrag.ErrorMsg = "Eingabe fehlerhaft!"
        Me.nbOffenerBetrag.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbOffenerBetrag.ErrorMsgTitle = "NumericBox"
        Me.nbOffenerBetrag.ErrorNegativMsg = Nothing
        Me.nbOffenerBetrag.Location = New System.Drawing.Point(7, 22)
        Me.nbOffenerBetrag.MaximumValue = 0R
        Me.nbOffenerBetrag.MinimumValue = 0R
        Me.nbOffenerBetrag.Name = "nbOffenerBetrag"
        Me.nbOffenerBetrag.NegativColor = System.Drawing.Color.Empty
        Me.nbOffenerBetrag.NegativValue = False
        Me.nbOffenerBetrag.NumValue = 0R
        Me.nbOffenerBetrag.Size = New System.Drawing.Size(117, 20)
        Me.nbOffenerBetrag.TabIndex = 22
        Me.nbOffenerBetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbOffenerBetrag.ToolTip = Nothing
        '
        'lblOffenerBetrag
        '
        Me.lblOffenerBetrag.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOffenerBetrag.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOffenerBetrag.Location = New System.Drawing.Point(4, 4)
        Me.lblOffenerBetrag.Name = "lblOffenerBetrag"
        Me.lblOffenerBetrag.Size = New System.Drawing.Size(120, 13)
        Me.lblOffenerBetrag.TabIndex = 21
        Me.lblOffenerBetrag.Text = "Offener Betrag"
        Me.lblOffenerBetrag.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cbAdressennummer)
        Me.GroupBox1.Controls.Add(Me.cbRechnungsNr)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.lblRechnungsnummer)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(371, 110)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Referenzen / Verweise"
        '
        'cbAdressennummer
        '
        Me.cbAdressennummer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbAdressennummer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.cbAdressennummer.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAdressennummer.FormattingEnabled = True
        Me.cbAdressennummer.Location = New System.Drawing.Point(5, 80)
        Me.cbAdressennummer.Name = "cbAdressennummer"
        Me.cbAdressennummer.Size = New System.Drawing.Size(360, 22)
        Me.cbAdressennummer.TabIndex = 9
        '
        'cbRechnungsNr
        '
        Me.cbRechnungsNr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbRechnungsNr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.cbRechnungsNr.Enabled = False
        Me.cbRechnungsNr.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbRechnungsNr.FormattingEnabled = True
        Me.cbRechnungsNr.Location = New System.Drawing.Point(5, 36)
        Me.cbRechnungsNr.Name = "cbRechnungsNr"
        Me.cbRechnungsNr.Size = New System.Drawing.Size(360, 22)
        Me.cbRechnungsNr.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 62)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(208, 14)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Haupt-A&dresse bzw. Haupt-Adressen-Nr."
        '
        'lblRechnungsnummer
        '
        Me.lblRechnungsnummer.AutoSize = True
        Me.lblRechnungsnummer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblRechnungsnummer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRechnungsnummer.Location = New System.Drawing.Point(6, 18)
        Me.lblRechnungsnummer.Name = "lblRechnungsnummer"
        Me.lblRechnungsnummer.Size = New System.Drawing.Size(105, 14)
        Me.lblRechnungsnummer.TabIndex = 6
        Me.lblRechnungsnummer.Text = "Rechnungs-Nummer"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(64, 26)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox1.TabIndex = 0
        '
        'JournalIdent
        '
        Me.JournalIdent.DataPropertyName = "JournalIdent"
        Me.JournalIdent.HeaderText = "JournalIdent"
        Me.JournalIdent.Name = "JournalIdent"
        Me.JournalIdent.Visible = False
        '
        'AdressenIdent
        '
        Me.AdressenIdent.DataPropertyName = "AdressenIdent"
        Me.AdressenIdent.HeaderText = "AdressenIdent"
        Me.AdressenIdent.Name = "AdressenIdent"
        Me.AdressenIdent.Visible = False
        '
        'BuchungsIdent
        '
        Me.BuchungsIdent.DataPropertyName = "BuchungsIdent"
        Me.BuchungsIdent.HeaderText = "BuchungsIdent"
        Me.BuchungsIdent.Name = "BuchungsIdent"
        Me.BuchungsIdent.Visible = False
        '
        'LfdNr
        '
        Me.LfdNr.DataPropertyName = "LfdNr"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        Me.LfdNr.DefaultCellStyle = DataGridViewCellStyle1
        Me.LfdNr.HeaderText = "Lfd Nr"
        Me.LfdNr.Name = "LfdNr"
        Me.LfdNr.ReadOnly = True
        '
        'DelFlag
        '
        Me.DelFlag.DataPropertyName = "DelFlag"
        Me.DelFlag.HeaderText = "DelFlag"
        Me.DelFlag.Name = "DelFlag"
        Me.DelFlag.Visible = False
        '
        'BuchungsDatum
        '
        Me.BuchungsDatum.DataPropertyName = "BuchungsDatum"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle2.Format = "g"
        DataGridViewCellStyle2.NullValue = Nothing
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.BuchungsDatum.DefaultCellStyle = DataGridViewCellStyle2
        Me.BuchungsDatum.HeaderText = "B.-Datum"
        Me.BuchungsDatum.Name = "BuchungsDatum"
        Me.BuchungsDatum.ReadOnly = True
        Me.BuchungsDatum.Width = 64
        '
        'BuchungsText
        '
        Me.BuchungsText.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.BuchungsText.DataPropertyName = "BuchungsText"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle3.NullValue = "Kein Text vorhanden!"
        Me.BuchungsText.DefaultCellStyle = DataGridViewCellStyle3
        Me.BuchungsText.HeaderText = "BuchungsText"
        Me.BuchungsText.MaxInputLength = 50
        Me.BuchungsText.Name = "BuchungsText"
        Me.BuchungsText.ReadOnly = True
        '
        'Soll
        '
        Me.Soll.DataPropertyName = "Soll"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.Soll.DefaultCellStyle = DataGridViewCellStyle4
        Me.Soll.HeaderText = "Soll"
        Me.Soll.Name = "Soll"
        Me.Soll.ReadOnly = True
        Me.Soll.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Soll.Width = 64
        '
        'Haben
        '
        Me.Haben.DataPropertyName = "Haben"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle5.Format = "N2"
        Me.Haben.DefaultCellStyle = DataGridViewCellStyle5
        Me.Haben.HeaderText = "Haben"
        Me.Haben.Name = "Haben"
        Me.Haben.ReadOnly = True
        Me.Haben.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Haben.Width = 64
        '
        'frmOffenePostenSng
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(377, 557)
        Me.Controls.Add(Me.panKundenpreise)
        Me.Controls.Add(Me.panSteuerung)
        Me.Controls.Add(Me.panKopf)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOffenePostenSng"
        Me.Text = "Offener Posten // Journal"
        Me.panSteuerung.ResumeLayout(False)
        Me.cmstJournal.ResumeLayout(False)
        Me.panKundenpreise.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.gbJournal.ResumeLayout(False)
        CType(Me.dgvJournal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scSoll__Anderen.Panel1.ResumeLayout(False)
        Me.scSoll__Anderen.Panel1.PerformLayout()
        Me.scSoll__Anderen.Panel2.ResumeLayout(False)
        CType(Me.scSoll__Anderen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scSoll__Anderen.ResumeLayout(False)
        Me.scAnzahl__Haben.Panel1.ResumeLayout(False)
        Me.scAnzahl__Haben.Panel1.PerformLayout()
        Me.scAnzahl__Haben.Panel2.ResumeLayout(False)
        Me.scAnzahl__Haben.Panel2.PerformLayout()
        CType(Me.scAnzahl__Haben, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scAnzahl__Haben.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.scStatus__Betrag.Panel1.ResumeLayout(False)
        Me.scStatus__Betrag.Panel1.PerformLayout()
        Me.scStatus__Betrag.Panel2.ResumeLayout(False)
        Me.scStatus__Betrag.Panel2.PerformLayout()
        CType(Me.scStatus__Betrag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scStatus__Betrag.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panKopf As System.Windows.Forms.Panel
    Friend WithEvents panSteuerung As System.Windows.Forms.Panel
    Friend WithEvents panKundenpreise As System.Windows.Forms.Panel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents hpNotizen As System.Windows.Forms.HelpProvider
    Friend WithEvents cmstJournal As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmstJournal_miNeu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstJournal_miBearbeiten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstJournal_miKopieren As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstJournal_miLoeschen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents scStatus__Betrag As System.Windows.Forms.SplitContainer
    Friend WithEvents cbStatus As System.Windows.Forms.ComboBox
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents nbOffenerBetrag As NumericBox.NumericBox
    Friend WithEvents lblOffenerBetrag As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cbAdressennummer As System.Windows.Forms.ComboBox
    Friend WithEvents cbRechnungsNr As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblRechnungsnummer As System.Windows.Forms.Label
    Friend WithEvents gbJournal As System.Windows.Forms.GroupBox
    Friend WithEvents scSoll__Anderen As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents scAnzahl__Haben As System.Windows.Forms.SplitContainer
    Friend WithEvents nbSoll As NumericBox.NumericBox
    Friend WithEvents LblSoll As System.Windows.Forms.Label
    Friend WithEvents nbAnzahl As NumericBox.NumericBox
    Friend WithEvents lblAnzahl As System.Windows.Forms.Label
    Friend WithEvents nbHaben As NumericBox.NumericBox
    Friend WithEvents lblHaben As System.Windows.Forms.Label
    Friend WithEvents dgvJournal As System.Windows.Forms.DataGridView
    Friend WithEvents JournalIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AdressenIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BuchungsIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LfdNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DelFlag As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BuchungsDatum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BuchungsText As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Soll As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Haben As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
