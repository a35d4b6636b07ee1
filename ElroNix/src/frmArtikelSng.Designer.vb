Partial Class frmArtikelSng
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmArtikelSng))
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.scBasisdaten = New System.Windows.Forms.SplitContainer()
        Me.scArtikelTabs = New System.Windows.Forms.SplitContainer()
        Me.panArtikelBeschreibung = New System.Windows.Forms.Panel()
        Me.gbArtikelBeschreibung = New System.Windows.Forms.GroupBox()
        Me.rtbArtBeschreibung = New System.Windows.Forms.RichTextBox()
        Me.chbDrucken = New System.Windows.Forms.CheckBox()
        Me.panArtikelMe = New System.Windows.Forms.Panel()
        Me.gbArtikelMe = New System.Windows.Forms.GroupBox()
        Me.scMeStd_VK__Rest = New System.Windows.Forms.SplitContainer()
        Me.btnVKMe = New System.Windows.Forms.Button()
        Me.cbVKMe = New System.Windows.Forms.ComboBox()
        Me.lblVerkaufsMe = New System.Windows.Forms.Label()
        Me.scMeStd_EK__Lager = New System.Windows.Forms.SplitContainer()
        Me.btnEKMe = New System.Windows.Forms.Button()
        Me.cbEKMe = New System.Windows.Forms.ComboBox()
        Me.lblEinkaufsMe = New System.Windows.Forms.Label()
        Me.btnLagerMe = New System.Windows.Forms.Button()
        Me.cbLagerMe = New System.Windows.Forms.ComboBox()
        Me.lblLagerMe = New System.Windows.Forms.Label()
        Me.panArtikelMeStaffel = New System.Windows.Forms.Panel()
        Me.gbArtikelMeStaffel = New System.Windows.Forms.GroupBox()
        Me.panMeStaffel = New System.Windows.Forms.Panel()
        Me.scMeStaffel = New System.Windows.Forms.SplitContainer()
        Me.scMeStaffelLinks = New System.Windows.Forms.SplitContainer()
        Me.lbxVon = New System.Windows.Forms.ListBox()
        Me.btnMeEntfernen = New System.Windows.Forms.Button()
        Me.btnMeHinzu = New System.Windows.Forms.Button()
        Me.scMeStaffelRechts = New System.Windows.Forms.SplitContainer()
        Me.lbxZu = New System.Windows.Forms.ListBox()
        Me.chbLagerMe = New System.Windows.Forms.CheckBox()
        Me._03nbAnzahl = New NumericBox.NumericBox()
        Me._03nbVolumen = New NumericBox.NumericBox()
        Me._03nbGewicht = New NumericBox.NumericBox()
        Me._03nbFlaeche = New NumericBox.NumericBox()
        Me.cbAnzahlMeIdentPro = New System.Windows.Forms.ComboBox()
        Me.lblPro = New System.Windows.Forms.Label()
        Me.cbAnzahlMeIdent = New System.Windows.Forms.ComboBox()
        Me.lblAnzahl = New System.Windows.Forms.Label()
        Me.cbVolumenMeIdent = New System.Windows.Forms.ComboBox()
        Me.lblVolumen = New System.Windows.Forms.Label()
        Me.cbGewichtMeIdent = New System.Windows.Forms.ComboBox()
        Me.lblGewicht = New System.Windows.Forms.Label()
        Me.cbFlaecheMeIdent = New System.Windows.Forms.ComboBox()
        Me.lblFlaeche = New System.Windows.Forms.Label()
        Me.chbEKMe = New System.Windows.Forms.CheckBox()
        Me.chbVKMe = New System.Windows.Forms.CheckBox()
        Me.panMeStaffelBezeichnung = New System.Windows.Forms.Panel()
        Me.cbMeStaffelBezeichnung = New System.Windows.Forms.ComboBox()
        Me.panArtikel = New System.Windows.Forms.Panel()
        Me.gbArtikel = New System.Windows.Forms.GroupBox()
        Me.lblSerienbezeichnung = New System.Windows.Forms.Label()
        Me.lblArtikelbesch2 = New System.Windows.Forms.Label()
        Me.lblArtikelbesch1 = New System.Windows.Forms.Label()
        Me.txbSerienbezeichnung = New System.Windows.Forms.TextBox()
        Me.txbArtikelbezeichnung2 = New System.Windows.Forms.TextBox()
        Me.txbArtikelbezeichnung1 = New System.Windows.Forms.TextBox()
        Me.tcAlleZusatzdaten = New System.Windows.Forms.TabControl()
        Me.tpStammdaten = New System.Windows.Forms.TabPage()
        Me.tcStammdaten = New System.Windows.Forms.TabControl()
        Me.tpLager = New System.Windows.Forms.TabPage()
        Me.scArtikelVarianten = New System.Windows.Forms.SplitContainer()
        Me.gbArtikelVarianten = New System.Windows.Forms.GroupBox()
        Me.dgvArtikelVarianten = New System.Windows.Forms.DataGridView()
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
        Me.KurzNameArtikel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KurzNameLieferant = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AV_EKMe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmstArtikelVarianten = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmstArtikelVarianten_miNeu = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstArtikelVarianten_miBearbeiten = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstArtikelVarianten_miKopieren = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstArtikelVarianten_miLoeschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.panUmsatzsteuer = New System.Windows.Forms.Panel()
        Me.cbUmsatzsteuer = New System.Windows.Forms.ComboBox()
        Me.lblUmsatzsteuer = New System.Windows.Forms.Label()
        Me.scLager = New System.Windows.Forms.SplitContainer()
        Me.gbLager = New System.Windows.Forms.GroupBox()
        Me.dgvLager = New System.Windows.Forms.DataGridView()
        Me.LAG_LagerIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LAG_ArtikelIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LAG_QualID1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LAG_QualID2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LAG_LagerMe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LAG_LID1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LAG_LID2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LAG_LID3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LAG_LID4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LAG_LID5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LAG_LagerBestand = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LAG_AusnahmeWert = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LAG_AusnahmeAnzahl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ArtikelvariantenIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LieferantenIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LAG_Sperre = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.cmstLager = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmstLager_miNeu = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstLager_miBearbeiten = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstLager_miKopieren = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstLager_miLoeschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstLager_mi1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmstLager_miLagerDrucken = New System.Windows.Forms.ToolStripMenuItem()
        Me.gbAusnahmen = New System.Windows.Forms.GroupBox()
        Me.dgvLagerAusnahmen = New System.Windows.Forms.DataGridView()
        Me.AUS_LagerAusnahmeIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AUS_LagerIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AUS_Gruppe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AUS_BuchungsIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AUS_Datum1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AUS_Datum2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AUS_LagerWert = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tpInterneArtikelinfo = New System.Windows.Forms.TabPage()
        Me.gbInterneArtikelinfo = New System.Windows.Forms.GroupBox()
        Me.lblArtikelbeschreibung2 = New System.Windows.Forms.Label()
        Me.lblInterneArtikelbeschreibung1 = New System.Windows.Forms.Label()
        Me.gbInterneBeschreibung = New System.Windows.Forms.GroupBox()
        Me.chbDruckenIntern = New System.Windows.Forms.CheckBox()
        Me.rtbInterneArtBeschreibung = New System.Windows.Forms.RichTextBox()
        Me.txbInterneArtikelbezeichnung2 = New System.Windows.Forms.TextBox()
        Me.txbInterneArtikelbezeichnung1 = New System.Windows.Forms.TextBox()
        Me.tpSteuerung = New System.Windows.Forms.TabPage()
        Me.gbSteuerung1 = New System.Windows.Forms.GroupBox()
        Me.gbStrgBuchungen = New System.Windows.Forms.GroupBox()
        Me.chbBuchungUnterbestand = New System.Windows.Forms.CheckBox()
        Me.chbAutoBestandsanpassung = New System.Windows.Forms.CheckBox()
        Me.chbAutoBestellung = New System.Windows.Forms.CheckBox()
        Me.gbStrgLager = New System.Windows.Forms.GroupBox()
        Me.chbLagerhaltig = New System.Windows.Forms.CheckBox()
        Me.gbStrgPreisgestaltung = New System.Windows.Forms.GroupBox()
        Me.scStrgRabatt__Skonto = New System.Windows.Forms.SplitContainer()
        Me.dtpRabattBis = New System.Windows.Forms.DateTimePicker()
        Me.dtpRabattVon = New System.Windows.Forms.DateTimePicker()
        Me.dtxbRabattBis = New DateTextbox()
        Me.lblRabattBis = New System.Windows.Forms.Label()
        Me.dtxbRabattVon = New DateTextbox()
        Me.lblRabattVon = New System.Windows.Forms.Label()
        Me.chbRabatt = New System.Windows.Forms.CheckBox()
        Me.scStrgSkonto__Provision = New System.Windows.Forms.SplitContainer()
        Me.dtpSkontoBis = New System.Windows.Forms.DateTimePicker()
        Me.dtpSkontoVon = New System.Windows.Forms.DateTimePicker()
        Me.dtxbSkontoBis = New DateTextbox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtxbSkontoVon = New DateTextbox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chbSkonto = New System.Windows.Forms.CheckBox()
        Me.dtpProvisionBis = New System.Windows.Forms.DateTimePicker()
        Me.dtpProvisionVon = New System.Windows.Forms.DateTimePicker()
        Me.dtxbProvisionBis = New DateTextbox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dtxbProvisionVon = New DateTextbox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chbProvision = New System.Windows.Forms.CheckBox()
        Me.tpBemerkung = New System.Windows.Forms.TabPage()
        Me.gbBemerkungTab = New System.Windows.Forms.GroupBox()
        Me._10txbBemerkung = New System.Windows.Forms.TextBox()
        Me.tpZusatzinfos = New System.Windows.Forms.TabPage()
        Me.tcZusatzinfos = New System.Windows.Forms.TabControl()
        Me.tpNotizen = New System.Windows.Forms.TabPage()
        Me.gbNotizenArtikel = New System.Windows.Forms.GroupBox()
        Me.dgvNotizen = New System.Windows.Forms.DataGridView()
        Me.NotizenIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AllgemeinIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AdressenNummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NOTArtikelNummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LieferantenNummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Kurznotiz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DatenAnlageAm = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DatenAnlageVon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmstNotizen = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmstNotizen_miNeu = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstNotizen_miBearbeiten = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstNotizen_miKopieren = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstNotizen_miLoeschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstNotizen_sep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmstNotizen_miWVSetzen = New System.Windows.Forms.ToolStripMenuItem()
        Me.tpArtikelPreiseStd = New System.Windows.Forms.TabPage()
        Me.gbArtikelPreiseStd = New System.Windows.Forms.GroupBox()
        Me.dgvArtikelPreiseStd = New System.Windows.Forms.DataGridView()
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
        Me.cmstArtikelPreiseStd = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmstArtikelPreiseStd_miNeu = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstArtikelPreiseStd_miBearbeiten = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstArtikelPreiseStd_miKopieren = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstArtikelPreiseStd_miLoeschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstArtikelPreiseStd_Sep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmstArtikelPreiseStd_miAnzeigeArt = New System.Windows.Forms.ToolStripMenuItem()
        Me.tpArtikelrabatte = New System.Windows.Forms.TabPage()
        Me.gbArtikelrabatte = New System.Windows.Forms.GroupBox()
        Me.gbRabatte = New System.Windows.Forms.GroupBox()
        Me.dgvArtikelRabatte = New System.Windows.Forms.DataGridView()
        Me.AR_ArtikelIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AR_ArtikelRabattIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AR_ArtikelvariantenIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AR_QualID1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AR_MengeBis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AR_MengeBisString = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AR_ME = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AR_ArtikelRabatt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AR_GueltigVon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AR_GueltigBis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AR_Sperre = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.AR_Aktiv = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.AR_MeIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmstArtikelRabatte = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmstArtikelRabatte_miNeu = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstArtikelRabatte_miBearbeiten = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstArtikelRabatte_miKopieren = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstArtikelRabatte_miLoeschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstArtikelRabatte_sep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmstArtikelRabatte_miAnzeigeArt = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstArtikelRabatte_sep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmstArtikelRabatte_miPreisVorschau = New System.Windows.Forms.ToolStripMenuItem()
        Me.gbRabattsteuerung = New System.Windows.Forms.GroupBox()
        Me.cbRabattVerfahren = New System.Windows.Forms.ComboBox()
        Me.lblRabattVerfahren = New System.Windows.Forms.Label()
        Me.scRabattBasis__RabattArt = New System.Windows.Forms.SplitContainer()
        Me.cbRabattBasis = New System.Windows.Forms.ComboBox()
        Me.lblRabattBasis = New System.Windows.Forms.Label()
        Me.cbRabattArt = New System.Windows.Forms.ComboBox()
        Me.lbRabattArt = New System.Windows.Forms.Label()
        Me.tpKundenpreise = New System.Windows.Forms.TabPage()
        Me.gbKundenpreise = New System.Windows.Forms.GroupBox()
        Me.scGroupdAdressen__KdPreise = New System.Windows.Forms.SplitContainer()
        Me.gbGroupedAdressen = New System.Windows.Forms.GroupBox()
        Me.lbxGrouped = New System.Windows.Forms.ListBox()
        Me.gbKdPreise = New System.Windows.Forms.GroupBox()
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
        Me.KP_Aktiv = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.KP_GroupedBezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KP_GroupedNummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmstKundenpreise = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmstKundenpreise_miNeu = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstKundenpreise_miBearbeiten = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstKundenpreise_miKopieren = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstKundenpreise_miLoeschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstKundenpreise_Sep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmstKundenpreise_miAnzeigeArt = New System.Windows.Forms.ToolStripMenuItem()
        Me.tpSonderpreise = New System.Windows.Forms.TabPage()
        Me.gbSonderpreise = New System.Windows.Forms.GroupBox()
        Me.dgvSonderPreise = New System.Windows.Forms.DataGridView()
        Me.SP_ArtikelPreisIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SP_ArtikelIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SP_ArtikelvariantenIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SP_QualID1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SP_QualID2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SP_MengeBis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SP_MengeBisString = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SP_ME = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SP_ArtikelPreis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SP_GueltigVon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SP_GueltigBis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SP_Sperre = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.SP_Aktiv = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.cmstSonderPreise = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmstSonderPreise_miNeu = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstSonderPreise_miBearbeiten = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstSonderPreise_miKopieren = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstSonderPreise_miLoeschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstSonderPreise_Sep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmstSonderPreise_miAnzeigeArt = New System.Windows.Forms.ToolStripMenuItem()
        Me.panGrossschrift = New System.Windows.Forms.Panel()
        Me.lblGrossschrift = New System.Windows.Forms.Label()
        Me.panFuss = New System.Windows.Forms.Panel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.panKopfdaten = New System.Windows.Forms.Panel()
        Me.scKopfdaten = New System.Windows.Forms.SplitContainer()
        Me.scArtikelnrMatchcode = New System.Windows.Forms.SplitContainer()
        Me.gbAdressennummer = New System.Windows.Forms.GroupBox()
        Me.btnArtikelnummer = New System.Windows.Forms.Button()
        Me._01txbArtikelnummer = New System.Windows.Forms.TextBox()
        Me.gbMatchcode = New System.Windows.Forms.GroupBox()
        Me.btnMatchcode = New System.Windows.Forms.Button()
        Me._01txbMatchcode = New System.Windows.Forms.TextBox()
        Me.scKlassifizierungSteuerung = New System.Windows.Forms.SplitContainer()
        Me.gbKlassifizierung = New System.Windows.Forms.GroupBox()
        Me.scKlassifizierung = New System.Windows.Forms.SplitContainer()
        Me.gbMeStaffelAktiv = New System.Windows.Forms.GroupBox()
        Me.rbMeStaffelAktiv_Staffel = New System.Windows.Forms.RadioButton()
        Me.rbMeStaffelAktiv_Standard = New System.Windows.Forms.RadioButton()
        Me.gbDatenbasis = New System.Windows.Forms.GroupBox()
        Me.rbIntern = New System.Windows.Forms.RadioButton()
        Me.rbOriginal = New System.Windows.Forms.RadioButton()
        Me.scKlassGruppenFelder = New System.Windows.Forms.SplitContainer()
        Me.btnGruppe = New System.Windows.Forms.Button()
        Me.btnStatus = New System.Windows.Forms.Button()
        Me.cbWarenGruppe = New System.Windows.Forms.ComboBox()
        Me.lblGruppe = New System.Windows.Forms.Label()
        Me.cbArtikelStatus = New System.Windows.Forms.ComboBox()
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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.cmstMeStaffel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmstMeStaffel_miVKTest = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstMeStaffel_miEKTest = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ttFENBETO = New System.Windows.Forms.ToolTip(Me.components)
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.ttMe = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStripContainer1.BottomToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.TopToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.scBasisdaten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scBasisdaten.Panel2.SuspendLayout()
        Me.scBasisdaten.SuspendLayout()
        CType(Me.scArtikelTabs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scArtikelTabs.Panel1.SuspendLayout()
        Me.scArtikelTabs.Panel2.SuspendLayout()
        Me.scArtikelTabs.SuspendLayout()
        Me.panArtikelBeschreibung.SuspendLayout()
        Me.gbArtikelBeschreibung.SuspendLayout()
        Me.panArtikelMe.SuspendLayout()
        Me.gbArtikelMe.SuspendLayout()
        CType(Me.scMeStd_VK__Rest, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scMeStd_VK__Rest.Panel1.SuspendLayout()
        Me.scMeStd_VK__Rest.Panel2.SuspendLayout()
        Me.scMeStd_VK__Rest.SuspendLayout()
        CType(Me.scMeStd_EK__Lager, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scMeStd_EK__Lager.Panel1.SuspendLayout()
        Me.scMeStd_EK__Lager.Panel2.SuspendLayout()
        Me.scMeStd_EK__Lager.SuspendLayout()
        Me.panArtikelMeStaffel.SuspendLayout()
        Me.gbArtikelMeStaffel.SuspendLayout()
        Me.panMeStaffel.SuspendLayout()
        CType(Me.scMeStaffel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scMeStaffel.Panel1.SuspendLayout()
        Me.scMeStaffel.Panel2.SuspendLayout()
        Me.scMeStaffel.SuspendLayout()
        CType(Me.scMeStaffelLinks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scMeStaffelLinks.Panel1.SuspendLayout()
        Me.scMeStaffelLinks.Panel2.SuspendLayout()
        Me.scMeStaffelLinks.SuspendLayout()
        CType(Me.scMeStaffelRechts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scMeStaffelRechts.Panel1.SuspendLayout()
        Me.scMeStaffelRechts.Panel2.SuspendLayout()
        Me.scMeStaffelRechts.SuspendLayout()
        Me.panMeStaffelBezeichnung.SuspendLayout()
        Me.panArtikel.SuspendLayout()
        Me.gbArtikel.SuspendLayout()
        Me.tcAlleZusatzdaten.SuspendLayout()
        Me.tpStammdaten.SuspendLayout()
        Me.tcStammdaten.SuspendLayout()
        Me.tpLager.SuspendLayout()
        CType(Me.scArtikelVarianten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scArtikelVarianten.Panel1.SuspendLayout()
        Me.scArtikelVarianten.Panel2.SuspendLayout()
        Me.scArtikelVarianten.SuspendLayout()
        Me.gbArtikelVarianten.SuspendLayout()
        CType(Me.dgvArtikelVarianten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmstArtikelVarianten.SuspendLayout()
        Me.panUmsatzsteuer.SuspendLayout()
        CType(Me.scLager, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scLager.Panel1.SuspendLayout()
        Me.scLager.Panel2.SuspendLayout()
        Me.scLager.SuspendLayout()
        Me.gbLager.SuspendLayout()
        CType(Me.dgvLager, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmstLager.SuspendLayout()
        Me.gbAusnahmen.SuspendLayout()
        CType(Me.dgvLagerAusnahmen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpInterneArtikelinfo.SuspendLayout()
        Me.gbInterneArtikelinfo.SuspendLayout()
        Me.gbInterneBeschreibung.SuspendLayout()
        Me.tpSteuerung.SuspendLayout()
        Me.gbSteuerung1.SuspendLayout()
        Me.gbStrgBuchungen.SuspendLayout()
        Me.gbStrgLager.SuspendLayout()
        Me.gbStrgPreisgestaltung.SuspendLayout()
        CType(Me.scStrgRabatt__Skonto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scStrgRabatt__Skonto.Panel1.SuspendLayout()
        Me.scStrgRabatt__Skonto.Panel2.SuspendLayout()
        Me.scStrgRabatt__Skonto.SuspendLayout()
        CType(Me.scStrgSkonto__Provision, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scStrgSkonto__Provision.Panel1.SuspendLayout()
        Me.scStrgSkonto__Provision.Panel2.SuspendLayout()
        Me.scStrgSkonto__Provision.SuspendLayout()
        Me.tpBemerkung.SuspendLayout()
        Me.gbBemerkungTab.SuspendLayout()
        Me.tpZusatzinfos.SuspendLayout()
        Me.tcZusatzinfos.SuspendLayout()
        Me.tpNotizen.SuspendLayout()
        Me.gbNotizenArtikel.SuspendLayout()
        CType(Me.dgvNotizen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmstNotizen.SuspendLayout()
        Me.tpArtikelPreiseStd.SuspendLayout()
        Me.gbArtikelPreiseStd.SuspendLayout()
        CType(Me.dgvArtikelPreiseStd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmstArtikelPreiseStd.SuspendLayout()
        Me.tpArtikelrabatte.SuspendLayout()
        Me.gbArtikelrabatte.SuspendLayout()
        Me.gbRabatte.SuspendLayout()
        CType(Me.dgvArtikelRabatte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmstArtikelRabatte.SuspendLayout()
        Me.gbRabattsteuerung.SuspendLayout()
        CType(Me.scRabattBasis__RabattArt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scRabattBasis__RabattArt.Panel1.SuspendLayout()
        Me.scRabattBasis__RabattArt.Panel2.SuspendLayout()
        Me.scRabattBasis__RabattArt.SuspendLayout()
        Me.tpKundenpreise.SuspendLayout()
        Me.gbKundenpreise.SuspendLayout()
        CType(Me.scGroupdAdressen__KdPreise, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scGroupdAdressen__KdPreise.Panel1.SuspendLayout()
        Me.scGroupdAdressen__KdPreise.Panel2.SuspendLayout()
        Me.scGroupdAdressen__KdPreise.SuspendLayout()
        Me.gbGroupedAdressen.SuspendLayout()
        Me.gbKdPreise.SuspendLayout()
        CType(Me.dgvKundenPreise, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmstKundenpreise.SuspendLayout()
        Me.tpSonderpreise.SuspendLayout()
        Me.gbSonderpreise.SuspendLayout()
        CType(Me.dgvSonderPreise, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmstSonderPreise.SuspendLayout()
        Me.panGrossschrift.SuspendLayout()
        Me.panFuss.SuspendLayout()
        Me.panKopfdaten.SuspendLayout()
        CType(Me.scKopfdaten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scKopfdaten.Panel1.SuspendLayout()
        Me.scKopfdaten.Panel2.SuspendLayout()
        Me.scKopfdaten.SuspendLayout()
        CType(Me.scArtikelnrMatchcode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scArtikelnrMatchcode.Panel1.SuspendLayout()
        Me.scArtikelnrMatchcode.Panel2.SuspendLayout()
        Me.scArtikelnrMatchcode.SuspendLayout()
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
        Me.gbMeStaffelAktiv.SuspendLayout()
        Me.gbDatenbasis.SuspendLayout()
        CType(Me.scKlassGruppenFelder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scKlassGruppenFelder.Panel1.SuspendLayout()
        Me.scKlassGruppenFelder.Panel2.SuspendLayout()
        Me.scKlassGruppenFelder.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.cmstMeStaffel.SuspendLayout()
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
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(896, 740)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.Size = New System.Drawing.Size(896, 762)
        Me.ToolStripContainer1.TabIndex = 0
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        '
        'ToolStripContainer1.TopToolStripPanel
        '
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.MenuStrip1)
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.ToolStrip1)
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.ToolStrip2)
        Me.ToolStripContainer1.TopToolStripPanel.Enabled = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 0)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(896, 22)
        Me.StatusStrip1.TabIndex = 0
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(121, 17)
        Me.ToolStripStatusLabel1.Text = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Visible = False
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
        Me.scBasisdaten.Panel2.Controls.Add(Me.scArtikelTabs)
        Me.scBasisdaten.Panel2.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.scBasisdaten.Size = New System.Drawing.Size(896, 560)
        Me.scBasisdaten.TabIndex = 4
        Me.scBasisdaten.TabStop = False
        '
        'scArtikelTabs
        '
        Me.scArtikelTabs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scArtikelTabs.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.scArtikelTabs.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.scArtikelTabs.Location = New System.Drawing.Point(3, 0)
        Me.scArtikelTabs.Name = "scArtikelTabs"
        '
        'scArtikelTabs.Panel1
        '
        Me.scArtikelTabs.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.scArtikelTabs.Panel1.Controls.Add(Me.panArtikelBeschreibung)
        Me.scArtikelTabs.Panel1.Controls.Add(Me.panArtikelMe)
        Me.scArtikelTabs.Panel1.Controls.Add(Me.panArtikelMeStaffel)
        Me.scArtikelTabs.Panel1.Controls.Add(Me.panArtikel)
        '
        'scArtikelTabs.Panel2
        '
        Me.scArtikelTabs.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.scArtikelTabs.Panel2.Controls.Add(Me.tcAlleZusatzdaten)
        Me.scArtikelTabs.Size = New System.Drawing.Size(890, 557)
        Me.scArtikelTabs.SplitterDistance = 445
        Me.scArtikelTabs.TabIndex = 0
        Me.scArtikelTabs.TabStop = False
        '
        'panArtikelBeschreibung
        '
        Me.panArtikelBeschreibung.Controls.Add(Me.gbArtikelBeschreibung)
        Me.panArtikelBeschreibung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panArtikelBeschreibung.Location = New System.Drawing.Point(0, 158)
        Me.panArtikelBeschreibung.Name = "panArtikelBeschreibung"
        Me.panArtikelBeschreibung.Size = New System.Drawing.Size(445, 139)
        Me.panArtikelBeschreibung.TabIndex = 2
        Me.panArtikelBeschreibung.TabStop = True
        '
        'gbArtikelBeschreibung
        '
        Me.gbArtikelBeschreibung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gbArtikelBeschreibung.Controls.Add(Me.rtbArtBeschreibung)
        Me.gbArtikelBeschreibung.Controls.Add(Me.chbDrucken)
        Me.gbArtikelBeschreibung.Location = New System.Drawing.Point(0, 0)
        Me.gbArtikelBeschreibung.Name = "gbArtikelBeschreibung"
        Me.gbArtikelBeschreibung.Padding = New System.Windows.Forms.Padding(5)
        Me.gbArtikelBeschreibung.Size = New System.Drawing.Size(445, 136)
        Me.gbArtikelBeschreibung.TabIndex = 1
        Me.gbArtikelBeschreibung.TabStop = False
        Me.gbArtikelBeschreibung.Text = "Artikel-Beschreibung"
        '
        'rtbArtBeschreibung
        '
        Me.rtbArtBeschreibung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rtbArtBeschreibung.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbArtBeschreibung.Location = New System.Drawing.Point(6, 25)
        Me.rtbArtBeschreibung.Name = "rtbArtBeschreibung"
        Me.rtbArtBeschreibung.ShowSelectionMargin = True
        Me.rtbArtBeschreibung.Size = New System.Drawing.Size(369, 106)
        Me.rtbArtBeschreibung.TabIndex = 14
        Me.rtbArtBeschreibung.Text = ""
        Me.rtbArtBeschreibung.WordWrap = False
        '
        'chbDrucken
        '
        Me.chbDrucken.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbDrucken.AutoSize = True
        Me.chbDrucken.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chbDrucken.Location = New System.Drawing.Point(381, 25)
        Me.chbDrucken.Name = "chbDrucken"
        Me.chbDrucken.Size = New System.Drawing.Size(57, 33)
        Me.chbDrucken.TabIndex = 15
        Me.chbDrucken.Text = "Drucken"
        Me.chbDrucken.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chbDrucken.UseVisualStyleBackColor = True
        '
        'panArtikelMe
        '
        Me.panArtikelMe.Controls.Add(Me.gbArtikelMe)
        Me.panArtikelMe.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panArtikelMe.Location = New System.Drawing.Point(0, 297)
        Me.panArtikelMe.Name = "panArtikelMe"
        Me.panArtikelMe.Size = New System.Drawing.Size(445, 64)
        Me.panArtikelMe.TabIndex = 2
        '
        'gbArtikelMe
        '
        Me.gbArtikelMe.Controls.Add(Me.scMeStd_VK__Rest)
        Me.gbArtikelMe.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbArtikelMe.Location = New System.Drawing.Point(0, 0)
        Me.gbArtikelMe.Name = "gbArtikelMe"
        Me.gbArtikelMe.Padding = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.gbArtikelMe.Size = New System.Drawing.Size(445, 64)
        Me.gbArtikelMe.TabIndex = 2
        Me.gbArtikelMe.TabStop = False
        Me.gbArtikelMe.Text = "Mengeneinheiten Standard"
        '
        'scMeStd_VK__Rest
        '
        Me.scMeStd_VK__Rest.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scMeStd_VK__Rest.Location = New System.Drawing.Point(3, 15)
        Me.scMeStd_VK__Rest.Name = "scMeStd_VK__Rest"
        '
        'scMeStd_VK__Rest.Panel1
        '
        Me.scMeStd_VK__Rest.Panel1.Controls.Add(Me.btnVKMe)
        Me.scMeStd_VK__Rest.Panel1.Controls.Add(Me.cbVKMe)
        Me.scMeStd_VK__Rest.Panel1.Controls.Add(Me.lblVerkaufsMe)
        '
        'scMeStd_VK__Rest.Panel2
        '
        Me.scMeStd_VK__Rest.Panel2.Controls.Add(Me.scMeStd_EK__Lager)
        Me.scMeStd_VK__Rest.Size = New System.Drawing.Size(439, 46)
        Me.scMeStd_VK__Rest.SplitterDistance = 161
        Me.scMeStd_VK__Rest.TabIndex = 0
        Me.scMeStd_VK__Rest.TabStop = False
        '
        'btnVKMe
        '
        Me.btnVKMe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVKMe.Location = New System.Drawing.Point(136, 18)
        Me.btnVKMe.Name = "btnVKMe"
        Me.btnVKMe.Size = New System.Drawing.Size(24, 24)
        Me.btnVKMe.TabIndex = 17
        Me.btnVKMe.TabStop = False
        Me.btnVKMe.Text = "..."
        Me.btnVKMe.UseVisualStyleBackColor = True
        '
        'cbVKMe
        '
        Me.cbVKMe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbVKMe.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cbVKMe.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbVKMe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbVKMe.DropDownWidth = 150
        Me.cbVKMe.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbVKMe.FormattingEnabled = True
        Me.cbVKMe.Location = New System.Drawing.Point(2, 19)
        Me.cbVKMe.Name = "cbVKMe"
        Me.cbVKMe.Size = New System.Drawing.Size(133, 22)
        Me.cbVKMe.TabIndex = 16
        Me.ttMe.SetToolTip(Me.cbVKMe, resources.GetString("cbVKMe.ToolTip"))
        '
        'lblVerkaufsMe
        '
        Me.lblVerkaufsMe.AutoSize = True
        Me.lblVerkaufsMe.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVerkaufsMe.Location = New System.Drawing.Point(3, 2)
        Me.lblVerkaufsMe.Name = "lblVerkaufsMe"
        Me.lblVerkaufsMe.Size = New System.Drawing.Size(67, 13)
        Me.lblVerkaufsMe.TabIndex = 13
        Me.lblVerkaufsMe.Text = "Verkaufs-ME"
        '
        'scMeStd_EK__Lager
        '
        Me.scMeStd_EK__Lager.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scMeStd_EK__Lager.Location = New System.Drawing.Point(0, 0)
        Me.scMeStd_EK__Lager.Name = "scMeStd_EK__Lager"
        '
        'scMeStd_EK__Lager.Panel1
        '
        Me.scMeStd_EK__Lager.Panel1.Controls.Add(Me.btnEKMe)
        Me.scMeStd_EK__Lager.Panel1.Controls.Add(Me.cbEKMe)
        Me.scMeStd_EK__Lager.Panel1.Controls.Add(Me.lblEinkaufsMe)
        '
        'scMeStd_EK__Lager.Panel2
        '
        Me.scMeStd_EK__Lager.Panel2.Controls.Add(Me.btnLagerMe)
        Me.scMeStd_EK__Lager.Panel2.Controls.Add(Me.cbLagerMe)
        Me.scMeStd_EK__Lager.Panel2.Controls.Add(Me.lblLagerMe)
        Me.scMeStd_EK__Lager.Size = New System.Drawing.Size(274, 46)
        Me.scMeStd_EK__Lager.SplitterDistance = 133
        Me.scMeStd_EK__Lager.TabIndex = 0
        Me.scMeStd_EK__Lager.TabStop = False
        '
        'btnEKMe
        '
        Me.btnEKMe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEKMe.Location = New System.Drawing.Point(108, 18)
        Me.btnEKMe.Name = "btnEKMe"
        Me.btnEKMe.Size = New System.Drawing.Size(24, 24)
        Me.btnEKMe.TabIndex = 19
        Me.btnEKMe.TabStop = False
        Me.btnEKMe.Text = "..."
        Me.btnEKMe.UseVisualStyleBackColor = True
        '
        'cbEKMe
        '
        Me.cbEKMe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbEKMe.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cbEKMe.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbEKMe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEKMe.DropDownWidth = 150
        Me.cbEKMe.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbEKMe.FormattingEnabled = True
        Me.cbEKMe.Location = New System.Drawing.Point(1, 19)
        Me.cbEKMe.Name = "cbEKMe"
        Me.cbEKMe.Size = New System.Drawing.Size(105, 22)
        Me.cbEKMe.TabIndex = 18
        Me.ttMe.SetToolTip(Me.cbEKMe, resources.GetString("cbEKMe.ToolTip"))
        '
        'lblEinkaufsMe
        '
        Me.lblEinkaufsMe.AutoSize = True
        Me.lblEinkaufsMe.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEinkaufsMe.Location = New System.Drawing.Point(3, 2)
        Me.lblEinkaufsMe.Name = "lblEinkaufsMe"
        Me.lblEinkaufsMe.Size = New System.Drawing.Size(65, 13)
        Me.lblEinkaufsMe.TabIndex = 20
        Me.lblEinkaufsMe.Text = "Einkaufs-ME"
        '
        'btnLagerMe
        '
        Me.btnLagerMe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLagerMe.Location = New System.Drawing.Point(110, 18)
        Me.btnLagerMe.Name = "btnLagerMe"
        Me.btnLagerMe.Size = New System.Drawing.Size(24, 24)
        Me.btnLagerMe.TabIndex = 21
        Me.btnLagerMe.TabStop = False
        Me.btnLagerMe.Text = "..."
        Me.btnLagerMe.UseVisualStyleBackColor = True
        '
        'cbLagerMe
        '
        Me.cbLagerMe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbLagerMe.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cbLagerMe.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbLagerMe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbLagerMe.DropDownWidth = 150
        Me.cbLagerMe.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbLagerMe.FormattingEnabled = True
        Me.cbLagerMe.Location = New System.Drawing.Point(1, 19)
        Me.cbLagerMe.Name = "cbLagerMe"
        Me.cbLagerMe.Size = New System.Drawing.Size(106, 22)
        Me.cbLagerMe.TabIndex = 20
        Me.ttMe.SetToolTip(Me.cbLagerMe, resources.GetString("cbLagerMe.ToolTip"))
        '
        'lblLagerMe
        '
        Me.lblLagerMe.AutoSize = True
        Me.lblLagerMe.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLagerMe.Location = New System.Drawing.Point(3, 2)
        Me.lblLagerMe.Name = "lblLagerMe"
        Me.lblLagerMe.Size = New System.Drawing.Size(52, 13)
        Me.lblLagerMe.TabIndex = 20
        Me.lblLagerMe.Text = "Lager-ME"
        '
        'panArtikelMeStaffel
        '
        Me.panArtikelMeStaffel.Controls.Add(Me.gbArtikelMeStaffel)
        Me.panArtikelMeStaffel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panArtikelMeStaffel.Location = New System.Drawing.Point(0, 361)
        Me.panArtikelMeStaffel.Name = "panArtikelMeStaffel"
        Me.panArtikelMeStaffel.Size = New System.Drawing.Size(445, 196)
        Me.panArtikelMeStaffel.TabIndex = 1
        '
        'gbArtikelMeStaffel
        '
        Me.gbArtikelMeStaffel.Controls.Add(Me.panMeStaffel)
        Me.gbArtikelMeStaffel.Controls.Add(Me.panMeStaffelBezeichnung)
        Me.gbArtikelMeStaffel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbArtikelMeStaffel.Location = New System.Drawing.Point(0, 0)
        Me.gbArtikelMeStaffel.Name = "gbArtikelMeStaffel"
        Me.gbArtikelMeStaffel.Size = New System.Drawing.Size(445, 196)
        Me.gbArtikelMeStaffel.TabIndex = 3
        Me.gbArtikelMeStaffel.TabStop = False
        Me.gbArtikelMeStaffel.Text = "Mengeneinheiten Staffel"
        '
        'panMeStaffel
        '
        Me.panMeStaffel.AutoScroll = True
        Me.panMeStaffel.Controls.Add(Me.scMeStaffel)
        Me.panMeStaffel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panMeStaffel.Location = New System.Drawing.Point(3, 41)
        Me.panMeStaffel.Name = "panMeStaffel"
        Me.panMeStaffel.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.panMeStaffel.Size = New System.Drawing.Size(439, 152)
        Me.panMeStaffel.TabIndex = 1
        '
        'scMeStaffel
        '
        Me.scMeStaffel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.scMeStaffel.Location = New System.Drawing.Point(3, 3)
        Me.scMeStaffel.Margin = New System.Windows.Forms.Padding(0)
        Me.scMeStaffel.Name = "scMeStaffel"
        '
        'scMeStaffel.Panel1
        '
        Me.scMeStaffel.Panel1.Controls.Add(Me.scMeStaffelLinks)
        '
        'scMeStaffel.Panel2
        '
        Me.scMeStaffel.Panel2.Controls.Add(Me.scMeStaffelRechts)
        Me.scMeStaffel.Size = New System.Drawing.Size(436, 149)
        Me.scMeStaffel.SplitterDistance = 149
        Me.scMeStaffel.TabIndex = 0
        Me.scMeStaffel.TabStop = False
        '
        'scMeStaffelLinks
        '
        Me.scMeStaffelLinks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scMeStaffelLinks.Location = New System.Drawing.Point(0, 0)
        Me.scMeStaffelLinks.Margin = New System.Windows.Forms.Padding(0)
        Me.scMeStaffelLinks.Name = "scMeStaffelLinks"
        '
        'scMeStaffelLinks.Panel1
        '
        Me.scMeStaffelLinks.Panel1.Controls.Add(Me.lbxVon)
        '
        'scMeStaffelLinks.Panel2
        '
        Me.scMeStaffelLinks.Panel2.Controls.Add(Me.btnMeEntfernen)
        Me.scMeStaffelLinks.Panel2.Controls.Add(Me.btnMeHinzu)
        Me.scMeStaffelLinks.Size = New System.Drawing.Size(149, 149)
        Me.scMeStaffelLinks.SplitterDistance = 107
        Me.scMeStaffelLinks.TabIndex = 23
        Me.scMeStaffelLinks.TabStop = False
        '
        'lbxVon
        '
        Me.lbxVon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbxVon.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbxVon.FormattingEnabled = True
        Me.lbxVon.HorizontalScrollbar = True
        Me.lbxVon.ItemHeight = 14
        Me.lbxVon.Location = New System.Drawing.Point(0, 0)
        Me.lbxVon.Name = "lbxVon"
        Me.lbxVon.Size = New System.Drawing.Size(107, 149)
        Me.lbxVon.TabIndex = 24
        '
        'btnMeEntfernen
        '
        Me.btnMeEntfernen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMeEntfernen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMeEntfernen.Image = My.Resources.Resources.Back
        Me.btnMeEntfernen.Location = New System.Drawing.Point(0, 72)
        Me.btnMeEntfernen.Name = "btnMeEntfernen"
        Me.btnMeEntfernen.Size = New System.Drawing.Size(34, 34)
        Me.btnMeEntfernen.TabIndex = 21
        Me.btnMeEntfernen.UseVisualStyleBackColor = True
        '
        'btnMeHinzu
        '
        Me.btnMeHinzu.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMeHinzu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMeHinzu.Image = My.Resources.Resources.Forward
        Me.btnMeHinzu.Location = New System.Drawing.Point(0, 37)
        Me.btnMeHinzu.Name = "btnMeHinzu"
        Me.btnMeHinzu.Size = New System.Drawing.Size(34, 34)
        Me.btnMeHinzu.TabIndex = 20
        Me.btnMeHinzu.UseVisualStyleBackColor = True
        '
        'scMeStaffelRechts
        '
        Me.scMeStaffelRechts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scMeStaffelRechts.Location = New System.Drawing.Point(0, 0)
        Me.scMeStaffelRechts.Margin = New System.Windows.Forms.Padding(0)
        Me.scMeStaffelRechts.Name = "scMeStaffelRechts"
        '
        'scMeStaffelRechts.Panel1
        '
        Me.scMeStaffelRechts.Panel1.Controls.Add(Me.lbxZu)
        '
        'scMeStaffelRechts.Panel2
        '
        Me.scMeStaffelRechts.Panel2.AutoScroll = True
        Me.scMeStaffelRechts.Panel2.Controls.Add(Me.chbLagerMe)
        Me.scMeStaffelRechts.Panel2.Controls.Add(Me._03nbAnzahl)
        Me.scMeStaffelRechts.Panel2.Controls.Add(Me._03nbVolumen)
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
    End Sub

End Class
