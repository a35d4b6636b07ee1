Partial Public Class frmAdressenSng
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdressenSng))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Me.lblHomePage = New System.Windows.Forms.Label()
        Me.lbleMail = New System.Windows.Forms.Label()
        Me.txbWebAdresse = New System.Windows.Forms.TextBox()
        Me.txbeMailAdresse = New System.Windows.Forms.TextBox()
        Me.panTelMobiFax = New System.Windows.Forms.Panel()
        Me.scTelMobilFax = New System.Windows.Forms.SplitContainer()
        Me.lblFAX = New System.Windows.Forms.Label()
        Me.lblMobilTelefon = New System.Windows.Forms.Label()
        Me.lblTelefon = New System.Windows.Forms.Label()
        Me.txbFax = New System.Windows.Forms.TextBox()
        Me.txbMobilTelefon = New System.Windows.Forms.TextBox()
        Me.txbTelefon = New System.Windows.Forms.TextBox()
        Me.lblFax2 = New System.Windows.Forms.Label()
        Me.lblkMobilTelefon2 = New System.Windows.Forms.Label()
        Me.lblTelefon2 = New System.Windows.Forms.Label()
        Me.txbFax2 = New System.Windows.Forms.TextBox()
        Me.txbMobilTelefon2 = New System.Windows.Forms.TextBox()
        Me.txbTelefon2 = New System.Windows.Forms.TextBox()
        Me.tpSteuerung = New System.Windows.Forms.TabPage()
        Me.gbSteuerung1 = New System.Windows.Forms.GroupBox()
        Me.gbBuchungen = New System.Windows.Forms.GroupBox()
        Me.scBuchungen__Leer = New System.Windows.Forms.SplitContainer()
        Me.chbUmsatzsteuerbefreit = New System.Windows.Forms.CheckBox()
        Me.cbBuchungsBasis = New System.Windows.Forms.ComboBox()
        Me.lblBuchungsBasis = New System.Windows.Forms.Label()
        Me.gbPreisgestaltung = New System.Windows.Forms.GroupBox()
        Me.scSonderpreis__Kundenpreis = New System.Windows.Forms.SplitContainer()
        Me.dtpSonderpreisBis = New System.Windows.Forms.DateTimePicker()
        Me.dtpSonderpreisVon = New System.Windows.Forms.DateTimePicker()
        Me.dtxbSonderpreisBis = New DateTextbox()
        Me.lblRabattBis = New System.Windows.Forms.Label()
        Me.dtxbSonderpreisVon = New DateTextbox()
        Me.lblRabattVon = New System.Windows.Forms.Label()
        Me.chbSonderpreis = New System.Windows.Forms.CheckBox()
        Me.scStrgSkonto__Provision = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.dtpKundenpreisBis = New System.Windows.Forms.DateTimePicker()
        Me.dtpKundenpreisVon = New System.Windows.Forms.DateTimePicker()
        Me.dtxbKundenpreisBis = New DateTextbox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtxbKundenpreisVon = New DateTextbox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chbKundenpreis = New System.Windows.Forms.CheckBox()
        Me.dtpProvisionBis = New System.Windows.Forms.DateTimePicker()
        Me.dtpProvisionVon = New System.Windows.Forms.DateTimePicker()
        Me.dtxbProvisionBis = New DateTextbox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dtxbProvisionVon = New DateTextbox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chbProvision = New System.Windows.Forms.CheckBox()
        Me.gbSkonto = New System.Windows.Forms.GroupBox()
        Me.scSkonto__Leer = New System.Windows.Forms.SplitContainer()
        Me.btnZahlungsweise = New System.Windows.Forms.Button()
        Me.cbSkonto = New System.Windows.Forms.ComboBox()
        Me.lblZahlungsweise = New System.Windows.Forms.Label()
        Me.cbSkontoBasis = New System.Windows.Forms.ComboBox()
        Me.lblSkontoBasis = New System.Windows.Forms.Label()
        Me.TabMahnung = New System.Windows.Forms.TabPage()
        Me.gbMahnung = New System.Windows.Forms.GroupBox()
        Me.dtpMahnsperreBis = New System.Windows.Forms.DateTimePicker()
        Me.dtpMahnsperreVon = New System.Windows.Forms.DateTimePicker()
        Me.dtxbMahnsperreBis = New DateTextbox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dtxbMahnsperreVon = New DateTextbox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chbMahnsperre = New System.Windows.Forms.CheckBox()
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
        Me.AA_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AA_Strasse = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AA_Postleitzahl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AA_Ort = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AA_LfdNummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AA_ProjektNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmstAlternativAdressen = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmstAlternativAdressen_miNeu = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstAlternativAdressen_miBearbeiten = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstAlternativAdressen_miKopieren = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstAlternativAdressen_miLoeschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.tpKundenpreise = New System.Windows.Forms.TabPage()
        Me.gbKundenpreise = New System.Windows.Forms.GroupBox()
        Me.scGroupedArtikel__KdPreise = New System.Windows.Forms.SplitContainer()
        Me.gbGroupedArtikel = New System.Windows.Forms.GroupBox()
        Me.lbxGrouped = New System.Windows.Forms.ListBox()
        Me.gbKdPreis = New System.Windows.Forms.GroupBox()
        Me.dgvKundenPreise = New System.Windows.Forms.DataGridView()
        Me.KP_KundenPreisIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KP_AdressenIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KP_Adressennummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KP_ArtikelIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KP_Artikelnummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KP_ArtikelvariantenIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KP_QualID1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KP_QualID2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KP_MengeBis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KP_Me = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KP_MengeBisString = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KP_KundenPreis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KP_GueltigVon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KP_GueltigBis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KP_Sperre = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.KP_GroupedBezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KP_GroupedNummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KP_Aktiv = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.cmstKundenPreise = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmstKundenPreise_miNeu = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstKundenPreise_miBearbeiten = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstKundenPreise_miKopieren = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstKundenPreise_miLoeschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstKundenPreise_Sep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmstKundenPreise_miAnzeigeart = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstRTB = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmstRTB_miSchrift = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstRTB_miFarbe = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstRTB_miRedo = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstRTB_miLinks = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstRTB_miMitte = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstRTB_miRechts = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.gbBuchungen.SuspendLayout()
        CType(Me.scBuchungen__Leer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scBuchungen__Leer.Panel1.SuspendLayout()
        Me.scBuchungen__Leer.SuspendLayout()
        Me.gbPreisgestaltung.SuspendLayout()
        CType(Me.scSonderpreis__Kundenpreis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scSonderpreis__Kundenpreis.Panel1.SuspendLayout()
        Me.scSonderpreis__Kundenpreis.Panel2.SuspendLayout()
        Me.scSonderpreis__Kundenpreis.SuspendLayout()
        CType(Me.scStrgSkonto__Provision, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scStrgSkonto__Provision.Panel1.SuspendLayout()
        Me.scStrgSkonto__Provision.Panel2.SuspendLayout()
        Me.scStrgSkonto__Provision.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.gbSkonto.SuspendLayout()
        CType(Me.scSkonto__Leer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scSkonto__Leer.Panel1.SuspendLayout()
        Me.scSkonto__Leer.SuspendLayout()
        Me.TabMahnung.SuspendLayout()
        Me.gbMahnung.SuspendLayout()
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
        Me.tpKundenpreise.SuspendLayout()
        Me.gbKundenpreise.SuspendLayout()
        CType(Me.scGroupedArtikel__KdPreise, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scGroupedArtikel__KdPreise.Panel1.SuspendLayout()
        Me.scGroupedArtikel__KdPreise.Panel2.SuspendLayout()
        Me.scGroupedArtikel__KdPreise.SuspendLayout()
        Me.gbGroupedArtikel.SuspendLayout()
        Me.gbKdPreis.SuspendLayout()
        CType(Me.dgvKundenPreise, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmstKundenPreise.SuspendLayout()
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
        Me.ToolStrip2.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.cmstRTB.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripContainer1
        '
        Me.ToolStripContainer1.BottomToolStripPanel.Controls.Add(Me.StatusStrip1)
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
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.ToolStrip2)
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.MenuStrip1)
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
        Me.scAdresseTabcontrols.Panel1.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.scAdresseTabcontrols.Panel1.Controls.Add(Me.gbAdresse)
        Me.scAdresseTabcontrols.Panel2.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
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
        Me.gbAdresse.Text = "Adresse"
        '
        'scHorAdresseBemerkung
        '
        Me.scHorAdresseBemerkung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scHorAdresseBemerkung.Location = New System.Drawing.Point(3, 18)
        Me.scHorAdresseBemerkung.Name = "scHorAdresseBemerkung"
        Me.scHorAdresseBemerkung.Orientation = System.Windows.Forms.Orientation.Horizontal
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
        Me._05cbLand.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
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
        Me.gbAnredeGruss.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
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
        Me.btnBriefgruss.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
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
        Me.cbBriefgruss.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.cbBriefgruss.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cbBriefgruss.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbBriefgruss.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBriefgruss.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbBriefgruss.FormattingEnabled = True
        Me.cbBriefgruss.Location = New System.Drawing.Point(5, 72)
        Me.cbBriefgruss.Name = "cbBriefgruss"
        Me.cbBriefgruss.Size = New System.Drawing.Size(392, 24)
        Me.cbBriefgruss.TabIndex = 15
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
        Me.btnBriefanrede.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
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
        Me.cbBriefanrede.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.cbBriefanrede.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cbBriefanrede.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbBriefanrede.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBriefanrede.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbBriefanrede.FormattingEnabled = True
        Me.cbBriefanrede.Location = New System.Drawing.Point(5, 32)
        Me.cbBriefanrede.Name = "cbBriefanrede"
        Me.cbBriefanrede.Size = New System.Drawing.Size(392, 24)
        Me.cbBriefanrede.TabIndex = 14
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
        Me.scPlzOrt.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.scPlzOrt.Location = New System.Drawing.Point(1, 213)
        Me.scPlzOrt.Name = "scPlzOrt"
        Me.scPlzOrt.Panel1.Controls.Add(Me.btnPFPlz)
        Me.scPlzOrt.Panel1.Controls.Add(Me.cbPFPostleitzahl)
        Me.scPlzOrt.Panel1.Controls.Add(Me.lblPFPostleitzahl)
        Me.scPlzOrt.Panel1.Controls.Add(Me.btnPostleitzahl)
        Me.scPlzOrt.Panel1.Controls.Add(Me.cbPostleitzahl)
        Me.scPlzOrt.Panel1.Controls.Add(Me.lblPlz)
        Me.scPlzOrt.Panel2.Controls.Add(Me.chbPFPrivileg)
        Me.scPlzOrt.Panel2.Controls.Add(Me.txbPostfach)
        Me.scPlzOrt.Panel2.Controls.Add(Me.lblPostfach)
        Me.scPlzOrt.Panel2.Controls.Add(Me.btnOrt)
        Me.scPlzOrt.Panel2.Controls.Add(Me.cbOrt)
        Me.scPlzOrt.Panel2.Controls.Add(Me.lblOrt)
        Me.scPlzOrt.Size = New System.Drawing.Size(427, 85)
        Me.scPlzOrt.SplitterDistance = 196
        Me.scPlzOrt.TabIndex = 8
        Me.scPlzOrt.TabStop = False
        '
        'btnPFPlz
        '
        Me.btnPFPlz.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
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
        Me.cbPFPostleitzahl.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.cbPFPostleitzahl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPFPostleitzahl.DropDownWidth = 191
        Me.cbPFPostleitzahl.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbPFPostleitzahl.FormattingEnabled = True
        Me.cbPFPostleitzahl.Location = New System.Drawing.Point(2, 60)
        Me.cbPFPostleitzahl.Name = "cbPFPostleitzahl"
        Me.cbPFPostleitzahl.Size = New System.Drawing.Size(165, 24)
        Me.cbPFPostleitzahl.TabIndex = 10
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
        Me.btnPostleitzahl.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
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
        Me.cbPostleitzahl.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.cbPostleitzahl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPostleitzahl.DropDownWidth = 250
        Me.cbPostleitzahl.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbPostleitzahl.FormattingEnabled = True
        Me.cbPostleitzahl.Location = New System.Drawing.Point(2, 17)
        Me.cbPostleitzahl.Name = "cbPostleitzahl"
        Me.cbPostleitzahl.Size = New System.Drawing.Size(165, 24)
        Me.cbPostleitzahl.TabIndex = 9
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
        Me.chbPFPrivileg.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.chbPFPrivileg.AutoSize = True
        Me.chbPFPrivileg.BackColor = System.Drawing.Color.Transparent
        Me.chbPFPrivileg.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbPFPrivileg.Location = New System.Drawing.Point(161, 57)
        Me.chbPFPrivileg.Name = "chbPFPrivileg"
        Me.chbPFPrivileg.Size = New System.Drawing.Size(62, 30)
        Me.chbPFPrivileg.TabIndex = 13
        Me.chbPFPrivileg.TabStop = False
        Me.chbPFPrivileg.Text = "Postf.- " & vbCrLf & "Privile&g"
        Me.chbPFPrivileg.UseVisualStyleBackColor = False
        '
        'txbPostfach
        '
        Me.txbPostfach.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txbPostfach.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbPostfach.Location = New System.Drawing.Point(3, 60)
        Me.txbPostfach.MaxLength = 10
        Me.txbPostfach.Name = "txbPostfach"
        Me.txbPostfach.Size = New System.Drawing.Size(142, 22)
        Me.txbPostfach.TabIndex = 12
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
        Me.btnOrt.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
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
        Me.cbOrt.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.cbOrt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbOrt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbOrt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOrt.DropDownWidth = 250
        Me.cbOrt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbOrt.FormattingEnabled = True
        Me.cbOrt.Location = New System.Drawing.Point(3, 17)
        Me.cbOrt.Name = "cbOrt"
        Me.cbOrt.Size = New System.Drawing.Size(194, 24)
        Me.cbOrt.TabIndex = 11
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
        Me.txbStrasse.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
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
        Me.txbAdressenzusatz.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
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
        Me.txbName2.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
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
        Me.txbName.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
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
        Me.panAnredeTitel.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.panAnredeTitel.Controls.Add(Me.scAnrede__BB)
        Me.panAnredeTitel.Location = New System.Drawing.Point(1, 3)
        Me.panAnredeTitel.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.panAnredeTitel.Name = "panAnredeTitel"
        Me.panAnredeTitel.Size = New System.Drawing.Size(424, 45)
        Me.panAnredeTitel.TabIndex = 1
        '
        'scAnrede__BB
        '
        Me.scAnrede__BB.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.scAnrede__BB.Location = New System.Drawing.Point(0, 0)
        Me.scAnrede__BB.Name = "scAnrede__BB"
        Me.scAnrede__BB.Panel1.Controls.Add(Me.btnAnrede)
        Me.scAnrede__BB.Panel1.Controls.Add(Me.cbAnrede)
        Me.scAnrede__BB.Panel1.Controls.Add(Me.lblAnrede)
        Me.scAnrede__BB.Panel2.Controls.Add(Me.scBB__Titel)
        Me.scAnrede__BB.Size = New System.Drawing.Size(425, 44)
        Me.scAnrede__BB.SplitterDistance = 113
        Me.scAnrede__BB.TabIndex = 0
        Me.scAnrede__BB.TabStop = False
        '
        'btnAnrede
        '
        Me.btnAnrede.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btnAnrede.Location = New System.Drawing.Point(87, 16)
        Me.btnAnrede.Name = "btnAnrede"
        Me.btnAnrede.Size = New System.Drawing.Size(24, 24)
        Me.btnAnrede.TabIndex = 2
        Me.btnAnrede.TabStop = False
        Me.btnAnrede.Text = "..."
        Me.btnAnrede.UseVisualStyleBackColor = True
        '
        'cbAnrede
        '
        Me.cbAnrede.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.cbAnrede.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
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
        Me.scBB__Titel.Panel1.Controls.Add(Me.btnBB)
        Me.scBB__Titel.Panel1.Controls.Add(Me.cbBB)
        Me.scBB__Titel.Panel1.Controls.Add(Me.lblBB)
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
        Me.btnBB.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btnBB.Location = New System.Drawing.Point(143, 16)
        Me.btnBB.Name = "btnBB"
        Me.btnBB.Size = New System.Drawing.Size(24, 24)
        Me.btnBB.TabIndex = 7
        Me.btnBB.TabStop = False
        Me.btnBB.Text = "..."
        Me.btnBB.UseVisualStyleBackColor = True
        '
        'cbBB
        '
        Me.cbBB.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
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
        Me.btnTitel.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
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
        Me.cbTitel.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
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
        Me.tcStammdaten.Controls.Add(Me.TabMahnung)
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
        Me.gbKommunikation.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.gbKommunikation.Controls.Add(Me.lblHomePage)
        Me.gbKommunikation.Controls.Add(Me.lbleMail)
        Me.gbKommunikation.Controls.Add(Me.txbWebAdresse)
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
        'lblHomePage
        '
        Me.lblHomePage.AutoSize = True
        Me.lblHomePage.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHomePage.Location = New System.Drawing.Point(6, 198)
        Me.lblHomePage.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.lblHomePage.Name = "lblHomePage"
        Me.lblHomePage.Size = New System.Drawing.Size(90, 13)
        Me.lblHomePage.TabIndex = 23
        Me.lblHomePage.Text = "Internet-Adresse"
        '
        'lbleMail
        '
        Me.lbleMail.AutoSize = True
        Me.lbleMail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbleMail.Location = New System.Drawing.Point(6, 153)
        Me.lbleMail.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.lbleMail.Name = "lbleMail"
        Me.lbleMail.Size = New System.Drawing.Size(31, 13)
        Me.lbleMail.TabIndex = 22
        Me.lbleMail.Text = "eMail"
        '
        'txbWebAdresse
        '
        Me.txbWebAdresse.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txbWebAdresse.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbWebAdresse.Location = New System.Drawing.Point(5, 213)
        Me.txbWebAdresse.MaxLength = 50
        Me.txbWebAdresse.Name = "txbWebAdresse"
        Me.txbWebAdresse.Size = New System.Drawing.Size(421, 22)
        Me.txbWebAdresse.TabIndex = 20
        '
        'txbeMailAdresse
        '
        Me.txbeMailAdresse.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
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
        Me.scTelMobilFax.Panel1.Controls.Add(Me.lblFAX)
        Me.scTelMobilFax.Panel1.Controls.Add(Me.lblMobilTelefon)
        Me.scTelMobilFax.Panel1.Controls.Add(Me.lblTelefon)
        Me.scTelMobilFax.Panel1.Controls.Add(Me.txbFax)
        Me.scTelMobilFax.Panel1.Controls.Add(Me.txbMobilTelefon)
        Me.scTelMobilFax.Panel1.Controls.Add(Me.txbTelefon)
        Me.scTelMobilFax.Panel2.Controls.Add(Me.lblFax2)
        Me.scTelMobilFax.Panel2.Controls.Add(Me.lblkMobilTelefon2)
        Me.scTelMobilFax.Panel2.Controls.Add(Me.lblTelefon2)
        Me.scTelMobilFax.Panel2.Controls.Add(Me.txbFax2)
        Me.scTelMobilFax.Panel2.Controls.Add(Me.txbMobilTelefon2)
        Me.scTelMobilFax.Panel2.Controls.Add(Me.txbTelefon2)
        Me.scTelMobilFax.Size = New System.Drawing.Size(423, 129)
        Me.scTelMobilFax.SplitterDistance = 199
        Me.scTelMobilFax.TabIndex = 0
        Me.scTelMobilFax.TabStop = False
        '
        'lblFAX
        '
        Me.lblFAX.AutoSize = True
        Me.lblFAX.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFAX.Location = New System.Drawing.Point(3, 86)
        Me.lblFAX.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.lblFAX.Name = "lblFAX"
        Me.lblFAX.Size = New System.Drawing.Size(25, 13)
        Me.lblFAX.TabIndex = 16
        Me.lblFAX.Text = "Fax"
        '
        'lblMobilTelefon
        '
        Me.lblMobilTelefon.AutoSize = True
        Me.lblMobilTelefon.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMobilTelefon.Location = New System.Drawing.Point(3, 44)
        Me.lblMobilTelefon.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.lblMobilTelefon.Name = "lblMobilTelefon"
        Me.lblMobilTelefon.Size = New System.Drawing.Size(50, 13)
        Me.lblMobilTelefon.TabIndex = 15
        Me.lblMobilTelefon.Text = "Mobil-Nr."
        '
        'lblTelefon
        '
        Me.lblTelefon.AutoSize = True
        Me.lblTelefon.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTelefon.Location = New System.Drawing.Point(3, 2)
        Me.lblTelefon.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.lblTelefon.Name = "lblTelefon"
        Me.lblTelefon.Size = New System.Drawing.Size(68, 13)
        Me.lblTelefon.TabIndex = 14
        Me.lblTelefon.Text = "Festnetz-Nr."
        '
        'txbFax
        '
        Me.txbFax.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txbFax.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbFax.Location = New System.Drawing.Point(2, 102)
        Me.txbFax.MaxLength = 30
        Me.txbFax.Name = "txbFax"
        Me.txbFax.Size = New System.Drawing.Size(196, 22)
        Me.txbFax.TabIndex = 11
        '
        'txbMobilTelefon
        '
        Me.txbMobilTelefon.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txbMobilTelefon.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbMobilTelefon.Location = New System.Drawing.Point(2, 60)
        Me.txbMobilTelefon.MaxLength = 20
        Me.txbMobilTelefon.Name = "txbMobilTelefon"
        Me.txbMobilTelefon.Size = New System.Drawing.Size(196, 22)
        Me.txbMobilTelefon.TabIndex = 9
        '
        'txbTelefon
        '
        Me.txbTelefon.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txbTelefon.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbTelefon.Location = New System.Drawing.Point(2, 18)
        Me.txbTelefon.MaxLength = 30
        Me.txbTelefon.Name = "txbTelefon"
        Me.txbTelefon.Size = New System.Drawing.Size(196, 22)
        Me.txbTelefon.TabIndex = 7
        '
        'lblFax2
        '
        Me.lblFax2.AutoSize = True
        Me.lblFax2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFax2.Location = New System.Drawing.Point(2, 86)
        Me.lblFax2.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.lblFax2.Name = "lblFax2"
        Me.lblFax2.Size = New System.Drawing.Size(34, 13)
        Me.lblFax2.TabIndex = 17
        Me.lblFax2.Text = "Fax 2"
        '
        'lblkMobilTelefon2
        '
        Me.lblkMobilTelefon2.AutoSize = True
        Me.lblkMobilTelefon2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblkMobilTelefon2.Location = New System.Drawing.Point(2, 44)
        Me.lblkMobilTelefon2.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.lblkMobilTelefon2.Name = "lblkMobilTelefon2"
        Me.lblkMobilTelefon2.Size = New System.Drawing.Size(59, 13)
        Me.lblkMobilTelefon2.TabIndex = 21
        Me.lblkMobilTelefon2.Text = "Mobil-Nr. 2"
        '
        'lblTelefon2
        '
        Me.lblTelefon2.AutoSize = True
        Me.lblTelefon2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTelefon2.Location = New System.Drawing.Point(2, 2)
        Me.lblTelefon2.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.lblTelefon2.Name = "lblTelefon2"
        Me.lblTelefon2.Size = New System.Drawing.Size(77, 13)
        Me.lblTelefon2.TabIndex = 20
        Me.lblTelefon2.Text = "Festnetz-Nr. 2"
        '
        'txbFax2
        '
        Me.txbFax2.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txbFax2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbFax2.Location = New System.Drawing.Point(2, 102)
        Me.txbFax2.MaxLength = 30
        Me.txbFax2.Name = "txbFax2"
        Me.txbFax2.Size = New System.Drawing.Size(218, 22)
        Me.txbFax2.TabIndex = 17
        '
        'txbMobilTelefon2
        '
        Me.txbMobilTelefon2.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txbMobilTelefon2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbMobilTelefon2.Location = New System.Drawing.Point(2, 60)
        Me.txbMobilTelefon2.MaxLength = 20
        Me.txbMobilTelefon2.Name = "txbMobilTelefon2"
        Me.txbMobilTelefon2.Size = New System.Drawing.Size(218, 22)
        Me.txbMobilTelefon2.TabIndex = 16
        '
        'txbTelefon2
        '
        Me.txbTelefon2.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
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
        Me.tpSteuerung.Padding = New System.Windows.Forms.Padding(3)
        Me.tpSteuerung.Size = New System.Drawing.Size(429, 473)
        Me.tpSteuerung.TabIndex = 6
        Me.tpSteuerung.Text = "Skonto - Preisgestaltung - Buchung"
        Me.tpSteuerung.UseVisualStyleBackColor = True
        '
        'gbSteuerung1
        '
        Me.gbSteuerung1.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.gbSteuerung1.Controls.Add(Me.gbBuchungen)
        Me.gbSteuerung1.Controls.Add(Me.gbPreisgestaltung)
        Me.gbSteuerung1.Controls.Add(Me.gbSkonto)
        Me.gbSteuerung1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbSteuerung1.Location = New System.Drawing.Point(3, 3)
        Me.gbSteuerung1.Name = "gbSteuerung1"
        Me.gbSteuerung1.Padding = New System.Windows.Forms.Padding(5, 3, 5, 5)
        Me.gbSteuerung1.Size = New System.Drawing.Size(423, 467)
        Me.gbSteuerung1.TabIndex = 0
        Me.gbSteuerung1.TabStop = False
        Me.gbSteuerung1.Text = "Steuerung"
        '
        'gbBuchungen
        '
        Me.gbBuchungen.Controls.Add(Me.scBuchungen__Leer)
        Me.gbBuchungen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbBuchungen.Location = New System.Drawing.Point(5, 263)
        Me.gbBuchungen.Name = "gbBuchungen"
        Me.gbBuchungen.Size = New System.Drawing.Size(413, 199)
        Me.gbBuchungen.TabIndex = 2
        Me.gbBuchungen.TabStop = False
        Me.gbBuchungen.Text = "Buchungen"
        '
        'scBuchungen__Leer
        '
        Me.scBuchungen__Leer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scBuchungen__Leer.Location = New System.Drawing.Point(3, 18)
        Me.scBuchungen__Leer.Name = "scBuchungen__Leer"
        Me.scBuchungen__Leer.Panel1.Controls.Add(Me.chbUmsatzsteuerbefreit)
        Me.scBuchungen__Leer.Panel1.Controls.Add(Me.cbBuchungsBasis)
        Me.scBuchungen__Leer.Panel1.Controls.Add(Me.lblBuchungsBasis)
        Me.scBuchungen__Leer.Panel2Collapsed = True
        Me.scBuchungen__Leer.Size = New System.Drawing.Size(407, 178)
        Me.scBuchungen__Leer.SplitterDistance = 237
        Me.scBuchungen__Leer.TabIndex = 0
        '
        'chbUmsatzsteuerbefreit
        '
        Me.chbUmsatzsteuerbefreit.AutoSize = True
        Me.chbUmsatzsteuerbefreit.Location = New System.Drawing.Point(4, 69)
        Me.chbUmsatzsteuerbefreit.Name = "chbUmsatzsteuerbefreit"
        Me.chbUmsatzsteuerbefreit.Size = New System.Drawing.Size(136, 18)
        Me.chbUmsatzsteuerbefreit.TabIndex = 12
        Me.chbUmsatzsteuerbefreit.Text = "Umsatzsteuerbefreit"
        Me.chbUmsatzsteuerbefreit.UseVisualStyleBackColor = True
        '
        'cbBuchungsBasis
        '
        Me.cbBuchungsBasis.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.cbBuchungsBasis.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
        Me.cbBuchungsBasis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBuchungsBasis.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbBuchungsBasis.FormattingEnabled = True
        Me.cbBuchungsBasis.Items.AddRange(New Object() {"Netto", "Brutto"})
        Me.cbBuchungsBasis.Location = New System.Drawing.Point(3, 24)
        Me.cbBuchungsBasis.Name = "cbBuchungsBasis"
        Me.cbBuchungsBasis.Size = New System.Drawing.Size(402, 24)
        Me.cbBuchungsBasis.TabIndex = 11
        '
        'lblBuchungsBasis
        '
        Me.lblBuchungsBasis.AutoSize = True
        Me.lblBuchungsBasis.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuchungsBasis.Location = New System.Drawing.Point(3, 9)
        Me.lblBuchungsBasis.Name = "lblBuchungsBasis"
        Me.lblBuchungsBasis.Size = New System.Drawing.Size(91, 13)
        Me.lblBuchungsBasis.TabIndex = 10
        Me.lblBuchungsBasis.Text = "Alle Buchungen in"
        '
        'gbPreisgestaltung
        '
        Me.gbPreisgestaltung.Controls.Add(Me.scSonderpreis__Kundenpreis)
        Me.gbPreisgestaltung.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbPreisgestaltung.Location = New System.Drawing.Point(5, 130)
        Me.gbPreisgestaltung.Name = "gbPreisgestaltung"
        Me.gbPreisgestaltung.Size = New System.Drawing.Size(413, 133)
        Me.gbPreisgestaltung.TabIndex = 1
        Me.gbPreisgestaltung.TabStop = False
        Me.gbPreisgestaltung.Text = "Preisgestaltung"
        '
        'scSonderpreis__Kundenpreis
        '
        Me.scSonderpreis__Kundenpreis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scSonderpreis__Kundenpreis.Location = New System.Drawing.Point(3, 18)
        Me.scSonderpreis__Kundenpreis.Name = "scSonderpreis__Kundenpreis"
        Me.scSonderpreis__Kundenpreis.Panel1.Controls.Add(Me.dtpSonderpreisBis)
        Me.scSonderpreis__Kundenpreis.Panel1.Controls.Add(Me.dtpSonderpreisVon)
        Me.scSonderpreis__Kundenpreis.Panel1.Controls.Add(Me.dtxbSonderpreisBis)
        Me.scSonderpreis__Kundenpreis.Panel1.Controls.Add(Me.lblRabattBis)
        Me.scSonderpreis__Kundenpreis.Panel1.Controls.Add(Me.dtxbSonderpreisVon)
        Me.scSonderpreis__Kundenpreis.Panel1.Controls.Add(Me.lblRabattVon)
        Me.scSonderpreis__Kundenpreis.Panel1.Controls.Add(Me.chbSonderpreis)
        Me.scSonderpreis__Kundenpreis.Panel2.Controls.Add(Me.scStrgSkonto__Provision)
        Me.scSonderpreis__Kundenpreis.Size = New System.Drawing.Size(407, 112)
        Me.scSonderpreis__Kundenpreis.SplitterDistance = 208
        Me.scSonderpreis__Kundenpreis.TabIndex = 1
        Me.scSonderpreis__Kundenpreis.TabStop = False
        '
        'dtpSonderpreisBis
        '
        Me.dtpSonderpreisBis.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.dtpSonderpreisBis.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpSonderpreisBis.Location = New System.Drawing.Point(186, 84)
        Me.dtpSonderpreisBis.Name = "dtpSonderpreisBis"
        Me.dtpSonderpreisBis.Size = New System.Drawing.Size(18, 22)
        Me.dtpSonderpreisBis.TabIndex = 11
        Me.dtpSonderpreisBis.TabStop = False
        '
        'dtpSonderpreisVon
        '
        Me.dtpSonderpreisVon.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.dtpSonderpreisVon.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpSonderpreisVon.Location = New System.Drawing.Point(186, 44)
        Me.dtpSonderpreisVon.Name = "dtpSonderpreisVon"
        Me.dtpSonderpreisVon.Size = New System.Drawing.Size(18, 22)
        Me.dtpSonderpreisVon.TabIndex = 10
        Me.dtpSonderpreisVon.TabStop = False
        '
        'dtxbSonderpreisBis
        '
        Me.dtxbSonderpreisBis.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.dtxbSonderpreisBis.DBValue = resources.GetObject("dtxbSonderpreisBis.DBValue")
        Me.dtxbSonderpreisBis.ErrorText = "Das eingegebene Datum ist ungültig !"
        Me.dtxbSonderpreisBis.Location = New System.Drawing.Point(8, 84)
        Me.dtxbSonderpreisBis.MaxLength = 10
        Me.dtxbSonderpreisBis.Name = "dtxbSonderpreisBis"
        Me.dtxbSonderpreisBis.NullText = "..."
        Me.dtxbSonderpreisBis.Size = New System.Drawing.Size(178, 22)
        Me.dtxbSonderpreisBis.TabIndex = 9
        Me.dtxbSonderpreisBis.Text = "..."
        Me.dtxbSonderpreisBis.Value = New Date(CType(0, Long))
        '
        'lblRabattBis
        '
        Me.lblRabattBis.AutoSize = True
        Me.lblRabattBis.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRabattBis.Location = New System.Drawing.Point(8, 70)
        Me.lblRabattBis.Name = "lblRabattBis"
        Me.lblRabattBis.Size = New System.Drawing.Size(50, 13)
        Me.lblRabattBis.TabIndex = 8
        Me.lblRabattBis.Text = "Gültig bis"
        '
        'dtxbSonderpreisVon
        '
        Me.dtxbSonderpreisVon.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.dtxbSonderpreisVon.DBValue = resources.GetObject("dtxbSonderpreisVon.DBValue")
        Me.dtxbSonderpreisVon.ErrorText = "Das eingegebene Datum ist ungültig !"
        Me.dtxbSonderpreisVon.Location = New System.Drawing.Point(8, 44)
        Me.dtxbSonderpreisVon.MaxLength = 10
        Me.dtxbSonderpreisVon.Name = "dtxbSonderpreisVon"
        Me.dtxbSonderpreisVon.NullText = "..."
        Me.dtxbSonderpreisVon.Size = New System.Drawing.Size(178, 22)
        Me.dtxbSonderpreisVon.TabIndex = 7
        Me.dtxbSonderpreisVon.Text = "..."
        Me.dtxbSonderpreisVon.Value = New Date(CType(0, Long))
        '
        'lblRabattVon
        '
        Me.lblRabattVon.AutoSize = True
        Me.lblRabattVon.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRabattVon.Location = New System.Drawing.Point(9, 30)
        Me.lblRabattVon.Name = "lblRabattVon"
        Me.lblRabattVon.Size = New System.Drawing.Size(55, 13)
        Me.lblRabattVon.TabIndex = 6
        Me.lblRabattVon.Text = "Gültig v&on"
        '
        'chbSonderpreis
        '
        Me.chbSonderpreis.AutoSize = True
        Me.chbSonderpreis.Location = New System.Drawing.Point(10, 6)
        Me.chbSonderpreis.Name = "chbSonderpreis"
        Me.chbSonderpreis.Size = New System.Drawing.Size(152, 18)
        Me.chbSonderpreis.TabIndex = 5
        Me.chbSonderpreis.Text = "Sonderpreis anwenden"
        Me.chbSonderpreis.UseVisualStyleBackColor = True
        '
        'scStrgSkonto__Provision
        '
        Me.scStrgSkonto__Provision.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scStrgSkonto__Provision.Location = New System.Drawing.Point(0, 0)
        Me.scStrgSkonto__Provision.Name = "scStrgSkonto__Provision"
        Me.scStrgSkonto__Provision.Panel1.Controls.Add(Me.SplitContainer1)
        Me.scStrgSkonto__Provision.Panel2.Controls.Add(Me.dtpProvisionBis)
        Me.scStrgSkonto__Provision.Panel2.Controls.Add(Me.dtpProvisionVon)
        Me.scStrgSkonto__Provision.Panel2.Controls.Add(Me.dtxbProvisionBis)
        Me.scStrgSkonto__Provision.Panel2.Controls.Add(Me.Label5)
        Me.scStrgSkonto__Provision.Panel2.Controls.Add(Me.dtxbProvisionVon)
        Me.scStrgSkonto__Provision.Panel2.Controls.Add(Me.Label6)
        Me.scStrgSkonto__Provision.Panel2.Controls.Add(Me.chbProvision)
        Me.scStrgSkonto__Provision.Panel2Collapsed = True
        Me.scStrgSkonto__Provision.Size = New System.Drawing.Size(195, 112)
        Me.scStrgSkonto__Provision.SplitterDistance = 120
        Me.scStrgSkonto__Provision.TabIndex = 0
        Me.scStrgSkonto__Provision.TabStop = False
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Panel1.Controls.Add(Me.dtpKundenpreisBis)
        Me.SplitContainer1.Panel1.Controls.Add(Me.dtpKundenpreisVon)
        Me.SplitContainer1.Panel1.Controls.Add(Me.dtxbKundenpreisBis)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.dtxbKundenpreisVon)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.chbKundenpreis)
        Me.SplitContainer1.Panel2Collapsed = True
        Me.SplitContainer1.Size = New System.Drawing.Size(195, 112)
        Me.SplitContainer1.SplitterDistance = 142
        Me.SplitContainer1.TabIndex = 0
        '
        'dtpKundenpreisBis
        '
        Me.dtpKundenpreisBis.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.dtpKundenpreisBis.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpKundenpreisBis.Location = New System.Drawing.Point(172, 84)
        Me.dtpKundenpreisBis.Name = "dtpKundenpreisBis"
        Me.dtpKundenpreisBis.Size = New System.Drawing.Size(18, 22)
        Me.dtpKundenpreisBis.TabIndex = 18
        Me.dtpKundenpreisBis.TabStop = False
        '
        'dtpKundenpreisVon
        '
        Me.dtpKundenpreisVon.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.dtpKundenpreisVon.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpKundenpreisVon.Location = New System.Drawing.Point(172, 44)
        Me.dtpKundenpreisVon.Name = "dtpKundenpreisVon"
        Me.dtpKundenpreisVon.Size = New System.Drawing.Size(18, 22)
        Me.dtpKundenpreisVon.TabIndex = 17
        Me.dtpKundenpreisVon.TabStop = False
        '
        'dtxbKundenpreisBis
        '
        Me.dtxbKundenpreisBis.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.dtxbKundenpreisBis.DBValue = resources.GetObject("dtxbKundenpreisBis.DBValue")
        Me.dtxbKundenpreisBis.ErrorText = "Das eingegebene Datum ist ungültig !"
        Me.dtxbKundenpreisBis.Location = New System.Drawing.Point(8, 84)
        Me.dtxbKundenpreisBis.MaxLength = 10
        Me.dtxbKundenpreisBis.Name = "dtxbKundenpreisBis"
        Me.dtxbKundenpreisBis.NullText = "..."
        Me.dtxbKundenpreisBis.Size = New System.Drawing.Size(164, 22)
        Me.dtxbKundenpreisBis.TabIndex = 16
        Me.dtxbKundenpreisBis.Text = "..."
        Me.dtxbKundenpreisBis.Value = New Date(CType(0, Long))
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Gültig bis"
        '
        'dtxbKundenpreisVon
        '
        Me.dtxbKundenpreisVon.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.dtxbKundenpreisVon.DBValue = resources.GetObject("dtxbKundenpreisVon.DBValue")
        Me.dtxbKundenpreisVon.ErrorText = "Das eingegebene Datum ist ungültig !"
        Me.dtxbKundenpreisVon.Location = New System.Drawing.Point(8, 44)
        Me.dtxbKundenpreisVon.MaxLength = 10
        Me.dtxbKundenpreisVon.Name = "dtxbKundenpreisVon"
        Me.dtxbKundenpreisVon.NullText = "..."
        Me.dtxbKundenpreisVon.Size = New System.Drawing.Size(164, 22)
        Me.dtxbKundenpreisVon.TabIndex = 14
        Me.dtxbKundenpreisVon.Text = "..."
        Me.dtxbKundenpreisVon.Value = New Date(CType(0, Long))
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(9, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Gültig v&on"
        '
        'chbKundenpreis
        '
        Me.chbKundenpreis.AutoSize = True
        Me.chbKundenpreis.Location = New System.Drawing.Point(10, 6)
        Me.chbKundenpreis.Name = "chbKundenpreis"
        Me.chbKundenpreis.Size = New System.Drawing.Size(155, 18)
        Me.chbKundenpreis.TabIndex = 12
        Me.chbKundenpreis.Text = "Kundenpreis anwenden"
        Me.chbKundenpreis.UseVisualStyleBackColor = True
        '
        'dtpProvisionBis
        '
        Me.dtpProvisionBis.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.dtpProvisionBis.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpProvisionBis.Location = New System.Drawing.Point(116, 85)
        Me.dtpProvisionBis.Name = "dtpProvisionBis"
        Me.dtpProvisionBis.Size = New System.Drawing.Size(18, 22)
        Me.dtpProvisionBis.TabIndex = 18
        Me.dtpProvisionBis.TabStop = False
        '
        'dtpProvisionVon
        '
        Me.dtpProvisionVon.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.dtpProvisionVon.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpProvisionVon.Location = New System.Drawing.Point(116, 45)
        Me.dtpProvisionVon.Name = "dtpProvisionVon"
        Me.dtpProvisionVon.Size = New System.Drawing.Size(18, 22)
        Me.dtpProvisionVon.TabIndex = 17
        Me.dtpProvisionVon.TabStop = False
        '
        'dtxbProvisionBis
        '
        Me.dtxbProvisionBis.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.dtxbProvisionBis.DBValue = resources.GetObject("dtxbProvisionBis.DBValue")
        Me.dtxbProvisionBis.ErrorText = "Das eingegebene Datum ist ungültig !"
        Me.dtxbProvisionBis.Location = New System.Drawing.Point(3, 85)
        Me.dtxbProvisionBis.MaxLength = 10
        Me.dtxbProvisionBis.Name = "dtxbProvisionBis"
        Me.dtxbProvisionBis.NullText = "..."
        Me.dtxbProvisionBis.Size = New System.Drawing.Size(112, 22)
        Me.dtxbProvisionBis.TabIndex = 16
        Me.dtxbProvisionBis.Text = "..."
        Me.dtxbProvisionBis.Value = New Date(CType(0, Long))
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(4, 71)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 13)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Gültig bis"
        '
        'dtxbProvisionVon
        '
        Me.dtxbProvisionVon.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.dtxbProvisionVon.DBValue = resources.GetObject("dtxbProvisionVon.DBValue")
        Me.dtxbProvisionVon.ErrorText = "Das eingegebene Datum ist ungültig !"
        Me.dtxbProvisionVon.Location = New System.Drawing.Point(3, 45)
        Me.dtxbProvisionVon.MaxLength = 10
        Me.dtxbProvisionVon.Name = "dtxbProvisionVon"
        Me.dtxbProvisionVon.NullText = "..."
        Me.dtxbProvisionVon.Size = New System.Drawing.Size(112, 22)
        Me.dtxbProvisionVon.TabIndex = 14
        Me.dtxbProvisionVon.Text = "..."
        Me.dtxbProvisionVon.Value = New Date(CType(0, Long))
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(5, 31)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Gültig v&on"
        '
        'chbProvision
        '
        Me.chbProvision.AutoSize = True
        Me.chbProvision.Location = New System.Drawing.Point(6, 7)
        Me.chbProvision.Name = "chbProvision"
        Me.chbProvision.Size = New System.Drawing.Size(73, 18)
        Me.chbProvision.TabIndex = 12
        Me.chbProvision.Text = "Provision"
        Me.chbProvision.UseVisualStyleBackColor = True
        '
        'gbSkonto
        '
        Me.gbSkonto.Controls.Add(Me.scSkonto__Leer)
        Me.gbSkonto.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbSkonto.Location = New System.Drawing.Point(5, 18)
        Me.gbSkonto.Name = "gbSkonto"
        Me.gbSkonto.Size = New System.Drawing.Size(413, 112)
        Me.gbSkonto.TabIndex = 0
        Me.gbSkonto.TabStop = False
        Me.gbSkonto.Text = "Skonto"
        '
        'scSkonto__Leer
        '
        Me.scSkonto__Leer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scSkonto__Leer.Location = New System.Drawing.Point(3, 18)
        Me.scSkonto__Leer.Name = "scSkonto__Leer"
        Me.scSkonto__Leer.Panel1.Controls.Add(Me.btnZahlungsweise)
        Me.scSkonto__Leer.Panel1.Controls.Add(Me.cbSkonto)
        Me.scSkonto__Leer.Panel1.Controls.Add(Me.lblZahlungsweise)
        Me.scSkonto__Leer.Panel1.Controls.Add(Me.cbSkontoBasis)
        Me.scSkonto__Leer.Panel1.Controls.Add(Me.lblSkontoBasis)
        Me.scSkonto__Leer.Panel2Collapsed = True
        Me.scSkonto__Leer.Size = New System.Drawing.Size(407, 91)
        Me.scSkonto__Leer.SplitterDistance = 212
        Me.scSkonto__Leer.TabIndex = 0
        Me.scSkonto__Leer.TabStop = False
        '
        'btnZahlungsweise
        '
        Me.btnZahlungsweise.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btnZahlungsweise.Location = New System.Drawing.Point(381, 55)
        Me.btnZahlungsweise.Name = "btnZahlungsweise"
        Me.btnZahlungsweise.Size = New System.Drawing.Size(24, 24)
        Me.btnZahlungsweise.TabIndex = 43
        Me.btnZahlungsweise.TabStop = False
        Me.btnZahlungsweise.Text = "..."
        Me.btnZahlungsweise.UseVisualStyleBackColor = True
        '
        'cbSkonto
        '
        Me.cbSkonto.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.cbSkonto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSkonto.DropDownWidth = 350
        Me.cbSkonto.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSkonto.FormattingEnabled = True
        Me.cbSkonto.Location = New System.Drawing.Point(6, 56)
        Me.cbSkonto.Name = "cbSkonto"
        Me.cbSkonto.Size = New System.Drawing.Size(372, 22)
        Me.cbSkonto.TabIndex = 2
        '
        'lblZahlungsweise
        '
        Me.lblZahlungsweise.AutoSize = True
        Me.lblZahlungsweise.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZahlungsweise.Location = New System.Drawing.Point(7, 42)
        Me.lblZahlungsweise.Name = "lblZahlungsweise"
        Me.lblZahlungsweise.Size = New System.Drawing.Size(120, 13)
        Me.lblZahlungsweise.TabIndex = 42
        Me.lblZahlungsweise.Text = "Zahlungsweise / Skonto"
        '
        'cbSkontoBasis
        '
        Me.cbSkontoBasis.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.cbSkontoBasis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSkontoBasis.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSkontoBasis.FormattingEnabled = True
        Me.cbSkontoBasis.Location = New System.Drawing.Point(6, 14)
        Me.cbSkontoBasis.Name = "cbSkontoBasis"
        Me.cbSkontoBasis.Size = New System.Drawing.Size(372, 22)
        Me.cbSkontoBasis.TabIndex = 1
        '
        'lblSkontoBasis
        '
        Me.lblSkontoBasis.AutoSize = True
        Me.lblSkontoBasis.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSkontoBasis.Location = New System.Drawing.Point(7, 1)
        Me.lblSkontoBasis.Name = "lblSkontoBasis"
        Me.lblSkontoBasis.Size = New System.Drawing.Size(64, 13)
        Me.lblSkontoBasis.TabIndex = 41
        Me.lblSkontoBasis.Text = "Skontobasis"
        '
        'TabMahnung
        '
        Me.TabMahnung.Controls.Add(Me.gbMahnung)
        Me.TabMahnung.Location = New System.Drawing.Point(4, 23)
        Me.TabMahnung.Name = "TabMahnung"
        Me.TabMahnung.Size = New System.Drawing.Size(429, 473)
        Me.TabMahnung.TabIndex = 7
        Me.TabMahnung.Text = "Mahnung"
        Me.TabMahnung.UseVisualStyleBackColor = True
        '
        'gbMahnung
        '
        Me.gbMahnung.Controls.Add(Me.dtpMahnsperreBis)
        Me.gbMahnung.Controls.Add(Me.dtpMahnsperreVon)
        Me.gbMahnung.Controls.Add(Me.dtxbMahnsperreBis)
        Me.gbMahnung.Controls.Add(Me.Label7)
        Me.gbMahnung.Controls.Add(Me.dtxbMahnsperreVon)
        Me.gbMahnung.Controls.Add(Me.Label8)
        Me.gbMahnung.Controls.Add(Me.chbMahnsperre)
        Me.gbMahnung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbMahnung.Location = New System.Drawing.Point(0, 0)
        Me.gbMahnung.Name = "gbMahnung"
        Me.gbMahnung.Padding = New System.Windows.Forms.Padding(5, 3, 5, 5)
        Me.gbMahnung.Size = New System.Drawing.Size(429, 473)
        Me.gbMahnung.TabIndex = 0
        Me.gbMahnung.TabStop = False
        Me.gbMahnung.Text = "Mahnung"
        '
        'dtpMahnsperreBis
        '
        Me.dtpMahnsperreBis.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.dtpMahnsperreBis.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpMahnsperreBis.Location = New System.Drawing.Point(408, 99)
        Me.dtpMahnsperreBis.Name = "dtpMahnsperreBis"
        Me.dtpMahnsperreBis.Size = New System.Drawing.Size(18, 22)
        Me.dtpMahnsperreBis.TabIndex = 18
        Me.dtpMahnsperreBis.TabStop = False
        '
        'dtpMahnsperreVon
        '
        Me.dtpMahnsperreVon.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.dtpMahnsperreVon.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpMahnsperreVon.Location = New System.Drawing.Point(408, 59)
        Me.dtpMahnsperreVon.Name = "dtpMahnsperreVon"
        Me.dtpMahnsperreVon.Size = New System.Drawing.Size(18, 22)
        Me.dtpMahnsperreVon.TabIndex = 17
        Me.dtpMahnsperreVon.TabStop = False
        '
        'dtxbMahnsperreBis
        '
        Me.dtxbMahnsperreBis.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.dtxbMahnsperreBis.DBValue = resources.GetObject("dtxbMahnsperreBis.DBValue")
        Me.dtxbMahnsperreBis.ErrorText = "Das eingegebene Datum ist ungültig !"
        Me.dtxbMahnsperreBis.Location = New System.Drawing.Point(8, 99)
        Me.dtxbMahnsperreBis.MaxLength = 10
        Me.dtxbMahnsperreBis.Name = "dtxbMahnsperreBis"
        Me.dtxbMahnsperreBis.NullText = "..."
        Me.dtxbMahnsperreBis.Size = New System.Drawing.Size(400, 22)
        Me.dtxbMahnsperreBis.TabIndex = 16
        Me.dtxbMahnsperreBis.Text = "..."
        Me.dtxbMahnsperreBis.Value = New Date(CType(0, Long))
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(8, 85)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 13)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Gültig bis"
        '
        'dtxbMahnsperreVon
        '
        Me.dtxbMahnsperreVon.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.dtxbMahnsperreVon.DBValue = resources.GetObject("dtxbMahnsperreVon.DBValue")
        Me.dtxbMahnsperreVon.ErrorText = "Das eingegebene Datum ist ungültig !"
        Me.dtxbMahnsperreVon.Location = New System.Drawing.Point(8, 59)
        Me.dtxbMahnsperreVon.MaxLength = 10
        Me.dtxbMahnsperreVon.Name = "dtxbMahnsperreVon"
        Me.dtxbMahnsperreVon.NullText = "..."
        Me.dtxbMahnsperreVon.Size = New System.Drawing.Size(400, 22)
        Me.dtxbMahnsperreVon.TabIndex = 14
        Me.dtxbMahnsperreVon.Text = "..."
        Me.dtxbMahnsperreVon.Value = New Date(CType(0, Long))
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(9, 45)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(55, 13)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "Gültig v&on"
        '
        'chbMahnsperre
        '
        Me.chbMahnsperre.AutoSize = True
        Me.chbMahnsperre.Location = New System.Drawing.Point(10, 21)
        Me.chbMahnsperre.Name = "chbMahnsperre"
        Me.chbMahnsperre.Size = New System.Drawing.Size(134, 18)
        Me.chbMahnsperre.TabIndex = 12
        Me.chbMahnsperre.Text = "Mahnung aussetzen"
        Me.chbMahnsperre.UseVisualStyleBackColor = True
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
        Me.tcZusatzinfos.Controls.Add(Me.tpKundenpreise)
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
        Me.NOZ_AdressenNummer.HeaderText = "Adressen Nr."
        Me.NOZ_AdressenNummer.Name = "NOZ_AdressenNummer"
        Me.NOZ_AdressenNummer.ReadOnly = True
        Me.NOZ_AdressenNummer.Visible = False
        '
        'NOZ_ArtikelNummer
        '
        Me.NOZ_ArtikelNummer.DataPropertyName = "ArtikelNummer"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.NOZ_ArtikelNummer.DefaultCellStyle = DataGridViewCellStyle1
        Me.NOZ_ArtikelNummer.HeaderText = "Artikel Nr."
        Me.NOZ_ArtikelNummer.Name = "NOZ_ArtikelNummer"
        Me.NOZ_ArtikelNummer.ReadOnly = True
        '
        'NOZ_LieferantenNummer
        '
        Me.NOZ_LieferantenNummer.DataPropertyName = "LieferantenNummer"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.NOZ_LieferantenNummer.DefaultCellStyle = DataGridViewCellStyle2
        Me.NOZ_LieferantenNummer.HeaderText = "Lieferanten Nr."
        Me.NOZ_LieferantenNummer.Name = "NOZ_LieferantenNummer"
        Me.NOZ_LieferantenNummer.ReadOnly = True
        '
        'NOZ_Kurznotiz
        '
        Me.NOZ_Kurznotiz.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NOZ_Kurznotiz.DataPropertyName = "Kurznotiz"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NOZ_Kurznotiz.DefaultCellStyle = DataGridViewCellStyle3
        Me.NOZ_Kurznotiz.HeaderText = "Kurznotiz"
        Me.NOZ_Kurznotiz.Name = "NOZ_Kurznotiz"
        Me.NOZ_Kurznotiz.ReadOnly = True
        '
        'NOZ_DatenAnlageAm
        '
        Me.NOZ_DatenAnlageAm.DataPropertyName = "DatenAnlageAm"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.NOZ_DatenAnlageAm.DefaultCellStyle = DataGridViewCellStyle4
        Me.NOZ_DatenAnlageAm.HeaderText = "Angelegt am"
        Me.NOZ_DatenAnlageAm.Name = "NOZ_DatenAnlageAm"
        Me.NOZ_DatenAnlageAm.ReadOnly = True
        '
        'NOZ_DatenAnlageVon
        '
        Me.NOZ_DatenAnlageVon.DataPropertyName = "DatenAnlageVon"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.NOZ_DatenAnlageVon.DefaultCellStyle = DataGridViewCellStyle5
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
        Me.cmstNotizen_miNeu.Image = My.Resources.Resources.Clipboard_Add_24
        Me.cmstNotizen_miNeu.Name = "cmstNotizen_miNeu"
        Me.cmstNotizen_miNeu.ShortcutKeys = System.Windows.Forms.Keys.N Or System.Windows.Forms.Keys.Alt
        Me.cmstNotizen_miNeu.Size = New System.Drawing.Size(186, 22)
        Me.cmstNotizen_miNeu.Text = "Neu"
        '
        'cmstNotizen_miBearbeiten
        '
        Me.cmstNotizen_miBearbeiten.Image = My.Resources.Resources.Clipboard_Write_24
        Me.cmstNotizen_miBearbeiten.Name = "cmstNotizen_miBearbeiten"
        Me.cmstNotizen_miBearbeiten.ShortcutKeys = System.Windows.Forms.Keys.B Or System.Windows.Forms.Keys.Alt
        Me.cmstNotizen_miBearbeiten.Size = New System.Drawing.Size(186, 22)
        Me.cmstNotizen_miBearbeiten.Text = "Bearbeiten"
        '
        'cmstNotizen_miKopieren
        '
        Me.cmstNotizen_miKopieren.Image = My.Resources.Resources.Clipboard_Copy_24
        Me.cmstNotizen_miKopieren.Name = "cmstNotizen_miKopieren"
        Me.cmstNotizen_miKopieren.ShortcutKeys = System.Windows.Forms.Keys.K Or System.Windows.Forms.Keys.Alt
        Me.cmstNotizen_miKopieren.Size = New System.Drawing.Size(186, 22)
        Me.cmstNotizen_miKopieren.Text = "Kopieren "
        Me.cmstNotizen_miKopieren.ToolTipText = "Stammsatz kopieren und gleichzeitig bearbeiten"
        '
        'cmstNotizen_miLoeschen
        '
        Me.cmstNotizen_miLoeschen.Image = My.Resources.Resources.Clipboard_Remove_24
        Me.cmstNotizen_miLoeschen.Name = "cmstNotizen_miLoeschen"
        Me.cmstNotizen_miLoeschen.ShortcutKeys = System.Windows.Forms.Keys.L Or System.Windows.Forms.Keys.Alt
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
        Me.cmstNotizen_miWVSetzen.Image = My.Resources.Resources.Monitoring_Add_24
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
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.APP_Name.DefaultCellStyle = DataGridViewCellStyle6
        Me.APP_Name.HeaderText = "Name"
        Me.APP_Name.Name = "APP_Name"
        Me.APP_Name.ReadOnly = True
        Me.APP_Name.Width = 5
        '
        'APP_Abteilung
        '
        Me.APP_Abteilung.DataPropertyName = "Abteilung"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.APP_Abteilung.DefaultCellStyle = DataGridViewCellStyle7
        Me.APP_Abteilung.HeaderText = "Abteilung"
        Me.APP_Abteilung.Name = "APP_Abteilung"
        Me.APP_Abteilung.ReadOnly = True
        '
        'APP_Telefon
        '
        Me.APP_Telefon.DataPropertyName = "Telefon"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.APP_Telefon.DefaultCellStyle = DataGridViewCellStyle8
        Me.APP_Telefon.HeaderText = "Telefon"
        Me.APP_Telefon.Name = "APP_Telefon"
        Me.APP_Telefon.ReadOnly = True
        '
        'APP_MobilTelefon
        '
        Me.APP_MobilTelefon.DataPropertyName = "MobilTelefon"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.APP_MobilTelefon.DefaultCellStyle = DataGridViewCellStyle9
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
        Me.cmstAnsprechpartner_miNeu.Image = My.Resources.Resources.Contacts_Add_24
        Me.cmstAnsprechpartner_miNeu.Name = "cmstAnsprechpartner_miNeu"
        Me.cmstAnsprechpartner_miNeu.ShortcutKeys = System.Windows.Forms.Keys.N Or System.Windows.Forms.Keys.Alt
        Me.cmstAnsprechpartner_miNeu.Size = New System.Drawing.Size(167, 22)
        Me.cmstAnsprechpartner_miNeu.Text = "Neu"
        Me.cmstAnsprechpartner_miNeu.ToolTipText = "Neu anlegen eines Stammsatzes"
        '
        'cmstAnsprechpartner_miBearbeiten
        '
        Me.cmstAnsprechpartner_miBearbeiten.Image = My.Resources.Resources.Contacts_Write_24
        Me.cmstAnsprechpartner_miBearbeiten.Name = "cmstAnsprechpartner_miBearbeiten"
        Me.cmstAnsprechpartner_miBearbeiten.ShortcutKeys = System.Windows.Forms.Keys.B Or System.Windows.Forms.Keys.Alt
        Me.cmstAnsprechpartner_miBearbeiten.Size = New System.Drawing.Size(167, 22)
        Me.cmstAnsprechpartner_miBearbeiten.Text = "Bearbeiten"
        Me.cmstAnsprechpartner_miBearbeiten.ToolTipText = "Bearbeiten des Stammsatzes"
        '
        'cmstAnsprechpartner_miKopieren
        '
        Me.cmstAnsprechpartner_miKopieren.Image = My.Resources.Resources.Contacts_Copy_24
        Me.cmstAnsprechpartner_miKopieren.Name = "cmstAnsprechpartner_miKopieren"
        Me.cmstAnsprechpartner_miKopieren.ShortcutKeys = System.Windows.Forms.Keys.K Or System.Windows.Forms.Keys.Alt
        Me.cmstAnsprechpartner_miKopieren.Size = New System.Drawing.Size(167, 22)
        Me.cmstAnsprechpartner_miKopieren.Text = "Kopieren"
        Me.cmstAnsprechpartner_miKopieren.ToolTipText = "Stammsatz kopieren und gleichzeitig bearbeiten"
        '
        'cmstAnsprechpartner_miLoeschen
        '
        Me.cmstAnsprechpartner_miLoeschen.Image = My.Resources.Resources.Contacts_Remove_24
        Me.cmstAnsprechpartner_miLoeschen.Name = "cmstAnsprechpartner_miLoeschen"
        Me.cmstAnsprechpartner_miLoeschen.ShortcutKeys = System.Windows.Forms.Keys.L Or System.Windows.Forms.Keys.Alt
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
        Me.dgvAlternativAdressen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.AA_AlternativAdressenIdent, Me.AA_AdressenIdent, Me.AA_LieferantenIdent, Me.AA_Adressart, Me.AA_Name, Me.AA_Strasse, Me.AA_Postleitzahl, Me.AA_Ort, Me.AA_LfdNummer, Me.AA_ProjektNr})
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
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.AA_Adressart.DefaultCellStyle = DataGridViewCellStyle10
        Me.AA_Adressart.HeaderText = "Adressen Art"
        Me.AA_Adressart.Name = "AA_Adressart"
        Me.AA_Adressart.ReadOnly = True
        '
        'AA_Name
        '
        Me.AA_Name.DataPropertyName = "Name"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AA_Name.DefaultCellStyle = DataGridViewCellStyle11
        Me.AA_Name.HeaderText = "Name"
        Me.AA_Name.Name = "AA_Name"
        Me.AA_Name.ReadOnly = True
        Me.AA_Name.Width = 6
        '
        'AA_Strasse
        '
        Me.AA_Strasse.DataPropertyName = "Strasse"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AA_Strasse.DefaultCellStyle = DataGridViewCellStyle12
        Me.AA_Strasse.HeaderText = "Straße"
        Me.AA_Strasse.Name = "AA_Strasse"
        Me.AA_Strasse.ReadOnly = True
        '
        'AA_Postleitzahl
        '
        Me.AA_Postleitzahl.DataPropertyName = "Postleitzahl"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.AA_Postleitzahl.DefaultCellStyle = DataGridViewCellStyle13
        Me.AA_Postleitzahl.HeaderText = "Plz"
        Me.AA_Postleitzahl.Name = "AA_Postleitzahl"
        Me.AA_Postleitzahl.ReadOnly = True
        '
        'AA_Ort
        '
        Me.AA_Ort.DataPropertyName = "Ort"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.AA_Ort.DefaultCellStyle = DataGridViewCellStyle14
        Me.AA_Ort.HeaderText = "Ort"
        Me.AA_Ort.Name = "AA_Ort"
        Me.AA_Ort.ReadOnly = True
        '
        'AA_LfdNummer
        '
        Me.AA_LfdNummer.DataPropertyName = "LfdNummer"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.AA_LfdNummer.DefaultCellStyle = DataGridViewCellStyle15
        Me.AA_LfdNummer.HeaderText = "Lfd Nr."
        Me.AA_LfdNummer.Name = "AA_LfdNummer"
        Me.AA_LfdNummer.ReadOnly = True
        '
        'AA_ProjektNr
        '
        Me.AA_ProjektNr.DataPropertyName = "ProjektNr"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.AA_ProjektNr.DefaultCellStyle = DataGridViewCellStyle16
        Me.AA_ProjektNr.HeaderText = "Projekt Nr."
        Me.AA_ProjektNr.Name = "AA_ProjektNr"
        Me.AA_ProjektNr.ReadOnly = True
        '
        'cmstAlternativAdressen
        '
        Me.cmstAlternativAdressen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstAlternativAdressen_miNeu, Me.cmstAlternativAdressen_miBearbeiten, Me.cmstAlternativAdressen_miKopieren, Me.cmstAlternativAdressen_miLoeschen})
        Me.cmstAlternativAdressen.Name = "cmstNotizen"
        Me.cmstAlternativAdressen.Size = New System.Drawing.Size(168, 92)
        '
        'cmstAlternativAdressen_miNeu
        '
        Me.cmstAlternativAdressen_miNeu.Image = My.Resources.Resources.Group_Add_24
        Me.cmstAlternativAdressen_miNeu.Name = "cmstAlternativAdressen_miNeu"
        Me.cmstAlternativAdressen_miNeu.ShortcutKeys = System.Windows.Forms.Keys.N Or System.Windows.Forms.Keys.Alt
        Me.cmstAlternativAdressen_miNeu.Size = New System.Drawing.Size(167, 22)
        Me.cmstAlternativAdressen_miNeu.Text = "Neu"
        Me.cmstAlternativAdressen_miNeu.ToolTipText = "Neu anlegen eines Stammsatzes"
        '
        'cmstAlternativAdressen_miBearbeiten
        '
        Me.cmstAlternativAdressen_miBearbeiten.Image = My.Resources.Resources.Group_Write_24
        Me.cmstAlternativAdressen_miBearbeiten.Name = "cmstAlternativAdressen_miBearbeiten"
        Me.cmstAlternativAdressen_miBearbeiten.ShortcutKeys = System.Windows.Forms.Keys.B Or System.Windows.Forms.Keys.Alt
        Me.cmstAlternativAdressen_miBearbeiten.Size = New System.Drawing.Size(167, 22)
        Me.cmstAlternativAdressen_miBearbeiten.Text = "Bearbeiten"
        Me.cmstAlternativAdressen_miBearbeiten.ToolTipText = "Bearbeiten des Stammsatzes"
        '
        'cmstAlternativAdressen_miKopieren
        '
        Me.cmstAlternativAdressen_miKopieren.Image = My.Resources.Resources.Group_Copy_24
        Me.cmstAlternativAdressen_miKopieren.Name = "cmstAlternativAdressen_miKopieren"
        Me.cmstAlternativAdressen_miKopieren.ShortcutKeys = System.Windows.Forms.Keys.K Or System.Windows.Forms.Keys.Alt
        Me.cmstAlternativAdressen_miKopieren.Size = New System.Drawing.Size(167, 22)
        Me.cmstAlternativAdressen_miKopieren.Text = "Kopieren"
        Me.cmstAlternativAdressen_miKopieren.ToolTipText = "Stammsatz kopieren und gleichzeitig bearbeiten"
        '
        'cmstAlternativAdressen_miLoeschen
        '
        Me.cmstAlternativAdressen_miLoeschen.Image = My.Resources.Resources.Group_Remove_24
        Me.cmstAlternativAdressen_miLoeschen.Name = "cmstAlternativAdressen_miLoeschen"
        Me.cmstAlternativAdressen_miLoeschen.ShortcutKeys = System.Windows.Forms.Keys.L Or System.Windows.Forms.Keys.Alt
        Me.cmstAlternativAdressen_miLoeschen.Size = New System.Drawing.Size(167, 22)
        Me.cmstAlternativAdressen_miLoeschen.Text = "Löschen"
        Me.cmstAlternativAdressen_miLoeschen.ToolTipText = "Löschen des Stammsatzes"
        '
        'tpKundenpreise
        '
        Me.tpKundenpreise.Controls.Add(Me.gbKundenpreise)
        Me.tpKundenpreise.Location = New System.Drawing.Point(4, 23)
        Me.tpKundenpreise.Name = "tpKundenpreise"
        Me.tpKundenpreise.Padding = New System.Windows.Forms.Padding(3)
        Me.tpKundenpreise.Size = New System.Drawing.Size(425, 469)
        Me.tpKundenpreise.TabIndex = 6
        Me.tpKundenpreise.Text = "Kundenpreise"
        Me.tpKundenpreise.UseVisualStyleBackColor = True
        '
        'gbKundenpreise
        '
        Me.gbKundenpreise.Controls.Add(Me.scGroupedArtikel__KdPreise)
        Me.gbKundenpreise.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbKundenpreise.Location = New System.Drawing.Point(3, 3)
        Me.gbKundenpreise.Name = "gbKundenpreise"
        Me.gbKundenpreise.Padding = New System.Windows.Forms.Padding(5)
        Me.gbKundenpreise.Size = New System.Drawing.Size(419, 463)
        Me.gbKundenpreise.TabIndex = 0
        Me.gbKundenpreise.TabStop = False
        Me.gbKundenpreise.Text = "Kundenpreise"
        '
        'scGroupedArtikel__KdPreise
        '
        Me.scGroupedArtikel__KdPreise.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scGroupedArtikel__KdPreise.Location = New System.Drawing.Point(5, 20)
        Me.scGroupedArtikel__KdPreise.Name = "scGroupedArtikel__KdPreise"
        Me.scGroupedArtikel__KdPreise.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.scGroupedArtikel__KdPreise.Panel1.Controls.Add(Me.gbGroupedArtikel)
        Me.scGroupedArtikel__KdPreise.Panel1MinSize = 100
        Me.scGroupedArtikel__KdPreise.Panel2.Controls.Add(Me.gbKdPreis)
        Me.scGroupedArtikel__KdPreise.Size = New System.Drawing.Size(409, 438)
        Me.scGroupedArtikel__KdPreise.SplitterDistance = 216
        Me.scGroupedArtikel__KdPreise.TabIndex = 2
        '
        'gbGroupedArtikel
        '
        Me.gbGroupedArtikel.Controls.Add(Me.lbxGrouped)
        Me.gbGroupedArtikel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbGroupedArtikel.Location = New System.Drawing.Point(0, 0)
        Me.gbGroupedArtikel.Name = "gbGroupedArtikel"
        Me.gbGroupedArtikel.Padding = New System.Windows.Forms.Padding(5)
        Me.gbGroupedArtikel.Size = New System.Drawing.Size(409, 216)
        Me.gbGroupedArtikel.TabIndex = 1
        Me.gbGroupedArtikel.TabStop = False
        Me.gbGroupedArtikel.Text = "Artikel"
        '
        'lbxGrouped
        '
        Me.lbxGrouped.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbxGrouped.FormattingEnabled = True
        Me.lbxGrouped.ItemHeight = 14
        Me.lbxGrouped.Location = New System.Drawing.Point(5, 20)
        Me.lbxGrouped.Name = "lbxGrouped"
        Me.lbxGrouped.Size = New System.Drawing.Size(399, 191)
        Me.lbxGrouped.TabIndex = 0
        '
        'gbKdPreis
        '
        Me.gbKdPreis.Controls.Add(Me.dgvKundenPreise)
        Me.gbKdPreis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbKdPreis.Location = New System.Drawing.Point(0, 0)
        Me.gbKdPreis.Margin = New System.Windows.Forms.Padding(3, 30, 3, 3)
        Me.gbKdPreis.Name = "gbKdPreis"
        Me.gbKdPreis.Padding = New System.Windows.Forms.Padding(5)
        Me.gbKdPreis.Size = New System.Drawing.Size(409, 218)
        Me.gbKdPreis.TabIndex = 2
        Me.gbKdPreis.TabStop = False
        Me.gbKdPreis.Text = "Preise innerhalb der Artikel"
        '
        'dgvKundenPreise
        '
        Me.dgvKundenPreise.AllowUserToAddRows = False
        Me.dgvKundenPreise.AllowUserToDeleteRows = False
        Me.dgvKundenPreise.AllowUserToOrderColumns = True
        Me.dgvKundenPreise.AllowUserToResizeRows = False
        Me.dgvKundenPreise.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvKundenPreise.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.KP_KundenPreisIdent, Me.KP_AdressenIdent, Me.KP_Adressennummer, Me.KP_ArtikelIdent, Me.KP_Artikelnummer, Me.KP_ArtikelvariantenIdent, Me.KP_QualID1, Me.KP_QualID2, Me.KP_MengeBis, Me.KP_Me, Me.KP_MengeBisString, Me.KP_KundenPreis, Me.KP_GueltigVon, Me.KP_GueltigBis, Me.KP_Sperre, Me.KP_GroupedBezeichnung, Me.KP_GroupedNummer, Me.KP_Aktiv})
        Me.dgvKundenPreise.ContextMenuStrip = Me.cmstKundenPreise
        Me.dgvKundenPreise.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvKundenPreise.Location = New System.Drawing.Point(5, 20)
        Me.dgvKundenPreise.Name = "dgvKundenPreise"
        Me.dgvKundenPreise.ReadOnly = True
        Me.dgvKundenPreise.RowHeadersVisible = False
        Me.dgvKundenPreise.Size = New System.Drawing.Size(399, 193)
        Me.dgvKundenPreise.TabIndex = 0
        '
        'KP_KundenPreisIdent
        '
        Me.KP_KundenPreisIdent.DataPropertyName = "KundenPreisIdent"
        Me.KP_KundenPreisIdent.HeaderText = "KundenPreisIdent"
        Me.KP_KundenPreisIdent.Name = "KP_KundenPreisIdent"
        Me.KP_KundenPreisIdent.ReadOnly = True
        Me.KP_KundenPreisIdent.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.KP_KundenPreisIdent.Visible = False
        '
        'KP_AdressenIdent
        '
        Me.KP_AdressenIdent.DataPropertyName = "AdressenIdent"
        Me.KP_AdressenIdent.HeaderText = "AdressenIdent"
        Me.KP_AdressenIdent.Name = "KP_AdressenIdent"
        Me.KP_AdressenIdent.ReadOnly = True
        Me.KP_AdressenIdent.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.KP_AdressenIdent.Visible = False
        '
        'KP_Adressennummer
        '
        Me.KP_Adressennummer.DataPropertyName = "Adressennummer"
        Me.KP_Adressennummer.HeaderText = "Adressennummer"
        Me.KP_Adressennummer.Name = "KP_Adressennummer"
        Me.KP_Adressennummer.ReadOnly = True
        Me.KP_Adressennummer.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.KP_Adressennummer.Visible = False
        '
        'KP_ArtikelIdent
        '
        Me.KP_ArtikelIdent.DataPropertyName = "ArtikelIdent"
        Me.KP_ArtikelIdent.HeaderText = "ArtikelIdent"
        Me.KP_ArtikelIdent.Name = "KP_ArtikelIdent"
        Me.KP_ArtikelIdent.ReadOnly = True
        Me.KP_ArtikelIdent.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.KP_ArtikelIdent.Visible = False
        '
        'KP_Artikelnummer
        '
        Me.KP_Artikelnummer.DataPropertyName = "Artikelnummer"
        Me.KP_Artikelnummer.HeaderText = "Artikel-Nr."
        Me.KP_Artikelnummer.Name = "KP_Artikelnummer"
        Me.KP_Artikelnummer.ReadOnly = True
        Me.KP_Artikelnummer.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'KP_ArtikelvariantenIdent
        '
        Me.KP_ArtikelvariantenIdent.DataPropertyName = "ArtikelvariantenIdent"
        Me.KP_ArtikelvariantenIdent.HeaderText = "ArtikelvariantenIdent"
        Me.KP_ArtikelvariantenIdent.Name = "KP_ArtikelvariantenIdent"
        Me.KP_ArtikelvariantenIdent.ReadOnly = True
        Me.KP_ArtikelvariantenIdent.Visible = False
        '
        'KP_QualID1
        '
        Me.KP_QualID1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KP_QualID1.DataPropertyName = "QualID1"
        Me.KP_QualID1.HeaderText = "QualID1"
        Me.KP_QualID1.Name = "KP_QualID1"
        Me.KP_QualID1.ReadOnly = True
        Me.KP_QualID1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'KP_QualID2
        '
        Me.KP_QualID2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KP_QualID2.DataPropertyName = "QualID2"
        Me.KP_QualID2.HeaderText = "QualID2"
        Me.KP_QualID2.Name = "KP_QualID2"
        Me.KP_QualID2.ReadOnly = True
        Me.KP_QualID2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.KP_QualID2.Width = 5
        '
        'KP_MengeBis
        '
        Me.KP_MengeBis.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KP_MengeBis.DataPropertyName = "MengeBis"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "N3"
        DataGridViewCellStyle17.NullValue = "weitere"
        Me.KP_MengeBis.DefaultCellStyle = DataGridViewCellStyle17
        Me.KP_MengeBis.HeaderText = "Menge Bis"
        Me.KP_MengeBis.Name = "KP_MengeBis"
        Me.KP_MengeBis.ReadOnly = True
        Me.KP_MengeBis.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.KP_MengeBis.Width = 90
        '
        'KP_Me
        '
        Me.KP_Me.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KP_Me.DataPropertyName = "Me"
        Me.KP_Me.HeaderText = "ME"
        Me.KP_Me.Name = "KP_Me"
        Me.KP_Me.ReadOnly = True
        Me.KP_Me.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.KP_Me.Width = 35
        '
        'KP_MengeBisString
        '
        Me.KP_MengeBisString.DataPropertyName = "MengeBisString"
        Me.KP_MengeBisString.HeaderText = "MengeBisString"
        Me.KP_MengeBisString.Name = "KP_MengeBisString"
        Me.KP_MengeBisString.ReadOnly = True
        Me.KP_MengeBisString.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.KP_MengeBisString.Visible = False
        '
        'KP_KundenPreis
        '
        Me.KP_KundenPreis.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KP_KundenPreis.DataPropertyName = "KundenPreis"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "C4"
        DataGridViewCellStyle18.NullValue = Nothing
        Me.KP_KundenPreis.DefaultCellStyle = DataGridViewCellStyle18
        Me.KP_KundenPreis.HeaderText = "Preis (netto)"
        Me.KP_KundenPreis.Name = "KP_KundenPreis"
        Me.KP_KundenPreis.ReadOnly = True
        Me.KP_KundenPreis.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.KP_KundenPreis.Width = 90
        '
        'KP_GueltigVon
        '
        Me.KP_GueltigVon.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KP_GueltigVon.DataPropertyName = "GueltigVon"
        DataGridViewCellStyle19.Format = "d"
        Me.KP_GueltigVon.DefaultCellStyle = DataGridViewCellStyle19
        Me.KP_GueltigVon.HeaderText = "Gültig von"
        Me.KP_GueltigVon.Name = "KP_GueltigVon"
        Me.KP_GueltigVon.ReadOnly = True
        Me.KP_GueltigVon.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.KP_GueltigVon.Width = 70
        '
        'KP_GueltigBis
        '
        Me.KP_GueltigBis.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KP_GueltigBis.DataPropertyName = "GueltigBis"
        DataGridViewCellStyle20.Format = "d"
        Me.KP_GueltigBis.DefaultCellStyle = DataGridViewCellStyle20
        Me.KP_GueltigBis.HeaderText = "Gültig Bis"
        Me.KP_GueltigBis.Name = "KP_GueltigBis"
        Me.KP_GueltigBis.ReadOnly = True
        Me.KP_GueltigBis.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.KP_GueltigBis.Width = 65
        '
        'KP_Sperre
        '
        Me.KP_Sperre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KP_Sperre.DataPropertyName = "Sperre"
        Me.KP_Sperre.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.KP_Sperre.HeaderText = "Sperre"
        Me.KP_Sperre.Name = "KP_Sperre"
        Me.KP_Sperre.ReadOnly = True
        Me.KP_Sperre.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.KP_Sperre.Width = 50
        '
        'KP_GroupedBezeichnung
        '
        Me.KP_GroupedBezeichnung.DataPropertyName = "GroupedBezeichnung"
        Me.KP_GroupedBezeichnung.HeaderText = "GroupedBezeichnung"
        Me.KP_GroupedBezeichnung.Name = "KP_GroupedBezeichnung"
        Me.KP_GroupedBezeichnung.ReadOnly = True
        Me.KP_GroupedBezeichnung.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.KP_GroupedBezeichnung.Visible = False
        '
        'KP_GroupedNummer
        '
        Me.KP_GroupedNummer.DataPropertyName = "GroupedNummer"
        Me.KP_GroupedNummer.HeaderText = "GroupedNummer"
        Me.KP_GroupedNummer.Name = "KP_GroupedNummer"
        Me.KP_GroupedNummer.ReadOnly = True
        Me.KP_GroupedNummer.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.KP_GroupedNummer.Visible = False
        '
        'KP_Aktiv
        '
        Me.KP_Aktiv.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KP_Aktiv.DataPropertyName = "Aktiv"
        Me.KP_Aktiv.HeaderText = "Aktiv"
        Me.KP_Aktiv.Name = "KP_Aktiv"
        Me.KP_Aktiv.ReadOnly = True
        Me.KP_Aktiv.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.KP_Aktiv.Width = 40
        '
        'cmstKundenPreise
        '
        Me.cmstKundenPreise.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstKundenPreise_miNeu, Me.cmstKundenPreise_miBearbeiten, Me.cmstKundenPreise_miKopieren, Me.cmstKundenPreise_miLoeschen, Me.cmstKundenPreise_Sep1, Me.cmstKundenPreise_miAnzeigeart})
        Me.cmstKundenPreise.Name = "cmstNotizen"
        Me.cmstKundenPreise.Size = New System.Drawing.Size(161, 120)
        '
        'cmstKundenPreise_miNeu
        '
        Me.cmstKundenPreise_miNeu.Enabled = False
        Me.cmstKundenPreise_miNeu.Image = My.Resources.Resources.Coin1_Add_24
        Me.cmstKundenPreise_miNeu.Name = "cmstKundenPreise_miNeu"
        Me.cmstKundenPreise_miNeu.ShortcutKeys = System.Windows.Forms.Keys.N Or System.Windows.Forms.Keys.Alt
        Me.cmstKundenPreise_miNeu.Size = New System.Drawing.Size(160, 22)
        Me.cmstKundenPreise_miNeu.Text = "Neu"
        Me.cmstKundenPreise_miNeu.ToolTipText = "Neu anlegen eines Stammsatzes"
        Me.cmstKundenPreise_miNeu.Visible = False
        '
        'cmstKundenPreise_miBearbeiten
        '
        Me.cmstKundenPreise_miBearbeiten.Image = My.Resources.Resources.Coin1_24
        Me.cmstKundenPreise_miBearbeiten.Name = "cmstKundenPreise_miBearbeiten"
        Me.cmstKundenPreise_miBearbeiten.ShortcutKeys = System.Windows.Forms.Keys.B Or System.Windows.Forms.Keys.Alt
        Me.cmstKundenPreise_miBearbeiten.Size = New System.Drawing.Size(160, 22)
        Me.cmstKundenPreise_miBearbeiten.Text = "Anzeigen"
        Me.cmstKundenPreise_miBearbeiten.ToolTipText = "Bearbeiten des Stammsatzes"
        '
        'cmstKundenPreise_miKopieren
        '
        Me.cmstKundenPreise_miKopieren.Enabled = False
        Me.cmstKundenPreise_miKopieren.Image = My.Resources.Resources.Coins_Copy_24
        Me.cmstKundenPreise_miKopieren.Name = "cmstKundenPreise_miKopieren"
        Me.cmstKundenPreise_miKopieren.ShortcutKeys = System.Windows.Forms.Keys.K Or System.Windows.Forms.Keys.Alt
        Me.cmstKundenPreise_miKopieren.Size = New System.Drawing.Size(160, 22)
        Me.cmstKundenPreise_miKopieren.Text = "Kopieren"
        Me.cmstKundenPreise_miKopieren.ToolTipText = "Stammsatz kopieren und gleichzeitig bearbeiten"
        Me.cmstKundenPreise_miKopieren.Visible = False
        '
        'cmstKundenPreise_miLoeschen
        '
        Me.cmstKundenPreise_miLoeschen.Image = My.Resources.Resources.Coin1_Remove_24
        Me.cmstKundenPreise_miLoeschen.Name = "cmstKundenPreise_miLoeschen"
        Me.cmstKundenPreise_miLoeschen.ShortcutKeys = System.Windows.Forms.Keys.L Or System.Windows.Forms.Keys.Alt
        Me.cmstKundenPreise_miLoeschen.Size = New System.Drawing.Size(160, 22)
        Me.cmstKundenPreise_miLoeschen.Text = "Löschen"
        Me.cmstKundenPreise_miLoeschen.ToolTipText = "Löschen des Stammsatzes"
        '
        'cmstKundenPreise_Sep1
        '
        Me.cmstKundenPreise_Sep1.Name = "cmstKundenPreise_Sep1"
        Me.cmstKundenPreise_Sep1.Size = New System.Drawing.Size(157, 6)
        '
        'cmstKundenPreise_miAnzeigeart
        '
        Me.cmstKundenPreise_miAnzeigeart.Name = "cmstKundenPreise_miAnzeigeart"
        Me.cmstKundenPreise_miAnzeigeart.Size = New System.Drawing.Size(160, 22)
        Me.cmstKundenPreise_miAnzeigeart.Text = "Anzeige ändern"
        Me.cmstKundenPreise_miAnzeigeart.ToolTipText = "Ansicht verändern"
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
        Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.btnOK.Location = New System.Drawing.Point(817, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(76, 26)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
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
        Me.panKopfdaten.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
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
        Me.scKopfdaten.Panel1.Controls.Add(Me.scAdressnrMatchcode)
        Me.scKopfdaten.Panel2.Controls.Add(Me.scKlassifizierungSteuerung)
        Me.scKopfdaten.Size = New System.Drawing.Size(892, 93)
        Me.scKopfdaten.SplitterDistance = 388
        Me.scKopfdaten.TabIndex = 0
        Me.scKopfdaten.TabStop = False
        '
        'scAdressnrMatchcode
        '
        Me.scAdressnrMatchcode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scAdressnrMatchcode.Location = New System.Drawing.Point(0, 0)
        Me.scAdressnrMatchcode.Name = "scAdressnrMatchcode"
        Me.scAdressnrMatchcode.Panel1.Controls.Add(Me.gbAdressennummer)
        Me.scAdressnrMatchcode.Panel2.Controls.Add(Me.gbMatchcode)
        Me.scAdressnrMatchcode.Size = New System.Drawing.Size(388, 93)
        Me.scAdressnrMatchcode.SplitterDistance = 179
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
        Me.gbAdressennummer.Size = New System.Drawing.Size(179, 93)
        Me.gbAdressennummer.TabIndex = 0
        Me.gbAdressennummer.TabStop = False
        Me.gbAdressennummer.Text = "&Adressennummer"
        '
        'btnAdressennummer
        '
        Me.btnAdressennummer.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.btnAdressennummer.Enabled = False
        Me.btnAdressennummer.Location = New System.Drawing.Point(5, 63)
        Me.btnAdressennummer.Name = "btnAdressennummer"
        Me.btnAdressennummer.Size = New System.Drawing.Size(170, 23)
        Me.btnAdressennummer.TabIndex = 0
        Me.btnAdressennummer.TabStop = False
        Me.btnAdressennummer.UseVisualStyleBackColor = True
        '
        '_01txbAdressennummer
        '
        Me._01txbAdressennummer.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me._01txbAdressennummer.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._01txbAdressennummer.Location = New System.Drawing.Point(6, 24)
        Me._01txbAdressennummer.MaxLength = 30
        Me._01txbAdressennummer.Name = "_01txbAdressennummer"
        Me._01txbAdressennummer.Size = New System.Drawing.Size(168, 31)
        Me._01txbAdressennummer.TabIndex = 0
        '
        'gbMatchcode
        '
        Me.gbMatchcode.Controls.Add(Me.btnMatchcode)
        Me.gbMatchcode.Controls.Add(Me._01txbMatchcode)
        Me.gbMatchcode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbMatchcode.Location = New System.Drawing.Point(0, 0)
        Me.gbMatchcode.Name = "gbMatchcode"
        Me.gbMatchcode.Size = New System.Drawing.Size(205, 93)
        Me.gbMatchcode.TabIndex = 0
        Me.gbMatchcode.TabStop = False
        Me.gbMatchcode.Text = "&MatchCode"
        '
        'btnMatchcode
        '
        Me.btnMatchcode.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.btnMatchcode.Enabled = False
        Me.btnMatchcode.Location = New System.Drawing.Point(4, 63)
        Me.btnMatchcode.Name = "btnMatchcode"
        Me.btnMatchcode.Size = New System.Drawing.Size(198, 23)
        Me.btnMatchcode.TabIndex = 2
        Me.btnMatchcode.TabStop = False
        Me.btnMatchcode.UseVisualStyleBackColor = True
        '
        '_01txbMatchcode
        '
        Me._01txbMatchcode.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me._01txbMatchcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._01txbMatchcode.Location = New System.Drawing.Point(5, 24)
        Me._01txbMatchcode.MaxLength = 30
        Me._01txbMatchcode.Name = "_01txbMatchcode"
        Me._01txbMatchcode.Size = New System.Drawing.Size(196, 31)
        Me._01txbMatchcode.TabIndex = 1
        '
        'scKlassifizierungSteuerung
        '
        Me.scKlassifizierungSteuerung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scKlassifizierungSteuerung.Location = New System.Drawing.Point(0, 0)
        Me.scKlassifizierungSteuerung.Name = "scKlassifizierungSteuerung"
        Me.scKlassifizierungSteuerung.Panel1.Controls.Add(Me.gbKlassifizierung)
        Me.scKlassifizierungSteuerung.Panel2.Controls.Add(Me.gbSteuerung)
        Me.scKlassifizierungSteuerung.Panel2Collapsed = True
        Me.scKlassifizierungSteuerung.Size = New System.Drawing.Size(500, 93)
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
        Me.gbKlassifizierung.Size = New System.Drawing.Size(500, 93)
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
        Me.scKlassifizierung.Panel1.Controls.Add(Me.gbFavorit)
        Me.scKlassifizierung.Panel1.Controls.Add(Me.gbAdresstyp)
        Me.scKlassifizierung.Panel1MinSize = 158
        Me.scKlassifizierung.Panel2.Controls.Add(Me.scKlassGruppenFelder)
        Me.scKlassifizierung.Size = New System.Drawing.Size(494, 74)
        Me.scKlassifizierung.SplitterDistance = 166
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
        Me.scKlassGruppenFelder.Panel1.Controls.Add(Me.btnAdressGruppen)
        Me.scKlassGruppenFelder.Panel1.Controls.Add(Me.btnStatus)
        Me.scKlassGruppenFelder.Panel1.Controls.Add(Me.cbAdressGruppe)
        Me.scKlassGruppenFelder.Panel1.Controls.Add(Me.lblGruppe)
        Me.scKlassGruppenFelder.Panel1.Controls.Add(Me.cbAdressStatus)
        Me.scKlassGruppenFelder.Panel1.Controls.Add(Me.lblStatus)
        Me.scKlassGruppenFelder.Panel2.Controls.Add(Me.btnFrei)
        Me.scKlassGruppenFelder.Panel2.Controls.Add(Me.btnFENBETO)
        Me.scKlassGruppenFelder.Panel2.Controls.Add(Me.cbFrei)
        Me.scKlassGruppenFelder.Panel2.Controls.Add(Me.lblFrei)
        Me.scKlassGruppenFelder.Panel2.Controls.Add(Me.cbFENBETO)
        Me.scKlassGruppenFelder.Panel2.Controls.Add(Me.lblSachmermalleiste)
        Me.scKlassGruppenFelder.Size = New System.Drawing.Size(324, 74)
        Me.scKlassGruppenFelder.SplitterDistance = 154
        Me.scKlassGruppenFelder.TabIndex = 0
        Me.scKlassGruppenFelder.TabStop = False
        '
        'btnAdressGruppen
        '
        Me.btnAdressGruppen.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btnAdressGruppen.Location = New System.Drawing.Point(131, 49)
        Me.btnAdressGruppen.Name = "btnAdressGruppen"
        Me.btnAdressGruppen.Size = New System.Drawing.Size(24, 24)
        Me.btnAdressGruppen.TabIndex = 14
        Me.btnAdressGruppen.TabStop = False
        Me.btnAdressGruppen.Text = "..."
        Me.btnAdressGruppen.UseVisualStyleBackColor = True
        '
        'btnStatus
        '
        Me.btnStatus.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btnStatus.Enabled = False
        Me.btnStatus.Location = New System.Drawing.Point(131, 12)
        Me.btnStatus.Name = "btnStatus"
        Me.btnStatus.Size = New System.Drawing.Size(21, 21)
        Me.btnStatus.TabIndex = 13
        Me.btnStatus.TabStop = False
        Me.btnStatus.Text = "..."
        Me.btnStatus.UseVisualStyleBackColor = True
        Me.btnStatus.Visible = False
        '
        'cbAdressGruppe
        '
        Me.cbAdressGruppe.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.cbAdressGruppe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAdressGruppe.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAdressGruppe.FormattingEnabled = True
        Me.cbAdressGruppe.Location = New System.Drawing.Point(3, 50)
        Me.cbAdressGruppe.Name = "cbAdressGruppe"
        Me.cbAdressGruppe.Size = New System.Drawing.Size(125, 22)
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
        Me.cbAdressStatus.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.cbAdressStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAdressStatus.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAdressStatus.FormattingEnabled = True
        Me.cbAdressStatus.Location = New System.Drawing.Point(3, 12)
        Me.cbAdressStatus.Name = "cbAdressStatus"
        Me.cbAdressStatus.Size = New System.Drawing.Size(125, 22)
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
        Me.btnFrei.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btnFrei.Enabled = False
        Me.btnFrei.Location = New System.Drawing.Point(142, 49)
        Me.btnFrei.Name = "btnFrei"
        Me.btnFrei.Size = New System.Drawing.Size(24, 24)
        Me.btnFrei.TabIndex = 18
        Me.btnFrei.TabStop = False
        Me.btnFrei.Text = "..."
        Me.btnFrei.UseVisualStyleBackColor = True
        '
        'btnFENBETO
        '
        Me.btnFENBETO.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btnFENBETO.Enabled = False
        Me.btnFENBETO.Location = New System.Drawing.Point(142, 11)
        Me.btnFENBETO.Name = "btnFENBETO"
        Me.btnFENBETO.Size = New System.Drawing.Size(24, 24)
        Me.btnFENBETO.TabIndex = 17
        Me.btnFENBETO.TabStop = False
        Me.btnFENBETO.Text = "..."
        Me.btnFENBETO.UseVisualStyleBackColor = True
        '
        'cbFrei
        '
        Me.cbFrei.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.cbFrei.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFrei.Enabled = False
        Me.cbFrei.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFrei.FormattingEnabled = True
        Me.cbFrei.Location = New System.Drawing.Point(2, 50)
        Me.cbFrei.Name = "cbFrei"
        Me.cbFrei.Size = New System.Drawing.Size(137, 22)
        Me.cbFrei.TabIndex = 10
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
        Me.cbFENBETO.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.cbFENBETO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFENBETO.Enabled = False
        Me.cbFENBETO.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFENBETO.FormattingEnabled = True
        Me.cbFENBETO.Location = New System.Drawing.Point(2, 12)
        Me.cbFENBETO.Name = "cbFENBETO"
        Me.cbFENBETO.Size = New System.Drawing.Size(136, 22)
        Me.cbFENBETO.TabIndex = 9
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
        Me.panKopf.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
        Me.panKopf.Dock = System.Windows.Forms.DockStyle.Top
        Me.panKopf.Location = New System.Drawing.Point(0, 0)
        Me.panKopf.Name = "panKopf"
        Me.panKopf.Size = New System.Drawing.Size(896, 27)
        Me.panKopf.TabIndex = 0
        Me.panKopf.Visible = False
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip2.Enabled = False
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
        'MenuStrip1
        '
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 25)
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
        'cmstRTB
        '
        Me.cmstRTB.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstRTB_miSchrift, Me.cmstRTB_miFarbe, Me.cmstRTB_miRedo, Me.cmstRTB_miLinks, Me.cmstRTB_miMitte, Me.cmstRTB_miRechts})
        Me.cmstRTB.Name = "cmstRTB"
        Me.cmstRTB.Size = New System.Drawing.Size(176, 136)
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
        'Button1
        '
        Me.Button1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.Button1.Location = New System.Drawing.Point(177, 18)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(23, 23)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "..."
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ComboBox3
        '
        Me.ComboBox3.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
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
        Me.Button2.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.Button2.Location = New System.Drawing.Point(176, 18)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(23, 23)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "..."
        Me.Button2.UseVisualStyleBackColor = True
        '
        'ComboBox4
        '
        Me.ComboBox4.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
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
        'frmAdressenSng
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(896, 716)
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmAdressenSng"
        Me.Text = "Adressen (Kunden) Einzelanzeige"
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
        Me.gbBuchungen.ResumeLayout(False)
        Me.scBuchungen__Leer.Panel1.ResumeLayout(False)
        Me.scBuchungen__Leer.Panel1.PerformLayout()
        CType(Me.scBuchungen__Leer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scBuchungen__Leer.ResumeLayout(False)
        Me.gbPreisgestaltung.ResumeLayout(False)
        Me.scSonderpreis__Kundenpreis.Panel1.ResumeLayout(False)
        Me.scSonderpreis__Kundenpreis.Panel1.PerformLayout()
        Me.scSonderpreis__Kundenpreis.Panel2.ResumeLayout(False)
        CType(Me.scSonderpreis__Kundenpreis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scSonderpreis__Kundenpreis.ResumeLayout(False)
        Me.scStrgSkonto__Provision.Panel1.ResumeLayout(False)
        Me.scStrgSkonto__Provision.Panel2.ResumeLayout(False)
        Me.scStrgSkonto__Provision.Panel2.PerformLayout()
        CType(Me.scStrgSkonto__Provision, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scStrgSkonto__Provision.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.gbSkonto.ResumeLayout(False)
        Me.scSkonto__Leer.Panel1.ResumeLayout(False)
        Me.scSkonto__Leer.Panel1.PerformLayout()
        CType(Me.scSkonto__Leer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scSkonto__Leer.ResumeLayout(False)
        Me.TabMahnung.ResumeLayout(False)
        Me.gbMahnung.ResumeLayout(False)
        Me.gbMahnung.PerformLayout()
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
        Me.tpKundenpreise.ResumeLayout(False)
        Me.gbKundenpreise.ResumeLayout(False)
        Me.scGroupedArtikel__KdPreise.Panel1.ResumeLayout(False)
        Me.scGroupedArtikel__KdPreise.Panel2.ResumeLayout(False)
        CType(Me.scGroupedArtikel__KdPreise, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scGroupedArtikel__KdPreise.ResumeLayout(False)
        Me.gbGroupedArtikel.ResumeLayout(False)
        Me.gbKdPreis.ResumeLayout(False)
        CType(Me.dgvKundenPreise, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmstKundenPreise.ResumeLayout(False)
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
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.cmstRTB.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

End Class
