<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMahnungenSng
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMahnungenSng))
        Me.panKopf = New System.Windows.Forms.Panel()
        Me.panSteuerung = New System.Windows.Forms.Panel()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.cmstJournal = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmstJournal_miNeu = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstJournal_miBearbeiten = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstJournal_miKopieren = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstJournal_miLoeschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.panReferenzen = New System.Windows.Forms.Panel()
        Me.gbReferenzen = New System.Windows.Forms.GroupBox()
        Me.cbAdressennummer = New System.Windows.Forms.ComboBox()
        Me.cbBuchungsnummer = New System.Windows.Forms.ComboBox()
        Me.lblBuchungsnummer = New System.Windows.Forms.Label()
        Me.lblKundennummer = New System.Windows.Forms.Label()
        Me.tcMahnungen = New System.Windows.Forms.TabControl()
        Me.tpMahndaten = New System.Windows.Forms.TabPage()
        Me.gbMahndaten = New System.Windows.Forms.GroupBox()
        Me.panMahndaten = New System.Windows.Forms.Panel()
        Me.dtpMahnstufenDatum = New System.Windows.Forms.DateTimePicker()
        Me.dtxbMahnstufenDatum = New ElroNix.DateTextbox()
        Me.lblGueltigVon = New System.Windows.Forms.Label()
        Me.lblSachbearbeiter = New System.Windows.Forms.Label()
        Me.cbSachbearbeiter = New System.Windows.Forms.ComboBox()
        Me.chbJournalausgabe = New System.Windows.Forms.CheckBox()
        Me.lblMahnkosten = New System.Windows.Forms.Label()
        Me.nbMahnkosten = New NumericBox.NumericBox()
        Me.lblTageNeueStufe = New System.Windows.Forms.Label()
        Me.nudTageNeueStufe = New System.Windows.Forms.NumericUpDown()
        Me.lblMahntitel = New System.Windows.Forms.Label()
        Me.txbMahntitel = New System.Windows.Forms.TextBox()
        Me.lblMahnstufe = New System.Windows.Forms.Label()
        Me.nudMahnstufe = New System.Windows.Forms.NumericUpDown()
        Me.tpObererMahntext = New System.Windows.Forms.TabPage()
        Me.gbObererMahntext = New System.Windows.Forms.GroupBox()
        Me.rtbObererMahntext = New System.Windows.Forms.RichTextBox()
        Me.tpJournalDaten = New System.Windows.Forms.TabPage()
        Me.gbJournaldaten = New System.Windows.Forms.GroupBox()
        Me.dgvJournal = New System.Windows.Forms.DataGridView()
        Me.Jou_JournalIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.JOU_AdressenIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.JOU_BuchungsIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.JOU_LfdNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.JOU_DelFlag = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.JOU_BuchungsDatum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.JOU_BuchungsText = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.JOU_Soll = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.JOU_Haben = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tpUntererMahntext = New System.Windows.Forms.TabPage()
        Me.gbUntererMahntext = New System.Windows.Forms.GroupBox()
        Me.rtbUntererMahntext = New System.Windows.Forms.RichTextBox()
        Me.tpZustellvermerke = New System.Windows.Forms.TabPage()
        Me.cbZustellungsvermerk3 = New System.Windows.Forms.ComboBox()
        Me.Zustellungsvermerk3 = New System.Windows.Forms.Label()
        Me.cbZustellungsvermerk2 = New System.Windows.Forms.ComboBox()
        Me.Zustellungsvermerk2 = New System.Windows.Forms.Label()
        Me.cbZustellungsvermerk1 = New System.Windows.Forms.ComboBox()
        Me.Zustellungsvermerk1 = New System.Windows.Forms.Label()
        Me.tpBemerkungen = New System.Windows.Forms.TabPage()
        Me.gbBemerkungen = New System.Windows.Forms.GroupBox()
        Me._10txbBemerkung = New System.Windows.Forms.TextBox()
        Me.ttMahnungen = New System.Windows.Forms.ToolTip(Me.components)
        Me.ttZSVM = New System.Windows.Forms.ToolTip(Me.components)
        Me.panSteuerung.SuspendLayout()
        Me.cmstJournal.SuspendLayout()
        Me.panReferenzen.SuspendLayout()
        Me.gbReferenzen.SuspendLayout()
        Me.tcMahnungen.SuspendLayout()
        Me.tpMahndaten.SuspendLayout()
        Me.gbMahndaten.SuspendLayout()
        Me.panMahndaten.SuspendLayout()
        CType(Me.nudTageNeueStufe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMahnstufe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpObererMahntext.SuspendLayout()
        Me.gbObererMahntext.SuspendLayout()
        Me.tpJournalDaten.SuspendLayout()
        Me.gbJournaldaten.SuspendLayout()
        CType(Me.dgvJournal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpUntererMahntext.SuspendLayout()
        Me.gbUntererMahntext.SuspendLayout()
        Me.tpZustellvermerke.SuspendLayout()
        Me.tpBemerkungen.SuspendLayout()
        Me.gbBemerkungen.SuspendLayout()
        Me.SuspendLayout()
        '
        'panKopf
        '
        Me.panKopf.BackColor = System.Drawing.SystemColors.Control
        Me.panKopf.Dock = System.Windows.Forms.DockStyle.Top
        Me.panKopf.Location = New System.Drawing.Point(0, 0)
        Me.panKopf.Name = "panKopf"
        Me.panKopf.Size = New System.Drawing.Size(579, 44)
        Me.panKopf.TabIndex = 0
        Me.panKopf.Visible = False
        '
        'panSteuerung
        '
        Me.panSteuerung.BackColor = System.Drawing.Color.LightSteelBlue
        Me.panSteuerung.Controls.Add(Me.btnAbbrechen)
        Me.panSteuerung.Controls.Add(Me.btnOK)
        Me.panSteuerung.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panSteuerung.Location = New System.Drawing.Point(0, 568)
        Me.panSteuerung.Name = "panSteuerung"
        Me.panSteuerung.Size = New System.Drawing.Size(579, 33)
        Me.panSteuerung.TabIndex = 3
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Location = New System.Drawing.Point(407, 5)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(80, 24)
        Me.btnAbbrechen.TabIndex = 0
        Me.btnAbbrechen.Text = "Ab&brechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(491, 5)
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
        Me.cmstJournal_miNeu.Image = My.Resources.Resources.Neu2
        Me.cmstJournal_miNeu.Name = "cmstJournal_miNeu"
        Me.cmstJournal_miNeu.ShortcutKeyDisplayString = ""
        Me.cmstJournal_miNeu.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.cmstJournal_miNeu.Size = New System.Drawing.Size(167, 22)
        Me.cmstJournal_miNeu.Text = "&Neu"
        Me.cmstJournal_miNeu.ToolTipText = "Anlegen eines neuen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Stammsatzes"
        '
        'cmstJournal_miBearbeiten
        '
        Me.cmstJournal_miBearbeiten.Name = "cmstJournal_miBearbeiten"
        Me.cmstJournal_miBearbeiten.ShortcutKeyDisplayString = ""
        Me.cmstJournal_miBearbeiten.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.cmstJournal_miBearbeiten.Size = New System.Drawing.Size(167, 22)
        Me.cmstJournal_miBearbeiten.Text = "&Bearbeiten"
        Me.cmstJournal_miBearbeiten.ToolTipText = "Bearbeiten des Stammsatzes"
        '
        'cmstJournal_miKopieren
        '
        Me.cmstJournal_miKopieren.Name = "cmstJournal_miKopieren"
        Me.cmstJournal_miKopieren.ShortcutKeyDisplayString = ""
        Me.cmstJournal_miKopieren.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.cmstJournal_miKopieren.Size = New System.Drawing.Size(167, 22)
        Me.cmstJournal_miKopieren.Text = "&Kopieren"
        Me.cmstJournal_miKopieren.ToolTipText = "Stammsatz kopieren und " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "gleichzeitig bearbeiten"
        Me.cmstJournal_miKopieren.Visible = False
        '
        'cmstJournal_miLoeschen
        '
        Me.cmstJournal_miLoeschen.Name = "cmstJournal_miLoeschen"
        Me.cmstJournal_miLoeschen.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.cmstJournal_miLoeschen.Size = New System.Drawing.Size(167, 22)
        Me.cmstJournal_miLoeschen.Text = "&Löschen"
        '
        'panReferenzen
        '
        Me.panReferenzen.Controls.Add(Me.gbReferenzen)
        Me.panReferenzen.Dock = System.Windows.Forms.DockStyle.Top
        Me.panReferenzen.Location = New System.Drawing.Point(0, 44)
        Me.panReferenzen.Name = "panReferenzen"
        Me.panReferenzen.Padding = New System.Windows.Forms.Padding(3, 3, 3, 7)
        Me.panReferenzen.Size = New System.Drawing.Size(579, 118)
        Me.panReferenzen.TabIndex = 4
        '
        'gbReferenzen
        '
        Me.gbReferenzen.Controls.Add(Me.cbAdressennummer)
        Me.gbReferenzen.Controls.Add(Me.cbBuchungsnummer)
        Me.gbReferenzen.Controls.Add(Me.lblBuchungsnummer)
        Me.gbReferenzen.Controls.Add(Me.lblKundennummer)
        Me.gbReferenzen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbReferenzen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.gbReferenzen.Location = New System.Drawing.Point(3, 3)
        Me.gbReferenzen.Name = "gbReferenzen"
        Me.gbReferenzen.Size = New System.Drawing.Size(573, 108)
        Me.gbReferenzen.TabIndex = 1
        Me.gbReferenzen.TabStop = False
        Me.gbReferenzen.Text = "Referenzen"
        '
        'cbAdressennummer
        '
        Me.cbAdressennummer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbAdressennummer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.cbAdressennummer.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAdressennummer.FormattingEnabled = True
        Me.cbAdressennummer.Location = New System.Drawing.Point(4, 32)
        Me.cbAdressennummer.Name = "cbAdressennummer"
        Me.cbAdressennummer.Size = New System.Drawing.Size(564, 22)
        Me.cbAdressennummer.TabIndex = 1
        '
        'cbBuchungsnummer
        '
        Me.cbBuchungsnummer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbBuchungsnummer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.cbBuchungsnummer.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbBuchungsnummer.FormattingEnabled = True
        Me.cbBuchungsnummer.Location = New System.Drawing.Point(4, 78)
        Me.cbBuchungsnummer.Name = "cbBuchungsnummer"
        Me.cbBuchungsnummer.Size = New System.Drawing.Size(564, 22)
        Me.cbBuchungsnummer.TabIndex = 2
        '
        'lblBuchungsnummer
        '
        Me.lblBuchungsnummer.AutoSize = True
        Me.lblBuchungsnummer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblBuchungsnummer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuchungsnummer.Location = New System.Drawing.Point(5, 60)
        Me.lblBuchungsnummer.Name = "lblBuchungsnummer"
        Me.lblBuchungsnummer.Size = New System.Drawing.Size(105, 14)
        Me.lblBuchungsnummer.TabIndex = 2
        Me.lblBuchungsnummer.Text = "&Rechnungs-Nummer"
        '
        'lblKundennummer
        '
        Me.lblKundennummer.AutoSize = True
        Me.lblKundennummer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblKundennummer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKundennummer.Location = New System.Drawing.Point(5, 16)
        Me.lblKundennummer.Name = "lblKundennummer"
        Me.lblKundennummer.Size = New System.Drawing.Size(127, 14)
        Me.lblKundennummer.TabIndex = 0
        Me.lblKundennummer.Text = "&Kunden-Name / -Nummer"
        '
        'tcMahnungen
        '
        Me.tcMahnungen.Controls.Add(Me.tpMahndaten)
        Me.tcMahnungen.Controls.Add(Me.tpObererMahntext)
        Me.tcMahnungen.Controls.Add(Me.tpJournalDaten)
        Me.tcMahnungen.Controls.Add(Me.tpUntererMahntext)
        Me.tcMahnungen.Controls.Add(Me.tpZustellvermerke)
        Me.tcMahnungen.Controls.Add(Me.tpBemerkungen)
        Me.tcMahnungen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcMahnungen.Location = New System.Drawing.Point(0, 162)
        Me.tcMahnungen.Name = "tcMahnungen"
        Me.tcMahnungen.SelectedIndex = 0
        Me.tcMahnungen.Size = New System.Drawing.Size(579, 406)
        Me.tcMahnungen.TabIndex = 5
        '
        'tpMahndaten
        '
        Me.tpMahndaten.Controls.Add(Me.gbMahndaten)
        Me.tpMahndaten.Location = New System.Drawing.Point(4, 22)
        Me.tpMahndaten.Name = "tpMahndaten"
        Me.tpMahndaten.Padding = New System.Windows.Forms.Padding(5)
        Me.tpMahndaten.Size = New System.Drawing.Size(571, 380)
        Me.tpMahndaten.TabIndex = 0
        Me.tpMahndaten.Text = "Mahndaten"
        Me.tpMahndaten.UseVisualStyleBackColor = True
        '
        'gbMahndaten
        '
        Me.gbMahndaten.Controls.Add(Me.panMahndaten)
        Me.gbMahndaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbMahndaten.Location = New System.Drawing.Point(5, 5)
        Me.gbMahndaten.Name = "gbMahndaten"
        Me.gbMahndaten.Size = New System.Drawing.Size(561, 370)
        Me.gbMahndaten.TabIndex = 0
        Me.gbMahndaten.TabStop = False
        Me.gbMahndaten.Text = "Mahndaten"
        '
        'panMahndaten
        '
        Me.panMahndaten.AutoScroll = True
        Me.panMahndaten.Controls.Add(Me.dtpMahnstufenDatum)
        Me.panMahndaten.Controls.Add(Me.dtxbMahnstufenDatum)
        Me.panMahndaten.Controls.Add(Me.lblGueltigVon)
        Me.panMahndaten.Controls.Add(Me.lblSachbearbeiter)
        Me.panMahndaten.Controls.Add(Me.cbSachbearbeiter)
        Me.panMahndaten.Controls.Add(Me.chbJournalausgabe)
        Me.panMahndaten.Controls.Add(Me.lblMahnkosten)
        Me.panMahndaten.Controls.Add(Me.nbMahnkosten)
        Me.panMahndaten.Controls.Add(Me.lblTageNeueStufe)
        Me.panMahndaten.Controls.Add(Me.nudTageNeueStufe)
        Me.panMahndaten.Controls.Add(Me.lblMahntitel)
        Me.panMahndaten.Controls.Add(Me.txbMahntitel)
        Me.panMahndaten.Controls.Add(Me.lblMahnstufe)
        Me.panMahndaten.Controls.Add(Me.nudMahnstufe)
        Me.panMahndaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panMahndaten.Location = New System.Drawing.Point(3, 16)
        Me.panMahndaten.Name = "panMahndaten"
        Me.panMahndaten.Size = New System.Drawing.Size(555, 351)
        Me.panMahndaten.TabIndex = 0
        '
        'dtpMahnstufenDatum
        '
        Me.dtpMahnstufenDatum.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtpMahnstufenDatum.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpMahnstufenDatum.Location = New System.Drawing.Point(534, 206)
        Me.dtpMahnstufenDatum.Name = "dtpMahnstufenDatum"
        Me.dtpMahnstufenDatum.Size = New System.Drawing.Size(18, 20)
        Me.dtpMahnstufenDatum.TabIndex = 59
        Me.dtpMahnstufenDatum.TabStop = False
        '
        'dtxbMahnstufenDatum
        '
        Me.dtxbMahnstufenDatum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtxbMahnstufenDatum.DBValue = CType(resources.GetObject("dtxbMahnstufenDatum.DBValue"), Object)
        Me.dtxbMahnstufenDatum.ErrorText = "Das eingegebene Datum ist ungültig !"
        Me.dtxbMahnstufenDatum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtxbMahnstufenDatum.Location = New System.Drawing.Point(6, 206)
        Me.dtxbMahnstufenDatum.MaxLength = 10
        Me.dtxbMahnstufenDatum.Name = "dtxbMahnstufenDatum"
        Me.dtxbMahnstufenDatum.NullText = "..."
        Me.dtxbMahnstufenDatum.Size = New System.Drawing.Size(528, 21)
        Me.dtxbMahnstufenDatum.TabIndex = 58
        Me.dtxbMahnstufenDatum.Text = "..."
        Me.dtxbMahnstufenDatum.Value = New Date(CType(0, Long))
        '
        'lblGueltigVon
        '
        Me.lblGueltigVon.AutoSize = True
        Me.lblGueltigVon.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lblGueltigVon.Location = New System.Drawing.Point(6, 188)
        Me.lblGueltigVon.Name = "lblGueltigVon"
        Me.lblGueltigVon.Size = New System.Drawing.Size(111, 14)
        Me.lblGueltigVon.TabIndex = 57
        Me.lblGueltigVon.Text = "Mahnstufen-Datum"
        '
        'lblSachbearbeiter
        '
        Me.lblSachbearbeiter.AutoSize = True
        Me.lblSachbearbeiter.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSachbearbeiter.Location = New System.Drawing.Point(5, 266)
        Me.lblSachbearbeiter.Name = "lblSachbearbeiter"
        Me.lblSachbearbeiter.Size = New System.Drawing.Size(96, 13)
        Me.lblSachbearbeiter.TabIndex = 56
        Me.lblSachbearbeiter.Text = "Sachbearbeiter(in)"
        '
        'cbSachbearbeiter
        '
        Me.cbSachbearbeiter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbSachbearbeiter.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbSachbearbeiter.BackColor = System.Drawing.SystemColors.Window
        Me.cbSachbearbeiter.DropDownHeight = 350
        Me.cbSachbearbeiter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSachbearbeiter.DropDownWidth = 200
        Me.cbSachbearbeiter.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSachbearbeiter.FormattingEnabled = True
        Me.cbSachbearbeiter.IntegralHeight = False
        Me.cbSachbearbeiter.Location = New System.Drawing.Point(6, 284)
        Me.cbSachbearbeiter.MaxDropDownItems = 30
        Me.cbSachbearbeiter.Name = "cbSachbearbeiter"
        Me.cbSachbearbeiter.Size = New System.Drawing.Size(543, 24)
        Me.cbSachbearbeiter.TabIndex = 55
        '
        'chbJournalausgabe
        '
        Me.chbJournalausgabe.AutoSize = True
        Me.chbJournalausgabe.Location = New System.Drawing.Point(6, 238)
        Me.chbJournalausgabe.Name = "chbJournalausgabe"
        Me.chbJournalausgabe.Size = New System.Drawing.Size(110, 17)
        Me.chbJournalausgabe.TabIndex = 5
        Me.chbJournalausgabe.Text = "Journal ausgeben"
        Me.chbJournalausgabe.UseVisualStyleBackColor = True
        '
        'lblMahnkosten
        '
        Me.lblMahnkosten.AutoSize = True
        Me.lblMahnkosten.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMahnkosten.Location = New System.Drawing.Point(6, 140)
        Me.lblMahnkosten.Name = "lblMahnkosten"
        Me.lblMahnkosten.Size = New System.Drawing.Size(73, 14)
        Me.lblMahnkosten.TabIndex = 54
        Me.lblMahnkosten.Text = "Mahnkosten"
        '
        'nbMahnkosten
        '
        Me.nbMahnkosten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbMahnkosten.CalculateExact = False
        Me.nbMahnkosten.Decimale = 2
        Me.nbMahnkosten.ErrorColor = System.Drawing.Color.Empty
        Me.nbMahnkosten.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbMahnkosten.ErrorMsg = "Eingabe fehlerhaft"
        Me.nbMahnkosten.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbMahnkosten.ErrorMsgTitle = "NumericBox"
        Me.nbMahnkosten.ErrorNegativMsg = Nothing
        Me.nbMahnkosten.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbMahnkosten.Location = New System.Drawing.Point(6, 158)
        Me.nbMahnkosten.MaximumValue = 0.0R
        Me.nbMahnkosten.MinimumValue = 0.0R
        Me.nbMahnkosten.Name = "nbMahnkosten"
        Me.nbMahnkosten.NegativColor = System.Drawing.Color.Empty
        Me.nbMahnkosten.NegativValue = False
        Me.nbMahnkosten.NumValue = 0.0R
        Me.nbMahnkosten.Size = New System.Drawing.Size(546, 21)
        Me.nbMahnkosten.TabIndex = 4
        Me.nbMahnkosten.Text = "0,00"
        Me.nbMahnkosten.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbMahnkosten.ToolTip = Nothing
        '
        'lblTageNeueStufe
        '
        Me.lblTageNeueStufe.AutoSize = True
        Me.lblTageNeueStufe.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTageNeueStufe.Location = New System.Drawing.Point(6, 92)
        Me.lblTageNeueStufe.Name = "lblTageNeueStufe"
        Me.lblTageNeueStufe.Size = New System.Drawing.Size(161, 14)
        Me.lblTageNeueStufe.TabIndex = 52
        Me.lblTageNeueStufe.Text = "Tage bis zur nächsten Stufe"
        '
        'nudTageNeueStufe
        '
        Me.nudTageNeueStufe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudTageNeueStufe.Location = New System.Drawing.Point(6, 110)
        Me.nudTageNeueStufe.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.nudTageNeueStufe.Name = "nudTageNeueStufe"
        Me.nudTageNeueStufe.Size = New System.Drawing.Size(546, 20)
        Me.nudTageNeueStufe.TabIndex = 3
        Me.nudTageNeueStufe.Value = New Decimal(New Integer() {14, 0, 0, 0})
        '
        'lblMahntitel
        '
        Me.lblMahntitel.AutoSize = True
        Me.lblMahntitel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMahntitel.Location = New System.Drawing.Point(6, 4)
        Me.lblMahntitel.Name = "lblMahntitel"
        Me.lblMahntitel.Size = New System.Drawing.Size(57, 14)
        Me.lblMahntitel.TabIndex = 50
        Me.lblMahntitel.Text = "Mahntitel"
        '
        'txbMahntitel
        '
        Me.txbMahntitel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbMahntitel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbMahntitel.Location = New System.Drawing.Point(6, 19)
        Me.txbMahntitel.MaxLength = 40
        Me.txbMahntitel.Name = "txbMahntitel"
        Me.txbMahntitel.Size = New System.Drawing.Size(546, 21)
        Me.txbMahntitel.TabIndex = 1
        '
        'lblMahnstufe
        '
        Me.lblMahnstufe.AutoSize = True
        Me.lblMahnstufe.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMahnstufe.Location = New System.Drawing.Point(6, 46)
        Me.lblMahnstufe.Name = "lblMahnstufe"
        Me.lblMahnstufe.Size = New System.Drawing.Size(64, 14)
        Me.lblMahnstufe.TabIndex = 48
        Me.lblMahnstufe.Text = "Mahnstufe"
        '
        'nudMahnstufe
        '
        Me.nudMahnstufe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudMahnstufe.Location = New System.Drawing.Point(6, 63)
        Me.nudMahnstufe.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudMahnstufe.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudMahnstufe.Name = "nudMahnstufe"
        Me.nudMahnstufe.Size = New System.Drawing.Size(546, 20)
        Me.nudMahnstufe.TabIndex = 2
        Me.nudMahnstufe.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'tpObererMahntext
        '
        Me.tpObererMahntext.Controls.Add(Me.gbObererMahntext)
        Me.tpObererMahntext.Location = New System.Drawing.Point(4, 22)
        Me.tpObererMahntext.Name = "tpObererMahntext"
        Me.tpObererMahntext.Padding = New System.Windows.Forms.Padding(5)
        Me.tpObererMahntext.Size = New System.Drawing.Size(571, 380)
        Me.tpObererMahntext.TabIndex = 1
        Me.tpObererMahntext.Text = "Oberer Mahntext"
        Me.tpObererMahntext.UseVisualStyleBackColor = True
        '
        'gbObererMahntext
        '
        Me.gbObererMahntext.Controls.Add(Me.rtbObererMahntext)
        Me.gbObererMahntext.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbObererMahntext.Location = New System.Drawing.Point(5, 5)
        Me.gbObererMahntext.Name = "gbObererMahntext"
        Me.gbObererMahntext.Padding = New System.Windows.Forms.Padding(5, 3, 5, 5)
        Me.gbObererMahntext.Size = New System.Drawing.Size(561, 370)
        Me.gbObererMahntext.TabIndex = 0
        Me.gbObererMahntext.TabStop = False
        Me.gbObererMahntext.Text = "Oberer Mahntext"
        '
        'rtbObererMahntext
        '
        Me.rtbObererMahntext.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbObererMahntext.Location = New System.Drawing.Point(5, 16)
        Me.rtbObererMahntext.Name = "rtbObererMahntext"
        Me.rtbObererMahntext.Size = New System.Drawing.Size(551, 349)
        Me.rtbObererMahntext.TabIndex = 0
        Me.rtbObererMahntext.Text = ""
        Me.ttMahnungen.SetToolTip(Me.rtbObererMahntext, resources.GetString("rtbObererMahntext.ToolTip"))
        '
        'tpJournalDaten
        '
        Me.tpJournalDaten.Controls.Add(Me.gbJournaldaten)
        Me.tpJournalDaten.Location = New System.Drawing.Point(4, 22)
        Me.tpJournalDaten.Name = "tpJournalDaten"
        Me.tpJournalDaten.Padding = New System.Windows.Forms.Padding(5)
        Me.tpJournalDaten.Size = New System.Drawing.Size(571, 380)
        Me.tpJournalDaten.TabIndex = 4
        Me.tpJournalDaten.Text = "Journaldaten"
        Me.tpJournalDaten.UseVisualStyleBackColor = True
        '
        'gbJournaldaten
        '
        Me.gbJournaldaten.Controls.Add(Me.dgvJournal)
        Me.gbJournaldaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbJournaldaten.Location = New System.Drawing.Point(5, 5)
        Me.gbJournaldaten.Name = "gbJournaldaten"
        Me.gbJournaldaten.Padding = New System.Windows.Forms.Padding(5, 3, 5, 3)
        Me.gbJournaldaten.Size = New System.Drawing.Size(561, 370)
        Me.gbJournaldaten.TabIndex = 0
        Me.gbJournaldaten.TabStop = False
        Me.gbJournaldaten.Text = " Journal"
        '
        'dgvJournal
        '
        Me.dgvJournal.AllowUserToAddRows = False
        Me.dgvJournal.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.dgvJournal.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvJournal.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Jou_JournalIdent, Me.JOU_AdressenIdent, Me.JOU_BuchungsIdent, Me.JOU_LfdNr, Me.JOU_DelFlag, Me.JOU_BuchungsDatum, Me.JOU_BuchungsText, Me.JOU_Soll, Me.JOU_Haben})
        Me.dgvJournal.ContextMenuStrip = Me.cmstJournal
        Me.dgvJournal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvJournal.Location = New System.Drawing.Point(5, 16)
        Me.dgvJournal.Name = "dgvJournal"
        Me.dgvJournal.RowHeadersVisible = False
        Me.dgvJournal.Size = New System.Drawing.Size(551, 351)
        Me.dgvJournal.TabIndex = 0
        '
        'Jou_JournalIdent
        '
        Me.Jou_JournalIdent.DataPropertyName = "JournalIdent"
        Me.Jou_JournalIdent.HeaderText = "JournalIdent"
        Me.Jou_JournalIdent.Name = "Jou_JournalIdent"
        Me.Jou_JournalIdent.Visible = False
        '
        'JOU_AdressenIdent
        '
        Me.JOU_AdressenIdent.DataPropertyName = "AdressenIdent"
        Me.JOU_AdressenIdent.HeaderText = "AdressenIdent"
        Me.JOU_AdressenIdent.Name = "JOU_AdressenIdent"
        Me.JOU_AdressenIdent.Visible = False
        '
        'JOU_BuchungsIdent
        '
        Me.JOU_BuchungsIdent.DataPropertyName = "BuchungsIdent"
        Me.JOU_BuchungsIdent.HeaderText = "BuchungsIdent"
        Me.JOU_BuchungsIdent.Name = "JOU_BuchungsIdent"
        Me.JOU_BuchungsIdent.Visible = False
        '
        'JOU_LfdNr
        '
        Me.JOU_LfdNr.DataPropertyName = "LfdNr"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        Me.JOU_LfdNr.DefaultCellStyle = DataGridViewCellStyle1
        Me.JOU_LfdNr.HeaderText = "Lfd Nr"
        Me.JOU_LfdNr.Name = "JOU_LfdNr"
        Me.JOU_LfdNr.Width = 110
        '
        'JOU_DelFlag
        '
        Me.JOU_DelFlag.DataPropertyName = "DelFlag"
        Me.JOU_DelFlag.HeaderText = "DelFlag"
        Me.JOU_DelFlag.Name = "JOU_DelFlag"
        Me.JOU_DelFlag.Visible = False
        '
        'JOU_BuchungsDatum
        '
        Me.JOU_BuchungsDatum.DataPropertyName = "BuchungsDatum"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.JOU_BuchungsDatum.DefaultCellStyle = DataGridViewCellStyle2
        Me.JOU_BuchungsDatum.HeaderText = "B.-Datum"
        Me.JOU_BuchungsDatum.Name = "JOU_BuchungsDatum"
        Me.JOU_BuchungsDatum.Width = 109
        '
        'JOU_BuchungsText
        '
        Me.JOU_BuchungsText.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.JOU_BuchungsText.DataPropertyName = "BuchungsText"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.JOU_BuchungsText.DefaultCellStyle = DataGridViewCellStyle3
        Me.JOU_BuchungsText.HeaderText = "Buchungs-Text"
        Me.JOU_BuchungsText.Name = "JOU_BuchungsText"
        '
        'JOU_Soll
        '
        Me.JOU_Soll.DataPropertyName = "Soll"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        Me.JOU_Soll.DefaultCellStyle = DataGridViewCellStyle4
        Me.JOU_Soll.HeaderText = "Soll"
        Me.JOU_Soll.Name = "JOU_Soll"
        Me.JOU_Soll.Width = 109
        '
        'JOU_Haben
        '
        Me.JOU_Haben.DataPropertyName = "Haben"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        Me.JOU_Haben.DefaultCellStyle = DataGridViewCellStyle5
        Me.JOU_Haben.HeaderText = "Haben"
        Me.JOU_Haben.Name = "JOU_Haben"
        Me.JOU_Haben.Width = 110
        '
        'tpUntererMahntext
        '
        Me.tpUntererMahntext.Controls.Add(Me.gbUntererMahntext)
        Me.tpUntererMahntext.Location = New System.Drawing.Point(4, 22)
        Me.tpUntererMahntext.Name = "tpUntererMahntext"
        Me.tpUntererMahntext.Padding = New System.Windows.Forms.Padding(5)
        Me.tpUntererMahntext.Size = New System.Drawing.Size(571, 380)
        Me.tpUntererMahntext.TabIndex = 2
        Me.tpUntererMahntext.Text = "Unterer Mahntext"
        Me.tpUntererMahntext.UseVisualStyleBackColor = True
        '
        'gbUntererMahntext
        '
        Me.gbUntererMahntext.Controls.Add(Me.rtbUntererMahntext)
        Me.gbUntererMahntext.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbUntererMahntext.Location = New System.Drawing.Point(5, 5)
        Me.gbUntererMahntext.Name = "gbUntererMahntext"
        Me.gbUntererMahntext.Padding = New System.Windows.Forms.Padding(5, 3, 5, 5)
        Me.gbUntererMahntext.Size = New System.Drawing.Size(561, 370)
        Me.gbUntererMahntext.TabIndex = 0
        Me.gbUntererMahntext.TabStop = False
        Me.gbUntererMahntext.Text = "Unterer Mahntext"
        '
        'rtbUntererMahntext
        '
        Me.rtbUntererMahntext.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbUntererMahntext.Location = New System.Drawing.Point(5, 16)
        Me.rtbUntererMahntext.Name = "rtbUntererMahntext"
        Me.rtbUntererMahntext.Size = New System.Drawing.Size(551, 349)
        Me.rtbUntererMahntext.TabIndex = 0
        Me.rtbUntererMahntext.Text = ""
        Me.ttMahnungen.SetToolTip(Me.rtbUntererMahntext, resources.GetString("rtbUntererMahntext.ToolTip"))
        '
        'tpZustellvermerke
        '
        Me.tpZustellvermerke.Controls.Add(Me.cbZustellungsvermerk3)
        Me.tpZustellvermerke.Controls.Add(Me.Zustellungsvermerk3)
        Me.tpZustellvermerke.Controls.Add(Me.cbZustellungsvermerk2)
        Me.tpZustellvermerke.Controls.Add(Me.Zustellungsvermerk2)
        Me.tpZustellvermerke.Controls.Add(Me.cbZustellungsvermerk1)
        Me.tpZustellvermerke.Controls.Add(Me.Zustellungsvermerk1)
        Me.tpZustellvermerke.Location = New System.Drawing.Point(4, 22)
        Me.tpZustellvermerke.Name = "tpZustellvermerke"
        Me.tpZustellvermerke.Size = New System.Drawing.Size(571, 380)
        Me.tpZustellvermerke.TabIndex = 5
        Me.tpZustellvermerke.Text = "Zustellvermerke"
        Me.tpZustellvermerke.UseVisualStyleBackColor = True
        '
        'cbZustellungsvermerk3
        '
        Me.cbZustellungsvermerk3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbZustellungsvermerk3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbZustellungsvermerk3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cbZustellungsvermerk3.DropDownHeight = 300
        Me.cbZustellungsvermerk3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbZustellungsvermerk3.DropDownWidth = 280
        Me.cbZustellungsvermerk3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbZustellungsvermerk3.FormattingEnabled = True
        Me.cbZustellungsvermerk3.IntegralHeight = False
        Me.cbZustellungsvermerk3.Location = New System.Drawing.Point(8, 119)
        Me.cbZustellungsvermerk3.MaxDropDownItems = 30
        Me.cbZustellungsvermerk3.Name = "cbZustellungsvermerk3"
        Me.cbZustellungsvermerk3.Size = New System.Drawing.Size(559, 24)
        Me.cbZustellungsvermerk3.TabIndex = 35
        Me.ttZSVM.SetToolTip(Me.cbZustellungsvermerk3, "Eine Vorausverfügung ist ein Hinweis im Adressfeld" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "einer Postsendung oberhalb der Empfä" & _
        "ngeranschrift, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "der die Behandlung der Sendung vorgibt, wenn sie" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "unzustellbar" & _
        " ist.")
        '
        'Zustellungsvermerk3
        '
        Me.Zustellungsvermerk3.AutoSize = True
        Me.Zustellungsvermerk3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Zustellungsvermerk3.Location = New System.Drawing.Point(8, 103)
        Me.Zustellungsvermerk3.Name = "Zustellungsvermerk3"
        Me.Zustellungsvermerk3.Size = New System.Drawing.Size(90, 13)
        Me.Zustellungsvermerk3.TabIndex = 34
        Me.Zustellungsvermerk3.Text = "Vorausverfügung"
        '
        'cbZustellungsvermerk2
        '
        Me.cbZustellungsvermerk2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbZustellungsvermerk2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbZustellungsvermerk2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cbZustellungsvermerk2.DropDownHeight = 350
        Me.cbZustellungsvermerk2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbZustellungsvermerk2.DropDownWidth = 200
        Me.cbZustellungsvermerk2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbZustellungsvermerk2.FormattingEnabled = True
        Me.cbZustellungsvermerk2.IntegralHeight = False
        Me.cbZustellungsvermerk2.Location = New System.Drawing.Point(8, 69)
        Me.cbZustellungsvermerk2.MaxDropDownItems = 30
        Me.cbZustellungsvermerk2.Name = "cbZustellungsvermerk2"
        Me.cbZustellungsvermerk2.Size = New System.Drawing.Size(559, 24)
        Me.cbZustellungsvermerk2.TabIndex = 33
        Me.ttZSVM.SetToolTip(Me.cbZustellungsvermerk2, "Sendungsart beschreibt die Art, wie Informationen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "und Waren versandt werden." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Für die Einstufung is" & _
        "t nach dem Inhalt, der Größe" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "und der Menge zu unterscheiden")
        '
        'Zustellungsvermerk2
        '
        Me.Zustellungsvermerk2.AutoSize = True
        Me.Zustellungsvermerk2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Zustellungsvermerk2.Location = New System.Drawing.Point(8, 54)
        Me.Zustellungsvermerk2.Name = "Zustellungsvermerk2"
        Me.Zustellungsvermerk2.Size = New System.Drawing.Size(73, 13)
        Me.Zustellungsvermerk2.TabIndex = 32
        Me.Zustellungsvermerk2.Text = "Sendungs-Art"
        '
        'cbZustellungsvermerk1
        '
        Me.cbZustellungsvermerk1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbZustellungsvermerk1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbZustellungsvermerk1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cbZustellungsvermerk1.DropDownHeight = 350
        Me.cbZustellungsvermerk1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbZustellungsvermerk1.DropDownWidth = 200
        Me.cbZustellungsvermerk1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbZustellungsvermerk1.FormattingEnabled = True
        Me.cbZustellungsvermerk1.IntegralHeight = False
        Me.cbZustellungsvermerk1.Location = New System.Drawing.Point(8, 23)
        Me.cbZustellungsvermerk1.MaxDropDownItems = 30
        Me.cbZustellungsvermerk1.Name = "cbZustellungsvermerk1"
        Me.cbZustellungsvermerk1.Size = New System.Drawing.Size(559, 24)
        Me.cbZustellungsvermerk1.TabIndex = 31
        Me.ttZSVM.SetToolTip(Me.cbZustellungsvermerk1, "Die Versendungsform beschreibt die Abwicklung" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "einer Zusendung." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Diese kann sich nach" & _
        " Sicherheit und Geschwindigkeit" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "unterscheiden.")
        '
        'Zustellungsvermerk1
        '
        Me.Zustellungsvermerk1.AutoSize = True
        Me.Zustellungsvermerk1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Zustellungsvermerk1.Location = New System.Drawing.Point(8, 7)
        Me.Zustellungsvermerk1.Name = "Zustellungsvermerk1"
        Me.Zustellungsvermerk1.Size = New System.Drawing.Size(97, 13)
        Me.Zustellungsvermerk1.TabIndex = 30
        Me.Zustellungsvermerk1.Text = "Versendungs-Form"
        '
        'tpBemerkungen
        '
        Me.tpBemerkungen.Controls.Add(Me.gbBemerkungen)
        Me.tpBemerkungen.Location = New System.Drawing.Point(4, 22)
        Me.tpBemerkungen.Name = "tpBemerkungen"
        Me.tpBemerkungen.Padding = New System.Windows.Forms.Padding(5)
        Me.tpBemerkungen.Size = New System.Drawing.Size(571, 380)
        Me.tpBemerkungen.TabIndex = 3
        Me.tpBemerkungen.Text = "Bemerkungen"
        Me.tpBemerkungen.UseVisualStyleBackColor = True
        '
        'gbBemerkungen
        '
        Me.gbBemerkungen.Controls.Add(Me._10txbBemerkung)
        Me.gbBemerkungen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbBemerkungen.Location = New System.Drawing.Point(5, 5)
        Me.gbBemerkungen.Name = "gbBemerkungen"
        Me.gbBemerkungen.Padding = New System.Windows.Forms.Padding(5, 3, 5, 5)
        Me.gbBemerkungen.Size = New System.Drawing.Size(561, 370)
        Me.gbBemerkungen.TabIndex = 0
        Me.gbBemerkungen.TabStop = False
        Me.gbBemerkungen.Text = "Bemerkungen"
        '
        '_10txbBemerkung
        '
        Me._10txbBemerkung.Dock = System.Windows.Forms.DockStyle.Fill
        Me._10txbBemerkung.Location = New System.Drawing.Point(5, 16)
        Me._10txbBemerkung.Multiline = True
        Me._10txbBemerkung.Name = "_10txbBemerkung"
        Me._10txbBemerkung.Size = New System.Drawing.Size(551, 349)
        Me._10txbBemerkung.TabIndex = 0
        '
        'ttMahnungen
        '
        Me.ttMahnungen.AutoPopDelay = 7000
        Me.ttMahnungen.InitialDelay = 500
        Me.ttMahnungen.ReshowDelay = 100
        Me.ttMahnungen.ToolTipTitle = "Mahntexte"
        '
        'ttZSVM
        '
        Me.ttZSVM.AutoPopDelay = 7000
        Me.ttZSVM.InitialDelay = 500
        Me.ttZSVM.ReshowDelay = 100
        Me.ttZSVM.ToolTipTitle = "Zustellvermerke"
        '
        'frmMahnungenSng
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(579, 601)
        Me.Controls.Add(Me.tcMahnungen)
        Me.Controls.Add(Me.panReferenzen)
        Me.Controls.Add(Me.panSteuerung)
        Me.Controls.Add(Me.panKopf)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMahnungenSng"
        Me.Text = "frmMahnungen"
        Me.panSteuerung.ResumeLayout(False)
        Me.cmstJournal.ResumeLayout(False)
        Me.panReferenzen.ResumeLayout(False)
        Me.gbReferenzen.ResumeLayout(False)
        Me.gbReferenzen.PerformLayout()
        Me.tcMahnungen.ResumeLayout(False)
        Me.tpMahndaten.ResumeLayout(False)
        Me.gbMahndaten.ResumeLayout(False)
        Me.panMahndaten.ResumeLayout(False)
        Me.panMahndaten.PerformLayout()
        CType(Me.nudTageNeueStufe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMahnstufe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpObererMahntext.ResumeLayout(False)
        Me.gbObererMahntext.ResumeLayout(False)
        Me.tpJournalDaten.ResumeLayout(False)
        Me.gbJournaldaten.ResumeLayout(False)
        CType(Me.dgvJournal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpUntererMahntext.ResumeLayout(False)
        Me.gbUntererMahntext.ResumeLayout(False)
        Me.tpZustellvermerke.ResumeLayout(False)
        Me.tpZustellvermerke.PerformLayout()
        Me.tpBemerkungen.ResumeLayout(False)
        Me.gbBemerkungen.ResumeLayout(False)
        Me.gbBemerkungen.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panKopf As System.Windows.Forms.Panel
    Friend WithEvents panSteuerung As System.Windows.Forms.Panel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents cmstJournal As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmstJournal_miNeu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstJournal_miBearbeiten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstJournal_miKopieren As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstJournal_miLoeschen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents panReferenzen As System.Windows.Forms.Panel
    Friend WithEvents tcMahnungen As System.Windows.Forms.TabControl
    Friend WithEvents tpMahndaten As System.Windows.Forms.TabPage
    Friend WithEvents gbMahndaten As System.Windows.Forms.GroupBox
    Friend WithEvents panMahndaten As System.Windows.Forms.Panel
    Friend WithEvents tpObererMahntext As System.Windows.Forms.TabPage
    Friend WithEvents gbObererMahntext As System.Windows.Forms.GroupBox
    Friend WithEvents rtbObererMahntext As System.Windows.Forms.RichTextBox
    Friend WithEvents tpJournalDaten As System.Windows.Forms.TabPage
    Friend WithEvents gbJournaldaten As System.Windows.Forms.GroupBox
    Friend WithEvents tpUntererMahntext As System.Windows.Forms.TabPage
    Friend WithEvents gbUntererMahntext As System.Windows.Forms.GroupBox
    Friend WithEvents tpBemerkungen As System.Windows.Forms.TabPage
    Friend WithEvents gbBemerkungen As System.Windows.Forms.GroupBox
    Friend WithEvents rtbUntererMahntext As System.Windows.Forms.RichTextBox
    Friend WithEvents _10txbBemerkung As System.Windows.Forms.TextBox
    Friend WithEvents lblMahnstufe As System.Windows.Forms.Label
    Friend WithEvents nudMahnstufe As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMahntitel As System.Windows.Forms.Label
    Friend WithEvents txbMahntitel As System.Windows.Forms.TextBox
    Friend WithEvents lblTageNeueStufe As System.Windows.Forms.Label
    Friend WithEvents nudTageNeueStufe As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMahnkosten As System.Windows.Forms.Label
    Friend WithEvents nbMahnkosten As NumericBox.NumericBox
    Friend WithEvents chbJournalausgabe As System.Windows.Forms.CheckBox
    Friend WithEvents gbReferenzen As System.Windows.Forms.GroupBox
    Friend WithEvents cbAdressennummer As System.Windows.Forms.ComboBox
    Friend WithEvents cbBuchungsnummer As System.Windows.Forms.ComboBox
    Friend WithEvents lblBuchungsnummer As System.Windows.Forms.Label
    Friend WithEvents lblKundennummer As System.Windows.Forms.Label
    Friend WithEvents dgvJournal As System.Windows.Forms.DataGridView
    Friend WithEvents ttMahnungen As System.Windows.Forms.ToolTip
    Friend WithEvents Jou_JournalIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents JOU_AdressenIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents JOU_BuchungsIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents JOU_LfdNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents JOU_DelFlag As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents JOU_BuchungsDatum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents JOU_BuchungsText As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents JOU_Soll As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents JOU_Haben As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblSachbearbeiter As System.Windows.Forms.Label
    Friend WithEvents cbSachbearbeiter As System.Windows.Forms.ComboBox
    Friend WithEvents dtpMahnstufenDatum As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtxbMahnstufenDatum As ElroNix.DateTextbox
    Friend WithEvents lblGueltigVon As System.Windows.Forms.Label
    Friend WithEvents tpZustellvermerke As System.Windows.Forms.TabPage
    Friend WithEvents cbZustellungsvermerk3 As System.Windows.Forms.ComboBox
    Friend WithEvents Zustellungsvermerk3 As System.Windows.Forms.Label
    Friend WithEvents cbZustellungsvermerk2 As System.Windows.Forms.ComboBox
    Friend WithEvents Zustellungsvermerk2 As System.Windows.Forms.Label
    Friend WithEvents cbZustellungsvermerk1 As System.Windows.Forms.ComboBox
    Friend WithEvents Zustellungsvermerk1 As System.Windows.Forms.Label
    Friend WithEvents ttZSVM As System.Windows.Forms.ToolTip

End Class
