Partial Class frmLieferantenSng
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim NOZ_AdressenNummerCellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim AA_AdressartCellStyle As System.Windows.Forms.DataGridViewCellStyle
        Dim AA_LfdNummerCellStyle As System.Windows.Forms.DataGridViewCellStyle
        Dim AA_NameCellStyle As System.Windows.Forms.DataGridViewCellStyle
        Dim AA_StrasseCellStyle As System.Windows.Forms.DataGridViewCellStyle
        Dim AA_PostleitzahlCellStyle As System.Windows.Forms.DataGridViewCellStyle
        Dim AA_OrtCellStyle As System.Windows.Forms.DataGridViewCellStyle
        Dim AA_ProjektNrCellStyle As System.Windows.Forms.DataGridViewCellStyle
        Dim NOZ_ArtikelNummerCellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim NOZ_KurznotizCellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim NOZ_DatenAnlageAmCellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim NOZ_DatenAnlageVonCellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim APP_NameCellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim APP_AbteilungCellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim APP_TelefonCellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim APP_MobilTelefonCellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        AA_AdressartCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        AA_LfdNummerCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        AA_NameCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        AA_StrasseCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        AA_PostleitzahlCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        AA_OrtCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        AA_ProjektNrCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.scBasisdaten = New System.Windows.Forms.SplitContainer()
        Me.scAdresseTabcontrols = New System.Windows.Forms.SplitContainer()
        Me.gbAdresse = New System.Windows.Forms.GroupBox()
        Me.scHorAdresseBemerkung = New System.Windows.Forms.SplitContainer()
        Me._05cbLand = New System.Windows.Forms.ComboBox()
        Me.gbAnredeGruss = New System.Windows.Forms.GroupBox()
        Me.btnBriefgruss = New System.Windows.Forms.Button()
        Me.cbBriefgruss = New System.Windows.Forms.ComboBox()
        Me.lblBriefgruss = New System.Windows.Forms.Label()
        Me.btnBriefanrede = New System.Windows.Forms.Button()
        Me.cbBriefanrede = New System.Windows.Forms.ComboBox()
        Me.lblBriefanrede = New System.Windows.Forms.Label()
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
        Me.panAnredeTitel = New System.Windows.Forms.Panel()
        Me.scAnrede__BB = New System.Windows.Forms.SplitContainer()
        Me.btnAnrede = New System.Windows.Forms.Button()
        Me.cbAnrede = New System.Windows.Forms.ComboBox()
        Me.lblAnrede = New System.Windows.Forms.Label()
        Me.scBB__Titel = New System.Windows.Forms.SplitContainer()
        Me.btnBB = New System.Windows.Forms.Button()
        Me.cbBB = New System.Windows.Forms.ComboBox()
        Me.lblBB = New System.Windows.Forms.Label()
        Me.btnTitel = New System.Windows.Forms.Button()
        Me.cbTitel = New System.Windows.Forms.ComboBox()
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.tcAlleZusatzdaten = New System.Windows.Forms.TabControl()
        Me.tpStammdaten = New System.Windows.Forms.TabPage()
        Me.tcStammdaten = New System.Windows.Forms.TabControl()
        Me.tpKommunikation = New System.Windows.Forms.TabPage()
        Me.gbKommunikation = New System.Windows.Forms.GroupBox()
        Me.llblWeb = New System.Windows.Forms.LinkLabel()
        Me.txbWebAdresse = New System.Windows.Forms.TextBox()
        Me.llbleMail = New System.Windows.Forms.LinkLabel()
        Me.txbeMailAdresse = New System.Windows.Forms.TextBox()
        Me.panTelMobiFax = New System.Windows.Forms.Panel()
        Me.scTelMobilFax = New System.Windows.Forms.SplitContainer()
        Me.llblTelefon = New System.Windows.Forms.LinkLabel()
        Me.llblMobiltelefon = New System.Windows.Forms.LinkLabel()
        Me.llblFax = New System.Windows.Forms.LinkLabel()
        Me.txbFax = New System.Windows.Forms.TextBox()
        Me.txbMobilTelefon = New System.Windows.Forms.TextBox()
        Me.txbTelefon = New System.Windows.Forms.TextBox()
        Me.llblTelefon2 = New System.Windows.Forms.LinkLabel()
        Me.llblMobiltelefon2 = New System.Windows.Forms.LinkLabel()
        Me.llblFax2 = New System.Windows.Forms.LinkLabel()
        Me.txbFax2 = New System.Windows.Forms.TextBox()
        Me.txbMobilTelefon2 = New System.Windows.Forms.TextBox()
        Me.txbTelefon2 = New System.Windows.Forms.TextBox()
        Me.tpSteuerung = New System.Windows.Forms.TabPage()
        Me.gbSteuerung1 = New System.Windows.Forms.GroupBox()
        Me.txbAdressenKurzkennung = New System.Windows.Forms.TextBox()
        Me.lblAdressenKurzkennung = New System.Windows.Forms.Label()
        Me.txbEigeneKundennummer = New System.Windows.Forms.TextBox()
        Me.lblEigeneKundenNummer = New System.Windows.Forms.Label()
        Me.tpBemerkung = New System.Windows.Forms.TabPage()
        Me.gbBemerkungTab = New System.Windows.Forms.GroupBox()
        Me._10txbBemerkung = New System.Windows.Forms.TextBox()
        Me.tpZusatzinfos = New System.Windows.Forms.TabPage()
        Me.tcZusatzinfos = New System.Windows.Forms.TabControl()
        Me.tpNotizen = New System.Windows.Forms.TabPage()
        Me.gbNotizen = New System.Windows.Forms.GroupBox()
        Me.dgvNotizen = New System.Windows.Forms.DataGridView()
        Me.NOZ_NotizenIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NOZ_AllgemeinIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NOZ_AdressenNummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NOZ_ArtikelNummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NOZ_LieferantenNummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NOZ_Kurznotiz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NOZ_DatenAnlageAm = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NOZ_DatenAnlageVon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmstNotizen = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmstNotizen_miNeu = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstNotizen_miBearbeiten = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstNotizen_miKopieren = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstNotizen_miLoeschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstNotizen_sep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmstNotizen_miWVSetzen = New System.Windows.Forms.ToolStripMenuItem()
        Me.tpAnsprechpartner = New System.Windows.Forms.TabPage()
        Me.gbAnsprechpartner = New System.Windows.Forms.GroupBox()
        Me.dgvAnsprechpartner = New System.Windows.Forms.DataGridView()
        Me.APP_AnsprechpartnerIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.APP_AdressenIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.APP_LieferantenIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.APP_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.APP_Abteilung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.APP_Telefon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.APP_MobilTelefon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmstAnsprechpartner = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmstAnsprechpartner_miNeu = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstAnsprechpartner_miBearbeiten = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstAnsprechpartner_miKopieren = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstAnsprechpartner_miLoeschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.tpAlternativAdressen = New System.Windows.Forms.TabPage()
        Me.gbAlternativAdressen = New System.Windows.Forms.GroupBox()
        Me.dgvAlternativAdressen = New System.Windows.Forms.DataGridView()
        Me.AA_AlternativAdressenIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AA_AdressenIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AA_LieferantenIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AA_Adressart = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AA_LfdNummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AA_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AA_Strasse = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AA_Postleitzahl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AA_Ort = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AA_ProjektNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmstAlternativAdressen = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmstAlternativAdressen_miNeu = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstAlternativAdressen_miBearbeiten = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstAlternativAdressen_miKopieren = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstAlternativAdressen_miLoeschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.panGrossschrift = New System.Windows.Forms.Panel()
        Me.lblGrossschrift = New System.Windows.Forms.Label()
        Me.panFuss = New System.Windows.Forms.Panel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.panKopfdaten = New System.Windows.Forms.Panel()
        Me.scKopfdaten = New System.Windows.Forms.SplitContainer()
        Me.scAdressnrMatchcode = New System.Windows.Forms.SplitContainer()
        Me.gbAdressennummer = New System.Windows.Forms.GroupBox()
        Me.btnAdressennummer = New System.Windows.Forms.Button()
        Me._01txbAdressennummer = New System.Windows.Forms.TextBox()
        Me.gbMatchcode = New System.Windows.Forms.GroupBox()
        Me.btnMatchcode = New System.Windows.Forms.Button()
        Me._01txbMatchcode = New System.Windows.Forms.TextBox()
        Me.scKlassifizierungSteuerung = New System.Windows.Forms.SplitContainer()
        Me.gbKlassifizierung = New System.Windows.Forms.GroupBox()
        Me.scKlassifizierung = New System.Windows.Forms.SplitContainer()
        Me.gbFavorit = New System.Windows.Forms.GroupBox()
        Me.rbFavorit_Privat = New System.Windows.Forms.RadioButton()
        Me.rbFavorit_Allgemein = New System.Windows.Forms.RadioButton()
        Me.gbAdresstyp = New System.Windows.Forms.GroupBox()
        Me.rbFirma = New System.Windows.Forms.RadioButton()
        Me.rbPrivat = New System.Windows.Forms.RadioButton()
        Me.scKlassGruppenFelder = New System.Windows.Forms.SplitContainer()
        Me.btnAdressGruppen = New System.Windows.Forms.Button()
        Me.btnStatus = New System.Windows.Forms.Button()
        Me.cbAdressGruppe = New System.Windows.Forms.ComboBox()
        Me.lblGruppe = New System.Windows.Forms.Label()
        Me.cbAdressStatus = New System.Windows.Forms.ComboBox()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.btnFrei = New System.Windows.Forms.Button()
        Me.btnFENBETO = New System.Windows.Forms.Button()
        Me.cbFrei = New System.Windows.Forms.ComboBox()
        Me.lblFrei = New System.Windows.Forms.Label()
        Me.cbFENBETO = New System.Windows.Forms.ComboBox()
        Me.lblSachmermalleiste = New System.Windows.Forms.Label()
        Me.gbSteuerung = New System.Windows.Forms.GroupBox()
        Me.panKopf = New System.Windows.Forms.Panel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.cmstRTB_Alt = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmstRTB_miSchrift = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstRTB_miFarbe = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstRTB_miRedo = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstRTB_miLinks = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstRTB_miMitte = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstRTB_miRechts = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstKundenPreise = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmstKundenPreise_miNeu = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstKundenPreise_miBearbeiten = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstKundenPreise_miKopieren = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstKundenPreise_miLoeschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstKundenPreise_Sep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmstKundenPreise_miAnzeigeart = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolStripContainer1.BottomToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.TopToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.scBasisdaten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scBasisdaten.Panel2.SuspendLayout()
        Me.scBasisdaten.SuspendLayout()
        CType(Me.scAdresseTabcontrols, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scAdresseTabcontrols.Panel1.SuspendLayout()
        Me.scAdresseTabcontrols.Panel2.SuspendLayout()
        Me.scAdresseTabcontrols.SuspendLayout()
        Me.gbAdresse.SuspendLayout()
        CType(Me.scHorAdresseBemerkung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scHorAdresseBemerkung.Panel1.SuspendLayout()
        Me.scHorAdresseBemerkung.SuspendLayout()
        Me.gbAnredeGruss.SuspendLayout()
        CType(Me.scPlzOrt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scPlzOrt.Panel1.SuspendLayout()
        Me.scPlzOrt.Panel2.SuspendLayout()
        Me.scPlzOrt.SuspendLayout()
        Me.panAnredeTitel.SuspendLayout()
        CType(Me.scAnrede__BB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scAnrede__BB.Panel1.SuspendLayout()
        Me.scAnrede__BB.Panel2.SuspendLayout()
        Me.scAnrede__BB.SuspendLayout()
        CType(Me.scBB__Titel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scBB__Titel.Panel1.SuspendLayout()
        Me.scBB__Titel.Panel2.SuspendLayout()
        Me.scBB__Titel.SuspendLayout()
        Me.tcAlleZusatzdaten.SuspendLayout()
        Me.tpStammdaten.SuspendLayout()
        Me.tcStammdaten.SuspendLayout()
        Me.tpKommunikation.SuspendLayout()
        Me.gbKommunikation.SuspendLayout()
        Me.panTelMobiFax.SuspendLayout()
        CType(Me.scTelMobilFax, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scTelMobilFax.Panel1.SuspendLayout()
        Me.scTelMobilFax.Panel2.SuspendLayout()
        Me.scTelMobilFax.SuspendLayout()
        Me.tpSteuerung.SuspendLayout()
        Me.gbSteuerung1.SuspendLayout()
        Me.tpBemerkung.SuspendLayout()
        Me.gbBemerkungTab.SuspendLayout()
        Me.tpZusatzinfos.SuspendLayout()
        Me.tcZusatzinfos.SuspendLayout()
        Me.tpNotizen.SuspendLayout()
        Me.gbNotizen.SuspendLayout()
        CType(Me.dgvNotizen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmstNotizen.SuspendLayout()
        Me.tpAnsprechpartner.SuspendLayout()
        Me.gbAnsprechpartner.SuspendLayout()
        CType(Me.dgvAnsprechpartner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmstAnsprechpartner.SuspendLayout()
        Me.tpAlternativAdressen.SuspendLayout()
        Me.gbAlternativAdressen.SuspendLayout()
        CType(Me.dgvAlternativAdressen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmstAlternativAdressen.SuspendLayout()
        Me.panGrossschrift.SuspendLayout()
        Me.panFuss.SuspendLayout()
        Me.panKopfdaten.SuspendLayout()
        CType(Me.scKopfdaten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scKopfdaten.Panel1.SuspendLayout()
        Me.scKopfdaten.Panel2.SuspendLayout()
        Me.scKopfdaten.SuspendLayout()
        CType(Me.scAdressnrMatchcode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scAdressnrMatchcode.Panel1.SuspendLayout()
        Me.scAdressnrMatchcode.Panel2.SuspendLayout()
        Me.scAdressnrMatchcode.SuspendLayout()
        Me.gbAdressennummer.SuspendLayout()
        Me.gbMatchcode.SuspendLayout()
        CType(Me.scKlassifizierungSteuerung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scKlassifizierungSteuerung.Panel1.SuspendLayout()
        Me.scKlassifizierungSteuerung.Panel2.SuspendLayout()
        Me.scKlassifizierungSteuerung.SuspendLayout()
        Me.gbKlassifizierung.SuspendLayout()
        CType(Me.scKlassifizierung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scKlassifizierung.Panel1.SuspendLayout()
        Me.scKlassifizierung.Panel2.SuspendLayout()
        Me.scKlassifizierung.SuspendLayout()
        Me.gbFavorit.SuspendLayout()
        Me.gbAdresstyp.SuspendLayout()
        CType(Me.scKlassGruppenFelder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scKlassGruppenFelder.Panel1.SuspendLayout()
        Me.scKlassGruppenFelder.Panel2.SuspendLayout()
        Me.scKlassGruppenFelder.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.cmstRTB_Alt.SuspendLayout()
        Me.cmstKundenPreise.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripContainer1
        '
        '
        'ToolStripContainer1.BottomToolStripPanel
        '
        Me.ToolStripContainer1.BottomToolStripPanel.Controls.Add(Me.StatusStrip1)
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.scBasisdaten)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.panGrossschrift)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.panFuss)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.panKopfdaten)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.panKopf)
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(896, 716)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.Size = New System.Drawing.Size(896, 716)
        Me.ToolStripContainer1.TabIndex = 0
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        '
        'ToolStripContainer1.TopToolStripPanel
        '
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.MenuStrip1)
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.ToolStrip2)
        Me.ToolStripContainer1.TopToolStripPanel.Enabled = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 0)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(138, 22)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Visible = False
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Enabled = False
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(121, 17)
        Me.ToolStripStatusLabel1.Text = "ToolStripStatusLabel1"
        '
        'scBasisdaten
        '
        Me.scBasisdaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scBasisdaten.Location = New System.Drawing.Point(0, 148)
        Me.scBasisdaten.Name = "scBasisdaten"
        Me.scBasisdaten.Panel1Collapsed = True
        '
        'scBasisdaten.Panel2
        '
        Me.scBasisdaten.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.scBasisdaten.Panel2.Controls.Add(Me.scAdresseTabcontrols)
        Me.scBasisdaten.Panel2.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.scBasisdaten.Size = New System.Drawing.Size(896, 536)
        Me.scBasisdaten.TabIndex = 4
        Me.scBasisdaten.TabStop = False
        '
        'scAdresseTabcontrols
        '
        Me.scAdresseTabcontrols.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scAdresseTabcontrols.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.scAdresseTabcontrols.Location = New System.Drawing.Point(3, 0)
        Me.scAdresseTabcontrols.Name = "scAdresseTabcontrols"
        '
        'scAdresseTabcontrols.Panel1
        '
        Me.scAdresseTabcontrols.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.scAdresseTabcontrols.Panel1.Controls.Add(Me.gbAdresse)
        '
        'scAdresseTabcontrols.Panel2
        '
        Me.scAdresseTabcontrols.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.scAdresseTabcontrols.Panel2.Controls.Add(Me.tcAlleZusatzdaten)
        Me.scAdresseTabcontrols.Size = New System.Drawing.Size(890, 533)
        Me.scAdresseTabcontrols.SplitterDistance = 435
        Me.scAdresseTabcontrols.TabIndex = 0
        Me.scAdresseTabcontrols.TabStop = False
        '
        'gbAdresse
        '
        Me.gbAdresse.Controls.Add(Me.scHorAdresseBemerkung)
        Me.gbAdresse.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbAdresse.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbAdresse.Location = New System.Drawing.Point(0, 0)
        Me.gbAdresse.Name = "gbAdresse"
        Me.gbAdresse.Size = New System.Drawing.Size(435, 533)
        Me.gbAdresse.TabIndex = 0
        Me.gbAdresse.TabStop = False
        Me.gbAdresse.Text = "Lieferanten-Adresse"
        '
        'scHorAdresseBemerkung
        '
        Me.scHorAdresseBemerkung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scHorAdresseBemerkung.Location = New System.Drawing.Point(3, 18)
        Me.scHorAdresseBemerkung.Name = "scHorAdresseBemerkung"
        Me.scHorAdresseBemerkung.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'scHorAdresseBemerkung.Panel1
        '
        Me.scHorAdresseBemerkung.Panel1.Controls.Add(Me._05cbLand)
        Me.scHorAdresseBemerkung.Panel1.Controls.Add(Me.gbAnredeGruss)
        Me.scHorAdresseBemerkung.Panel1.Controls.Add(Me.lblLand)
        Me.scHorAdresseBemerkung.Panel1.Controls.Add(Me.scPlzOrt)
        Me.scHorAdresseBemerkung.Panel1.Controls.Add(Me.txbStrasse)
        Me.scHorAdresseBemerkung.Panel1.Controls.Add(Me.lblStrasse)
        Me.scHorAdresseBemerkung.Panel1.Controls.Add(Me.txbAdressenzusatz)
        Me.scHorAdresseBemerkung.Panel1.Controls.Add(Me.lblAdressenzusatz)
        Me.scHorAdresseBemerkung.Panel1.Controls.Add(Me.txbName2)
        Me.scHorAdresseBemerkung.Panel1.Controls.Add(Me.lblName2)
        Me.scHorAdresseBemerkung.Panel1.Controls.Add(Me.txbName)
        Me.scHorAdresseBemerkung.Panel1.Controls.Add(Me.lblName)
        Me.scHorAdresseBemerkung.Panel1.Controls.Add(Me.panAnredeTitel)
        Me.scHorAdresseBemerkung.Panel1MinSize = 338
        Me.scHorAdresseBemerkung.Panel2Collapsed = True
        Me.scHorAdresseBemerkung.Size = New System.Drawing.Size(429, 512)
        Me.scHorAdresseBemerkung.SplitterDistance = 403
        Me.scHorAdresseBemerkung.TabIndex = 0
        Me.scHorAdresseBemerkung.TabStop = False
        '
        '_05cbLand
        '
        Me._05cbLand.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._05cbLand.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me._05cbLand.Enabled = False
        Me._05cbLand.FormattingEnabled = True
        Me._05cbLand.Location = New System.Drawing.Point(4, 314)
        Me._05cbLand.Name = "_05cbLand"
        Me._05cbLand.Size = New System.Drawing.Size(394, 21)
        Me._05cbLand.TabIndex = 31
        Me._05cbLand.TabStop = False
        '
        'gbAnredeGruss
        '
        Me.gbAnredeGruss.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbAnredeGruss.Controls.Add(Me.btnBriefgruss)
        Me.gbAnredeGruss.Controls.Add(Me.cbBriefgruss)
        Me.gbAnredeGruss.Controls.Add(Me.lblBriefgruss)
        Me.gbAnredeGruss.Controls.Add(Me.btnBriefanrede)
        Me.gbAnredeGruss.Controls.Add(Me.cbBriefanrede)
        Me.gbAnredeGruss.Controls.Add(Me.lblBriefanrede)
        Me.gbAnredeGruss.Location = New System.Drawing.Point(1, 342)
        Me.gbAnredeGruss.Name = "gbAnredeGruss"
        Me.gbAnredeGruss.Size = New System.Drawing.Size(428, 165)
        Me.gbAnredeGruss.TabIndex = 30
        Me.gbAnredeGruss.TabStop = False
        Me.gbAnredeGruss.Text = "Brief mit Anrede und Gruß"
        '
        'btnBriefgruss
        '
        Me.btnBriefgruss.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBriefgruss.Location = New System.Drawing.Point(399, 71)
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
        Me.cbBriefgruss.Location = New System.Drawing.Point(5, 72)
        Me.cbBriefgruss.Name = "cbBriefgruss"
        Me.cbBriefgruss.Size = New System.Drawing.Size(392, 24)
        Me.cbBriefgruss.TabIndex = 14
        '
        'lblBriefgruss
        '
        Me.lblBriefgruss.AutoSize = True
        Me.lblBriefgruss.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBriefgruss.Location = New System.Drawing.Point(6, 57)
        Me.lblBriefgruss.Name = "lblBriefgruss"
        Me.lblBriefgruss.Size = New System.Drawing.Size(51, 13)
        Me.lblBriefgruss.TabIndex = 11
        Me.lblBriefgruss.Text = "Briefgruß"
        '
        'btnBriefanrede
        '
        Me.btnBriefanrede.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBriefanrede.Location = New System.Drawing.Point(399, 31)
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
        Me.cbBriefanrede.Location = New System.Drawing.Point(5, 32)
        Me.cbBriefanrede.Name = "cbBriefanrede"
        Me.cbBriefanrede.Size = New System.Drawing.Size(392, 24)
        Me.cbBriefanrede.TabIndex = 13
        '
        'lblBriefanrede
        '
        Me.lblBriefanrede.AutoSize = True
        Me.lblBriefanrede.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBriefanrede.Location = New System.Drawing.Point(6, 17)
        Me.lblBriefanrede.Name = "lblBriefanrede"
        Me.lblBriefanrede.Size = New System.Drawing.Size(63, 13)
        Me.lblBriefanrede.TabIndex = 8
        Me.lblBriefanrede.Text = "Briefanrede"
        '
        'lblLand
        '
        Me.lblLand.AutoSize = True
        Me.lblLand.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLand.Location = New System.Drawing.Point(4, 298)
        Me.lblLand.Name = "lblLand"
        Me.lblLand.Size = New System.Drawing.Size(30, 13)
        Me.lblLand.TabIndex = 19
        Me.lblLand.Text = "&Land"
        '
        'scPlzOrt
        '
        Me.scPlzOrt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.scPlzOrt.Location = New System.Drawing.Point(1, 213)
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
        Me.scPlzOrt.Size = New System.Drawing.Size(427, 85)
        Me.scPlzOrt.SplitterDistance = 196
        Me.scPlzOrt.TabIndex = 18
        Me.scPlzOrt.TabStop = False
        '
        'btnPFPlz
        '
        Me.btnPFPlz.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPFPlz.Location = New System.Drawing.Point(169, 59)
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
        Me.cbPFPostleitzahl.Location = New System.Drawing.Point(2, 60)
        Me.cbPFPostleitzahl.Name = "cbPFPostleitzahl"
        Me.cbPFPostleitzahl.Size = New System.Drawing.Size(165, 24)
        Me.cbPFPostleitzahl.TabIndex = 9
        Me.cbPFPostleitzahl.TabStop = False
        '
        'lblPFPostleitzahl
        '
        Me.lblPFPostleitzahl.AutoSize = True
        Me.lblPFPostleitzahl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPFPostleitzahl.Location = New System.Drawing.Point(5, 44)
        Me.lblPFPostleitzahl.Name = "lblPFPostleitzahl"
        Me.lblPFPostleitzahl.Size = New System.Drawing.Size(35, 13)
        Me.lblPFPostleitzahl.TabIndex = 8
        Me.lblPFPostleitzahl.Text = "PF Pl&z"
        '
        'btnPostleitzahl
        '
        Me.btnPostleitzahl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPostleitzahl.Location = New System.Drawing.Point(169, 16)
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
        Me.cbPostleitzahl.Location = New System.Drawing.Point(2, 17)
        Me.cbPostleitzahl.Name = "cbPostleitzahl"
        Me.cbPostleitzahl.Size = New System.Drawing.Size(165, 24)
        Me.cbPostleitzahl.TabIndex = 8
        '
        'lblPlz
        '
        Me.lblPlz.AutoSize = True
        Me.lblPlz.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlz.Location = New System.Drawing.Point(4, 2)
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
        Me.chbPFPrivileg.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbPFPrivileg.Location = New System.Drawing.Point(163, 57)
        Me.chbPFPrivileg.Name = "chbPFPrivileg"
        Me.chbPFPrivileg.Size = New System.Drawing.Size(60, 30)
        Me.chbPFPrivileg.TabIndex = 12
        Me.chbPFPrivileg.TabStop = False
        Me.chbPFPrivileg.Text = "Postf.-" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Privile&g"
        Me.chbPFPrivileg.UseVisualStyleBackColor = False
        '
        'txbPostfach
        '
        Me.txbPostfach.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbPostfach.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbPostfach.Location = New System.Drawing.Point(3, 60)
        Me.txbPostfach.MaxLength = 10
        Me.txbPostfach.Name = "txbPostfach"
        Me.txbPostfach.Size = New System.Drawing.Size(142, 22)
        Me.txbPostfach.TabIndex = 11
        Me.txbPostfach.TabStop = False
        '
        'lblPostfach
        '
        Me.lblPostfach.AutoSize = True
        Me.lblPostfach.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPostfach.Location = New System.Drawing.Point(4, 44)
        Me.lblPostfach.Name = "lblPostfach"
        Me.lblPostfach.Size = New System.Drawing.Size(49, 13)
        Me.lblPostfach.TabIndex = 8
        Me.lblPostfach.Text = "Pos&tfach"
        '
        'btnOrt
        '
        Me.btnOrt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOrt.Location = New System.Drawing.Point(199, 16)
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
        Me.cbOrt.Location = New System.Drawing.Point(3, 17)
        Me.cbOrt.Name = "cbOrt"
        Me.cbOrt.Size = New System.Drawing.Size(194, 24)
        Me.cbOrt.TabIndex = 10
        '
        'lblOrt
        '
        Me.lblOrt.AutoSize = True
        Me.lblOrt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrt.Location = New System.Drawing.Point(4, 2)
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
        Me.txbStrasse.Location = New System.Drawing.Point(3, 188)
        Me.txbStrasse.MaxLength = 50
        Me.txbStrasse.Name = "txbStrasse"
        Me.txbStrasse.Size = New System.Drawing.Size(395, 22)
        Me.txbStrasse.TabIndex = 7
        '
        'lblStrasse
        '
        Me.lblStrasse.AutoSize = True
        Me.lblStrasse.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStrasse.Location = New System.Drawing.Point(4, 172)
        Me.lblStrasse.Name = "lblStrasse"
        Me.lblStrasse.Size = New System.Drawing.Size(88, 13)
        Me.lblStrasse.TabIndex = 16
        Me.lblStrasse.Text = "Stra&ße - HausNr."
        '
        'txbAdressenzusatz
        '
        Me.txbAdressenzusatz.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbAdressenzusatz.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbAdressenzusatz.Location = New System.Drawing.Point(3, 146)
        Me.txbAdressenzusatz.MaxLength = 50
        Me.txbAdressenzusatz.Name = "txbAdressenzusatz"
        Me.txbAdressenzusatz.Size = New System.Drawing.Size(395, 22)
        Me.txbAdressenzusatz.TabIndex = 6
        '
        'lblAdressenzusatz
        '
        Me.lblAdressenzusatz.AutoSize = True
        Me.lblAdressenzusatz.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdressenzusatz.Location = New System.Drawing.Point(4, 130)
        Me.lblAdressenzusatz.Name = "lblAdressenzusatz"
        Me.lblAdressenzusatz.Size = New System.Drawing.Size(42, 13)
        Me.lblAdressenzusatz.TabIndex = 14
        Me.lblAdressenzusatz.Text = "&Zusatz "
        '
        'txbName2
        '
        Me.txbName2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbName2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbName2.Location = New System.Drawing.Point(3, 104)
        Me.txbName2.MaxLength = 50
        Me.txbName2.Name = "txbName2"
        Me.txbName2.Size = New System.Drawing.Size(395, 22)
        Me.txbName2.TabIndex = 5
        '
        'lblName2
        '
        Me.lblName2.AutoSize = True
        Me.lblName2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblName2.Location = New System.Drawing.Point(4, 88)
        Me.lblName2.Name = "lblName2"
        Me.lblName2.Size = New System.Drawing.Size(49, 13)
        Me.lblName2.TabIndex = 12
        Me.lblName2.Text = "&Vorname"
        '
        'txbName
        '
        Me.txbName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbName.BackColor = System.Drawing.SystemColors.Window
        Me.txbName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbName.Location = New System.Drawing.Point(3, 62)
        Me.txbName.Margin = New System.Windows.Forms.Padding(0)
        Me.txbName.MaxLength = 50
        Me.txbName.Name = "txbName"
        Me.txbName.Size = New System.Drawing.Size(395, 22)
        Me.txbName.TabIndex = 4
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(3, 48)
        Me.lblName.Margin = New System.Windows.Forms.Padding(0)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(57, 13)
        Me.lblName.TabIndex = 10
        Me.lblName.Text = "&Nachname"
        '
        'panAnredeTitel
        '
        Me.panAnredeTitel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panAnredeTitel.Controls.Add(Me.scAnrede__BB)
        Me.panAnredeTitel.Location = New System.Drawing.Point(1, 3)
        Me.panAnredeTitel.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.panAnredeTitel.Name = "panAnredeTitel"
        Me.panAnredeTitel.Size = New System.Drawing.Size(424, 45)
        Me.panAnredeTitel.TabIndex = 1
        '
        'scAnrede__BB
        '
        Me.scAnrede__BB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.scAnrede__BB.Location = New System.Drawing.Point(0, 0)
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
        Me.scAnrede__BB.Size = New System.Drawing.Size(425, 44)
        Me.scAnrede__BB.SplitterDistance = 113
        Me.scAnrede__BB.TabIndex = 0
        Me.scAnrede__BB.TabStop = False
        '
        'btnAnrede
        '
        Me.btnAnrede.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnrede.Location = New System.Drawing.Point(88, 17)
        Me.btnAnrede.Name = "btnAnrede"
        Me.btnAnrede.Size = New System.Drawing.Size(24, 24)
        Me.btnAnrede.TabIndex = 2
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
        Me.cbAnrede.DropDownWidth = 150
        Me.cbAnrede.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAnrede.FormattingEnabled = True
        Me.cbAnrede.Location = New System.Drawing.Point(2, 17)
        Me.cbAnrede.Name = "cbAnrede"
        Me.cbAnrede.Size = New System.Drawing.Size(85, 24)
        Me.cbAnrede.TabIndex = 1
        '
        'lblAnrede
        '
        Me.lblAnrede.AutoSize = True
        Me.lblAnrede.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnrede.Location = New System.Drawing.Point(2, 2)
        Me.lblAnrede.Name = "lblAnrede"
        Me.lblAnrede.Size = New System.Drawing.Size(42, 13)
        Me.lblAnrede.TabIndex = 0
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
        Me.scBB__Titel.Panel2.Controls.Add(Me.cbTitel)
        Me.scBB__Titel.Panel2.Controls.Add(Me.lblTitel)
        Me.scBB__Titel.Size = New System.Drawing.Size(308, 44)
        Me.scBB__Titel.SplitterDistance = 169
        Me.scBB__Titel.TabIndex = 0
        Me.scBB__Titel.TabStop = False
        '
        'btnBB
        '
        Me.btnBB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBB.Location = New System.Drawing.Point(143, 17)
        Me.btnBB.Name = "btnBB"
        Me.btnBB.Size = New System.Drawing.Size(24, 24)
        Me.btnBB.TabIndex = 7
        Me.btnBB.TabStop = False
        Me.btnBB.Text = "..."
        Me.btnBB.UseVisualStyleBackColor = True
        '
        'cbBB
        '
        Me.cbBB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbBB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBB.DropDownWidth = 150
        Me.cbBB.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbBB.FormattingEnabled = True
        Me.cbBB.Location = New System.Drawing.Point(2, 17)
        Me.cbBB.Name = "cbBB"
        Me.cbBB.Size = New System.Drawing.Size(140, 24)
        Me.cbBB.TabIndex = 2
        '
        'lblBB
        '
        Me.lblBB.AutoSize = True
        Me.lblBB.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBB.Location = New System.Drawing.Point(3, 3)
        Me.lblBB.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.lblBB.Name = "lblBB"
        Me.lblBB.Size = New System.Drawing.Size(98, 13)
        Me.lblBB.TabIndex = 5
        Me.lblBB.Text = "Berufsbezeichnung"
        '
        'btnTitel
        '
        Me.btnTitel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTitel.Location = New System.Drawing.Point(109, 16)
        Me.btnTitel.Name = "btnTitel"
        Me.btnTitel.Size = New System.Drawing.Size(24, 24)
        Me.btnTitel.TabIndex = 4
        Me.btnTitel.TabStop = False
        Me.btnTitel.Text = "..."
        Me.btnTitel.UseVisualStyleBackColor = True
        '
        'cbTitel
        '
        Me.cbTitel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbTitel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTitel.DropDownWidth = 150
        Me.cbTitel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbTitel.FormattingEnabled = True
        Me.cbTitel.Location = New System.Drawing.Point(2, 17)
        Me.cbTitel.Name = "cbTitel"
        Me.cbTitel.Size = New System.Drawing.Size(106, 24)
        Me.cbTitel.TabIndex = 3
        '
        'lblTitel
        '
        Me.lblTitel.AutoSize = True
        Me.lblTitel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitel.Location = New System.Drawing.Point(3, 1)
        Me.lblTitel.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.lblTitel.Name = "lblTitel"
        Me.lblTitel.Size = New System.Drawing.Size(27, 13)
        Me.lblTitel.TabIndex = 2
        Me.lblTitel.Text = "T&itel"
        '
        'tcAlleZusatzdaten
        '
        Me.tcAlleZusatzdaten.Controls.Add(Me.tpStammdaten)
        Me.tcAlleZusatzdaten.Controls.Add(Me.tpZusatzinfos)
        Me.tcAlleZusatzdaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcAlleZusatzdaten.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcAlleZusatzdaten.HotTrack = True
        Me.tcAlleZusatzdaten.Location = New System.Drawing.Point(0, 0)
        Me.tcAlleZusatzdaten.Margin = New System.Windows.Forms.Padding(0)
        Me.tcAlleZusatzdaten.Multiline = True
        Me.tcAlleZusatzdaten.Name = "tcAlleZusatzdaten"
        Me.tcAlleZusatzdaten.SelectedIndex = 0
        Me.tcAlleZusatzdaten.Size = New System.Drawing.Size(451, 533)
        Me.tcAlleZusatzdaten.TabIndex = 0
        '
        'tpStammdaten
        '
        Me.tpStammdaten.BackColor = System.Drawing.Color.Transparent
        Me.tpStammdaten.Controls.Add(Me.tcStammdaten)
        Me.tpStammdaten.Location = New System.Drawing.Point(4, 23)
        Me.tpStammdaten.Name = "tpStammdaten"
        Me.tpStammdaten.Padding = New System.Windows.Forms.Padding(3)
        Me.tpStammdaten.Size = New System.Drawing.Size(443, 506)
        Me.tpStammdaten.TabIndex = 8
        Me.tpStammdaten.Text = "Stammdaten-Erweiterung"
        Me.tpStammdaten.UseVisualStyleBackColor = True
        '
        'tcStammdaten
        '
        Me.tcStammdaten.Controls.Add(Me.tpKommunikation)
        Me.tcStammdaten.Controls.Add(Me.tpSteuerung)
        Me.tcStammdaten.Controls.Add(Me.tpBemerkung)
        Me.tcStammdaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcStammdaten.Location = New System.Drawing.Point(3, 3)
        Me.tcStammdaten.Name = "tcStammdaten"
        Me.tcStammdaten.SelectedIndex = 0
        Me.tcStammdaten.Size = New System.Drawing.Size(437, 500)
        Me.tcStammdaten.TabIndex = 0
        '
        'tpKommunikation
        '
        Me.tpKommunikation.BackColor = System.Drawing.Color.Transparent
        Me.tpKommunikation.Controls.Add(Me.gbKommunikation)
        Me.tpKommunikation.Location = New System.Drawing.Point(4, 23)
        Me.tpKommunikation.Name = "tpKommunikation"
        Me.tpKommunikation.Size = New System.Drawing.Size(429, 473)
        Me.tpKommunikation.TabIndex = 0
        Me.tpKommunikation.Text = "Kommunikation"
        Me.tpKommunikation.UseVisualStyleBackColor = True
        '
        'gbKommunikation
        '
        Me.gbKommunikation.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.gbKommunikation.Controls.Add(Me.llblWeb)
        Me.gbKommunikation.Controls.Add(Me.txbWebAdresse)
        Me.gbKommunikation.Controls.Add(Me.llbleMail)
        Me.gbKommunikation.Controls.Add(Me.txbeMailAdresse)
        Me.gbKommunikation.Controls.Add(Me.panTelMobiFax)
        Me.gbKommunikation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbKommunikation.Location = New System.Drawing.Point(0, 0)
        Me.gbKommunikation.Name = "gbKommunikation"
        Me.gbKommunikation.Size = New System.Drawing.Size(429, 473)
        Me.gbKommunikation.TabIndex = 0
        Me.gbKommunikation.TabStop = False
        Me.gbKommunikation.Text = "Kommunikation"
        '
        'llblWeb
        '
        Me.llblWeb.AutoSize = True
        Me.llblWeb.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llblWeb.LinkArea = New System.Windows.Forms.LinkArea(0, 0)
        Me.llblWeb.LinkColor = System.Drawing.Color.Navy
        Me.llblWeb.Location = New System.Drawing.Point(5, 196)
        Me.llblWeb.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.llblWeb.Name = "llblWeb"
        Me.llblWeb.Size = New System.Drawing.Size(61, 13)
        Me.llblWeb.TabIndex = 21
        Me.llblWeb.Text = "Homepage "
        Me.llblWeb.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txbWebAdresse
        '
        Me.txbWebAdresse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbWebAdresse.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbWebAdresse.Location = New System.Drawing.Point(5, 213)
        Me.txbWebAdresse.MaxLength = 50
        Me.txbWebAdresse.Name = "txbWebAdresse"
        Me.txbWebAdresse.Size = New System.Drawing.Size(421, 22)
        Me.txbWebAdresse.TabIndex = 20
        '
        'llbleMail
        '
        Me.llbleMail.AutoSize = True
        Me.llbleMail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llbleMail.LinkArea = New System.Windows.Forms.LinkArea(6, 0)
        Me.llbleMail.LinkColor = System.Drawing.Color.Navy
        Me.llbleMail.Location = New System.Drawing.Point(5, 150)
        Me.llbleMail.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.llbleMail.Name = "llbleMail"
        Me.llbleMail.Size = New System.Drawing.Size(34, 18)
        Me.llbleMail.TabIndex = 19
        Me.llbleMail.Text = "eMail "
        Me.llbleMail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.llbleMail.UseCompatibleTextRendering = True
        '
        'txbeMailAdresse
        '
        Me.txbeMailAdresse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbeMailAdresse.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbeMailAdresse.Location = New System.Drawing.Point(5, 169)
        Me.txbeMailAdresse.MaxLength = 50
        Me.txbeMailAdresse.Name = "txbeMailAdresse"
        Me.txbeMailAdresse.Size = New System.Drawing.Size(421, 22)
        Me.txbeMailAdresse.TabIndex = 18
        '
        'panTelMobiFax
        '
        Me.panTelMobiFax.Controls.Add(Me.scTelMobilFax)
        Me.panTelMobiFax.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTelMobiFax.Location = New System.Drawing.Point(3, 18)
        Me.panTelMobiFax.Name = "panTelMobiFax"
        Me.panTelMobiFax.Size = New System.Drawing.Size(423, 129)
        Me.panTelMobiFax.TabIndex = 17
        '
        'scTelMobilFax
        '
        Me.scTelMobilFax.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scTelMobilFax.Location = New System.Drawing.Point(0, 0)
        Me.scTelMobilFax.Name = "scTelMobilFax"
        '
        'scTelMobilFax.Panel1
        '
        Me.scTelMobilFax.Panel1.Controls.Add(Me.llblTelefon)
        Me.scTelMobilFax.Panel1.Controls.Add(Me.llblMobiltelefon)
        Me.scTelMobilFax.Panel1.Controls.Add(Me.llblFax)
        Me.scTelMobilFax.Panel1.Controls.Add(Me.txbFax)
        Me.scTelMobilFax.Panel1.Controls.Add(Me.txbMobilTelefon)
        Me.scTelMobilFax.Panel1.Controls.Add(Me.txbTelefon)
        '
        'scTelMobilFax.Panel2
        '
        Me.scTelMobilFax.Panel2.Controls.Add(Me.llblTelefon2)
        Me.scTelMobilFax.Panel2.Controls.Add(Me.llblMobiltelefon2)
        Me.scTelMobilFax.Panel2.Controls.Add(Me.llblFax2)
        Me.scTelMobilFax.Panel2.Controls.Add(Me.txbFax2)
        Me.scTelMobilFax.Panel2.Controls.Add(Me.txbMobilTelefon2)
        Me.scTelMobilFax.Panel2.Controls.Add(Me.txbTelefon2)
        Me.scTelMobilFax.Size = New System.Drawing.Size(423, 129)
        Me.scTelMobilFax.SplitterDistance = 199
        Me.scTelMobilFax.TabIndex = 0
        Me.scTelMobilFax.TabStop = False
        '
        'llblTelefon
        '
        Me.llblTelefon.AutoSize = True
        Me.llblTelefon.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llblTelefon.LinkArea = New System.Windows.Forms.LinkArea(0, 0)
        Me.llblTelefon.LinkColor = System.Drawing.Color.Navy
        Me.llblTelefon.Location = New System.Drawing.Point(2, 2)
        Me.llblTelefon.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.llblTelefon.Name = "llblTelefon"
        Me.llblTelefon.Size = New System.Drawing.Size(71, 13)
        Me.llblTelefon.TabIndex = 14
        Me.llblTelefon.Text = "Festnetz-Nr. "
        Me.llblTelefon.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'llblMobiltelefon
        '
        Me.llblMobiltelefon.AutoSize = True
        Me.llblMobiltelefon.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llblMobiltelefon.LinkArea = New System.Windows.Forms.LinkArea(0, 0)
        Me.llblMobiltelefon.LinkColor = System.Drawing.Color.Navy
        Me.llblMobiltelefon.Location = New System.Drawing.Point(2, 44)
        Me.llblMobiltelefon.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.llblMobiltelefon.Name = "llblMobiltelefon"
        Me.llblMobiltelefon.Size = New System.Drawing.Size(50, 13)
        Me.llblMobiltelefon.TabIndex = 13
        Me.llblMobiltelefon.Text = "Mobil-Nr."
        Me.llblMobiltelefon.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'llblFax
        '
        Me.llblFax.AutoSize = True
        Me.llblFax.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llblFax.LinkArea = New System.Windows.Forms.LinkArea(0, 0)
        Me.llblFax.LinkColor = System.Drawing.Color.Navy
        Me.llblFax.Location = New System.Drawing.Point(2, 86)
        Me.llblFax.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.llblFax.Name = "llblFax"
        Me.llblFax.Size = New System.Drawing.Size(28, 13)
        Me.llblFax.TabIndex = 12
        Me.llblFax.Text = "Fax "
        Me.llblFax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txbFax
        '
        Me.txbFax.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbFax.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbFax.Location = New System.Drawing.Point(2, 102)
        Me.txbFax.MaxLength = 30
        Me.txbFax.Name = "txbFax"
        Me.txbFax.Size = New System.Drawing.Size(192, 22)
        Me.txbFax.TabIndex = 11
        '
        'txbMobilTelefon
        '
        Me.txbMobilTelefon.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbMobilTelefon.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbMobilTelefon.Location = New System.Drawing.Point(2, 60)
        Me.txbMobilTelefon.MaxLength = 20
        Me.txbMobilTelefon.Name = "txbMobilTelefon"
        Me.txbMobilTelefon.Size = New System.Drawing.Size(192, 22)
        Me.txbMobilTelefon.TabIndex = 9
        '
        'txbTelefon
        '
        Me.txbTelefon.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbTelefon.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbTelefon.Location = New System.Drawing.Point(2, 18)
        Me.txbTelefon.MaxLength = 30
        Me.txbTelefon.Name = "txbTelefon"
        Me.txbTelefon.Size = New System.Drawing.Size(192, 22)
        Me.txbTelefon.TabIndex = 7
        '
        'llblTelefon2
        '
        Me.llblTelefon2.AutoSize = True
        Me.llblTelefon2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llblTelefon2.LinkArea = New System.Windows.Forms.LinkArea(0, 0)
        Me.llblTelefon2.LinkColor = System.Drawing.Color.Navy
        Me.llblTelefon2.Location = New System.Drawing.Point(2, 2)
        Me.llblTelefon2.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.llblTelefon2.Name = "llblTelefon2"
        Me.llblTelefon2.Size = New System.Drawing.Size(80, 13)
        Me.llblTelefon2.TabIndex = 20
        Me.llblTelefon2.Text = "Festnetz-Nr. 2 "
        Me.llblTelefon2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'llblMobiltelefon2
        '
        Me.llblMobiltelefon2.AutoSize = True
        Me.llblMobiltelefon2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llblMobiltelefon2.LinkArea = New System.Windows.Forms.LinkArea(0, 0)
        Me.llblMobiltelefon2.LinkColor = System.Drawing.Color.Navy
        Me.llblMobiltelefon2.Location = New System.Drawing.Point(2, 44)
        Me.llblMobiltelefon2.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.llblMobiltelefon2.Name = "llblMobiltelefon2"
        Me.llblMobiltelefon2.Size = New System.Drawing.Size(62, 13)
        Me.llblMobiltelefon2.TabIndex = 19
        Me.llblMobiltelefon2.Text = "Mobil-Nr. 2 "
        Me.llblMobiltelefon2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'llblFax2
        '
        Me.llblFax2.AutoSize = True
        Me.llblFax2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llblFax2.LinkArea = New System.Windows.Forms.LinkArea(0, 0)
        Me.llblFax2.LinkColor = System.Drawing.Color.Navy
        Me.llblFax2.Location = New System.Drawing.Point(2, 86)
        Me.llblFax2.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.llblFax2.Name = "llblFax2"
        Me.llblFax2.Size = New System.Drawing.Size(34, 13)
        Me.llblFax2.TabIndex = 18
        Me.llblFax2.Text = "Fax 2"
        Me.llblFax2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txbFax2
        '
        Me.txbFax2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbFax2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbFax2.Location = New System.Drawing.Point(2, 102)
        Me.txbFax2.MaxLength = 30
        Me.txbFax2.Name = "txbFax2"
        Me.txbFax2.Size = New System.Drawing.Size(218, 22)
        Me.txbFax2.TabIndex = 17
        '
        'txbMobilTelefon2
        '
        Me.txbMobilTelefon2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbMobilTelefon2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbMobilTelefon2.Location = New System.Drawing.Point(2, 60)
        Me.txbMobilTelefon2.MaxLength = 20
        Me.txbMobilTelefon2.Name = "txbMobilTelefon2"
        Me.txbMobilTelefon2.Size = New System.Drawing.Size(218, 22)
        Me.txbMobilTelefon2.TabIndex = 16
        '
        'txbTelefon2
        '
        Me.txbTelefon2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbTelefon2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbTelefon2.Location = New System.Drawing.Point(2, 18)
        Me.txbTelefon2.MaxLength = 30
        Me.txbTelefon2.Name = "txbTelefon2"
        Me.txbTelefon2.Size = New System.Drawing.Size(218, 22)
        Me.txbTelefon2.TabIndex = 15
        '
        'tpSteuerung
        '
        Me.tpSteuerung.Controls.Add(Me.gbSteuerung1)
        Me.tpSteuerung.Location = New System.Drawing.Point(4, 23)
        Me.tpSteuerung.Name = "tpSteuerung"
        Me.tpSteuerung.Size = New System.Drawing.Size(429, 473)
        Me.tpSteuerung.TabIndex = 6
        Me.tpSteuerung.Text = "Steuerung"
        Me.tpSteuerung.UseVisualStyleBackColor = True
        '
        'gbSteuerung1
        '
        Me.gbSteuerung1.Controls.Add(Me.txbAdressenKurzkennung)
        Me.gbSteuerung1.Controls.Add(Me.lblAdressenKurzkennung)
        Me.gbSteuerung1.Controls.Add(Me.txbEigeneKundennummer)
        Me.gbSteuerung1.Controls.Add(Me.lblEigeneKundenNummer)
        Me.gbSteuerung1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbSteuerung1.Location = New System.Drawing.Point(0, 0)
        Me.gbSteuerung1.Name = "gbSteuerung1"
        Me.gbSteuerung1.Size = New System.Drawing.Size(429, 473)
        Me.gbSteuerung1.TabIndex = 0
        Me.gbSteuerung1.TabStop = False
        Me.gbSteuerung1.Text = "Steuerung"
        '
        'txbAdressenKurzkennung
        '
        Me.txbAdressenKurzkennung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbAdressenKurzkennung.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbAdressenKurzkennung.Location = New System.Drawing.Point(3, 74)
        Me.txbAdressenKurzkennung.MaxLength = 10
        Me.txbAdressenKurzkennung.Name = "txbAdressenKurzkennung"
        Me.txbAdressenKurzkennung.Size = New System.Drawing.Size(420, 22)
        Me.txbAdressenKurzkennung.TabIndex = 18
        '
        'lblAdressenKurzkennung
        '
        Me.lblAdressenKurzkennung.AutoSize = True
        Me.lblAdressenKurzkennung.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdressenKurzkennung.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdressenKurzkennung.Location = New System.Drawing.Point(3, 58)
        Me.lblAdressenKurzkennung.Name = "lblAdressenKurzkennung"
        Me.lblAdressenKurzkennung.Size = New System.Drawing.Size(118, 13)
        Me.lblAdressenKurzkennung.TabIndex = 20
        Me.lblAdressenKurzkennung.Text = "Adressen-Kurzkennung"
        '
        'txbEigeneKundennummer
        '
        Me.txbEigeneKundennummer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbEigeneKundennummer.BackColor = System.Drawing.SystemColors.Window
        Me.txbEigeneKundennummer.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbEigeneKundennummer.Location = New System.Drawing.Point(3, 32)
        Me.txbEigeneKundennummer.Margin = New System.Windows.Forms.Padding(0)
        Me.txbEigeneKundennummer.MaxLength = 30
        Me.txbEigeneKundennummer.Name = "txbEigeneKundennummer"
        Me.txbEigeneKundennummer.Size = New System.Drawing.Size(420, 22)
        Me.txbEigeneKundennummer.TabIndex = 17
        '
        'lblEigeneKundenNummer
        '
        Me.lblEigeneKundenNummer.AutoSize = True
        Me.lblEigeneKundenNummer.BackColor = System.Drawing.Color.Transparent
        Me.lblEigeneKundenNummer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEigeneKundenNummer.Location = New System.Drawing.Point(3, 18)
        Me.lblEigeneKundenNummer.Margin = New System.Windows.Forms.Padding(0)
        Me.lblEigeneKundenNummer.Name = "lblEigeneKundenNummer"
        Me.lblEigeneKundenNummer.Size = New System.Drawing.Size(199, 13)
        Me.lblEigeneKundenNummer.TabIndex = 19
        Me.lblEigeneKundenNummer.Text = "Eigene Kundennummer beim Lieferanten"
        '
        'tpBemerkung
        '
        Me.tpBemerkung.BackColor = System.Drawing.Color.Transparent
        Me.tpBemerkung.Controls.Add(Me.gbBemerkungTab)
        Me.tpBemerkung.Location = New System.Drawing.Point(4, 23)
        Me.tpBemerkung.Name = "tpBemerkung"
        Me.tpBemerkung.Size = New System.Drawing.Size(429, 473)
        Me.tpBemerkung.TabIndex = 5
        Me.tpBemerkung.Text = "Bemerkungen"
        Me.tpBemerkung.UseVisualStyleBackColor = True
        '
        'gbBemerkungTab
        '
        Me.gbBemerkungTab.Controls.Add(Me._10txbBemerkung)
        Me.gbBemerkungTab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbBemerkungTab.Location = New System.Drawing.Point(0, 0)
        Me.gbBemerkungTab.Name = "gbBemerkungTab"
        Me.gbBemerkungTab.Size = New System.Drawing.Size(429, 473)
        Me.gbBemerkungTab.TabIndex = 0
        Me.gbBemerkungTab.TabStop = False
        Me.gbBemerkungTab.Text = "Bemerkungen"
        '
        '_10txbBemerkung
        '
        Me._10txbBemerkung.Dock = System.Windows.Forms.DockStyle.Fill
        Me._10txbBemerkung.Location = New System.Drawing.Point(3, 18)
        Me._10txbBemerkung.Multiline = True
        Me._10txbBemerkung.Name = "_10txbBemerkung"
        Me._10txbBemerkung.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me._10txbBemerkung.Size = New System.Drawing.Size(423, 452)
        Me._10txbBemerkung.TabIndex = 0
        '
        'tpZusatzinfos
        '
        Me.tpZusatzinfos.BackColor = System.Drawing.Color.Transparent
        Me.tpZusatzinfos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpZusatzinfos.Controls.Add(Me.tcZusatzinfos)
        Me.tpZusatzinfos.ForeColor = System.Drawing.Color.Blue
        Me.tpZusatzinfos.Location = New System.Drawing.Point(4, 23)
        Me.tpZusatzinfos.Name = "tpZusatzinfos"
        Me.tpZusatzinfos.Padding = New System.Windows.Forms.Padding(3)
        Me.tpZusatzinfos.Size = New System.Drawing.Size(443, 506)
        Me.tpZusatzinfos.TabIndex = 7
        Me.tpZusatzinfos.Text = "Zusatzinfos"
        Me.tpZusatzinfos.UseVisualStyleBackColor = True
        '
        'tcZusatzinfos
        '
        Me.tcZusatzinfos.Controls.Add(Me.tpNotizen)
        Me.tcZusatzinfos.Controls.Add(Me.tpAnsprechpartner)
        Me.tcZusatzinfos.Controls.Add(Me.tpAlternativAdressen)
        Me.tcZusatzinfos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcZusatzinfos.HotTrack = True
        Me.tcZusatzinfos.Location = New System.Drawing.Point(3, 3)
        Me.tcZusatzinfos.Name = "tcZusatzinfos"
        Me.tcZusatzinfos.SelectedIndex = 0
        Me.tcZusatzinfos.Size = New System.Drawing.Size(433, 496)
        Me.tcZusatzinfos.TabIndex = 0
        '
        'tpNotizen
        '
        Me.tpNotizen.BackColor = System.Drawing.Color.Transparent
        Me.tpNotizen.Controls.Add(Me.gbNotizen)
        Me.tpNotizen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tpNotizen.Location = New System.Drawing.Point(4, 23)
        Me.tpNotizen.Name = "tpNotizen"
        Me.tpNotizen.Padding = New System.Windows.Forms.Padding(3)
        Me.tpNotizen.Size = New System.Drawing.Size(425, 469)
        Me.tpNotizen.TabIndex = 0
        Me.tpNotizen.Text = "Notizen"
        Me.tpNotizen.UseVisualStyleBackColor = True
        '
        'gbNotizen
        '
        Me.gbNotizen.Controls.Add(Me.dgvNotizen)
        Me.gbNotizen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbNotizen.Location = New System.Drawing.Point(3, 3)
        Me.gbNotizen.Name = "gbNotizen"
        Me.gbNotizen.Padding = New System.Windows.Forms.Padding(5)
        Me.gbNotizen.Size = New System.Drawing.Size(419, 463)
        Me.gbNotizen.TabIndex = 0
        Me.gbNotizen.TabStop = False
        Me.gbNotizen.Text = "Notizen"
        '
        'dgvNotizen
        '
        Me.dgvNotizen.AllowUserToAddRows = False
        Me.dgvNotizen.AllowUserToDeleteRows = False
        Me.dgvNotizen.AllowUserToOrderColumns = True
        Me.dgvNotizen.AllowUserToResizeRows = False
        Me.dgvNotizen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvNotizen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NOZ_NotizenIdent, Me.NOZ_AllgemeinIdent, Me.NOZ_AdressenNummer, Me.NOZ_ArtikelNummer, Me.NOZ_LieferantenNummer, Me.NOZ_Kurznotiz, Me.NOZ_DatenAnlageAm, Me.NOZ_DatenAnlageVon})
        Me.dgvNotizen.ContextMenuStrip = Me.cmstNotizen
        Me.dgvNotizen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvNotizen.Location = New System.Drawing.Point(5, 20)
        Me.dgvNotizen.Name = "dgvNotizen"
        Me.dgvNotizen.ReadOnly = True
        Me.dgvNotizen.RowHeadersVisible = False
        Me.dgvNotizen.Size = New System.Drawing.Size(409, 438)
        Me.dgvNotizen.TabIndex = 0
        '
        'NOZ_NotizenIdent
        '
        Me.NOZ_NotizenIdent.DataPropertyName = "NotizenIdent"
        Me.NOZ_NotizenIdent.HeaderText = "NotizenIdent"
        Me.NOZ_NotizenIdent.Name = "NOZ_NotizenIdent"
        Me.NOZ_NotizenIdent.ReadOnly = True
        Me.NOZ_NotizenIdent.Visible = False
        '
        'NOZ_AllgemeinIdent
        '
        Me.NOZ_AllgemeinIdent.DataPropertyName = "AllgemeinIdent"
        Me.NOZ_AllgemeinIdent.HeaderText = "AllgemeinIdent"
        Me.NOZ_AllgemeinIdent.Name = "NOZ_AllgemeinIdent"
        Me.NOZ_AllgemeinIdent.ReadOnly = True
        Me.NOZ_AllgemeinIdent.Visible = False
        '
        'NOZ_AdressenNummer
        '
        Me.NOZ_AdressenNummer.DataPropertyName = "AdressenNummer"
        NOZ_AdressenNummerCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.NOZ_AdressenNummer.DefaultCellStyle = NOZ_AdressenNummerCellStyle
        Me.NOZ_AdressenNummer.HeaderText = "Adressen Nr."
        Me.NOZ_AdressenNummer.Name = "NOZ_AdressenNummer"
        Me.NOZ_AdressenNummer.ReadOnly = True
        '
        'NOZ_ArtikelNummer
        '
        Me.NOZ_ArtikelNummer.DataPropertyName = "ArtikelNummer"
        NOZ_ArtikelNummerCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.NOZ_ArtikelNummer.DefaultCellStyle = NOZ_ArtikelNummerCellStyle
        Me.NOZ_ArtikelNummer.HeaderText = "Artikel Nr."
        Me.NOZ_ArtikelNummer.Name = "NOZ_ArtikelNummer"
        Me.NOZ_ArtikelNummer.ReadOnly = True
        '
        'NOZ_LieferantenNummer
        '
        Me.NOZ_LieferantenNummer.DataPropertyName = "LieferantenNummer"
        Me.NOZ_LieferantenNummer.HeaderText = "Lieferanten Nr."
        Me.NOZ_LieferantenNummer.Name = "NOZ_LieferantenNummer"
        Me.NOZ_LieferantenNummer.ReadOnly = True
        Me.NOZ_LieferantenNummer.Visible = False
        '
        'NOZ_Kurznotiz
        '
        Me.NOZ_Kurznotiz.DataPropertyName = "Kurznotiz"
        NOZ_KurznotizCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        NOZ_KurznotizCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NOZ_Kurznotiz.DefaultCellStyle = NOZ_KurznotizCellStyle
        Me.NOZ_Kurznotiz.HeaderText = "Kurznotiz"
        Me.NOZ_Kurznotiz.Name = "NOZ_Kurznotiz"
        Me.NOZ_Kurznotiz.ReadOnly = True
        Me.NOZ_Kurznotiz.Width = 6
        '
        'NOZ_DatenAnlageAm
        '
        Me.NOZ_DatenAnlageAm.DataPropertyName = "DatenAnlageAm"
        NOZ_DatenAnlageAmCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.NOZ_DatenAnlageAm.DefaultCellStyle = NOZ_DatenAnlageAmCellStyle
        Me.NOZ_DatenAnlageAm.HeaderText = "Angelegt am"
        Me.NOZ_DatenAnlageAm.Name = "NOZ_DatenAnlageAm"
        Me.NOZ_DatenAnlageAm.ReadOnly = True
        '
        'NOZ_DatenAnlageVon
        '
        Me.NOZ_DatenAnlageVon.DataPropertyName = "DatenAnlageVon"
        NOZ_DatenAnlageVonCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.NOZ_DatenAnlageVon.DefaultCellStyle = NOZ_DatenAnlageVonCellStyle
        Me.NOZ_DatenAnlageVon.HeaderText = "Angelegt durch"
        Me.NOZ_DatenAnlageVon.Name = "NOZ_DatenAnlageVon"
        Me.NOZ_DatenAnlageVon.ReadOnly = True
        '
        'cmstNotizen
        '
        Me.cmstNotizen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstNotizen_miNeu, Me.cmstNotizen_miBearbeiten, Me.cmstNotizen_miKopieren, Me.cmstNotizen_miLoeschen, Me.cmstNotizen_sep1, Me.cmstNotizen_miWVSetzen})
        Me.cmstNotizen.Name = "cmstNotizen"
        Me.cmstNotizen.Size = New System.Drawing.Size(187, 120)
        '
        'cmstNotizen_miNeu
        '
        Me.cmstNotizen_miNeu.Image = Global.ElroNix.My.Resources.Resources.Clipboard_Add_24
        Me.cmstNotizen_miNeu.Name = "cmstNotizen_miNeu"
        Me.cmstNotizen_miNeu.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.cmstNotizen_miNeu.Size = New System.Drawing.Size(186, 22)
        Me.cmstNotizen_miNeu.Text = "Neu"
        '
        'cmstNotizen_miBearbeiten
        '
        Me.cmstNotizen_miBearbeiten.Image = Global.ElroNix.My.Resources.Resources.Clipboard_Write_24
        Me.cmstNotizen_miBearbeiten.Name = "cmstNotizen_miBearbeiten"
        Me.cmstNotizen_miBearbeiten.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.cmstNotizen_miBearbeiten.Size = New System.Drawing.Size(186, 22)
        Me.cmstNotizen_miBearbeiten.Text = "Bearbeiten"
        '
        'cmstNotizen_miKopieren
        '
        Me.cmstNotizen_miKopieren.Image = Global.ElroNix.My.Resources.Resources.Clipboard_Copy_24
        Me.cmstNotizen_miKopieren.Name = "cmstNotizen_miKopieren"
        Me.cmstNotizen_miKopieren.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.cmstNotizen_miKopieren.Size = New System.Drawing.Size(186, 22)
        Me.cmstNotizen_miKopieren.Text = "Kopieren "
        Me.cmstNotizen_miKopieren.ToolTipText = "Stammsatz kopieren und gleichzeitig bearbeiten"
        '
        'cmstNotizen_miLoeschen
        '
        Me.cmstNotizen_miLoeschen.Image = Global.ElroNix.My.Resources.Resources.Clipboard_Remove_24
        Me.cmstNotizen_miLoeschen.Name = "cmstNotizen_miLoeschen"
        Me.cmstNotizen_miLoeschen.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.cmstNotizen_miLoeschen.Size = New System.Drawing.Size(186, 22)
        Me.cmstNotizen_miLoeschen.Text = "Löschen"
        Me.cmstNotizen_miLoeschen.ToolTipText = "Löschen des Stammsatzes"
        '
        'cmstNotizen_sep1
        '
        Me.cmstNotizen_sep1.Name = "cmstNotizen_sep1"
        Me.cmstNotizen_sep1.Size = New System.Drawing.Size(183, 6)
        '
        'cmstNotizen_miWVSetzen
        '
        Me.cmstNotizen_miWVSetzen.Image = Global.ElroNix.My.Resources.Resources.Monitoring_Add_24
        Me.cmstNotizen_miWVSetzen.Name = "cmstNotizen_miWVSetzen"
        Me.cmstNotizen_miWVSetzen.Size = New System.Drawing.Size(186, 22)
        Me.cmstNotizen_miWVSetzen.Text = "Wiedervorlage setzen"
        '
        'tpAnsprechpartner
        '
        Me.tpAnsprechpartner.Controls.Add(Me.gbAnsprechpartner)
        Me.tpAnsprechpartner.Location = New System.Drawing.Point(4, 23)
        Me.tpAnsprechpartner.Name = "tpAnsprechpartner"
        Me.tpAnsprechpartner.Padding = New System.Windows.Forms.Padding(3)
        Me.tpAnsprechpartner.Size = New System.Drawing.Size(425, 469)
        Me.tpAnsprechpartner.TabIndex = 1
        Me.tpAnsprechpartner.Text = "Ansprechpartner"
        Me.tpAnsprechpartner.UseVisualStyleBackColor = True
        '
        'gbAnsprechpartner
        '
        Me.gbAnsprechpartner.Controls.Add(Me.dgvAnsprechpartner)
        Me.gbAnsprechpartner.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbAnsprechpartner.Location = New System.Drawing.Point(3, 3)
        Me.gbAnsprechpartner.Name = "gbAnsprechpartner"
        Me.gbAnsprechpartner.Padding = New System.Windows.Forms.Padding(5)
        Me.gbAnsprechpartner.Size = New System.Drawing.Size(419, 463)
        Me.gbAnsprechpartner.TabIndex = 0
        Me.gbAnsprechpartner.TabStop = False
        Me.gbAnsprechpartner.Text = "Ansprechpartner"
        '
        'dgvAnsprechpartner
        '
        Me.dgvAnsprechpartner.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.dgvAnsprechpartner.AllowUserToAddRows = False
        Me.dgvAnsprechpartner.AllowUserToDeleteRows = False
        Me.dgvAnsprechpartner.AllowUserToOrderColumns = True
        Me.dgvAnsprechpartner.AllowUserToResizeRows = False
        Me.dgvAnsprechpartner.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAnsprechpartner.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.APP_AnsprechpartnerIdent, Me.APP_AdressenIdent, Me.APP_LieferantenIdent, Me.APP_Name, Me.APP_Abteilung, Me.APP_Telefon, Me.APP_MobilTelefon})
        Me.dgvAnsprechpartner.ContextMenuStrip = Me.cmstAnsprechpartner
        Me.dgvAnsprechpartner.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvAnsprechpartner.Location = New System.Drawing.Point(5, 20)
        Me.dgvAnsprechpartner.MultiSelect = False
        Me.dgvAnsprechpartner.Name = "dgvAnsprechpartner"
        Me.dgvAnsprechpartner.ReadOnly = True
        Me.dgvAnsprechpartner.RowHeadersVisible = False
        Me.dgvAnsprechpartner.Size = New System.Drawing.Size(409, 438)
        Me.dgvAnsprechpartner.TabIndex = 0
        '
        'APP_AnsprechpartnerIdent
        '
        Me.APP_AnsprechpartnerIdent.DataPropertyName = "AnsprechpartnerIdent"
        Me.APP_AnsprechpartnerIdent.HeaderText = "AnsprechpartnerIdent"
        Me.APP_AnsprechpartnerIdent.Name = "APP_AnsprechpartnerIdent"
        Me.APP_AnsprechpartnerIdent.ReadOnly = True
        Me.APP_AnsprechpartnerIdent.Visible = False
        '
        'APP_AdressenIdent
        '
        Me.APP_AdressenIdent.DataPropertyName = "AdressenIdent"
        Me.APP_AdressenIdent.HeaderText = "AdressenIdent"
        Me.APP_AdressenIdent.Name = "APP_AdressenIdent"
        Me.APP_AdressenIdent.ReadOnly = True
        Me.APP_AdressenIdent.Visible = False
        '
        'APP_LieferantenIdent
        '
        Me.APP_LieferantenIdent.DataPropertyName = "LieferantenIdent"
        Me.APP_LieferantenIdent.HeaderText = "LieferantenIdent"
        Me.APP_LieferantenIdent.Name = "APP_LieferantenIdent"
        Me.APP_LieferantenIdent.ReadOnly = True
        Me.APP_LieferantenIdent.Visible = False
        '
        'APP_Name
        '
        Me.APP_Name.DataPropertyName = "Name"
        APP_NameCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        APP_NameCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.APP_Name.DefaultCellStyle = APP_NameCellStyle
        Me.APP_Name.HeaderText = "Name"
        Me.APP_Name.Name = "APP_Name"
        Me.APP_Name.ReadOnly = True
        Me.APP_Name.Width = 5
        '
        'APP_Abteilung
        '
        Me.APP_Abteilung.DataPropertyName = "Abteilung"
        APP_AbteilungCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        APP_AbteilungCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.APP_Abteilung.DefaultCellStyle = APP_AbteilungCellStyle
        Me.APP_Abteilung.HeaderText = "Abteilung"
        Me.APP_Abteilung.Name = "APP_Abteilung"
        Me.APP_Abteilung.ReadOnly = True
        '
        'APP_Telefon
        '
        Me.APP_Telefon.DataPropertyName = "Telefon"
        APP_TelefonCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.APP_Telefon.DefaultCellStyle = APP_TelefonCellStyle
        Me.APP_Telefon.HeaderText = "Telefon"
        Me.APP_Telefon.Name = "APP_Telefon"
        Me.APP_Telefon.ReadOnly = True
        '
        'APP_MobilTelefon
        '
        Me.APP_MobilTelefon.DataPropertyName = "MobilTelefon"
        APP_MobilTelefonCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.APP_MobilTelefon.DefaultCellStyle = APP_MobilTelefonCellStyle
        Me.APP_MobilTelefon.HeaderText = "Mobil"
        Me.APP_MobilTelefon.Name = "APP_MobilTelefon"
        Me.APP_MobilTelefon.ReadOnly = True
        '
        'cmstAnsprechpartner
        '
        Me.cmstAnsprechpartner.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstAnsprechpartner_miNeu, Me.cmstAnsprechpartner_miBearbeiten, Me.cmstAnsprechpartner_miKopieren, Me.cmstAnsprechpartner_miLoeschen})
        Me.cmstAnsprechpartner.Name = "cmstNotizen"
        Me.cmstAnsprechpartner.Size = New System.Drawing.Size(168, 92)
        '
        'cmstAnsprechpartner_miNeu
        '
        Me.cmstAnsprechpartner_miNeu.Image = Global.ElroNix.My.Resources.Resources.Contacts_Add_24
        Me.cmstAnsprechpartner_miNeu.Name = "cmstAnsprechpartner_miNeu"
        Me.cmstAnsprechpartner_miNeu.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.cmstAnsprechpartner_miNeu.Size = New System.Drawing.Size(167, 22)
        Me.cmstAnsprechpartner_miNeu.Text = "Neu"
        Me.cmstAnsprechpartner_miNeu.ToolTipText = "Neu anlegen eines Stammsatzes"
        '
        'cmstAnsprechpartner_miBearbeiten
        '
        Me.cmstAnsprechpartner_miBearbeiten.Image = Global.ElroNix.My.Resources.Resources.Contacts_Write_24
        Me.cmstAnsprechpartner_miBearbeiten.Name = "cmstAnsprechpartner_miBearbeiten"
        Me.cmstAnsprechpartner_miBearbeiten.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.cmstAnsprechpartner_miBearbeiten.Size = New System.Drawing.Size(167, 22)
        Me.cmstAnsprechpartner_miBearbeiten.Text = "Bearbeiten"
        Me.cmstAnsprechpartner_miBearbeiten.ToolTipText = "Bearbeiten des Stammsatzes"
        '
        'cmstAnsprechpartner_miKopieren
        '
        Me.cmstAnsprechpartner_miKopieren.Image = Global.ElroNix.My.Resources.Resources.Contacts_Copy_24
        Me.cmstAnsprechpartner_miKopieren.Name = "cmstAnsprechpartner_miKopieren"
        Me.cmstAnsprechpartner_miKopieren.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.cmstAnsprechpartner_miKopieren.Size = New System.Drawing.Size(167, 22)
        Me.cmstAnsprechpartner_miKopieren.Text = "Kopieren"
        Me.cmstAnsprechpartner_miKopieren.ToolTipText = "Stammsatz kopieren und gleichzeitig bearbeiten"
        '
        'cmstAnsprechpartner_miLoeschen
        '
        Me.cmstAnsprechpartner_miLoeschen.Image = Global.ElroNix.My.Resources.Resources.Contacts_Remove_24
        Me.cmstAnsprechpartner_miLoeschen.Name = "cmstAnsprechpartner_miLoeschen"
        Me.cmstAnsprechpartner_miLoeschen.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.cmstAnsprechpartner_miLoeschen.Size = New System.Drawing.Size(167, 22)
        Me.cmstAnsprechpartner_miLoeschen.Text = "Löschen"
        Me.cmstAnsprechpartner_miLoeschen.ToolTipText = "Löschen des Stammsatzes"
        '
        'tpAlternativAdressen
        '
        Me.tpAlternativAdressen.Controls.Add(Me.gbAlternativAdressen)
        Me.tpAlternativAdressen.Location = New System.Drawing.Point(4, 23)
        Me.tpAlternativAdressen.Name = "tpAlternativAdressen"
        Me.tpAlternativAdressen.Padding = New System.Windows.Forms.Padding(3)
        Me.tpAlternativAdressen.Size = New System.Drawing.Size(425, 469)
        Me.tpAlternativAdressen.TabIndex = 2
        Me.tpAlternativAdressen.Text = "Alternative Adressen"
        Me.tpAlternativAdressen.UseVisualStyleBackColor = True
        '
        'gbAlternativAdressen
        '
        Me.gbAlternativAdressen.Controls.Add(Me.dgvAlternativAdressen)
        Me.gbAlternativAdressen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbAlternativAdressen.Location = New System.Drawing.Point(3, 3)
        Me.gbAlternativAdressen.Name = "gbAlternativAdressen"
        Me.gbAlternativAdressen.Padding = New System.Windows.Forms.Padding(5)
        Me.gbAlternativAdressen.Size = New System.Drawing.Size(419, 463)
        Me.gbAlternativAdressen.TabIndex = 0
        Me.gbAlternativAdressen.TabStop = False
        Me.gbAlternativAdressen.Text = "Alternative Adressen"
        '
        'dgvAlternativAdressen
        '
        Me.dgvAlternativAdressen.AllowUserToAddRows = False
        Me.dgvAlternativAdressen.AllowUserToDeleteRows = False
        Me.dgvAlternativAdressen.AllowUserToOrderColumns = True
        Me.dgvAlternativAdressen.AllowUserToResizeRows = False
        Me.dgvAlternativAdressen.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgvAlternativAdressen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAlternativAdressen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.AA_AlternativAdressenIdent, Me.AA_AdressenIdent, Me.AA_LieferantenIdent, Me.AA_Adressart, Me.AA_LfdNummer, Me.AA_Name, Me.AA_Strasse, Me.AA_Postleitzahl, Me.AA_Ort, Me.AA_ProjektNr})
        Me.dgvAlternativAdressen.ContextMenuStrip = Me.cmstAlternativAdressen
        Me.dgvAlternativAdressen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvAlternativAdressen.Location = New System.Drawing.Point(5, 20)
        Me.dgvAlternativAdressen.Name = "dgvAlternativAdressen"
        Me.dgvAlternativAdressen.ReadOnly = True
        Me.dgvAlternativAdressen.RowHeadersVisible = False
        Me.dgvAlternativAdressen.Size = New System.Drawing.Size(409, 438)
        Me.dgvAlternativAdressen.TabIndex = 0
        '
        'AA_AlternativAdressenIdent
        '
        Me.AA_AlternativAdressenIdent.DataPropertyName = "AlternativAdressenIdent"
        Me.AA_AlternativAdressenIdent.HeaderText = "AlternativAdressenIdent"
        Me.AA_AlternativAdressenIdent.Name = "AA_AlternativAdressenIdent"
        Me.AA_AlternativAdressenIdent.ReadOnly = True
        Me.AA_AlternativAdressenIdent.Visible = False
        '
        'AA_AdressenIdent
        '
        Me.AA_AdressenIdent.DataPropertyName = "AdressenIdent"
        Me.AA_AdressenIdent.HeaderText = "AdressenIdent"
        Me.AA_AdressenIdent.Name = "AA_AdressenIdent"
        Me.AA_AdressenIdent.ReadOnly = True
        Me.AA_AdressenIdent.Visible = False
        '
        'AA_LieferantenIdent
        '
        Me.AA_LieferantenIdent.DataPropertyName = "LieferantenIdent"
        Me.AA_LieferantenIdent.HeaderText = "LieferantenIdent"
        Me.AA_LieferantenIdent.Name = "AA_LieferantenIdent"
        Me.AA_LieferantenIdent.ReadOnly = True
        Me.AA_LieferantenIdent.Visible = False
        '
        'AA_Adressart
        '
        Me.AA_Adressart.DataPropertyName = "Adressart"
        AA_AdressartCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.AA_Adressart.DefaultCellStyle = AA_AdressartCellStyle
        Me.AA_Adressart.HeaderText = "Adresse für"
        Me.AA_Adressart.Name = "AA_Adressart"
        Me.AA_Adressart.ReadOnly = True
        '
        'AA_LfdNummer
        '
        Me.AA_LfdNummer.DataPropertyName = "LfdNummer"
        AA_LfdNummerCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.AA_LfdNummer.DefaultCellStyle = AA_LfdNummerCellStyle
        Me.AA_LfdNummer.HeaderText = "Lfd. Nr."
        Me.AA_LfdNummer.Name = "AA_LfdNummer"
        Me.AA_LfdNummer.ReadOnly = True
        '
        'AA_Name
        '
        Me.AA_Name.DataPropertyName = "Name"
        AA_NameCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        AA_NameCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AA_Name.DefaultCellStyle = AA_NameCellStyle
        Me.AA_Name.HeaderText = "Name"
        Me.AA_Name.Name = "AA_Name"
        Me.AA_Name.ReadOnly = True
        Me.AA_Name.Width = 6
        '
        'AA_Strasse
        '
        Me.AA_Strasse.DataPropertyName = "Strasse"
        AA_StrasseCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        AA_StrasseCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AA_Strasse.DefaultCellStyle = AA_StrasseCellStyle
        Me.AA_Strasse.HeaderText = "Straße"
        Me.AA_Strasse.Name = "AA_Strasse"
        Me.AA_Strasse.ReadOnly = True
        '
        'AA_Postleitzahl
        '
        Me.AA_Postleitzahl.DataPropertyName = "Postleitzahl"
        AA_PostleitzahlCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.AA_Postleitzahl.DefaultCellStyle = AA_PostleitzahlCellStyle
        Me.AA_Postleitzahl.HeaderText = "Plz"
        Me.AA_Postleitzahl.Name = "AA_Postleitzahl"
        Me.AA_Postleitzahl.ReadOnly = True
        '
        'AA_Ort
        '
        Me.AA_Ort.DataPropertyName = "Ort"
        AA_OrtCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.AA_Ort.DefaultCellStyle = AA_OrtCellStyle
        Me.AA_Ort.HeaderText = "Ort"
        Me.AA_Ort.Name = "AA_Ort"
        Me.AA_Ort.ReadOnly = True
        '
        'AA_ProjektNr
        '
        Me.AA_ProjektNr.DataPropertyName = "ProjektNr"
        AA_ProjektNrCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.AA_ProjektNr.DefaultCellStyle = AA_ProjektNrCellStyle
        Me.AA_ProjektNr.HeaderText = "Projekt Nr."
        Me.AA_ProjektNr.Name = "AA_ProjektNr"
        Me.AA_ProjektNr.ReadOnly = True
        Me.AA_ProjektNr.Visible = False
        '
        'cmstAlternativAdressen
        '
        Me.cmstAlternativAdressen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstAlternativAdressen_miNeu, Me.cmstAlternativAdressen_miBearbeiten, Me.cmstAlternativAdressen_miKopieren, Me.cmstAlternativAdressen_miLoeschen})
        Me.cmstAlternativAdressen.Name = "cmstNotizen"
        Me.cmstAlternativAdressen.Size = New System.Drawing.Size(168, 92)
        '
        'cmstAlternativAdressen_miNeu
        '
        Me.cmstAlternativAdressen_miNeu.Image = Global.ElroNix.My.Resources.Resources.Group_Add_24
        Me.cmstAlternativAdressen_miNeu.Name = "cmstAlternativAdressen_miNeu"
        Me.cmstAlternativAdressen_miNeu.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.cmstAlternativAdressen_miNeu.Size = New System.Drawing.Size(167, 22)
        Me.cmstAlternativAdressen_miNeu.Text = "Neu"
        Me.cmstAlternativAdressen_miNeu.ToolTipText = "Neu anlegen eines Stammsatzes"
        '
        'cmstAlternativAdressen_miBearbeiten
        '
        Me.cmstAlternativAdressen_miBearbeiten.Image = Global.ElroNix.My.Resources.Resources.Group_Write_24
        Me.cmstAlternativAdressen_miBearbeiten.Name = "cmstAlternativAdressen_miBearbeiten"
        Me.cmstAlternativAdressen_miBearbeiten.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.cmstAlternativAdressen_miBearbeiten.Size = New System.Drawing.Size(167, 22)
        Me.cmstAlternativAdressen_miBearbeiten.Text = "Bearbeiten"
        Me.cmstAlternativAdressen_miBearbeiten.ToolTipText = "Bearbeiten des Stammsatzes"
        '
        'cmstAlternativAdressen_miKopieren
        '
        Me.cmstAlternativAdressen_miKopieren.Image = Global.ElroNix.My.Resources.Resources.Group_Copy_24
        Me.cmstAlternativAdressen_miKopieren.Name = "cmstAlternativAdressen_miKopieren"
        Me.cmstAlternativAdressen_miKopieren.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.cmstAlternativAdressen_miKopieren.Size = New System.Drawing.Size(167, 22)
        Me.cmstAlternativAdressen_miKopieren.Text = "Kopieren"
        Me.cmstAlternativAdressen_miKopieren.ToolTipText = "Stammsatz kopieren und gleichzeitig bearbeiten"
        '
        'cmstAlternativAdressen_miLoeschen
        '
        Me.cmstAlternativAdressen_miLoeschen.Image = Global.ElroNix.My.Resources.Resources.Group_Remove_24
        Me.cmstAlternativAdressen_miLoeschen.Name = "cmstAlternativAdressen_miLoeschen"
        Me.cmstAlternativAdressen_miLoeschen.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.cmstAlternativAdressen_miLoeschen.Size = New System.Drawing.Size(167, 22)
        Me.cmstAlternativAdressen_miLoeschen.Text = "Löschen"
        Me.cmstAlternativAdressen_miLoeschen.ToolTipText = "Löschen des Stammsatzes"
        '
        'panGrossschrift
        '
        Me.panGrossschrift.BackColor = System.Drawing.Color.LightSteelBlue
        Me.panGrossschrift.Controls.Add(Me.lblGrossschrift)
        Me.panGrossschrift.Dock = System.Windows.Forms.DockStyle.Top
        Me.panGrossschrift.Location = New System.Drawing.Point(0, 122)
        Me.panGrossschrift.Name = "panGrossschrift"
        Me.panGrossschrift.Size = New System.Drawing.Size(896, 26)
        Me.panGrossschrift.TabIndex = 3
        '
        'lblGrossschrift
        '
        Me.lblGrossschrift.AutoSize = True
        Me.lblGrossschrift.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrossschrift.Location = New System.Drawing.Point(2, 0)
        Me.lblGrossschrift.Name = "lblGrossschrift"
        Me.lblGrossschrift.Size = New System.Drawing.Size(243, 23)
        Me.lblGrossschrift.TabIndex = 0
        Me.lblGrossschrift.Text = "Keine Adress-Informationen"
        '
        'panFuss
        '
        Me.panFuss.BackColor = System.Drawing.Color.LightSteelBlue
        Me.panFuss.Controls.Add(Me.btnOK)
        Me.panFuss.Controls.Add(Me.btnCancel)
        Me.panFuss.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panFuss.Location = New System.Drawing.Point(0, 684)
        Me.panFuss.Name = "panFuss"
        Me.panFuss.Size = New System.Drawing.Size(896, 32)
        Me.panFuss.TabIndex = 2
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(817, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(76, 26)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(738, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(76, 26)
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "Abbrechen"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'panKopfdaten
        '
        Me.panKopfdaten.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.panKopfdaten.Controls.Add(Me.scKopfdaten)
        Me.panKopfdaten.Dock = System.Windows.Forms.DockStyle.Top
        Me.panKopfdaten.Location = New System.Drawing.Point(0, 27)
        Me.panKopfdaten.Name = "panKopfdaten"
        Me.panKopfdaten.Padding = New System.Windows.Forms.Padding(2, 0, 2, 2)
        Me.panKopfdaten.Size = New System.Drawing.Size(896, 95)
        Me.panKopfdaten.TabIndex = 1
        '
        'scKopfdaten
        '
        Me.scKopfdaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scKopfdaten.Location = New System.Drawing.Point(2, 0)
        Me.scKopfdaten.Name = "scKopfdaten"
        '
        'scKopfdaten.Panel1
        '
        Me.scKopfdaten.Panel1.Controls.Add(Me.scAdressnrMatchcode)
        '
        'scKopfdaten.Panel2
        '
        Me.scKopfdaten.Panel2.Controls.Add(Me.scKlassifizierungSteuerung)
        Me.scKopfdaten.Size = New System.Drawing.Size(892, 93)
        Me.scKopfdaten.SplitterDistance = 393
        Me.scKopfdaten.TabIndex = 0
        Me.scKopfdaten.TabStop = False
        '
        'scAdressnrMatchcode
        '
        Me.scAdressnrMatchcode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scAdressnrMatchcode.Location = New System.Drawing.Point(0, 0)
        Me.scAdressnrMatchcode.Name = "scAdressnrMatchcode"
        '
        'scAdressnrMatchcode.Panel1
        '
        Me.scAdressnrMatchcode.Panel1.Controls.Add(Me.gbAdressennummer)
        '
        'scAdressnrMatchcode.Panel2
        '
        Me.scAdressnrMatchcode.Panel2.Controls.Add(Me.gbMatchcode)
        Me.scAdressnrMatchcode.Size = New System.Drawing.Size(393, 93)
        Me.scAdressnrMatchcode.SplitterDistance = 212
        Me.scAdressnrMatchcode.TabIndex = 0
        Me.scAdressnrMatchcode.TabStop = False
        '
        'gbAdressennummer
        '
        Me.gbAdressennummer.BackColor = System.Drawing.Color.Transparent
        Me.gbAdressennummer.Controls.Add(Me.btnAdressennummer)
        Me.gbAdressennummer.Controls.Add(Me._01txbAdressennummer)
        Me.gbAdressennummer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbAdressennummer.Location = New System.Drawing.Point(0, 0)
        Me.gbAdressennummer.Name = "gbAdressennummer"
        Me.gbAdressennummer.Size = New System.Drawing.Size(212, 93)
        Me.gbAdressennummer.TabIndex = 0
        Me.gbAdressennummer.TabStop = False
        Me.gbAdressennummer.Text = "&Lieferantennummer"
        '
        'btnAdressennummer
        '
        Me.btnAdressennummer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdressennummer.Enabled = False
        Me.btnAdressennummer.Location = New System.Drawing.Point(5, 63)
        Me.btnAdressennummer.Name = "btnAdressennummer"
        Me.btnAdressennummer.Size = New System.Drawing.Size(203, 23)
        Me.btnAdressennummer.TabIndex = 0
        Me.btnAdressennummer.TabStop = False
        Me.btnAdressennummer.UseVisualStyleBackColor = True
        '
        '_01txbAdressennummer
        '
        Me._01txbAdressennummer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._01txbAdressennummer.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._01txbAdressennummer.Location = New System.Drawing.Point(6, 24)
        Me._01txbAdressennummer.MaxLength = 30
        Me._01txbAdressennummer.Name = "_01txbAdressennummer"
        Me._01txbAdressennummer.Size = New System.Drawing.Size(201, 31)
        Me._01txbAdressennummer.TabIndex = 0
        '
        'gbMatchcode
        '
        Me.gbMatchcode.Controls.Add(Me.btnMatchcode)
        Me.gbMatchcode.Controls.Add(Me._01txbMatchcode)
        Me.gbMatchcode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbMatchcode.Location = New System.Drawing.Point(0, 0)
        Me.gbMatchcode.Name = "gbMatchcode"
        Me.gbMatchcode.Size = New System.Drawing.Size(177, 93)
        Me.gbMatchcode.TabIndex = 0
        Me.gbMatchcode.TabStop = False
        Me.gbMatchcode.Text = "&MatchCode"
        '
        'btnMatchcode
        '
        Me.btnMatchcode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMatchcode.Enabled = False
        Me.btnMatchcode.Location = New System.Drawing.Point(4, 63)
        Me.btnMatchcode.Name = "btnMatchcode"
        Me.btnMatchcode.Size = New System.Drawing.Size(170, 23)
        Me.btnMatchcode.TabIndex = 2
        Me.btnMatchcode.TabStop = False
        Me.btnMatchcode.UseVisualStyleBackColor = True
        '
        '_01txbMatchcode
        '
        Me._01txbMatchcode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._01txbMatchcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._01txbMatchcode.Location = New System.Drawing.Point(5, 24)
        Me._01txbMatchcode.MaxLength = 30
        Me._01txbMatchcode.Name = "_01txbMatchcode"
        Me._01txbMatchcode.Size = New System.Drawing.Size(168, 31)
        Me._01txbMatchcode.TabIndex = 1
        '
        'scKlassifizierungSteuerung
        '
        Me.scKlassifizierungSteuerung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scKlassifizierungSteuerung.Location = New System.Drawing.Point(0, 0)
        Me.scKlassifizierungSteuerung.Name = "scKlassifizierungSteuerung"
        '
        'scKlassifizierungSteuerung.Panel1
        '
        Me.scKlassifizierungSteuerung.Panel1.Controls.Add(Me.gbKlassifizierung)
        '
        'scKlassifizierungSteuerung.Panel2
        '
        Me.scKlassifizierungSteuerung.Panel2.Controls.Add(Me.gbSteuerung)
        Me.scKlassifizierungSteuerung.Panel2Collapsed = True
        Me.scKlassifizierungSteuerung.Size = New System.Drawing.Size(495, 93)
        Me.scKlassifizierungSteuerung.SplitterDistance = 308
        Me.scKlassifizierungSteuerung.TabIndex = 0
        Me.scKlassifizierungSteuerung.TabStop = False
        '
        'gbKlassifizierung
        '
        Me.gbKlassifizierung.Controls.Add(Me.scKlassifizierung)
        Me.gbKlassifizierung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbKlassifizierung.Location = New System.Drawing.Point(0, 0)
        Me.gbKlassifizierung.Name = "gbKlassifizierung"
        Me.gbKlassifizierung.Size = New System.Drawing.Size(495, 93)
        Me.gbKlassifizierung.TabIndex = 0
        Me.gbKlassifizierung.TabStop = False
        Me.gbKlassifizierung.Text = "Klassifizierung"
        Me.gbKlassifizierung.UseCompatibleTextRendering = True
        '
        'scKlassifizierung
        '
        Me.scKlassifizierung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scKlassifizierung.Location = New System.Drawing.Point(3, 16)
        Me.scKlassifizierung.Name = "scKlassifizierung"
        '
        'scKlassifizierung.Panel1
        '
        Me.scKlassifizierung.Panel1.Controls.Add(Me.gbFavorit)
        Me.scKlassifizierung.Panel1.Controls.Add(Me.gbAdresstyp)
        Me.scKlassifizierung.Panel1MinSize = 158
        '
        'scKlassifizierung.Panel2
        '
        Me.scKlassifizierung.Panel2.Controls.Add(Me.scKlassGruppenFelder)
        Me.scKlassifizierung.Size = New System.Drawing.Size(489, 74)
        Me.scKlassifizierung.SplitterDistance = 163
        Me.scKlassifizierung.TabIndex = 0
        Me.scKlassifizierung.TabStop = False
        '
        'gbFavorit
        '
        Me.gbFavorit.Controls.Add(Me.rbFavorit_Privat)
        Me.gbFavorit.Controls.Add(Me.rbFavorit_Allgemein)
        Me.gbFavorit.Location = New System.Drawing.Point(75, 0)
        Me.gbFavorit.Name = "gbFavorit"
        Me.gbFavorit.Size = New System.Drawing.Size(81, 70)
        Me.gbFavorit.TabIndex = 3
        Me.gbFavorit.TabStop = False
        Me.gbFavorit.Text = "&Favorit"
        '
        'rbFavorit_Privat
        '
        Me.rbFavorit_Privat.AutoSize = True
        Me.rbFavorit_Privat.Enabled = False
        Me.rbFavorit_Privat.Location = New System.Drawing.Point(8, 44)
        Me.rbFavorit_Privat.Name = "rbFavorit_Privat"
        Me.rbFavorit_Privat.Size = New System.Drawing.Size(52, 17)
        Me.rbFavorit_Privat.TabIndex = 6
        Me.rbFavorit_Privat.TabStop = True
        Me.rbFavorit_Privat.Text = "Privat"
        Me.rbFavorit_Privat.UseVisualStyleBackColor = True
        '
        'rbFavorit_Allgemein
        '
        Me.rbFavorit_Allgemein.AutoSize = True
        Me.rbFavorit_Allgemein.Enabled = False
        Me.rbFavorit_Allgemein.Location = New System.Drawing.Point(8, 20)
        Me.rbFavorit_Allgemein.Name = "rbFavorit_Allgemein"
        Me.rbFavorit_Allgemein.Size = New System.Drawing.Size(70, 17)
        Me.rbFavorit_Allgemein.TabIndex = 5
        Me.rbFavorit_Allgemein.TabStop = True
        Me.rbFavorit_Allgemein.Text = "Allgemein"
        Me.rbFavorit_Allgemein.UseVisualStyleBackColor = True
        '
        'gbAdresstyp
        '
        Me.gbAdresstyp.Controls.Add(Me.rbFirma)
        Me.gbAdresstyp.Controls.Add(Me.rbPrivat)
        Me.gbAdresstyp.Location = New System.Drawing.Point(3, 0)
        Me.gbAdresstyp.Name = "gbAdresstyp"
        Me.gbAdresstyp.Size = New System.Drawing.Size(70, 70)
        Me.gbAdresstyp.TabIndex = 2
        Me.gbAdresstyp.TabStop = False
        Me.gbAdresstyp.Text = "&Typ"
        '
        'rbFirma
        '
        Me.rbFirma.AutoSize = True
        Me.rbFirma.Location = New System.Drawing.Point(11, 44)
        Me.rbFirma.Name = "rbFirma"
        Me.rbFirma.Size = New System.Drawing.Size(50, 17)
        Me.rbFirma.TabIndex = 4
        Me.rbFirma.TabStop = True
        Me.rbFirma.Text = "Firma"
        Me.rbFirma.UseVisualStyleBackColor = True
        '
        'rbPrivat
        '
        Me.rbPrivat.AutoSize = True
        Me.rbPrivat.Checked = True
        Me.rbPrivat.Location = New System.Drawing.Point(11, 20)
        Me.rbPrivat.Name = "rbPrivat"
        Me.rbPrivat.Size = New System.Drawing.Size(52, 17)
        Me.rbPrivat.TabIndex = 3
        Me.rbPrivat.TabStop = True
        Me.rbPrivat.Text = "Privat"
        Me.rbPrivat.UseVisualStyleBackColor = True
        '
        'scKlassGruppenFelder
        '
        Me.scKlassGruppenFelder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scKlassGruppenFelder.Location = New System.Drawing.Point(0, 0)
        Me.scKlassGruppenFelder.Name = "scKlassGruppenFelder"
        '
        'scKlassGruppenFelder.Panel1
        '
        Me.scKlassGruppenFelder.Panel1.Controls.Add(Me.btnAdressGruppen)
        Me.scKlassGruppenFelder.Panel1.Controls.Add(Me.btnStatus)
        Me.scKlassGruppenFelder.Panel1.Controls.Add(Me.cbAdressGruppe)
        Me.scKlassGruppenFelder.Panel1.Controls.Add(Me.lblGruppe)
        Me.scKlassGruppenFelder.Panel1.Controls.Add(Me.cbAdressStatus)
        Me.scKlassGruppenFelder.Panel1.Controls.Add(Me.lblStatus)
        '
        'scKlassGruppenFelder.Panel2
        '
        Me.scKlassGruppenFelder.Panel2.Controls.Add(Me.btnFrei)
        Me.scKlassGruppenFelder.Panel2.Controls.Add(Me.btnFENBETO)
        Me.scKlassGruppenFelder.Panel2.Controls.Add(Me.cbFrei)
        Me.scKlassGruppenFelder.Panel2.Controls.Add(Me.lblFrei)
        Me.scKlassGruppenFelder.Panel2.Controls.Add(Me.cbFENBETO)
        Me.scKlassGruppenFelder.Panel2.Controls.Add(Me.lblSachmermalleiste)
        Me.scKlassGruppenFelder.Size = New System.Drawing.Size(322, 74)
        Me.scKlassGruppenFelder.SplitterDistance = 152
        Me.scKlassGruppenFelder.TabIndex = 0
        Me.scKlassGruppenFelder.TabStop = False
        '
        'btnAdressGruppen
        '
        Me.btnAdressGruppen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdressGruppen.Location = New System.Drawing.Point(128, 49)
        Me.btnAdressGruppen.Name = "btnAdressGruppen"
        Me.btnAdressGruppen.Size = New System.Drawing.Size(24, 24)
        Me.btnAdressGruppen.TabIndex = 14
        Me.btnAdressGruppen.TabStop = False
        Me.btnAdressGruppen.Text = "..."
        Me.btnAdressGruppen.UseVisualStyleBackColor = True
        '
        'btnStatus
        '
        Me.btnStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStatus.Enabled = False
        Me.btnStatus.Location = New System.Drawing.Point(128, 11)
        Me.btnStatus.Name = "btnStatus"
        Me.btnStatus.Size = New System.Drawing.Size(24, 24)
        Me.btnStatus.TabIndex = 13
        Me.btnStatus.TabStop = False
        Me.btnStatus.Text = "..."
        Me.btnStatus.UseVisualStyleBackColor = True
        Me.btnStatus.Visible = False
        '
        'cbAdressGruppe
        '
        Me.cbAdressGruppe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbAdressGruppe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAdressGruppe.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAdressGruppe.FormattingEnabled = True
        Me.cbAdressGruppe.Location = New System.Drawing.Point(3, 50)
        Me.cbAdressGruppe.Name = "cbAdressGruppe"
        Me.cbAdressGruppe.Size = New System.Drawing.Size(123, 22)
        Me.cbAdressGruppe.TabIndex = 8
        '
        'lblGruppe
        '
        Me.lblGruppe.AutoSize = True
        Me.lblGruppe.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGruppe.Location = New System.Drawing.Point(4, 35)
        Me.lblGruppe.Name = "lblGruppe"
        Me.lblGruppe.Size = New System.Drawing.Size(42, 13)
        Me.lblGruppe.TabIndex = 12
        Me.lblGruppe.Text = "&Gruppe"
        '
        'cbAdressStatus
        '
        Me.cbAdressStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbAdressStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAdressStatus.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAdressStatus.FormattingEnabled = True
        Me.cbAdressStatus.Location = New System.Drawing.Point(3, 12)
        Me.cbAdressStatus.Name = "cbAdressStatus"
        Me.cbAdressStatus.Size = New System.Drawing.Size(123, 22)
        Me.cbAdressStatus.TabIndex = 7
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(4, -3)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(38, 13)
        Me.lblStatus.TabIndex = 11
        Me.lblStatus.Text = "&Status"
        '
        'btnFrei
        '
        Me.btnFrei.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFrei.Enabled = False
        Me.btnFrei.Location = New System.Drawing.Point(140, 49)
        Me.btnFrei.Name = "btnFrei"
        Me.btnFrei.Size = New System.Drawing.Size(24, 24)
        Me.btnFrei.TabIndex = 18
        Me.btnFrei.TabStop = False
        Me.btnFrei.Text = "..."
        Me.btnFrei.UseVisualStyleBackColor = True
        '
        'btnFENBETO
        '
        Me.btnFENBETO.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFENBETO.Enabled = False
        Me.btnFENBETO.Location = New System.Drawing.Point(140, 11)
        Me.btnFENBETO.Name = "btnFENBETO"
        Me.btnFENBETO.Size = New System.Drawing.Size(24, 24)
        Me.btnFENBETO.TabIndex = 17
        Me.btnFENBETO.TabStop = False
        Me.btnFENBETO.Text = "..."
        Me.btnFENBETO.UseVisualStyleBackColor = True
        '
        'cbFrei
        '
        Me.cbFrei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbFrei.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFrei.Enabled = False
        Me.cbFrei.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFrei.FormattingEnabled = True
        Me.cbFrei.Location = New System.Drawing.Point(2, 50)
        Me.cbFrei.Name = "cbFrei"
        Me.cbFrei.Size = New System.Drawing.Size(137, 22)
        Me.cbFrei.TabIndex = 10
        Me.cbFrei.TabStop = False
        '
        'lblFrei
        '
        Me.lblFrei.AutoSize = True
        Me.lblFrei.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrei.Location = New System.Drawing.Point(5, 36)
        Me.lblFrei.Name = "lblFrei"
        Me.lblFrei.Size = New System.Drawing.Size(25, 13)
        Me.lblFrei.TabIndex = 16
        Me.lblFrei.Text = "Frei"
        '
        'cbFENBETO
        '
        Me.cbFENBETO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbFENBETO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFENBETO.Enabled = False
        Me.cbFENBETO.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFENBETO.FormattingEnabled = True
        Me.cbFENBETO.Location = New System.Drawing.Point(2, 12)
        Me.cbFENBETO.Name = "cbFENBETO"
        Me.cbFENBETO.Size = New System.Drawing.Size(136, 22)
        Me.cbFENBETO.TabIndex = 9
        Me.cbFENBETO.TabStop = False
        '
        'lblSachmermalleiste
        '
        Me.lblSachmermalleiste.AutoSize = True
        Me.lblSachmermalleiste.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSachmermalleiste.Location = New System.Drawing.Point(4, -3)
        Me.lblSachmermalleiste.Name = "lblSachmermalleiste"
        Me.lblSachmermalleiste.Size = New System.Drawing.Size(25, 13)
        Me.lblSachmermalleiste.TabIndex = 15
        Me.lblSachmermalleiste.Text = "&Frei"
        '
        'gbSteuerung
        '
        Me.gbSteuerung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbSteuerung.Location = New System.Drawing.Point(0, 0)
        Me.gbSteuerung.Name = "gbSteuerung"
        Me.gbSteuerung.Size = New System.Drawing.Size(96, 100)
        Me.gbSteuerung.TabIndex = 0
        Me.gbSteuerung.TabStop = False
        Me.gbSteuerung.Text = "Steuerung"
        '
        'panKopf
        '
        Me.panKopf.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.panKopf.Dock = System.Windows.Forms.DockStyle.Top
        Me.panKopf.Location = New System.Drawing.Point(0, 0)
        Me.panKopf.Name = "panKopf"
        Me.panKopf.Size = New System.Drawing.Size(896, 27)
        Me.panKopf.TabIndex = 0
        Me.panKopf.Visible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(136, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        Me.MenuStrip1.Visible = False
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(128, 20)
        Me.ToolStripMenuItem1.Text = "ToolStripMenuItem1"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1})
        Me.ToolStrip2.Location = New System.Drawing.Point(3, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(101, 25)
        Me.ToolStrip2.TabIndex = 2
        Me.ToolStrip2.Visible = False
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(89, 22)
        Me.ToolStripLabel1.Text = "ToolStripLabel1"
        Me.ToolStripLabel1.Visible = False
        '
        'cmstRTB_Alt
        '
        Me.cmstRTB_Alt.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstRTB_miSchrift, Me.cmstRTB_miFarbe, Me.cmstRTB_miRedo, Me.cmstRTB_miLinks, Me.cmstRTB_miMitte, Me.cmstRTB_miRechts})
        Me.cmstRTB_Alt.Name = "cmstRTB"
        Me.cmstRTB_Alt.Size = New System.Drawing.Size(176, 136)
        '
        'cmstRTB_miSchrift
        '
        Me.cmstRTB_miSchrift.Name = "cmstRTB_miSchrift"
        Me.cmstRTB_miSchrift.Size = New System.Drawing.Size(175, 22)
        Me.cmstRTB_miSchrift.Text = "Schriftart ändern"
        '
        'cmstRTB_miFarbe
        '
        Me.cmstRTB_miFarbe.Name = "cmstRTB_miFarbe"
        Me.cmstRTB_miFarbe.Size = New System.Drawing.Size(175, 22)
        Me.cmstRTB_miFarbe.Text = "Schriftfarbe ändern"
        '
        'cmstRTB_miRedo
        '
        Me.cmstRTB_miRedo.Name = "cmstRTB_miRedo"
        Me.cmstRTB_miRedo.Size = New System.Drawing.Size(175, 22)
        Me.cmstRTB_miRedo.Text = "Zurücksetzen"
        '
        'cmstRTB_miLinks
        '
        Me.cmstRTB_miLinks.Name = "cmstRTB_miLinks"
        Me.cmstRTB_miLinks.Size = New System.Drawing.Size(175, 22)
        Me.cmstRTB_miLinks.Text = "Links ausrichten"
        '
        'cmstRTB_miMitte
        '
        Me.cmstRTB_miMitte.Name = "cmstRTB_miMitte"
        Me.cmstRTB_miMitte.Size = New System.Drawing.Size(175, 22)
        Me.cmstRTB_miMitte.Text = "Mittig ausrichten"
        '
        'cmstRTB_miRechts
        '
        Me.cmstRTB_miRechts.Name = "cmstRTB_miRechts"
        Me.cmstRTB_miRechts.Size = New System.Drawing.Size(175, 22)
        Me.cmstRTB_miRechts.Text = "Rechts ausrichten"
        '
        'cmstKundenPreise
        '
        Me.cmstKundenPreise.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstKundenPreise_miNeu, Me.cmstKundenPreise_miBearbeiten, Me.cmstKundenPreise_miKopieren, Me.cmstKundenPreise_miLoeschen, Me.cmstKundenPreise_Sep1, Me.cmstKundenPreise_miAnzeigeart})
        Me.cmstKundenPreise.Name = "cmstNotizen"
        Me.cmstKundenPreise.Size = New System.Drawing.Size(168, 120)
        '
        'cmstKundenPreise_miNeu
        '
        Me.cmstKundenPreise_miNeu.Enabled = False
        Me.cmstKundenPreise_miNeu.Name = "cmstKundenPreise_miNeu"
        Me.cmstKundenPreise_miNeu.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.cmstKundenPreise_miNeu.Size = New System.Drawing.Size(167, 22)
        Me.cmstKundenPreise_miNeu.Text = "Neu"
        Me.cmstKundenPreise_miNeu.ToolTipText = "Neu anlegen eines Stammsatzes"
        '
        'cmstKundenPreise_miBearbeiten
        '
        Me.cmstKundenPreise_miBearbeiten.Name = "cmstKundenPreise_miBearbeiten"
        Me.cmstKundenPreise_miBearbeiten.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.cmstKundenPreise_miBearbeiten.Size = New System.Drawing.Size(167, 22)
        Me.cmstKundenPreise_miBearbeiten.Text = "Bearbeiten"
        Me.cmstKundenPreise_miBearbeiten.ToolTipText = "Bearbeiten des Stammsatzes"
        '
        'cmstKundenPreise_miKopieren
        '
        Me.cmstKundenPreise_miKopieren.Enabled = False
        Me.cmstKundenPreise_miKopieren.Name = "cmstKundenPreise_miKopieren"
        Me.cmstKundenPreise_miKopieren.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.cmstKundenPreise_miKopieren.Size = New System.Drawing.Size(167, 22)
        Me.cmstKundenPreise_miKopieren.Text = "Kopieren"
        Me.cmstKundenPreise_miKopieren.ToolTipText = "Stammsatz kopieren und gleichzeitig bearbeiten"
        '
        'cmstKundenPreise_miLoeschen
        '
        Me.cmstKundenPreise_miLoeschen.Name = "cmstKundenPreise_miLoeschen"
        Me.cmstKundenPreise_miLoeschen.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.cmstKundenPreise_miLoeschen.Size = New System.Drawing.Size(167, 22)
        Me.cmstKundenPreise_miLoeschen.Text = "Löschen"
        Me.cmstKundenPreise_miLoeschen.ToolTipText = "Löschen des Stammsatzes"
        '
        'cmstKundenPreise_Sep1
        '
        Me.cmstKundenPreise_Sep1.Name = "cmstKundenPreise_Sep1"
        Me.cmstKundenPreise_Sep1.Size = New System.Drawing.Size(164, 6)
        '
        'cmstKundenPreise_miAnzeigeart
        '
        Me.cmstKundenPreise_miAnzeigeart.Name = "cmstKundenPreise_miAnzeigeart"
        Me.cmstKundenPreise_miAnzeigeart.Size = New System.Drawing.Size(167, 22)
        Me.cmstKundenPreise_miAnzeigeart.Text = "Anzeige ändern"
        Me.cmstKundenPreise_miAnzeigeart.ToolTipText = "Ansicht verändern"
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(177, 18)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(23, 23)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "..."
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ComboBox3
        '
        Me.ComboBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(2, 18)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(170, 21)
        Me.ComboBox3.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(2, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Anreden"
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Location = New System.Drawing.Point(176, 18)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(23, 23)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "..."
        Me.Button2.UseVisualStyleBackColor = True
        '
        'ComboBox4
        '
        Me.ComboBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Location = New System.Drawing.Point(3, 18)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(171, 21)
        Me.ComboBox4.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 2)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(27, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Titel"
        '
        'frmLieferantenSng
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(896, 716)
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmLieferantenSng"
        Me.ShowInTaskbar = False
        Me.Text = "Lieferanten Einzelanzeige"
        Me.ToolStripContainer1.BottomToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.BottomToolStripPanel.PerformLayout()
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.PerformLayout()
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.scBasisdaten.Panel2.ResumeLayout(False)
        CType(Me.scBasisdaten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scBasisdaten.ResumeLayout(False)
        Me.scAdresseTabcontrols.Panel1.ResumeLayout(False)
        Me.scAdresseTabcontrols.Panel2.ResumeLayout(False)
        CType(Me.scAdresseTabcontrols, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scAdresseTabcontrols.ResumeLayout(False)
        Me.gbAdresse.ResumeLayout(False)
        Me.scHorAdresseBemerkung.Panel1.ResumeLayout(False)
        Me.scHorAdresseBemerkung.Panel1.PerformLayout()
        CType(Me.scHorAdresseBemerkung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scHorAdresseBemerkung.ResumeLayout(False)
        Me.gbAnredeGruss.ResumeLayout(False)
        Me.gbAnredeGruss.PerformLayout()
        Me.scPlzOrt.Panel1.ResumeLayout(False)
        Me.scPlzOrt.Panel1.PerformLayout()
        Me.scPlzOrt.Panel2.ResumeLayout(False)
        Me.scPlzOrt.Panel2.PerformLayout()
        CType(Me.scPlzOrt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scPlzOrt.ResumeLayout(False)
        Me.panAnredeTitel.ResumeLayout(False)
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
        Me.tcAlleZusatzdaten.ResumeLayout(False)
        Me.tpStammdaten.ResumeLayout(False)
        Me.tcStammdaten.ResumeLayout(False)
        Me.tpKommunikation.ResumeLayout(False)
        Me.gbKommunikation.ResumeLayout(False)
        Me.gbKommunikation.PerformLayout()
        Me.panTelMobiFax.ResumeLayout(False)
        Me.scTelMobilFax.Panel1.ResumeLayout(False)
        Me.scTelMobilFax.Panel1.PerformLayout()
        Me.scTelMobilFax.Panel2.ResumeLayout(False)
        Me.scTelMobilFax.Panel2.PerformLayout()
        CType(Me.scTelMobilFax, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scTelMobilFax.ResumeLayout(False)
        Me.tpSteuerung.ResumeLayout(False)
        Me.gbSteuerung1.ResumeLayout(False)
        Me.gbSteuerung1.PerformLayout()
        Me.tpBemerkung.ResumeLayout(False)
        Me.gbBemerkungTab.ResumeLayout(False)
        Me.gbBemerkungTab.PerformLayout()
        Me.tpZusatzinfos.ResumeLayout(False)
        Me.tcZusatzinfos.ResumeLayout(False)
        Me.tpNotizen.ResumeLayout(False)
        Me.gbNotizen.ResumeLayout(False)
        CType(Me.dgvNotizen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmstNotizen.ResumeLayout(False)
        Me.tpAnsprechpartner.ResumeLayout(False)
        Me.gbAnsprechpartner.ResumeLayout(False)
        CType(Me.dgvAnsprechpartner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmstAnsprechpartner.ResumeLayout(False)
        Me.tpAlternativAdressen.ResumeLayout(False)
        Me.gbAlternativAdressen.ResumeLayout(False)
        CType(Me.dgvAlternativAdressen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmstAlternativAdressen.ResumeLayout(False)
        Me.panGrossschrift.ResumeLayout(False)
        Me.panGrossschrift.PerformLayout()
        Me.panFuss.ResumeLayout(False)
        Me.panKopfdaten.ResumeLayout(False)
        Me.scKopfdaten.Panel1.ResumeLayout(False)
        Me.scKopfdaten.Panel2.ResumeLayout(False)
        CType(Me.scKopfdaten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scKopfdaten.ResumeLayout(False)
        Me.scAdressnrMatchcode.Panel1.ResumeLayout(False)
        Me.scAdressnrMatchcode.Panel2.ResumeLayout(False)
        CType(Me.scAdressnrMatchcode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scAdressnrMatchcode.ResumeLayout(False)
        Me.gbAdressennummer.ResumeLayout(False)
        Me.gbAdressennummer.PerformLayout()
        Me.gbMatchcode.ResumeLayout(False)
        Me.gbMatchcode.PerformLayout()
        Me.scKlassifizierungSteuerung.Panel1.ResumeLayout(False)
        Me.scKlassifizierungSteuerung.Panel2.ResumeLayout(False)
        CType(Me.scKlassifizierungSteuerung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scKlassifizierungSteuerung.ResumeLayout(False)
        Me.gbKlassifizierung.ResumeLayout(False)
        Me.scKlassifizierung.Panel1.ResumeLayout(False)
        Me.scKlassifizierung.Panel2.ResumeLayout(False)
        CType(Me.scKlassifizierung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scKlassifizierung.ResumeLayout(False)
        Me.gbFavorit.ResumeLayout(False)
        Me.gbFavorit.PerformLayout()
        Me.gbAdresstyp.ResumeLayout(False)
        Me.gbAdresstyp.PerformLayout()
        Me.scKlassGruppenFelder.Panel1.ResumeLayout(False)
        Me.scKlassGruppenFelder.Panel1.PerformLayout()
        Me.scKlassGruppenFelder.Panel2.ResumeLayout(False)
        Me.scKlassGruppenFelder.Panel2.PerformLayout()
        CType(Me.scKlassGruppenFelder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scKlassGruppenFelder.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.cmstRTB_Alt.ResumeLayout(False)
        Me.cmstKundenPreise.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
