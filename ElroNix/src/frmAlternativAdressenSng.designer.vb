Partial Class frmAlternativAdressenSng
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.panKopf = New System.Windows.Forms.Panel()
        Me.panSteuerung = New System.Windows.Forms.Panel()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.cmstVerweise = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmstVerweise_miNeu = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstVerweise_miBearbeiten = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstVerweise_miKopieren = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstVerweise_miLoeschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstVerweise_sep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmstVerweise_miMenuleiste = New System.Windows.Forms.ToolStripMenuItem()
        Me.panNotiz = New System.Windows.Forms.Panel()
        Me.tcAlternativAdressen = New System.Windows.Forms.TabControl()
        Me.tpAdresse = New System.Windows.Forms.TabPage()
        Me.gbKlassifikation = New System.Windows.Forms.GroupBox()
        Me.txbLfdNummer = New System.Windows.Forms.TextBox()
        Me.lblLfdNummer = New System.Windows.Forms.Label()
        Me.gbTyp = New System.Windows.Forms.GroupBox()
        Me.rbFirma = New System.Windows.Forms.RadioButton()
        Me.rbPrivat = New System.Windows.Forms.RadioButton()
        Me.cbAdressArt = New System.Windows.Forms.ComboBox()
        Me.lblAdressArt = New System.Windows.Forms.Label()
        Me.btnAdressArt = New System.Windows.Forms.Button()
        Me.gbAnredeGruss = New System.Windows.Forms.GroupBox()
        Me.btnBriefgruss = New System.Windows.Forms.Button()
        Me.cbBriefgruss = New System.Windows.Forms.ComboBox()
        Me.lblBriefgruss = New System.Windows.Forms.Label()
        Me.btnBriefanrede = New System.Windows.Forms.Button()
        Me.cbBriefanrede = New System.Windows.Forms.ComboBox()
        Me.lblBriefanrede = New System.Windows.Forms.Label()
        Me.gbAdresse = New System.Windows.Forms.GroupBox()
        Me._05cbLand = New System.Windows.Forms.ComboBox()
        Me.lblLand = New System.Windows.Forms.Label()
        Me.scPlzOrt = New System.Windows.Forms.SplitContainer()
        Me.btnPFPlz = New System.Windows.Forms.Button()
        Me.cbPFPostleitzahl = New System.Windows.Forms.ComboBox()
        Me.lblPFPostleitzahl = New System.Windows.Forms.Label()
        Me.btnPostleitzahl = New System.Windows.Forms.Button()
        Me.cbPostleitzahl = New System.Windows.Forms.ComboBox()
        Me.lblPlz = New System.Windows.Forms.Label()
        Me.chbPFPrivileg = New System.Windows.Forms.CheckBox()
        Me.txbPostfach = New System.Windows.Forms.TextBox()
        Me.lblPostfach = New System.Windows.Forms.Label()
        Me.btnOrt = New System.Windows.Forms.Button()
        Me.cbOrt = New System.Windows.Forms.ComboBox()
        Me.lblOrt = New System.Windows.Forms.Label()
        Me.txbStrasse = New System.Windows.Forms.TextBox()
        Me.lblStrasse = New System.Windows.Forms.Label()
        Me.txbAdressenzusatz = New System.Windows.Forms.TextBox()
        Me.lblAdressenzusatz = New System.Windows.Forms.Label()
        Me.txbName2 = New System.Windows.Forms.TextBox()
        Me.lblName2 = New System.Windows.Forms.Label()
        Me.txbName = New System.Windows.Forms.TextBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.scAnrede__BB = New System.Windows.Forms.SplitContainer()
        Me.btnAnrede = New System.Windows.Forms.Button()
        Me.cbAnrede = New System.Windows.Forms.ComboBox()
        Me.lblAnrede = New System.Windows.Forms.Label()
        Me.scBB__Titel = New System.Windows.Forms.SplitContainer()
        Me.btnBB = New System.Windows.Forms.Button()
        Me.cbBB = New System.Windows.Forms.ComboBox()
        Me.lblBB = New System.Windows.Forms.Label()
        Me.btnTitel = New System.Windows.Forms.Button()
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.cbTitel = New System.Windows.Forms.ComboBox()
        Me.tpProjektinfo = New System.Windows.Forms.TabPage()
        Me.txbProjektNr = New System.Windows.Forms.TextBox()
        Me.lblProjektnummer = New System.Windows.Forms.Label()
        Me.gbProjektBeschreibung = New System.Windows.Forms.GroupBox()
        Me.rtbProjektBeschreibung = New System.Windows.Forms.RichTextBox()
        Me.gbProjektleiter = New System.Windows.Forms.GroupBox()
        Me.llblAuswahLoeschen = New System.Windows.Forms.LinkLabel()
        Me.lblPLAdresse = New System.Windows.Forms.Label()
        Me.llblAuswahl = New System.Windows.Forms.LinkLabel()
        Me.tpBemerkung = New System.Windows.Forms.TabPage()
        Me.gbBemerkung = New System.Windows.Forms.GroupBox()
        Me._10txbBemerkung = New System.Windows.Forms.TextBox()
        Me.hpNotizen = New System.Windows.Forms.HelpProvider()
        Me.panSteuerung.SuspendLayout()
        Me.cmstVerweise.SuspendLayout()
        Me.panNotiz.SuspendLayout()
        Me.tcAlternativAdressen.SuspendLayout()
        Me.tpAdresse.SuspendLayout()
        Me.gbKlassifikation.SuspendLayout()
        Me.gbTyp.SuspendLayout()
        Me.gbAnredeGruss.SuspendLayout()
        Me.gbAdresse.SuspendLayout()
        CType(Me.scPlzOrt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scPlzOrt.Panel1.SuspendLayout()
        Me.scPlzOrt.Panel2.SuspendLayout()
        Me.scPlzOrt.SuspendLayout()
        CType(Me.scAnrede__BB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scAnrede__BB.Panel1.SuspendLayout()
        Me.scAnrede__BB.Panel2.SuspendLayout()
        Me.scAnrede__BB.SuspendLayout()
        CType(Me.scBB__Titel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scBB__Titel.Panel1.SuspendLayout()
        Me.scBB__Titel.Panel2.SuspendLayout()
        Me.scBB__Titel.SuspendLayout()
        Me.tpProjektinfo.SuspendLayout()
        Me.gbProjektBeschreibung.SuspendLayout()
        Me.gbProjektleiter.SuspendLayout()
        Me.tpBemerkung.SuspendLayout()
        Me.gbBemerkung.SuspendLayout()
        Me.SuspendLayout()
        '
        'panKopf
        '
        Me.panKopf.BackColor = System.Drawing.SystemColors.Control
        Me.panKopf.Dock = System.Windows.Forms.DockStyle.Top
        Me.panKopf.Location = New System.Drawing.Point(0, 0)
        Me.panKopf.Name = "panKopf"
        Me.panKopf.Size = New System.Drawing.Size(539, 44)
        Me.panKopf.TabIndex = 0
        Me.panKopf.Visible = False
        '
        'panSteuerung
        '
        Me.panSteuerung.BackColor = System.Drawing.Color.LightSteelBlue
        Me.panSteuerung.Controls.Add(Me.btnAbbrechen)
        Me.panSteuerung.Controls.Add(Me.btnOK)
        Me.panSteuerung.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panSteuerung.Location = New System.Drawing.Point(0, 630)
        Me.panSteuerung.Name = "panSteuerung"
        Me.panSteuerung.Size = New System.Drawing.Size(539, 33)
        Me.panSteuerung.TabIndex = 3
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Location = New System.Drawing.Point(367, 5)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(80, 24)
        Me.btnAbbrechen.TabIndex = 0
        Me.btnAbbrechen.Text = "Ab&brechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(451, 5)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 24)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'cmstVerweise
        '
        Me.cmstVerweise.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstVerweise_miNeu, Me.cmstVerweise_miBearbeiten, Me.cmstVerweise_miKopieren, Me.cmstVerweise_miLoeschen, Me.cmstVerweise_sep1, Me.cmstVerweise_miMenuleiste})
        Me.cmstVerweise.Name = "cmstDaten"
        Me.cmstVerweise.Size = New System.Drawing.Size(168, 120)
        '
        'cmstVerweise_miNeu
        '
        Me.cmstVerweise_miNeu.Image = Global.ElroNix.My.Resources.Resources.Neu2
        Me.cmstVerweise_miNeu.Name = "cmstVerweise_miNeu"
        Me.cmstVerweise_miNeu.ShortcutKeyDisplayString = ""
        Me.cmstVerweise_miNeu.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.cmstVerweise_miNeu.Size = New System.Drawing.Size(167, 22)
        Me.cmstVerweise_miNeu.Text = "&Neu"
        Me.cmstVerweise_miNeu.ToolTipText = "Anlegen eines neuen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Stammsatzes"
        '
        'cmstVerweise_miBearbeiten
        '
        Me.cmstVerweise_miBearbeiten.Name = "cmstVerweise_miBearbeiten"
        Me.cmstVerweise_miBearbeiten.ShortcutKeyDisplayString = ""
        Me.cmstVerweise_miBearbeiten.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.cmstVerweise_miBearbeiten.Size = New System.Drawing.Size(167, 22)
        Me.cmstVerweise_miBearbeiten.Text = "&Bearbeiten"
        Me.cmstVerweise_miBearbeiten.ToolTipText = "Bearbeiten des Stammsatzes"
        '
        'cmstVerweise_miKopieren
        '
        Me.cmstVerweise_miKopieren.Name = "cmstVerweise_miKopieren"
        Me.cmstVerweise_miKopieren.ShortcutKeyDisplayString = ""
        Me.cmstVerweise_miKopieren.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.cmstVerweise_miKopieren.Size = New System.Drawing.Size(167, 22)
        Me.cmstVerweise_miKopieren.Text = "&Kopieren"
        Me.cmstVerweise_miKopieren.ToolTipText = "Stammsatz kopieren und " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "gleichzeitig bearbeiten"
        Me.cmstVerweise_miKopieren.Visible = False
        '
        'cmstVerweise_miLoeschen
        '
        Me.cmstVerweise_miLoeschen.Name = "cmstVerweise_miLoeschen"
        Me.cmstVerweise_miLoeschen.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.cmstVerweise_miLoeschen.Size = New System.Drawing.Size(167, 22)
        Me.cmstVerweise_miLoeschen.Text = "&Löschen"
        '
        'cmstVerweise_sep1
        '
        Me.cmstVerweise_sep1.Name = "cmstVerweise_sep1"
        Me.cmstVerweise_sep1.Size = New System.Drawing.Size(164, 6)
        Me.cmstVerweise_sep1.Visible = False
        '
        'cmstVerweise_miMenuleiste
        '
        Me.cmstVerweise_miMenuleiste.Name = "cmstVerweise_miMenuleiste"
        Me.cmstVerweise_miMenuleiste.Size = New System.Drawing.Size(167, 22)
        Me.cmstVerweise_miMenuleiste.Text = "Menuleiste"
        Me.cmstVerweise_miMenuleiste.ToolTipText = "Anpassung "
        Me.cmstVerweise_miMenuleiste.Visible = False
        '
        'panNotiz
        '
        Me.panNotiz.BackColor = System.Drawing.SystemColors.Control
        Me.panNotiz.Controls.Add(Me.tcAlternativAdressen)
        Me.panNotiz.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panNotiz.Location = New System.Drawing.Point(0, 44)
        Me.panNotiz.Name = "panNotiz"
        Me.panNotiz.Padding = New System.Windows.Forms.Padding(3)
        Me.panNotiz.Size = New System.Drawing.Size(539, 586)
        Me.panNotiz.TabIndex = 2
        '
        'tcAlternativAdressen
        '
        Me.tcAlternativAdressen.Controls.Add(Me.tpAdresse)
        Me.tcAlternativAdressen.Controls.Add(Me.tpProjektinfo)
        Me.tcAlternativAdressen.Controls.Add(Me.tpBemerkung)
        Me.tcAlternativAdressen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcAlternativAdressen.Location = New System.Drawing.Point(3, 3)
        Me.tcAlternativAdressen.Name = "tcAlternativAdressen"
        Me.tcAlternativAdressen.SelectedIndex = 0
        Me.tcAlternativAdressen.Size = New System.Drawing.Size(533, 580)
        Me.tcAlternativAdressen.TabIndex = 0
        '
        'tpAdresse
        '
        Me.tpAdresse.Controls.Add(Me.gbKlassifikation)
        Me.tpAdresse.Controls.Add(Me.gbAnredeGruss)
        Me.tpAdresse.Controls.Add(Me.gbAdresse)
        Me.tpAdresse.Location = New System.Drawing.Point(4, 22)
        Me.tpAdresse.Name = "tpAdresse"
        Me.tpAdresse.Padding = New System.Windows.Forms.Padding(3)
        Me.tpAdresse.Size = New System.Drawing.Size(525, 554)
        Me.tpAdresse.TabIndex = 0
        Me.tpAdresse.Text = "Alternative Adresse"
        Me.tpAdresse.UseVisualStyleBackColor = True
        '
        'gbKlassifikation
        '
        Me.gbKlassifikation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbKlassifikation.Controls.Add(Me.txbLfdNummer)
        Me.gbKlassifikation.Controls.Add(Me.lblLfdNummer)
        Me.gbKlassifikation.Controls.Add(Me.gbTyp)
        Me.gbKlassifikation.Controls.Add(Me.cbAdressArt)
        Me.gbKlassifikation.Controls.Add(Me.lblAdressArt)
        Me.gbKlassifikation.Controls.Add(Me.btnAdressArt)
        Me.gbKlassifikation.Location = New System.Drawing.Point(4, 5)
        Me.gbKlassifikation.Name = "gbKlassifikation"
        Me.gbKlassifikation.Size = New System.Drawing.Size(516, 70)
        Me.gbKlassifikation.TabIndex = 30
        Me.gbKlassifikation.TabStop = False
        Me.gbKlassifikation.Text = "Klassifikation"
        '
        'txbLfdNummer
        '
        Me.txbLfdNummer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbLfdNummer.BackColor = System.Drawing.SystemColors.Window
        Me.txbLfdNummer.Enabled = False
        Me.txbLfdNummer.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbLfdNummer.HideSelection = False
        Me.txbLfdNummer.Location = New System.Drawing.Point(459, 36)
        Me.txbLfdNummer.Margin = New System.Windows.Forms.Padding(0)
        Me.txbLfdNummer.MaxLength = 5
        Me.txbLfdNummer.Name = "txbLfdNummer"
        Me.txbLfdNummer.Size = New System.Drawing.Size(47, 22)
        Me.txbLfdNummer.TabIndex = 21
        '
        'lblLfdNummer
        '
        Me.lblLfdNummer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLfdNummer.AutoSize = True
        Me.lblLfdNummer.BackColor = System.Drawing.Color.Transparent
        Me.lblLfdNummer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLfdNummer.Location = New System.Drawing.Point(459, 21)
        Me.lblLfdNummer.Margin = New System.Windows.Forms.Padding(0)
        Me.lblLfdNummer.Name = "lblLfdNummer"
        Me.lblLfdNummer.Size = New System.Drawing.Size(44, 13)
        Me.lblLfdNummer.TabIndex = 20
        Me.lblLfdNummer.Text = "Lfd. Nr."
        '
        'gbTyp
        '
        Me.gbTyp.Controls.Add(Me.rbFirma)
        Me.gbTyp.Controls.Add(Me.rbPrivat)
        Me.gbTyp.Location = New System.Drawing.Point(7, 18)
        Me.gbTyp.Name = "gbTyp"
        Me.gbTyp.Size = New System.Drawing.Size(174, 46)
        Me.gbTyp.TabIndex = 0
        Me.gbTyp.TabStop = False
        Me.gbTyp.Text = "Typ"
        '
        'rbFirma
        '
        Me.rbFirma.AutoSize = True
        Me.rbFirma.Location = New System.Drawing.Point(73, 19)
        Me.rbFirma.Name = "rbFirma"
        Me.rbFirma.Size = New System.Drawing.Size(94, 17)
        Me.rbFirma.TabIndex = 1
        Me.rbFirma.Text = "Firma / Projekt"
        Me.rbFirma.UseVisualStyleBackColor = True
        '
        'rbPrivat
        '
        Me.rbPrivat.AutoSize = True
        Me.rbPrivat.Checked = True
        Me.rbPrivat.Location = New System.Drawing.Point(9, 19)
        Me.rbPrivat.Name = "rbPrivat"
        Me.rbPrivat.Size = New System.Drawing.Size(52, 17)
        Me.rbPrivat.TabIndex = 0
        Me.rbPrivat.TabStop = True
        Me.rbPrivat.Text = "Privat"
        Me.rbPrivat.UseVisualStyleBackColor = True
        '
        'cbAdressArt
        '
        Me.cbAdressArt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbAdressArt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cbAdressArt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAdressArt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAdressArt.FormattingEnabled = True
        Me.cbAdressArt.Location = New System.Drawing.Point(187, 36)
        Me.cbAdressArt.Name = "cbAdressArt"
        Me.cbAdressArt.Size = New System.Drawing.Size(239, 24)
        Me.cbAdressArt.TabIndex = 4
        '
        'lblAdressArt
        '
        Me.lblAdressArt.AutoSize = True
        Me.lblAdressArt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdressArt.Location = New System.Drawing.Point(196, 21)
        Me.lblAdressArt.Name = "lblAdressArt"
        Me.lblAdressArt.Size = New System.Drawing.Size(71, 13)
        Me.lblAdressArt.TabIndex = 3
        Me.lblAdressArt.Text = "Adressen-Art"
        '
        'btnAdressArt
        '
        Me.btnAdressArt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdressArt.Enabled = False
        Me.btnAdressArt.Location = New System.Drawing.Point(429, 35)
        Me.btnAdressArt.Name = "btnAdressArt"
        Me.btnAdressArt.Size = New System.Drawing.Size(24, 24)
        Me.btnAdressArt.TabIndex = 5
        Me.btnAdressArt.TabStop = False
        Me.btnAdressArt.Text = "..."
        Me.btnAdressArt.UseVisualStyleBackColor = True
        '
        'gbAnredeGruss
        '
        Me.gbAnredeGruss.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbAnredeGruss.Controls.Add(Me.btnBriefgruss)
        Me.gbAnredeGruss.Controls.Add(Me.cbBriefgruss)
        Me.gbAnredeGruss.Controls.Add(Me.lblBriefgruss)
        Me.gbAnredeGruss.Controls.Add(Me.btnBriefanrede)
        Me.gbAnredeGruss.Controls.Add(Me.cbBriefanrede)
        Me.gbAnredeGruss.Controls.Add(Me.lblBriefanrede)
        Me.gbAnredeGruss.Location = New System.Drawing.Point(5, 445)
        Me.gbAnredeGruss.Name = "gbAnredeGruss"
        Me.gbAnredeGruss.Size = New System.Drawing.Size(516, 101)
        Me.gbAnredeGruss.TabIndex = 29
        Me.gbAnredeGruss.TabStop = False
        Me.gbAnredeGruss.Text = "Brief mit Anrede und Gruß"
        '
        'btnBriefgruss
        '
        Me.btnBriefgruss.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBriefgruss.Location = New System.Drawing.Point(484, 71)
        Me.btnBriefgruss.Name = "btnBriefgruss"
        Me.btnBriefgruss.Size = New System.Drawing.Size(24, 24)
        Me.btnBriefgruss.TabIndex = 13
        Me.btnBriefgruss.TabStop = False
        Me.btnBriefgruss.Text = "..."
        Me.btnBriefgruss.UseVisualStyleBackColor = True
        '
        'cbBriefgruss
        '
        Me.cbBriefgruss.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbBriefgruss.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cbBriefgruss.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbBriefgruss.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBriefgruss.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbBriefgruss.FormattingEnabled = True
        Me.cbBriefgruss.Location = New System.Drawing.Point(7, 72)
        Me.cbBriefgruss.Name = "cbBriefgruss"
        Me.cbBriefgruss.Size = New System.Drawing.Size(474, 24)
        Me.cbBriefgruss.TabIndex = 12
        '
        'lblBriefgruss
        '
        Me.lblBriefgruss.AutoSize = True
        Me.lblBriefgruss.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBriefgruss.Location = New System.Drawing.Point(8, 57)
        Me.lblBriefgruss.Name = "lblBriefgruss"
        Me.lblBriefgruss.Size = New System.Drawing.Size(51, 13)
        Me.lblBriefgruss.TabIndex = 11
        Me.lblBriefgruss.Text = "Briefgruß"
        '
        'btnBriefanrede
        '
        Me.btnBriefanrede.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBriefanrede.Location = New System.Drawing.Point(484, 31)
        Me.btnBriefanrede.Name = "btnBriefanrede"
        Me.btnBriefanrede.Size = New System.Drawing.Size(24, 24)
        Me.btnBriefanrede.TabIndex = 10
        Me.btnBriefanrede.TabStop = False
        Me.btnBriefanrede.Text = "..."
        Me.btnBriefanrede.UseVisualStyleBackColor = True
        '
        'cbBriefanrede
        '
        Me.cbBriefanrede.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbBriefanrede.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cbBriefanrede.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbBriefanrede.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBriefanrede.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbBriefanrede.FormattingEnabled = True
        Me.cbBriefanrede.Location = New System.Drawing.Point(7, 32)
        Me.cbBriefanrede.Name = "cbBriefanrede"
        Me.cbBriefanrede.Size = New System.Drawing.Size(474, 24)
        Me.cbBriefanrede.TabIndex = 9
        '
        'lblBriefanrede
        '
        Me.lblBriefanrede.AutoSize = True
        Me.lblBriefanrede.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBriefanrede.Location = New System.Drawing.Point(8, 17)
        Me.lblBriefanrede.Name = "lblBriefanrede"
        Me.lblBriefanrede.Size = New System.Drawing.Size(63, 13)
        Me.lblBriefanrede.TabIndex = 8
        Me.lblBriefanrede.Text = "Briefanrede"
        '
        'gbAdresse
        '
        Me.gbAdresse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbAdresse.Controls.Add(Me._05cbLand)
        Me.gbAdresse.Controls.Add(Me.lblLand)
        Me.gbAdresse.Controls.Add(Me.scPlzOrt)
        Me.gbAdresse.Controls.Add(Me.txbStrasse)
        Me.gbAdresse.Controls.Add(Me.lblStrasse)
        Me.gbAdresse.Controls.Add(Me.txbAdressenzusatz)
        Me.gbAdresse.Controls.Add(Me.lblAdressenzusatz)
        Me.gbAdresse.Controls.Add(Me.txbName2)
        Me.gbAdresse.Controls.Add(Me.lblName2)
        Me.gbAdresse.Controls.Add(Me.txbName)
        Me.gbAdresse.Controls.Add(Me.lblName)
        Me.gbAdresse.Controls.Add(Me.scAnrede__BB)
        Me.gbAdresse.Location = New System.Drawing.Point(4, 80)
        Me.gbAdresse.Name = "gbAdresse"
        Me.gbAdresse.Size = New System.Drawing.Size(516, 359)
        Me.gbAdresse.TabIndex = 0
        Me.gbAdresse.TabStop = False
        Me.gbAdresse.Text = "Adresse"
        '
        '_05cbLand
        '
        Me._05cbLand.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._05cbLand.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me._05cbLand.DropDownWidth = 150
        Me._05cbLand.Enabled = False
        Me._05cbLand.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._05cbLand.FormattingEnabled = True
        Me._05cbLand.Location = New System.Drawing.Point(7, 327)
        Me._05cbLand.Name = "_05cbLand"
        Me._05cbLand.Size = New System.Drawing.Size(476, 23)
        Me._05cbLand.TabIndex = 28
        Me._05cbLand.TabStop = False
        '
        'lblLand
        '
        Me.lblLand.AutoSize = True
        Me.lblLand.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLand.Location = New System.Drawing.Point(9, 309)
        Me.lblLand.Name = "lblLand"
        Me.lblLand.Size = New System.Drawing.Size(30, 13)
        Me.lblLand.TabIndex = 27
        Me.lblLand.Text = "&Land"
        '
        'scPlzOrt
        '
        Me.scPlzOrt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.scPlzOrt.Location = New System.Drawing.Point(3, 221)
        Me.scPlzOrt.Name = "scPlzOrt"
        '
        'scPlzOrt.Panel1
        '
        Me.scPlzOrt.Panel1.Controls.Add(Me.btnPFPlz)
        Me.scPlzOrt.Panel1.Controls.Add(Me.cbPFPostleitzahl)
        Me.scPlzOrt.Panel1.Controls.Add(Me.lblPFPostleitzahl)
        Me.scPlzOrt.Panel1.Controls.Add(Me.btnPostleitzahl)
        Me.scPlzOrt.Panel1.Controls.Add(Me.cbPostleitzahl)
        Me.scPlzOrt.Panel1.Controls.Add(Me.lblPlz)
        '
        'scPlzOrt.Panel2
        '
        Me.scPlzOrt.Panel2.Controls.Add(Me.chbPFPrivileg)
        Me.scPlzOrt.Panel2.Controls.Add(Me.txbPostfach)
        Me.scPlzOrt.Panel2.Controls.Add(Me.lblPostfach)
        Me.scPlzOrt.Panel2.Controls.Add(Me.btnOrt)
        Me.scPlzOrt.Panel2.Controls.Add(Me.cbOrt)
        Me.scPlzOrt.Panel2.Controls.Add(Me.lblOrt)
        Me.scPlzOrt.Size = New System.Drawing.Size(508, 85)
        Me.scPlzOrt.SplitterDistance = 232
        Me.scPlzOrt.TabIndex = 26
        Me.scPlzOrt.TabStop = False
        '
        'btnPFPlz
        '
        Me.btnPFPlz.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPFPlz.Location = New System.Drawing.Point(206, 59)
        Me.btnPFPlz.Name = "btnPFPlz"
        Me.btnPFPlz.Size = New System.Drawing.Size(24, 24)
        Me.btnPFPlz.TabIndex = 10
        Me.btnPFPlz.TabStop = False
        Me.btnPFPlz.Text = "..."
        Me.btnPFPlz.UseVisualStyleBackColor = True
        '
        'cbPFPostleitzahl
        '
        Me.cbPFPostleitzahl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbPFPostleitzahl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPFPostleitzahl.DropDownWidth = 191
        Me.cbPFPostleitzahl.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbPFPostleitzahl.FormattingEnabled = True
        Me.cbPFPostleitzahl.Location = New System.Drawing.Point(5, 60)
        Me.cbPFPostleitzahl.Name = "cbPFPostleitzahl"
        Me.cbPFPostleitzahl.Size = New System.Drawing.Size(197, 24)
        Me.cbPFPostleitzahl.TabIndex = 9
        Me.cbPFPostleitzahl.TabStop = False
        '
        'lblPFPostleitzahl
        '
        Me.lblPFPostleitzahl.AutoSize = True
        Me.lblPFPostleitzahl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPFPostleitzahl.Location = New System.Drawing.Point(6, 44)
        Me.lblPFPostleitzahl.Name = "lblPFPostleitzahl"
        Me.lblPFPostleitzahl.Size = New System.Drawing.Size(35, 13)
        Me.lblPFPostleitzahl.TabIndex = 8
        Me.lblPFPostleitzahl.Text = "PF Pl&z"
        '
        'btnPostleitzahl
        '
        Me.btnPostleitzahl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPostleitzahl.Location = New System.Drawing.Point(206, 16)
        Me.btnPostleitzahl.Name = "btnPostleitzahl"
        Me.btnPostleitzahl.Size = New System.Drawing.Size(24, 24)
        Me.btnPostleitzahl.TabIndex = 7
        Me.btnPostleitzahl.TabStop = False
        Me.btnPostleitzahl.Text = "..."
        Me.btnPostleitzahl.UseVisualStyleBackColor = True
        '
        'cbPostleitzahl
        '
        Me.cbPostleitzahl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbPostleitzahl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPostleitzahl.DropDownWidth = 150
        Me.cbPostleitzahl.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbPostleitzahl.FormattingEnabled = True
        Me.cbPostleitzahl.Location = New System.Drawing.Point(5, 17)
        Me.cbPostleitzahl.Name = "cbPostleitzahl"
        Me.cbPostleitzahl.Size = New System.Drawing.Size(197, 24)
        Me.cbPostleitzahl.TabIndex = 6
        '
        'lblPlz
        '
        Me.lblPlz.AutoSize = True
        Me.lblPlz.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlz.Location = New System.Drawing.Point(5, 2)
        Me.lblPlz.Name = "lblPlz"
        Me.lblPlz.Size = New System.Drawing.Size(20, 13)
        Me.lblPlz.TabIndex = 5
        Me.lblPlz.Text = "&Plz"
        '
        'chbPFPrivileg
        '
        Me.chbPFPrivileg.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbPFPrivileg.AutoSize = True
        Me.chbPFPrivileg.BackColor = System.Drawing.Color.Transparent
        Me.chbPFPrivileg.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chbPFPrivileg.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbPFPrivileg.Location = New System.Drawing.Point(160, 47)
        Me.chbPFPrivileg.Name = "chbPFPrivileg"
        Me.chbPFPrivileg.Size = New System.Drawing.Size(78, 31)
        Me.chbPFPrivileg.TabIndex = 19
        Me.chbPFPrivileg.TabStop = False
        Me.chbPFPrivileg.Text = "Postf.-Privile&g"
        Me.chbPFPrivileg.UseVisualStyleBackColor = False
        '
        'txbPostfach
        '
        Me.txbPostfach.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbPostfach.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbPostfach.Location = New System.Drawing.Point(4, 62)
        Me.txbPostfach.MaxLength = 10
        Me.txbPostfach.Name = "txbPostfach"
        Me.txbPostfach.Size = New System.Drawing.Size(150, 22)
        Me.txbPostfach.TabIndex = 18
        '
        'lblPostfach
        '
        Me.lblPostfach.AutoSize = True
        Me.lblPostfach.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPostfach.Location = New System.Drawing.Point(5, 46)
        Me.lblPostfach.Name = "lblPostfach"
        Me.lblPostfach.Size = New System.Drawing.Size(49, 13)
        Me.lblPostfach.TabIndex = 8
        Me.lblPostfach.Text = "Pos&tfach"
        '
        'btnOrt
        '
        Me.btnOrt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOrt.Location = New System.Drawing.Point(245, 16)
        Me.btnOrt.Name = "btnOrt"
        Me.btnOrt.Size = New System.Drawing.Size(24, 24)
        Me.btnOrt.TabIndex = 7
        Me.btnOrt.TabStop = False
        Me.btnOrt.Text = "..."
        Me.btnOrt.UseVisualStyleBackColor = True
        '
        'cbOrt
        '
        Me.cbOrt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbOrt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbOrt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbOrt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOrt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbOrt.FormattingEnabled = True
        Me.cbOrt.Location = New System.Drawing.Point(4, 17)
        Me.cbOrt.Name = "cbOrt"
        Me.cbOrt.Size = New System.Drawing.Size(239, 24)
        Me.cbOrt.TabIndex = 6
        '
        'lblOrt
        '
        Me.lblOrt.AutoSize = True
        Me.lblOrt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrt.Location = New System.Drawing.Point(5, 2)
        Me.lblOrt.Name = "lblOrt"
        Me.lblOrt.Size = New System.Drawing.Size(23, 13)
        Me.lblOrt.TabIndex = 5
        Me.lblOrt.Text = "&Ort"
        '
        'txbStrasse
        '
        Me.txbStrasse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbStrasse.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbStrasse.Location = New System.Drawing.Point(7, 198)
        Me.txbStrasse.MaxLength = 50
        Me.txbStrasse.Name = "txbStrasse"
        Me.txbStrasse.Size = New System.Drawing.Size(476, 22)
        Me.txbStrasse.TabIndex = 25
        '
        'lblStrasse
        '
        Me.lblStrasse.AutoSize = True
        Me.lblStrasse.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStrasse.Location = New System.Drawing.Point(8, 182)
        Me.lblStrasse.Name = "lblStrasse"
        Me.lblStrasse.Size = New System.Drawing.Size(88, 13)
        Me.lblStrasse.TabIndex = 24
        Me.lblStrasse.Text = "Stra&ße - HausNr."
        '
        'txbAdressenzusatz
        '
        Me.txbAdressenzusatz.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbAdressenzusatz.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbAdressenzusatz.Location = New System.Drawing.Point(7, 156)
        Me.txbAdressenzusatz.MaxLength = 50
        Me.txbAdressenzusatz.Name = "txbAdressenzusatz"
        Me.txbAdressenzusatz.Size = New System.Drawing.Size(476, 22)
        Me.txbAdressenzusatz.TabIndex = 23
        '
        'lblAdressenzusatz
        '
        Me.lblAdressenzusatz.AutoSize = True
        Me.lblAdressenzusatz.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdressenzusatz.Location = New System.Drawing.Point(8, 140)
        Me.lblAdressenzusatz.Name = "lblAdressenzusatz"
        Me.lblAdressenzusatz.Size = New System.Drawing.Size(39, 13)
        Me.lblAdressenzusatz.TabIndex = 22
        Me.lblAdressenzusatz.Text = "&Zusatz"
        '
        'txbName2
        '
        Me.txbName2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbName2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbName2.Location = New System.Drawing.Point(7, 114)
        Me.txbName2.MaxLength = 50
        Me.txbName2.Name = "txbName2"
        Me.txbName2.Size = New System.Drawing.Size(476, 22)
        Me.txbName2.TabIndex = 21
        '
        'lblName2
        '
        Me.lblName2.AutoSize = True
        Me.lblName2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName2.ForeColor = System.Drawing.Color.Black
        Me.lblName2.Location = New System.Drawing.Point(8, 98)
        Me.lblName2.Name = "lblName2"
        Me.lblName2.Size = New System.Drawing.Size(49, 13)
        Me.lblName2.TabIndex = 20
        Me.lblName2.Text = "&Vorname"
        '
        'txbName
        '
        Me.txbName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbName.BackColor = System.Drawing.SystemColors.Window
        Me.txbName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbName.HideSelection = False
        Me.txbName.Location = New System.Drawing.Point(7, 72)
        Me.txbName.Margin = New System.Windows.Forms.Padding(0)
        Me.txbName.MaxLength = 50
        Me.txbName.Name = "txbName"
        Me.txbName.Size = New System.Drawing.Size(476, 22)
        Me.txbName.TabIndex = 19
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(7, 58)
        Me.lblName.Margin = New System.Windows.Forms.Padding(0)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(57, 13)
        Me.lblName.TabIndex = 18
        Me.lblName.Text = "&Nachname"
        '
        'scAnrede__BB
        '
        Me.scAnrede__BB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.scAnrede__BB.Location = New System.Drawing.Point(3, 11)
        Me.scAnrede__BB.Name = "scAnrede__BB"
        '
        'scAnrede__BB.Panel1
        '
        Me.scAnrede__BB.Panel1.Controls.Add(Me.btnAnrede)
        Me.scAnrede__BB.Panel1.Controls.Add(Me.cbAnrede)
        Me.scAnrede__BB.Panel1.Controls.Add(Me.lblAnrede)
        '
        'scAnrede__BB.Panel2
        '
        Me.scAnrede__BB.Panel2.Controls.Add(Me.scBB__Titel)
        Me.scAnrede__BB.Size = New System.Drawing.Size(509, 46)
        Me.scAnrede__BB.SplitterDistance = 154
        Me.scAnrede__BB.TabIndex = 6
        Me.scAnrede__BB.TabStop = False
        '
        'btnAnrede
        '
        Me.btnAnrede.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnrede.Location = New System.Drawing.Point(127, 17)
        Me.btnAnrede.Name = "btnAnrede"
        Me.btnAnrede.Size = New System.Drawing.Size(24, 24)
        Me.btnAnrede.TabIndex = 5
        Me.btnAnrede.TabStop = False
        Me.btnAnrede.Text = "..."
        Me.btnAnrede.UseVisualStyleBackColor = True
        '
        'cbAnrede
        '
        Me.cbAnrede.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbAnrede.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cbAnrede.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAnrede.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAnrede.FormattingEnabled = True
        Me.cbAnrede.Location = New System.Drawing.Point(3, 18)
        Me.cbAnrede.Name = "cbAnrede"
        Me.cbAnrede.Size = New System.Drawing.Size(123, 24)
        Me.cbAnrede.TabIndex = 4
        '
        'lblAnrede
        '
        Me.lblAnrede.AutoSize = True
        Me.lblAnrede.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnrede.Location = New System.Drawing.Point(4, 3)
        Me.lblAnrede.Name = "lblAnrede"
        Me.lblAnrede.Size = New System.Drawing.Size(42, 13)
        Me.lblAnrede.TabIndex = 3
        Me.lblAnrede.Text = "An&rede"
        '
        'scBB__Titel
        '
        Me.scBB__Titel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scBB__Titel.Location = New System.Drawing.Point(0, 0)
        Me.scBB__Titel.Name = "scBB__Titel"
        '
        'scBB__Titel.Panel1
        '
        Me.scBB__Titel.Panel1.Controls.Add(Me.btnBB)
        Me.scBB__Titel.Panel1.Controls.Add(Me.cbBB)
        Me.scBB__Titel.Panel1.Controls.Add(Me.lblBB)
        '
        'scBB__Titel.Panel2
        '
        Me.scBB__Titel.Panel2.Controls.Add(Me.btnTitel)
        Me.scBB__Titel.Panel2.Controls.Add(Me.lblTitel)
        Me.scBB__Titel.Panel2.Controls.Add(Me.cbTitel)
        Me.scBB__Titel.Size = New System.Drawing.Size(351, 46)
        Me.scBB__Titel.SplitterDistance = 169
        Me.scBB__Titel.TabIndex = 0
        Me.scBB__Titel.TabStop = False
        '
        'btnBB
        '
        Me.btnBB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBB.Location = New System.Drawing.Point(144, 17)
        Me.btnBB.Name = "btnBB"
        Me.btnBB.Size = New System.Drawing.Size(24, 24)
        Me.btnBB.TabIndex = 8
        Me.btnBB.TabStop = False
        Me.btnBB.Text = "..."
        Me.btnBB.UseVisualStyleBackColor = True
        '
        'cbBB
        '
        Me.cbBB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbBB.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cbBB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBB.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbBB.FormattingEnabled = True
        Me.cbBB.Location = New System.Drawing.Point(2, 18)
        Me.cbBB.Name = "cbBB"
        Me.cbBB.Size = New System.Drawing.Size(142, 24)
        Me.cbBB.TabIndex = 7
        '
        'lblBB
        '
        Me.lblBB.AutoSize = True
        Me.lblBB.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBB.Location = New System.Drawing.Point(3, 3)
        Me.lblBB.Name = "lblBB"
        Me.lblBB.Size = New System.Drawing.Size(98, 13)
        Me.lblBB.TabIndex = 6
        Me.lblBB.Text = "Berufsbezeichnung"
        '
        'btnTitel
        '
        Me.btnTitel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTitel.Location = New System.Drawing.Point(151, 17)
        Me.btnTitel.Name = "btnTitel"
        Me.btnTitel.Size = New System.Drawing.Size(24, 24)
        Me.btnTitel.TabIndex = 7
        Me.btnTitel.TabStop = False
        Me.btnTitel.Text = "..."
        Me.btnTitel.UseVisualStyleBackColor = True
        '
        'lblTitel
        '
        Me.lblTitel.AutoSize = True
        Me.lblTitel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitel.Location = New System.Drawing.Point(4, 3)
        Me.lblTitel.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.lblTitel.Name = "lblTitel"
        Me.lblTitel.Size = New System.Drawing.Size(27, 13)
        Me.lblTitel.TabIndex = 5
        Me.lblTitel.Text = "T&itel"
        '
        'cbTitel
        '
        Me.cbTitel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbTitel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTitel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbTitel.FormattingEnabled = True
        Me.cbTitel.Location = New System.Drawing.Point(3, 18)
        Me.cbTitel.Name = "cbTitel"
        Me.cbTitel.Size = New System.Drawing.Size(148, 24)
        Me.cbTitel.TabIndex = 6
        '
        'tpProjektinfo
        '
        Me.tpProjektinfo.Controls.Add(Me.txbProjektNr)
        Me.tpProjektinfo.Controls.Add(Me.lblProjektnummer)
        Me.tpProjektinfo.Controls.Add(Me.gbProjektBeschreibung)
        Me.tpProjektinfo.Controls.Add(Me.gbProjektleiter)
        Me.tpProjektinfo.Location = New System.Drawing.Point(4, 22)
        Me.tpProjektinfo.Name = "tpProjektinfo"
        Me.tpProjektinfo.Size = New System.Drawing.Size(525, 554)
        Me.tpProjektinfo.TabIndex = 2
        Me.tpProjektinfo.Text = "Projektinfo"
        Me.tpProjektinfo.UseVisualStyleBackColor = True
        '
        'txbProjektNr
        '
        Me.txbProjektNr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbProjektNr.BackColor = System.Drawing.SystemColors.Window
        Me.txbProjektNr.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbProjektNr.HideSelection = False
        Me.txbProjektNr.Location = New System.Drawing.Point(4, 116)
        Me.txbProjektNr.Margin = New System.Windows.Forms.Padding(0)
        Me.txbProjektNr.MaxLength = 20
        Me.txbProjektNr.Name = "txbProjektNr"
        Me.txbProjektNr.Size = New System.Drawing.Size(517, 22)
        Me.txbProjektNr.TabIndex = 21
        '
        'lblProjektnummer
        '
        Me.lblProjektnummer.AutoSize = True
        Me.lblProjektnummer.BackColor = System.Drawing.Color.Transparent
        Me.lblProjektnummer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjektnummer.Location = New System.Drawing.Point(4, 100)
        Me.lblProjektnummer.Margin = New System.Windows.Forms.Padding(0)
        Me.lblProjektnummer.Name = "lblProjektnummer"
        Me.lblProjektnummer.Size = New System.Drawing.Size(79, 13)
        Me.lblProjektnummer.TabIndex = 20
        Me.lblProjektnummer.Text = "&Projektnummer"
        '
        'gbProjektBeschreibung
        '
        Me.gbProjektBeschreibung.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbProjektBeschreibung.Controls.Add(Me.rtbProjektBeschreibung)
        Me.gbProjektBeschreibung.Location = New System.Drawing.Point(4, 147)
        Me.gbProjektBeschreibung.Name = "gbProjektBeschreibung"
        Me.gbProjektBeschreibung.Padding = New System.Windows.Forms.Padding(5)
        Me.gbProjektBeschreibung.Size = New System.Drawing.Size(517, 396)
        Me.gbProjektBeschreibung.TabIndex = 1
        Me.gbProjektBeschreibung.TabStop = False
        Me.gbProjektBeschreibung.Text = "Projektbeschreibung"
        '
        'rtbProjektBeschreibung
        '
        Me.rtbProjektBeschreibung.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbProjektBeschreibung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbProjektBeschreibung.Location = New System.Drawing.Point(5, 18)
        Me.rtbProjektBeschreibung.Name = "rtbProjektBeschreibung"
        Me.rtbProjektBeschreibung.Size = New System.Drawing.Size(507, 373)
        Me.rtbProjektBeschreibung.TabIndex = 0
        Me.rtbProjektBeschreibung.Text = ""
        '
        'gbProjektleiter
        '
        Me.gbProjektleiter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbProjektleiter.Controls.Add(Me.llblAuswahLoeschen)
        Me.gbProjektleiter.Controls.Add(Me.lblPLAdresse)
        Me.gbProjektleiter.Controls.Add(Me.llblAuswahl)
        Me.gbProjektleiter.Location = New System.Drawing.Point(4, 13)
        Me.gbProjektleiter.Name = "gbProjektleiter"
        Me.gbProjektleiter.Size = New System.Drawing.Size(517, 77)
        Me.gbProjektleiter.TabIndex = 0
        Me.gbProjektleiter.TabStop = False
        Me.gbProjektleiter.Text = "Projektleiter"
        '
        'llblAuswahLoeschen
        '
        Me.llblAuswahLoeschen.AutoSize = True
        Me.llblAuswahLoeschen.Location = New System.Drawing.Point(130, 54)
        Me.llblAuswahLoeschen.Name = "llblAuswahLoeschen"
        Me.llblAuswahLoeschen.Size = New System.Drawing.Size(85, 13)
        Me.llblAuswahLoeschen.TabIndex = 1
        Me.llblAuswahLoeschen.TabStop = True
        Me.llblAuswahLoeschen.Text = "Adresse löschen"
        '
        'lblPLAdresse
        '
        Me.lblPLAdresse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPLAdresse.AutoSize = True
        Me.lblPLAdresse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPLAdresse.Location = New System.Drawing.Point(9, 24)
        Me.lblPLAdresse.Name = "lblPLAdresse"
        Me.lblPLAdresse.Size = New System.Drawing.Size(186, 16)
        Me.lblPLAdresse.TabIndex = 2
        Me.lblPLAdresse.Text = "Kein Projektleiter eingetragen!"
        '
        'llblAuswahl
        '
        Me.llblAuswahl.AutoSize = True
        Me.llblAuswahl.Location = New System.Drawing.Point(8, 54)
        Me.llblAuswahl.Name = "llblAuswahl"
        Me.llblAuswahl.Size = New System.Drawing.Size(96, 13)
        Me.llblAuswahl.TabIndex = 0
        Me.llblAuswahl.TabStop = True
        Me.llblAuswahl.Text = "Auswahl über Liste"
        '
        'tpBemerkung
        '
        Me.tpBemerkung.Controls.Add(Me.gbBemerkung)
        Me.tpBemerkung.Location = New System.Drawing.Point(4, 22)
        Me.tpBemerkung.Name = "tpBemerkung"
        Me.tpBemerkung.Padding = New System.Windows.Forms.Padding(3)
        Me.tpBemerkung.Size = New System.Drawing.Size(525, 554)
        Me.tpBemerkung.TabIndex = 1
        Me.tpBemerkung.Text = "Bemerkung"
        Me.tpBemerkung.UseVisualStyleBackColor = True
        '
        'gbBemerkung
        '
        Me.gbBemerkung.Controls.Add(Me._10txbBemerkung)
        Me.gbBemerkung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbBemerkung.Location = New System.Drawing.Point(3, 3)
        Me.gbBemerkung.Name = "gbBemerkung"
        Me.gbBemerkung.Size = New System.Drawing.Size(519, 548)
        Me.gbBemerkung.TabIndex = 0
        Me.gbBemerkung.TabStop = False
        Me.gbBemerkung.Text = "Bemerkung"
        '
        '_10txbBemerkung
        '
        Me._10txbBemerkung.Dock = System.Windows.Forms.DockStyle.Fill
        Me._10txbBemerkung.Location = New System.Drawing.Point(3, 16)
        Me._10txbBemerkung.MaxLength = 0
        Me._10txbBemerkung.Multiline = True
        Me._10txbBemerkung.Name = "_10txbBemerkung"
        Me._10txbBemerkung.Size = New System.Drawing.Size(513, 529)
        Me._10txbBemerkung.TabIndex = 0
        '
        'frmAlternativAdressenSng
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(539, 663)
        Me.Controls.Add(Me.panNotiz)
        Me.Controls.Add(Me.panSteuerung)
        Me.Controls.Add(Me.panKopf)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAlternativAdressenSng"
        Me.Text = "frmAlternativAdressen"
        Me.panSteuerung.ResumeLayout(False)
        Me.cmstVerweise.ResumeLayout(False)
        Me.panNotiz.ResumeLayout(False)
        Me.tcAlternativAdressen.ResumeLayout(False)
        Me.tpAdresse.ResumeLayout(False)
        Me.gbKlassifikation.ResumeLayout(False)
        Me.gbKlassifikation.PerformLayout()
        Me.gbTyp.ResumeLayout(False)
        Me.gbTyp.PerformLayout()
        Me.gbAnredeGruss.ResumeLayout(False)
        Me.gbAnredeGruss.PerformLayout()
        Me.gbAdresse.ResumeLayout(False)
        Me.gbAdresse.PerformLayout()
        Me.scPlzOrt.Panel1.ResumeLayout(False)
        Me.scPlzOrt.Panel1.PerformLayout()
        Me.scPlzOrt.Panel2.ResumeLayout(False)
        Me.scPlzOrt.Panel2.PerformLayout()
        CType(Me.scPlzOrt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scPlzOrt.ResumeLayout(False)
        Me.scAnrede__BB.Panel1.ResumeLayout(False)
        Me.scAnrede__BB.Panel1.PerformLayout()
        Me.scAnrede__BB.Panel2.ResumeLayout(False)
        CType(Me.scAnrede__BB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scAnrede__BB.ResumeLayout(False)
        Me.scBB__Titel.Panel1.ResumeLayout(False)
        Me.scBB__Titel.Panel1.PerformLayout()
        Me.scBB__Titel.Panel2.ResumeLayout(False)
        Me.scBB__Titel.Panel2.PerformLayout()
        CType(Me.scBB__Titel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scBB__Titel.ResumeLayout(False)
        Me.tpProjektinfo.ResumeLayout(False)
        Me.tpProjektinfo.PerformLayout()
        Me.gbProjektBeschreibung.ResumeLayout(False)
        Me.gbProjektleiter.ResumeLayout(False)
        Me.gbProjektleiter.PerformLayout()
        Me.tpBemerkung.ResumeLayout(False)
        Me.gbBemerkung.ResumeLayout(False)
        Me.gbBemerkung.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
