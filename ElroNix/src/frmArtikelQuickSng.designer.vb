Partial Class frmArtikelQuickSng
    Inherits System.Windows.Forms.Form

    'ACHTUNG: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Me.tpArtikel = New System.Windows.Forms.TabPage()
        Me.gbZusatzdaten = New System.Windows.Forms.GroupBox()
        Me.scZusatzdaten1 = New System.Windows.Forms.SplitContainer()
        Me.gbArtikelVarianten = New System.Windows.Forms.GroupBox()
        Me.dgvArtikelVarianten = New System.Windows.Forms.DataGridView()
        Me.scZusatzdaten2 = New System.Windows.Forms.SplitContainer()
        Me.gbStandardPreise = New System.Windows.Forms.GroupBox()
        Me.dgvArtikelPreiseStd = New System.Windows.Forms.DataGridView()
        Me.gbLager = New System.Windows.Forms.GroupBox()
        Me.dgvLager = New System.Windows.Forms.DataGridView()
        Me.gbStammdaten = New System.Windows.Forms.GroupBox()
        Me.lblSerienbezeichnung = New System.Windows.Forms.Label()
        Me.lblArtikelbezeichnung2 = New System.Windows.Forms.Label()
        Me.lblArtikelbezeichnung1 = New System.Windows.Forms.Label()
        Me.cbVKMe = New System.Windows.Forms.ComboBox()
        Me.lblVKMe = New System.Windows.Forms.Label()
        Me.txbSerienbezeichnung = New System.Windows.Forms.TextBox()
        Me.txbArtikelbezeichnung2 = New System.Windows.Forms.TextBox()
        Me.txbArtikelbezeichnung1 = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.scKopf__Links_Rechts = New System.Windows.Forms.SplitContainer()
        Me.scKopf__AdrNr_MatchCode = New System.Windows.Forms.SplitContainer()
        Me.gbArtikelNummer = New System.Windows.Forms.GroupBox()
        Me._01txbArtikelnummer = New System.Windows.Forms.TextBox()
        Me.gbMatchCode = New System.Windows.Forms.GroupBox()
        Me._01txbMatchCode = New System.Windows.Forms.TextBox()
        Me.gbKlassifikation = New System.Windows.Forms.GroupBox()
        Me.cbWarenGruppe = New System.Windows.Forms.ComboBox()
        Me.lblGruppe = New System.Windows.Forms.Label()
        Me.tpBeschreibung = New System.Windows.Forms.TabPage()
        Me.gbBeschreibung = New System.Windows.Forms.GroupBox()
        Me.rtbBeschreibung = New System.Windows.Forms.RichTextBox()
        Me.tpBemerkung = New System.Windows.Forms.TabPage()
        Me.gbBemerkung = New System.Windows.Forms.GroupBox()
        Me._10txbBemerkung = New System.Windows.Forms.TextBox()
        Me.hpNotizen = New System.Windows.Forms.HelpProvider()
        Me.APS_ArtikelPreisStdIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.APS_ArtikelIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.APS_ArtikelvariantenIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.APS_QualID1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.APS_ME = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.APS_VKPreisNetto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.APS_GueltigVon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.APS_GueltigBis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.APS_Sperre = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.APS_Aktiv = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.AV_ArtikelvariantenIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AV_ArtikelIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AV_LieferantenIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AV_AdressenKK = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AV_QualID1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AV_Mwst = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AV_PreisEKNetto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AV_PreisEKBrutto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AV_PreisVKNetto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AV_PreisVKBrutto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AV_MindestBestand = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AV_Favorit = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.AV_Sperre = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.AV_KurzNameArtikel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AV_KurzNameLieferant = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AV_EKMe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LAG_LagerIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LAG_ArtikelIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LAG_QualID1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LAG_QualID2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LAG_LID1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LAG_LID2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LAG_LID3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LAG_LID4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LAG_LID5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LAG_LagerBestand = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LAG_AusnahmeWert = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LAG_AusnahmeAnzahl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LAG_ArtikelvariantenIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LAG_LieferantenIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LAG_LagerMe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LAG_Sperre = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.panSteuerung.SuspendLayout()
        Me.cmstVerweise.SuspendLayout()
        Me.panNotiz.SuspendLayout()
        Me.tcAlternativAdressen.SuspendLayout()
        Me.tpArtikel.SuspendLayout()
        Me.gbZusatzdaten.SuspendLayout()
        CType(Me.scZusatzdaten1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scZusatzdaten1.Panel1.SuspendLayout()
        Me.scZusatzdaten1.Panel2.SuspendLayout()
        Me.scZusatzdaten1.SuspendLayout()
        Me.gbArtikelVarianten.SuspendLayout()
        CType(Me.dgvArtikelVarianten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.scZusatzdaten2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scZusatzdaten2.Panel1.SuspendLayout()
        Me.scZusatzdaten2.Panel2.SuspendLayout()
        Me.scZusatzdaten2.SuspendLayout()
        Me.gbStandardPreise.SuspendLayout()
        CType(Me.dgvArtikelPreiseStd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbLager.SuspendLayout()
        CType(Me.dgvLager, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbStammdaten.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.scKopf__Links_Rechts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scKopf__Links_Rechts.Panel1.SuspendLayout()
        Me.scKopf__Links_Rechts.Panel2.SuspendLayout()
        Me.scKopf__Links_Rechts.SuspendLayout()
        CType(Me.scKopf__AdrNr_MatchCode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scKopf__AdrNr_MatchCode.Panel1.SuspendLayout()
        Me.scKopf__AdrNr_MatchCode.Panel2.SuspendLayout()
        Me.scKopf__AdrNr_MatchCode.SuspendLayout()
        Me.gbArtikelNummer.SuspendLayout()
        Me.gbMatchCode.SuspendLayout()
        Me.gbKlassifikation.SuspendLayout()
        Me.tpBeschreibung.SuspendLayout()
        Me.gbBeschreibung.SuspendLayout()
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
        Me.panKopf.Size = New System.Drawing.Size(558, 44)
        Me.panKopf.TabIndex = 0
        Me.panKopf.Visible = False
        '
        'panSteuerung
        '
        Me.panSteuerung.BackColor = System.Drawing.Color.LightSteelBlue
        Me.panSteuerung.Controls.Add(Me.btnAbbrechen)
        Me.panSteuerung.Controls.Add(Me.btnOK)
        Me.panSteuerung.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panSteuerung.Location = New System.Drawing.Point(0, 719)
        Me.panSteuerung.Name = "panSteuerung"
        Me.panSteuerung.Size = New System.Drawing.Size(558, 33)
        Me.panSteuerung.TabIndex = 3
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Location = New System.Drawing.Point(386, 5)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(80, 24)
        Me.btnAbbrechen.TabIndex = 0
        Me.btnAbbrechen.Text = "Ab&brechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(470, 5)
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
        Me.cmstVerweise_miNeu.Image = My.Resources.Resources.Neu2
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
        Me.panNotiz.Size = New System.Drawing.Size(558, 675)
        Me.panNotiz.TabIndex = 2
        '
        'tcAlternativAdressen
        '
        Me.tcAlternativAdressen.Controls.Add(Me.tpArtikel)
        Me.tcAlternativAdressen.Controls.Add(Me.tpBeschreibung)
        Me.tcAlternativAdressen.Controls.Add(Me.tpBemerkung)
        Me.tcAlternativAdressen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcAlternativAdressen.Location = New System.Drawing.Point(3, 3)
        Me.tcAlternativAdressen.Name = "tcAlternativAdressen"
        Me.tcAlternativAdressen.SelectedIndex = 0
        Me.tcAlternativAdressen.Size = New System.Drawing.Size(552, 669)
        Me.tcAlternativAdressen.TabIndex = 0
        '
        'tpArtikel
        '
        Me.tpArtikel.Controls.Add(Me.gbZusatzdaten)
        Me.tpArtikel.Controls.Add(Me.gbStammdaten)
        Me.tpArtikel.Controls.Add(Me.Panel1)
        Me.tpArtikel.Location = New System.Drawing.Point(4, 22)
        Me.tpArtikel.Name = "tpArtikel"
        Me.tpArtikel.Padding = New System.Windows.Forms.Padding(3)
        Me.tpArtikel.Size = New System.Drawing.Size(544, 643)
        Me.tpArtikel.TabIndex = 0
        Me.tpArtikel.Text = "Artikel - Variante - Preis - Lager"
        Me.tpArtikel.UseVisualStyleBackColor = True
        '
        'gbZusatzdaten
        '
        Me.gbZusatzdaten.Controls.Add(Me.scZusatzdaten1)
        Me.gbZusatzdaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbZusatzdaten.Location = New System.Drawing.Point(3, 254)
        Me.gbZusatzdaten.Name = "gbZusatzdaten"
        Me.gbZusatzdaten.Padding = New System.Windows.Forms.Padding(5)
        Me.gbZusatzdaten.Size = New System.Drawing.Size(538, 386)
        Me.gbZusatzdaten.TabIndex = 34
        Me.gbZusatzdaten.TabStop = False
        Me.gbZusatzdaten.Text = "Zusatzdaten"
        '
        'scZusatzdaten1
        '
        Me.scZusatzdaten1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scZusatzdaten1.Location = New System.Drawing.Point(5, 18)
        Me.scZusatzdaten1.Name = "scZusatzdaten1"
        Me.scZusatzdaten1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'scZusatzdaten1.Panel1
        '
        Me.scZusatzdaten1.Panel1.Controls.Add(Me.gbArtikelVarianten)
        '
        'scZusatzdaten1.Panel2
        '
        Me.scZusatzdaten1.Panel2.Controls.Add(Me.scZusatzdaten2)
        Me.scZusatzdaten1.Size = New System.Drawing.Size(528, 363)
        Me.scZusatzdaten1.SplitterDistance = 106
        Me.scZusatzdaten1.TabIndex = 0
        '
        'gbArtikelVarianten
        '
        Me.gbArtikelVarianten.BackColor = System.Drawing.Color.Transparent
        Me.gbArtikelVarianten.Controls.Add(Me.dgvArtikelVarianten)
        Me.gbArtikelVarianten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbArtikelVarianten.Location = New System.Drawing.Point(0, 0)
        Me.gbArtikelVarianten.Name = "gbArtikelVarianten"
        Me.gbArtikelVarianten.Padding = New System.Windows.Forms.Padding(5)
        Me.gbArtikelVarianten.Size = New System.Drawing.Size(528, 106)
        Me.gbArtikelVarianten.TabIndex = 0
        Me.gbArtikelVarianten.TabStop = False
        Me.gbArtikelVarianten.Text = "Artikel-Varianten"
        '
        'dgvArtikelVarianten
        '
        Me.dgvArtikelVarianten.AllowUserToAddRows = False
        Me.dgvArtikelVarianten.AllowUserToDeleteRows = False
        Me.dgvArtikelVarianten.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgvArtikelVarianten.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvArtikelVarianten.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvArtikelVarianten.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.dgvArtikelVarianten.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvArtikelVarianten.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.AV_ArtikelvariantenIdent, Me.AV_ArtikelIdent, Me.AV_LieferantenIdent, Me.AV_AdressenKK, Me.AV_QualID1, Me.AV_Mwst, Me.AV_PreisEKNetto, Me.AV_PreisEKBrutto, Me.AV_PreisVKNetto, Me.AV_PreisVKBrutto, Me.AV_MindestBestand, Me.AV_Favorit, Me.AV_Sperre, Me.AV_KurzNameArtikel, Me.AV_KurzNameLieferant, Me.AV_EKMe})
        Me.dgvArtikelVarianten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvArtikelVarianten.Location = New System.Drawing.Point(5, 18)
        Me.dgvArtikelVarianten.MultiSelect = False
        Me.dgvArtikelVarianten.Name = "dgvArtikelVarianten"
        Me.dgvArtikelVarianten.ReadOnly = True
        Me.dgvArtikelVarianten.RowHeadersVisible = False
        Me.dgvArtikelVarianten.RowHeadersWidth = 25
        Me.dgvArtikelVarianten.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvArtikelVarianten.Size = New System.Drawing.Size(518, 83)
        Me.dgvArtikelVarianten.TabIndex = 1
        '
        'scZusatzdaten2
        '
        Me.scZusatzdaten2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scZusatzdaten2.Location = New System.Drawing.Point(0, 0)
        Me.scZusatzdaten2.Name = "scZusatzdaten2"
        Me.scZusatzdaten2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'scZusatzdaten2.Panel1
        '
        Me.scZusatzdaten2.Panel1.Controls.Add(Me.gbStandardPreise)
        '
        'scZusatzdaten2.Panel2
        '
        Me.scZusatzdaten2.Panel2.Controls.Add(Me.gbLager)
        Me.scZusatzdaten2.Size = New System.Drawing.Size(528, 253)
        Me.scZusatzdaten2.SplitterDistance = 120
        Me.scZusatzdaten2.TabIndex = 0
        '
        'gbStandardPreise
        '
        Me.gbStandardPreise.Controls.Add(Me.dgvArtikelPreiseStd)
        Me.gbStandardPreise.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbStandardPreise.Location = New System.Drawing.Point(0, 0)
        Me.gbStandardPreise.Name = "gbStandardPreise"
        Me.gbStandardPreise.Padding = New System.Windows.Forms.Padding(5)
        Me.gbStandardPreise.Size = New System.Drawing.Size(528, 120)
        Me.gbStandardPreise.TabIndex = 0
        Me.gbStandardPreise.TabStop = False
        Me.gbStandardPreise.Text = "Standard-Preise"
        '
        'dgvArtikelPreiseStd
        '
        Me.dgvArtikelPreiseStd.AllowUserToAddRows = False
        Me.dgvArtikelPreiseStd.AllowUserToDeleteRows = False
        Me.dgvArtikelPreiseStd.AllowUserToOrderColumns = True
        Me.dgvArtikelPreiseStd.AllowUserToResizeRows = False
        Me.dgvArtikelPreiseStd.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle33.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle33.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvArtikelPreiseStd.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle33
        Me.dgvArtikelPreiseStd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvArtikelPreiseStd.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.APS_ArtikelPreisStdIdent, Me.APS_ArtikelIdent, Me.APS_ArtikelvariantenIdent, Me.APS_QualID1, Me.APS_ME, Me.APS_VKPreisNetto, Me.APS_GueltigVon, Me.APS_GueltigBis, Me.APS_Sperre, Me.APS_Aktiv})
        Me.dgvArtikelPreiseStd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvArtikelPreiseStd.Location = New System.Drawing.Point(5, 18)
        Me.dgvArtikelPreiseStd.Name = "dgvArtikelPreiseStd"
        Me.dgvArtikelPreiseStd.ReadOnly = True
        Me.dgvArtikelPreiseStd.RowHeadersVisible = False
        Me.dgvArtikelPreiseStd.Size = New System.Drawing.Size(518, 97)
        Me.dgvArtikelPreiseStd.TabIndex = 3
        '
        'gbLager
        '
        Me.gbLager.Controls.Add(Me.dgvLager)
        Me.gbLager.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbLager.Location = New System.Drawing.Point(0, 0)
        Me.gbLager.Name = "gbLager"
        Me.gbLager.Padding = New System.Windows.Forms.Padding(5)
        Me.gbLager.Size = New System.Drawing.Size(528, 129)
        Me.gbLager.TabIndex = 0
        Me.gbLager.TabStop = False
        Me.gbLager.Text = "Lager"
        '
        'dgvLager
        '
        Me.dgvLager.AllowUserToAddRows = False
        Me.dgvLager.AllowUserToDeleteRows = False
        Me.dgvLager.AllowUserToOrderColumns = True
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgvLager.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvLager.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvLager.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvLager.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvLager.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LAG_LagerIdent, Me.LAG_ArtikelIdent, Me.LAG_QualID1, Me.LAG_QualID2, Me.LAG_LID1, Me.LAG_LID2, Me.LAG_LID3, Me.LAG_LID4, Me.LAG_LID5, Me.LAG_LagerBestand, Me.LAG_AusnahmeWert, Me.LAG_AusnahmeAnzahl, Me.LAG_ArtikelvariantenIdent, Me.LAG_LieferantenIdent, Me.LAG_LagerMe, Me.LAG_Sperre})
        Me.dgvLager.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvLager.Location = New System.Drawing.Point(5, 18)
        Me.dgvLager.MultiSelect = False
        Me.dgvLager.Name = "dgvLager"
        Me.dgvLager.ReadOnly = True
        Me.dgvLager.RowHeadersVisible = False
        Me.dgvLager.RowHeadersWidth = 25
        Me.dgvLager.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvLager.Size = New System.Drawing.Size(518, 106)
        Me.dgvLager.TabIndex = 1
        '
        'gbStammdaten
        '
        Me.gbStammdaten.Controls.Add(Me.lblSerienbezeichnung)
        Me.gbStammdaten.Controls.Add(Me.lblArtikelbezeichnung2)
        Me.gbStammdaten.Controls.Add(Me.lblArtikelbezeichnung1)
        Me.gbStammdaten.Controls.Add(Me.cbVKMe)
        Me.gbStammdaten.Controls.Add(Me.lblVKMe)
        Me.gbStammdaten.Controls.Add(Me.txbSerienbezeichnung)
        Me.gbStammdaten.Controls.Add(Me.txbArtikelbezeichnung2)
        Me.gbStammdaten.Controls.Add(Me.txbArtikelbezeichnung1)
        Me.gbStammdaten.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbStammdaten.Location = New System.Drawing.Point(3, 58)
        Me.gbStammdaten.Name = "gbStammdaten"
        Me.gbStammdaten.Padding = New System.Windows.Forms.Padding(5)
        Me.gbStammdaten.Size = New System.Drawing.Size(538, 196)
        Me.gbStammdaten.TabIndex = 33
        Me.gbStammdaten.TabStop = False
        Me.gbStammdaten.Text = "Stammdaten"
        '
        'lblSerienbezeichnung
        '
        Me.lblSerienbezeichnung.AutoSize = True
        Me.lblSerienbezeichnung.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSerienbezeichnung.Location = New System.Drawing.Point(9, 108)
        Me.lblSerienbezeichnung.Name = "lblSerienbezeichnung"
        Me.lblSerienbezeichnung.Size = New System.Drawing.Size(97, 13)
        Me.lblSerienbezeichnung.TabIndex = 36
        Me.lblSerienbezeichnung.Text = "Serienbezeichnung"
        '
        'lblArtikelbezeichnung2
        '
        Me.lblArtikelbezeichnung2.AutoSize = True
        Me.lblArtikelbezeichnung2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArtikelbezeichnung2.Location = New System.Drawing.Point(9, 64)
        Me.lblArtikelbezeichnung2.Name = "lblArtikelbezeichnung2"
        Me.lblArtikelbezeichnung2.Size = New System.Drawing.Size(106, 13)
        Me.lblArtikelbezeichnung2.TabIndex = 35
        Me.lblArtikelbezeichnung2.Text = "Artikelbezeichnung 2"
        '
        'lblArtikelbezeichnung1
        '
        Me.lblArtikelbezeichnung1.AutoSize = True
        Me.lblArtikelbezeichnung1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArtikelbezeichnung1.Location = New System.Drawing.Point(9, 18)
        Me.lblArtikelbezeichnung1.Name = "lblArtikelbezeichnung1"
        Me.lblArtikelbezeichnung1.Size = New System.Drawing.Size(106, 13)
        Me.lblArtikelbezeichnung1.TabIndex = 34
        Me.lblArtikelbezeichnung1.Text = "Artikelbezeichnung 1"
        '
        'cbVKMe
        '
        Me.cbVKMe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbVKMe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbVKMe.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbVKMe.Location = New System.Drawing.Point(8, 169)
        Me.cbVKMe.Name = "cbVKMe"
        Me.cbVKMe.Size = New System.Drawing.Size(522, 22)
        Me.cbVKMe.TabIndex = 32
        '
        'lblVKMe
        '
        Me.lblVKMe.AutoSize = True
        Me.lblVKMe.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVKMe.Location = New System.Drawing.Point(9, 153)
        Me.lblVKMe.Name = "lblVKMe"
        Me.lblVKMe.Size = New System.Drawing.Size(179, 13)
        Me.lblVKMe.TabIndex = 33
        Me.lblVKMe.Text = "Mengeneinheit für VK, EK und Lager"
        '
        'txbSerienbezeichnung
        '
        Me.txbSerienbezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbSerienbezeichnung.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbSerienbezeichnung.Location = New System.Drawing.Point(8, 124)
        Me.txbSerienbezeichnung.MaxLength = 50
        Me.txbSerienbezeichnung.Name = "txbSerienbezeichnung"
        Me.txbSerienbezeichnung.Size = New System.Drawing.Size(522, 22)
        Me.txbSerienbezeichnung.TabIndex = 28
        '
        'txbArtikelbezeichnung2
        '
        Me.txbArtikelbezeichnung2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbArtikelbezeichnung2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbArtikelbezeichnung2.Location = New System.Drawing.Point(8, 80)
        Me.txbArtikelbezeichnung2.MaxLength = 70
        Me.txbArtikelbezeichnung2.Name = "txbArtikelbezeichnung2"
        Me.txbArtikelbezeichnung2.Size = New System.Drawing.Size(522, 22)
        Me.txbArtikelbezeichnung2.TabIndex = 27
        '
        'txbArtikelbezeichnung1
        '
        Me.txbArtikelbezeichnung1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbArtikelbezeichnung1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbArtikelbezeichnung1.Location = New System.Drawing.Point(9, 35)
        Me.txbArtikelbezeichnung1.MaxLength = 70
        Me.txbArtikelbezeichnung1.Name = "txbArtikelbezeichnung1"
        Me.txbArtikelbezeichnung1.Size = New System.Drawing.Size(522, 22)
        Me.txbArtikelbezeichnung1.TabIndex = 26
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.scKopf__Links_Rechts)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(538, 55)
        Me.Panel1.TabIndex = 32
        '
        'scKopf__Links_Rechts
        '
        Me.scKopf__Links_Rechts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scKopf__Links_Rechts.Location = New System.Drawing.Point(0, 0)
        Me.scKopf__Links_Rechts.Name = "scKopf__Links_Rechts"
        '
        'scKopf__Links_Rechts.Panel1
        '
        Me.scKopf__Links_Rechts.Panel1.Controls.Add(Me.scKopf__AdrNr_MatchCode)
        '
        'scKopf__Links_Rechts.Panel2
        '
        Me.scKopf__Links_Rechts.Panel2.Controls.Add(Me.gbKlassifikation)
        Me.scKopf__Links_Rechts.Panel2MinSize = 140
        Me.hpNotizen.SetShowHelp(Me.scKopf__Links_Rechts, True)
        Me.scKopf__Links_Rechts.Size = New System.Drawing.Size(538, 55)
        Me.scKopf__Links_Rechts.SplitterDistance = 364
        Me.scKopf__Links_Rechts.TabIndex = 31
        Me.scKopf__Links_Rechts.TabStop = False
        '
        'scKopf__AdrNr_MatchCode
        '
        Me.scKopf__AdrNr_MatchCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scKopf__AdrNr_MatchCode.Location = New System.Drawing.Point(0, 0)
        Me.scKopf__AdrNr_MatchCode.Name = "scKopf__AdrNr_MatchCode"
        '
        'scKopf__AdrNr_MatchCode.Panel1
        '
        Me.scKopf__AdrNr_MatchCode.Panel1.Controls.Add(Me.gbArtikelNummer)
        '
        'scKopf__AdrNr_MatchCode.Panel2
        '
        Me.scKopf__AdrNr_MatchCode.Panel2.Controls.Add(Me.gbMatchCode)
        Me.scKopf__AdrNr_MatchCode.Size = New System.Drawing.Size(364, 55)
        Me.scKopf__AdrNr_MatchCode.SplitterDistance = 174
        Me.scKopf__AdrNr_MatchCode.TabIndex = 0
        Me.scKopf__AdrNr_MatchCode.TabStop = False
        '
        'gbArtikelNummer
        '
        Me.gbArtikelNummer.Controls.Add(Me._01txbArtikelnummer)
        Me.gbArtikelNummer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbArtikelNummer.Location = New System.Drawing.Point(0, 0)
        Me.gbArtikelNummer.Name = "gbArtikelNummer"
        Me.gbArtikelNummer.Size = New System.Drawing.Size(174, 55)
        Me.gbArtikelNummer.TabIndex = 0
        Me.gbArtikelNummer.TabStop = False
        Me.gbArtikelNummer.Text = "Artikelnummer"
        '
        '_01txbArtikelnummer
        '
        Me._01txbArtikelnummer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._01txbArtikelnummer.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._01txbArtikelnummer.Location = New System.Drawing.Point(5, 20)
        Me._01txbArtikelnummer.Name = "_01txbArtikelnummer"
        Me._01txbArtikelnummer.Size = New System.Drawing.Size(164, 26)
        Me._01txbArtikelnummer.TabIndex = 0
        '
        'gbMatchCode
        '
        Me.gbMatchCode.Controls.Add(Me._01txbMatchCode)
        Me.gbMatchCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbMatchCode.Location = New System.Drawing.Point(0, 0)
        Me.gbMatchCode.Name = "gbMatchCode"
        Me.gbMatchCode.Size = New System.Drawing.Size(186, 55)
        Me.gbMatchCode.TabIndex = 0
        Me.gbMatchCode.TabStop = False
        Me.gbMatchCode.Text = "MatchCode"
        '
        '_01txbMatchCode
        '
        Me._01txbMatchCode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._01txbMatchCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._01txbMatchCode.Location = New System.Drawing.Point(5, 20)
        Me._01txbMatchCode.Name = "_01txbMatchCode"
        Me._01txbMatchCode.Size = New System.Drawing.Size(173, 26)
        Me._01txbMatchCode.TabIndex = 0
        '
        'gbKlassifikation
        '
        Me.gbKlassifikation.Controls.Add(Me.cbWarenGruppe)
        Me.gbKlassifikation.Controls.Add(Me.lblGruppe)
        Me.gbKlassifikation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbKlassifikation.Location = New System.Drawing.Point(0, 0)
        Me.gbKlassifikation.Name = "gbKlassifikation"
        Me.gbKlassifikation.Padding = New System.Windows.Forms.Padding(5, 0, 5, 5)
        Me.gbKlassifikation.Size = New System.Drawing.Size(170, 55)
        Me.gbKlassifikation.TabIndex = 30
        Me.gbKlassifikation.TabStop = False
        Me.gbKlassifikation.Text = "Klassifikation"
        '
        'cbWarenGruppe
        '
        Me.cbWarenGruppe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbWarenGruppe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbWarenGruppe.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbWarenGruppe.FormattingEnabled = True
        Me.cbWarenGruppe.Location = New System.Drawing.Point(7, 28)
        Me.cbWarenGruppe.Name = "cbWarenGruppe"
        Me.cbWarenGruppe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbWarenGruppe.Size = New System.Drawing.Size(157, 22)
        Me.cbWarenGruppe.TabIndex = 13
        '
        'lblGruppe
        '
        Me.lblGruppe.AutoSize = True
        Me.lblGruppe.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGruppe.Location = New System.Drawing.Point(8, 14)
        Me.lblGruppe.Name = "lblGruppe"
        Me.lblGruppe.Size = New System.Drawing.Size(78, 13)
        Me.lblGruppe.TabIndex = 14
        Me.lblGruppe.Text = "Waren-&Gruppe"
        '
        'tpBeschreibung
        '
        Me.tpBeschreibung.Controls.Add(Me.gbBeschreibung)
        Me.tpBeschreibung.Location = New System.Drawing.Point(4, 22)
        Me.tpBeschreibung.Name = "tpBeschreibung"
        Me.tpBeschreibung.Size = New System.Drawing.Size(544, 643)
        Me.tpBeschreibung.TabIndex = 2
        Me.tpBeschreibung.Text = "Beschreibung"
        Me.tpBeschreibung.UseVisualStyleBackColor = True
        '
        'gbBeschreibung
        '
        Me.gbBeschreibung.Controls.Add(Me.rtbBeschreibung)
        Me.gbBeschreibung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbBeschreibung.Location = New System.Drawing.Point(0, 0)
        Me.gbBeschreibung.Name = "gbBeschreibung"
        Me.gbBeschreibung.Padding = New System.Windows.Forms.Padding(5)
        Me.gbBeschreibung.Size = New System.Drawing.Size(544, 643)
        Me.gbBeschreibung.TabIndex = 0
        Me.gbBeschreibung.TabStop = False
        Me.gbBeschreibung.Text = "Beschreibung"
        '
        'rtbBeschreibung
        '
        Me.rtbBeschreibung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbBeschreibung.Location = New System.Drawing.Point(5, 18)
        Me.rtbBeschreibung.Name = "rtbBeschreibung"
        Me.rtbBeschreibung.Size = New System.Drawing.Size(534, 620)
        Me.rtbBeschreibung.TabIndex = 0
        Me.rtbBeschreibung.Text = ""
        '
        'tpBemerkung
        '
        Me.tpBemerkung.Controls.Add(Me.gbBemerkung)
        Me.tpBemerkung.Location = New System.Drawing.Point(4, 22)
        Me.tpBemerkung.Name = "tpBemerkung"
        Me.tpBemerkung.Padding = New System.Windows.Forms.Padding(3)
        Me.tpBemerkung.Size = New System.Drawing.Size(544, 643)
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
        Me.gbBemerkung.Padding = New System.Windows.Forms.Padding(5)
        Me.gbBemerkung.Size = New System.Drawing.Size(538, 637)
        Me.gbBemerkung.TabIndex = 0
        Me.gbBemerkung.TabStop = False
        Me.gbBemerkung.Text = "Bemerkung"
        '
        '_10txbBemerkung
        '
        Me._10txbBemerkung.Dock = System.Windows.Forms.DockStyle.Fill
        Me._10txbBemerkung.Location = New System.Drawing.Point(5, 18)
        Me._10txbBemerkung.Multiline = True
        Me._10txbBemerkung.Name = "_10txbBemerkung"
        Me._10txbBemerkung.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me._10txbBemerkung.Size = New System.Drawing.Size(528, 614)
        Me._10txbBemerkung.TabIndex = 0
        '
        'APS_ArtikelPreisStdIdent
        '
        Me.APS_ArtikelPreisStdIdent.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.APS_ArtikelPreisStdIdent.DataPropertyName = "ArtikelPreisStdIdent"
        Me.APS_ArtikelPreisStdIdent.HeaderText = "ArtikelPreisStdIdent"
        Me.APS_ArtikelPreisStdIdent.Name = "APS_ArtikelPreisStdIdent"
        Me.APS_ArtikelPreisStdIdent.ReadOnly = True
        Me.APS_ArtikelPreisStdIdent.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.APS_ArtikelPreisStdIdent.Visible = False
        '
        'APS_ArtikelIdent
        '
        Me.APS_ArtikelIdent.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.APS_ArtikelIdent.DataPropertyName = "ArtikelIdent"
        Me.APS_ArtikelIdent.HeaderText = "ArtikelIdent"
        Me.APS_ArtikelIdent.Name = "APS_ArtikelIdent"
        Me.APS_ArtikelIdent.ReadOnly = True
        Me.APS_ArtikelIdent.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.APS_ArtikelIdent.Visible = False
        '
        'APS_ArtikelvariantenIdent
        '
        Me.APS_ArtikelvariantenIdent.DataPropertyName = "ArtikelvariantenIdent"
        Me.APS_ArtikelvariantenIdent.HeaderText = "ArtikelvariantenIdent"
        Me.APS_ArtikelvariantenIdent.Name = "APS_ArtikelvariantenIdent"
        Me.APS_ArtikelvariantenIdent.ReadOnly = True
        Me.APS_ArtikelvariantenIdent.Visible = False
        '
        'APS_QualID1
        '
        Me.APS_QualID1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.APS_QualID1.DataPropertyName = "QualID1"
        DataGridViewCellStyle15.NullValue = "N.N."
        Me.APS_QualID1.DefaultCellStyle = DataGridViewCellStyle15
        Me.APS_QualID1.HeaderText = "QualID1"
        Me.APS_QualID1.Name = "APS_QualID1"
        Me.APS_QualID1.ReadOnly = True
        Me.APS_QualID1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.APS_QualID1.Width = 165
        '
        'APS_ME
        '
        Me.APS_ME.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.APS_ME.DataPropertyName = "ME"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.APS_ME.DefaultCellStyle = DataGridViewCellStyle16
        Me.APS_ME.HeaderText = "ME"
        Me.APS_ME.Name = "APS_ME"
        Me.APS_ME.ReadOnly = True
        Me.APS_ME.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.APS_ME.Width = 35
        '
        'APS_VKPreisNetto
        '
        Me.APS_VKPreisNetto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.APS_VKPreisNetto.DataPropertyName = "VKPreisNetto"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "C4"
        DataGridViewCellStyle17.NullValue = Nothing
        Me.APS_VKPreisNetto.DefaultCellStyle = DataGridViewCellStyle17
        Me.APS_VKPreisNetto.HeaderText = "Preis "
        Me.APS_VKPreisNetto.Name = "APS_VKPreisNetto"
        Me.APS_VKPreisNetto.ReadOnly = True
        Me.APS_VKPreisNetto.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.APS_VKPreisNetto.Width = 90
        '
        'APS_GueltigVon
        '
        Me.APS_GueltigVon.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.APS_GueltigVon.DataPropertyName = "GueltigVon"
        DataGridViewCellStyle18.Format = "d"
        Me.APS_GueltigVon.DefaultCellStyle = DataGridViewCellStyle18
        Me.APS_GueltigVon.HeaderText = "Gültig von"
        Me.APS_GueltigVon.Name = "APS_GueltigVon"
        Me.APS_GueltigVon.ReadOnly = True
        Me.APS_GueltigVon.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.APS_GueltigVon.Width = 70
        '
        'APS_GueltigBis
        '
        Me.APS_GueltigBis.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.APS_GueltigBis.DataPropertyName = "GueltigBis"
        DataGridViewCellStyle20.Format = "d"
        Me.APS_GueltigBis.DefaultCellStyle = DataGridViewCellStyle20
        Me.APS_GueltigBis.HeaderText = "Gültig Bis"
        Me.APS_GueltigBis.Name = "APS_GueltigBis"
        Me.APS_GueltigBis.ReadOnly = True
        Me.APS_GueltigBis.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.APS_GueltigBis.Width = 65
        '
        'APS_Sperre
        '
        Me.APS_Sperre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.APS_Sperre.DataPropertyName = "Sperre"
        Me.APS_Sperre.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.APS_Sperre.HeaderText = "Sperre"
        Me.APS_Sperre.Name = "APS_Sperre"
        Me.APS_Sperre.ReadOnly = True
        Me.APS_Sperre.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.APS_Sperre.Width = 50
        '
        'APS_Aktiv
        '
        Me.APS_Aktiv.DataPropertyName = "Aktiv"
        Me.APS_Aktiv.HeaderText = "Aktiv"
        Me.APS_Aktiv.Name = "APS_Aktiv"
        Me.APS_Aktiv.ReadOnly = True
        Me.APS_Aktiv.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.APS_Aktiv.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.APS_Aktiv.Width = 40
        '
        'AV_ArtikelvariantenIdent
        '
        Me.AV_ArtikelvariantenIdent.DataPropertyName = "ArtikelvariantenIdent"
        Me.AV_ArtikelvariantenIdent.HeaderText = "ArtikelvariantenIdent"
        Me.AV_ArtikelvariantenIdent.Name = "AV_ArtikelvariantenIdent"
        Me.AV_ArtikelvariantenIdent.ReadOnly = True
        Me.AV_ArtikelvariantenIdent.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AV_ArtikelvariantenIdent.Visible = False
        '
        'AV_ArtikelIdent
        '
        Me.AV_ArtikelIdent.DataPropertyName = "ArtikelIdent"
        Me.AV_ArtikelIdent.HeaderText = "ArtikelIdent"
        Me.AV_ArtikelIdent.Name = "AV_ArtikelIdent"
        Me.AV_ArtikelIdent.ReadOnly = True
        Me.AV_ArtikelIdent.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AV_ArtikelIdent.Visible = False
        '
        'AV_LieferantenIdent
        '
        Me.AV_LieferantenIdent.DataPropertyName = "LieferantenIdent"
        Me.AV_LieferantenIdent.HeaderText = "LieferantenIdent"
        Me.AV_LieferantenIdent.Name = "AV_LieferantenIdent"
        Me.AV_LieferantenIdent.ReadOnly = True
        Me.AV_LieferantenIdent.Visible = False
        '
        'AV_AdressenKK
        '
        Me.AV_AdressenKK.DataPropertyName = "AdressenKurzKennung"
        Me.AV_AdressenKK.HeaderText = "Lief./Hersteller"
        Me.AV_AdressenKK.Name = "AV_AdressenKK"
        Me.AV_AdressenKK.ReadOnly = True
        '
        'AV_QualID1
        '
        Me.AV_QualID1.DataPropertyName = "QualID1"
        Me.AV_QualID1.HeaderText = "QualID1"
        Me.AV_QualID1.Name = "AV_QualID1"
        Me.AV_QualID1.ReadOnly = True
        '
        'AV_Mwst
        '
        Me.AV_Mwst.DataPropertyName = "Mwst"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle24.Format = "N2"
        DataGridViewCellStyle24.NullValue = "0"
        Me.AV_Mwst.DefaultCellStyle = DataGridViewCellStyle24
        Me.AV_Mwst.HeaderText = "Mwst."
        Me.AV_Mwst.Name = "AV_Mwst"
        Me.AV_Mwst.ReadOnly = True
        Me.AV_Mwst.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'AV_PreisEKNetto
        '
        Me.AV_PreisEKNetto.DataPropertyName = "PreisEKNetto"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle25.Format = "F4"
        DataGridViewCellStyle25.NullValue = Nothing
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AV_PreisEKNetto.DefaultCellStyle = DataGridViewCellStyle25
        Me.AV_PreisEKNetto.HeaderText = "EK Netto"
        Me.AV_PreisEKNetto.Name = "AV_PreisEKNetto"
        Me.AV_PreisEKNetto.ReadOnly = True
        Me.AV_PreisEKNetto.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'AV_PreisEKBrutto
        '
        Me.AV_PreisEKBrutto.DataPropertyName = "PreisEKBrutto"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle26.Format = "F4"
        DataGridViewCellStyle26.NullValue = Nothing
        Me.AV_PreisEKBrutto.DefaultCellStyle = DataGridViewCellStyle26
        Me.AV_PreisEKBrutto.HeaderText = "EK Brutto"
        Me.AV_PreisEKBrutto.Name = "AV_PreisEKBrutto"
        Me.AV_PreisEKBrutto.ReadOnly = True
        '
        'AV_PreisVKNetto
        '
        Me.AV_PreisVKNetto.DataPropertyName = "PreisVKNetto"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle27.Format = "F4"
        Me.AV_PreisVKNetto.DefaultCellStyle = DataGridViewCellStyle27
        Me.AV_PreisVKNetto.HeaderText = "VK Netto"
        Me.AV_PreisVKNetto.Name = "AV_PreisVKNetto"
        Me.AV_PreisVKNetto.ReadOnly = True
        Me.AV_PreisVKNetto.Visible = False
        '
        'AV_PreisVKBrutto
        '
        Me.AV_PreisVKBrutto.DataPropertyName = "PreisVKBrutto"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle28.Format = "F4"
        Me.AV_PreisVKBrutto.DefaultCellStyle = DataGridViewCellStyle28
        Me.AV_PreisVKBrutto.HeaderText = "VK Brutto"
        Me.AV_PreisVKBrutto.Name = "AV_PreisVKBrutto"
        Me.AV_PreisVKBrutto.ReadOnly = True
        Me.AV_PreisVKBrutto.Visible = False
        '
        'AV_MindestBestand
        '
        Me.AV_MindestBestand.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.AV_MindestBestand.DataPropertyName = "MindestBestand"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle29.Format = "F3"
        Me.AV_MindestBestand.DefaultCellStyle = DataGridViewCellStyle29
        Me.AV_MindestBestand.HeaderText = "Min.-Bestand"
        Me.AV_MindestBestand.Name = "AV_MindestBestand"
        Me.AV_MindestBestand.ReadOnly = True
        '
        'AV_Favorit
        '
        Me.AV_Favorit.DataPropertyName = "Favorit"
        Me.AV_Favorit.HeaderText = "Favorit"
        Me.AV_Favorit.Name = "AV_Favorit"
        Me.AV_Favorit.ReadOnly = True
        Me.AV_Favorit.Visible = False
        '
        'AV_Sperre
        '
        Me.AV_Sperre.DataPropertyName = "Sperre"
        Me.AV_Sperre.HeaderText = "Sperre"
        Me.AV_Sperre.Name = "AV_Sperre"
        Me.AV_Sperre.ReadOnly = True
        Me.AV_Sperre.Visible = False
        '
        'AV_KurzNameArtikel
        '
        Me.AV_KurzNameArtikel.DataPropertyName = "KurzNameArtikel"
        Me.AV_KurzNameArtikel.HeaderText = "KurzNameArtikel"
        Me.AV_KurzNameArtikel.Name = "AV_KurzNameArtikel"
        Me.AV_KurzNameArtikel.ReadOnly = True
        Me.AV_KurzNameArtikel.Visible = False
        '
        'AV_KurzNameLieferant
        '
        Me.AV_KurzNameLieferant.DataPropertyName = "KurzNameLieferant"
        Me.AV_KurzNameLieferant.HeaderText = "KurzNameLieferant"
        Me.AV_KurzNameLieferant.Name = "AV_KurzNameLieferant"
        Me.AV_KurzNameLieferant.ReadOnly = True
        Me.AV_KurzNameLieferant.Visible = False
        '
        'AV_EKMe
        '
        Me.AV_EKMe.DataPropertyName = "EKMe"
        Me.AV_EKMe.HeaderText = "ME"
        Me.AV_EKMe.Name = "AV_EKMe"
        Me.AV_EKMe.ReadOnly = True
        '
        'LAG_LagerIdent
        '
        Me.LAG_LagerIdent.DataPropertyName = "LagerIdent"
        Me.LAG_LagerIdent.HeaderText = "LagerIdent"
        Me.LAG_LagerIdent.Name = "LAG_LagerIdent"
        Me.LAG_LagerIdent.ReadOnly = True
        Me.LAG_LagerIdent.Visible = False
        '
        'LAG_ArtikelIdent
        '
        Me.LAG_ArtikelIdent.DataPropertyName = "ArtikelIdent"
        Me.LAG_ArtikelIdent.HeaderText = "ArtikelIdent"
        Me.LAG_ArtikelIdent.Name = "LAG_ArtikelIdent"
        Me.LAG_ArtikelIdent.ReadOnly = True
        Me.LAG_ArtikelIdent.Visible = False
        '
        'LAG_QualID1
        '
        Me.LAG_QualID1.DataPropertyName = "QualID1"
        DataGridViewCellStyle30.NullValue = "..."
        Me.LAG_QualID1.DefaultCellStyle = DataGridViewCellStyle30
        Me.LAG_QualID1.HeaderText = "QualID1"
        Me.LAG_QualID1.Name = "LAG_QualID1"
        Me.LAG_QualID1.ReadOnly = True
        '
        'LAG_QualID2
        '
        Me.LAG_QualID2.DataPropertyName = "QualID2"
        DataGridViewCellStyle31.NullValue = "..."
        Me.LAG_QualID2.DefaultCellStyle = DataGridViewCellStyle31
        Me.LAG_QualID2.HeaderText = "QualID2"
        Me.LAG_QualID2.Name = "LAG_QualID2"
        Me.LAG_QualID2.ReadOnly = True
        '
        'LAG_LID1
        '
        Me.LAG_LID1.DataPropertyName = "LID1"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.LAG_LID1.DefaultCellStyle = DataGridViewCellStyle4
        Me.LAG_LID1.HeaderText = "LID1"
        Me.LAG_LID1.Name = "LAG_LID1"
        Me.LAG_LID1.ReadOnly = True
        Me.LAG_LID1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'LAG_LID2
        '
        Me.LAG_LID2.DataPropertyName = "LID2"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.LAG_LID2.DefaultCellStyle = DataGridViewCellStyle5
        Me.LAG_LID2.HeaderText = "LID2"
        Me.LAG_LID2.Name = "LAG_LID2"
        Me.LAG_LID2.ReadOnly = True
        Me.LAG_LID2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'LAG_LID3
        '
        Me.LAG_LID3.DataPropertyName = "LID3"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.LAG_LID3.DefaultCellStyle = DataGridViewCellStyle6
        Me.LAG_LID3.HeaderText = "LID3"
        Me.LAG_LID3.Name = "LAG_LID3"
        Me.LAG_LID3.ReadOnly = True
        Me.LAG_LID3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'LAG_LID4
        '
        Me.LAG_LID4.DataPropertyName = "LID4"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.LAG_LID4.DefaultCellStyle = DataGridViewCellStyle7
        Me.LAG_LID4.HeaderText = "LID4"
        Me.LAG_LID4.Name = "LAG_LID4"
        Me.LAG_LID4.ReadOnly = True
        Me.LAG_LID4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'LAG_LID5
        '
        Me.LAG_LID5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.LAG_LID5.DataPropertyName = "LID5"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.LAG_LID5.DefaultCellStyle = DataGridViewCellStyle8
        Me.LAG_LID5.HeaderText = "LID5"
        Me.LAG_LID5.Name = "LAG_LID5"
        Me.LAG_LID5.ReadOnly = True
        Me.LAG_LID5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'LAG_LagerBestand
        '
        Me.LAG_LagerBestand.DataPropertyName = "LagerBestand"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N3"
        DataGridViewCellStyle9.NullValue = "0"
        Me.LAG_LagerBestand.DefaultCellStyle = DataGridViewCellStyle9
        Me.LAG_LagerBestand.HeaderText = "Lagerbestand"
        Me.LAG_LagerBestand.Name = "LAG_LagerBestand"
        Me.LAG_LagerBestand.ReadOnly = True
        Me.LAG_LagerBestand.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'LAG_AusnahmeWert
        '
        Me.LAG_AusnahmeWert.DataPropertyName = "AusnahmeWert"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N3"
        DataGridViewCellStyle10.NullValue = "0"
        Me.LAG_AusnahmeWert.DefaultCellStyle = DataGridViewCellStyle10
        Me.LAG_AusnahmeWert.HeaderText = "Aktions-Wert"
        Me.LAG_AusnahmeWert.Name = "LAG_AusnahmeWert"
        Me.LAG_AusnahmeWert.ReadOnly = True
        Me.LAG_AusnahmeWert.Visible = False
        '
        'LAG_AusnahmeAnzahl
        '
        Me.LAG_AusnahmeAnzahl.DataPropertyName = "AusnahmeAnzahl"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N0"
        DataGridViewCellStyle11.NullValue = "0"
        Me.LAG_AusnahmeAnzahl.DefaultCellStyle = DataGridViewCellStyle11
        Me.LAG_AusnahmeAnzahl.HeaderText = "Akt.-Anzahl"
        Me.LAG_AusnahmeAnzahl.Name = "LAG_AusnahmeAnzahl"
        Me.LAG_AusnahmeAnzahl.ReadOnly = True
        Me.LAG_AusnahmeAnzahl.Visible = False
        '
        'LAG_ArtikelvariantenIdent
        '
        Me.LAG_ArtikelvariantenIdent.DataPropertyName = "ArtikelvariantenIdent"
        Me.LAG_ArtikelvariantenIdent.HeaderText = "ArtikelvariantenIdent"
        Me.LAG_ArtikelvariantenIdent.Name = "LAG_ArtikelvariantenIdent"
        Me.LAG_ArtikelvariantenIdent.ReadOnly = True
        Me.LAG_ArtikelvariantenIdent.Visible = False
        '
        'LAG_LieferantenIdent
        '
        Me.LAG_LieferantenIdent.DataPropertyName = "LieferantenIdent"
        Me.LAG_LieferantenIdent.HeaderText = "LieferantenIdent"
        Me.LAG_LieferantenIdent.Name = "LAG_LieferantenIdent"
        Me.LAG_LieferantenIdent.ReadOnly = True
        Me.LAG_LieferantenIdent.Visible = False
        '
        'LAG_LagerMe
        '
        Me.LAG_LagerMe.DataPropertyName = "LagerMe"
        Me.LAG_LagerMe.HeaderText = "ME"
        Me.LAG_LagerMe.Name = "LAG_LagerMe"
        Me.LAG_LagerMe.ReadOnly = True
        '
        'LAG_Sperre
        '
        Me.LAG_Sperre.DataPropertyName = "Sperre"
        Me.LAG_Sperre.HeaderText = "Sperre"
        Me.LAG_Sperre.Name = "LAG_Sperre"
        Me.LAG_Sperre.ReadOnly = True
        Me.LAG_Sperre.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.LAG_Sperre.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'frmArtikelQuickSng
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(558, 752)
        Me.Controls.Add(Me.panNotiz)
        Me.Controls.Add(Me.panSteuerung)
        Me.Controls.Add(Me.panKopf)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmArtikelQuickSng"
        Me.Text = "frmArtikelQuick"
        Me.panSteuerung.ResumeLayout(False)
        Me.cmstVerweise.ResumeLayout(False)
        Me.panNotiz.ResumeLayout(False)
        Me.tcAlternativAdressen.ResumeLayout(False)
        Me.tpArtikel.ResumeLayout(False)
        Me.gbZusatzdaten.ResumeLayout(False)
        Me.scZusatzdaten1.Panel1.ResumeLayout(False)
        Me.scZusatzdaten1.Panel2.ResumeLayout(False)
        CType(Me.scZusatzdaten1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scZusatzdaten1.ResumeLayout(False)
        Me.gbArtikelVarianten.ResumeLayout(False)
        CType(Me.dgvArtikelVarianten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scZusatzdaten2.Panel1.ResumeLayout(False)
        Me.scZusatzdaten2.Panel2.ResumeLayout(False)
        CType(Me.scZusatzdaten2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scZusatzdaten2.ResumeLayout(False)
        Me.gbStandardPreise.ResumeLayout(False)
        CType(Me.dgvArtikelPreiseStd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbLager.ResumeLayout(False)
        CType(Me.dgvLager, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbStammdaten.ResumeLayout(False)
        Me.gbStammdaten.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.scKopf__Links_Rechts.Panel1.ResumeLayout(False)
        Me.scKopf__Links_Rechts.Panel2.ResumeLayout(False)
        CType(Me.scKopf__Links_Rechts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scKopf__Links_Rechts.ResumeLayout(False)
        Me.scKopf__AdrNr_MatchCode.Panel1.ResumeLayout(False)
        Me.scKopf__AdrNr_MatchCode.Panel2.ResumeLayout(False)
        CType(Me.scKopf__AdrNr_MatchCode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scKopf__AdrNr_MatchCode.ResumeLayout(False)
        Me.gbArtikelNummer.ResumeLayout(False)
        Me.gbArtikelNummer.PerformLayout()
        Me.gbMatchCode.ResumeLayout(False)
        Me.gbMatchCode.PerformLayout()
        Me.gbKlassifikation.ResumeLayout(False)
        Me.gbKlassifikation.PerformLayout()
        Me.tpBeschreibung.ResumeLayout(False)
        Me.gbBeschreibung.ResumeLayout(False)
        Me.tpBemerkung.ResumeLayout(False)
        Me.gbBemerkung.ResumeLayout(False)
        Me.gbBemerkung.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
