Partial Class frmBuchungsDetailsSng
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tscBasis = New System.Windows.Forms.ToolStripContainer()
        Me.sstDokumente = New System.Windows.Forms.StatusStrip()
        Me.tcDaten = New System.Windows.Forms.TabControl()
        Me.tpDetails = New System.Windows.Forms.TabPage()
        Me.scArtikel__Buchung = New System.Windows.Forms.SplitContainer()
        Me.gbArtikeldaten = New System.Windows.Forms.GroupBox()
        Me.gbArtikel = New System.Windows.Forms.GroupBox()
        Me.scArtikel__Ctrl = New System.Windows.Forms.SplitContainer()
        Me.scAdressenKK__ArtNrLief = New System.Windows.Forms.SplitContainer()
        Me.lblLieferant = New System.Windows.Forms.Label()
        Me.txbAdressenKK = New System.Windows.Forms.TextBox()
        Me.lblArtNrLief = New System.Windows.Forms.Label()
        Me.txbArtikelNrLieferant = New System.Windows.Forms.TextBox()
        Me.gbMerkmaleDokument = New System.Windows.Forms.GroupBox()
        Me.rtbMerkmale = New System.Windows.Forms.RichTextBox()
        Me.panArtikelbez = New System.Windows.Forms.Panel()
        Me.lblArtikelbezeichnung2 = New System.Windows.Forms.Label()
        Me.lblArtikelbezeichnung1 = New System.Windows.Forms.Label()
        Me.txbArtikelbezeichnung2 = New System.Windows.Forms.TextBox()
        Me.txbArtikelbezeichnung1 = New System.Windows.Forms.TextBox()
        Me.chbBestandAngepasst = New System.Windows.Forms.CheckBox()
        Me.chbDruckenMerkmale = New System.Windows.Forms.CheckBox()
        Me.chbAlternativProdukt = New System.Windows.Forms.CheckBox()
        Me.gbDatenbasis = New System.Windows.Forms.GroupBox()
        Me.rbIntern = New System.Windows.Forms.RadioButton()
        Me.rbOriginal = New System.Windows.Forms.RadioButton()
        Me.gbLager = New System.Windows.Forms.GroupBox()
        Me.scLID1__LID2 = New System.Windows.Forms.SplitContainer()
        Me.txbLID1 = New System.Windows.Forms.TextBox()
        Me.lblLID1 = New System.Windows.Forms.Label()
        Me.scLID2__LID3 = New System.Windows.Forms.SplitContainer()
        Me.txbLID2 = New System.Windows.Forms.TextBox()
        Me.lblLID2 = New System.Windows.Forms.Label()
        Me.scLID3__LID4 = New System.Windows.Forms.SplitContainer()
        Me.txbLID3 = New System.Windows.Forms.TextBox()
        Me.lblLID3 = New System.Windows.Forms.Label()
        Me.scLID4__LID5 = New System.Windows.Forms.SplitContainer()
        Me.txbLID4 = New System.Windows.Forms.TextBox()
        Me.lblLID4 = New System.Windows.Forms.Label()
        Me.txbLID5 = New System.Windows.Forms.TextBox()
        Me.lblLID5 = New System.Windows.Forms.Label()
        Me.gbReferenzen = New System.Windows.Forms.GroupBox()
        Me.panPosition = New System.Windows.Forms.Panel()
        Me.scUG__Artikelnummer = New System.Windows.Forms.SplitContainer()
        Me.txbPosition = New System.Windows.Forms.TextBox()
        Me.lblUG = New System.Windows.Forms.Label()
        Me.scArtikelnummer__QualID1 = New System.Windows.Forms.SplitContainer()
        Me.cbArtikelIdent = New System.Windows.Forms.ComboBox()
        Me.cmstArtikelnummer = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmstArtikelnummer_miUebersicht = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstArtikelnummer_miNeu = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstArtikelnummer_miAnzeigen = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstArtikelnummer_Sep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmstArtikelnummer_miUebersichtAV = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblArtikelnummer = New System.Windows.Forms.Label()
        Me.scQualID1__QualID2 = New System.Windows.Forms.SplitContainer()
        Me.txbQualID1 = New System.Windows.Forms.TextBox()
        Me.lblQualID1 = New System.Windows.Forms.Label()
        Me.txbQualID2 = New System.Windows.Forms.TextBox()
        Me.cmstQualID2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmstQualID2_miAktivieren = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblQualID2 = New System.Windows.Forms.Label()
        Me.panHG = New System.Windows.Forms.Panel()
        Me.cbHGKennung = New System.Windows.Forms.ComboBox()
        Me.cmstHauptgruppe = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmstHauptgruppe_miNeu = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstHauptgruppe_miBearbeiten = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstHauptgruppe_miLoeschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblHGKennung = New System.Windows.Forms.Label()
        Me.cbHG = New System.Windows.Forms.ComboBox()
        Me.lblHGText = New System.Windows.Forms.Label()
        Me.gbBuchungsdaten = New System.Windows.Forms.GroupBox()
        Me.gbPreise = New System.Windows.Forms.GroupBox()
        Me.scVKPreise_Waehrung = New System.Windows.Forms.SplitContainer()
        Me.nbMwstSatz = New NumericBox.NumericBox()
        Me.lblUmsatzsteuer = New System.Windows.Forms.Label()
        Me._02nbPreisGesamt = New NumericBox.NumericBox()
        Me._02lblGesamtPreis = New System.Windows.Forms.Label()
        Me.nbVerkaufsPreis = New NumericBox.NumericBox()
        Me.lblVerkaufsPreis = New System.Windows.Forms.Label()
        Me.lblVKPreis_Waehrung = New System.Windows.Forms.Label()
        Me.lblMwst_Prozent = New System.Windows.Forms.Label()
        Me._05lblGesamtPreis_Waehrung = New System.Windows.Forms.Label()
        Me.panRabatttyp = New System.Windows.Forms.Panel()
        Me.cbPEVerfahren = New System.Windows.Forms.ComboBox()
        Me.cbPEGruppe = New System.Windows.Forms.ComboBox()
        Me.lblPEVerfahren = New System.Windows.Forms.Label()
        Me.lblPEGruppe = New System.Windows.Forms.Label()
        Me.scPreise__Waehrung = New System.Windows.Forms.SplitContainer()
        Me.nbRabatt = New NumericBox.NumericBox()
        Me.lblRabatt = New System.Windows.Forms.Label()
        Me.nbPreisSTD = New NumericBox.NumericBox()
        Me.lblStandardPreis = New System.Windows.Forms.Label()
        Me.lblPreisSTD_Waehrung = New System.Windows.Forms.Label()
        Me.cbRabattArt = New System.Windows.Forms.ComboBox()
        Me.lblRabattArt = New System.Windows.Forms.Label()
        Me.gbBestaende = New System.Windows.Forms.GroupBox()
        Me.panBestaende = New System.Windows.Forms.Panel()
        Me.scBestaende__ME = New System.Windows.Forms.SplitContainer()
        Me.nbBuchMenge = New NumericBox.NumericBox()
        Me.lblBuchMenge = New System.Windows.Forms.Label()
        Me.nbAktuellerBestand = New NumericBox.NumericBox()
        Me.lblAktuellerBestand = New System.Windows.Forms.Label()
        Me.cbLagerMe = New System.Windows.Forms.ComboBox()
        Me.cbVKMe = New System.Windows.Forms.ComboBox()
        Me.lblMe_BuchMenge = New System.Windows.Forms.Label()
        Me.lblMe_AktuellerBestand = New System.Windows.Forms.Label()
        Me.panAutoBestellvorschlag = New System.Windows.Forms.Panel()
        Me._01btnPreisermittlung = New System.Windows.Forms.Button()
        Me.tpSteuerung = New System.Windows.Forms.TabPage()
        Me.gbSteuerung = New System.Windows.Forms.GroupBox()
        Me.scDruck__Preisgestaltung = New System.Windows.Forms.SplitContainer()
        Me.gbDruckgestaltung = New System.Windows.Forms.GroupBox()
        Me.lblZSText = New System.Windows.Forms.Label()
        Me.txbZSText = New System.Windows.Forms.TextBox()
        Me.lblFreiraum = New System.Windows.Forms.Label()
        Me.nudASHoehe = New System.Windows.Forms.NumericUpDown()
        Me.lblLinienhoehe = New System.Windows.Forms.Label()
        Me.nudTLDicke = New System.Windows.Forms.NumericUpDown()
        Me.rtbFTBeschreibung = New System.Windows.Forms.RichTextBox()
        Me.chbAS = New System.Windows.Forms.CheckBox()
        Me.chbFT = New System.Windows.Forms.CheckBox()
        Me.chbTL = New System.Windows.Forms.CheckBox()
        Me.chbZS = New System.Windows.Forms.CheckBox()
        Me.chbSW = New System.Windows.Forms.CheckBox()
        Me.scPreisgestaltung__Buchung = New System.Windows.Forms.SplitContainer()
        Me.gbPreisgestaltung = New System.Windows.Forms.GroupBox()
        Me.gbPGRabatte = New System.Windows.Forms.GroupBox()
        Me.chbKategorieRabatt = New System.Windows.Forms.CheckBox()
        Me.chbArtikelRabatt = New System.Windows.Forms.CheckBox()
        Me.chbAktionsRabatt = New System.Windows.Forms.CheckBox()
        Me.chbKundenRabatt = New System.Windows.Forms.CheckBox()
        Me.chbWarengruppenRabatt = New System.Windows.Forms.CheckBox()
        Me.gbPGPreise = New System.Windows.Forms.GroupBox()
        Me.chbKategoriePreis = New System.Windows.Forms.CheckBox()
        Me.chbKundenPreis = New System.Windows.Forms.CheckBox()
        Me.chbSonderPreis = New System.Windows.Forms.CheckBox()
        Me.gbPGSkonto = New System.Windows.Forms.GroupBox()
        Me.chbProvision = New System.Windows.Forms.CheckBox()
        Me.chbSkonto = New System.Windows.Forms.CheckBox()
        Me.gbBuchung = New System.Windows.Forms.GroupBox()
        Me.chbLagerhaltig = New System.Windows.Forms.CheckBox()
        Me.chbBuchungUnterbestand = New System.Windows.Forms.CheckBox()
        Me.chbAutoBestandsanpassung = New System.Windows.Forms.CheckBox()
        Me.chbAutoBestellung = New System.Windows.Forms.CheckBox()
        Me.tpKopfFussinfo = New System.Windows.Forms.TabPage()
        Me.scKopf__Fuss = New System.Windows.Forms.SplitContainer()
        Me.gbKopfInfo = New System.Windows.Forms.GroupBox()
        Me.rtbKopfInfo = New System.Windows.Forms.RichTextBox()
        Me.gbFussInfo = New System.Windows.Forms.GroupBox()
        Me.rtbFussInfo = New System.Windows.Forms.RichTextBox()
        Me.tpBemerkungen = New System.Windows.Forms.TabPage()
        Me.scBeschreibung__Bemerkung = New System.Windows.Forms.SplitContainer()
        Me.gbBeschreibung = New System.Windows.Forms.GroupBox()
        Me.chbDruckenBeschreibung = New System.Windows.Forms.CheckBox()
        Me.rtbBeschreibung = New System.Windows.Forms.RichTextBox()
        Me.gbBemerkung = New System.Windows.Forms.GroupBox()
        Me._10txbBemerkung = New System.Windows.Forms.TextBox()
        Me.panKopf = New System.Windows.Forms.Panel()
        Me.panFuss = New System.Windows.Forms.Panel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.tscBasis.BottomToolStripPanel.SuspendLayout()
        Me.tscBasis.ContentPanel.SuspendLayout()
        Me.tscBasis.SuspendLayout()
        Me.tcDaten.SuspendLayout()
        Me.tpDetails.SuspendLayout()
        CType(Me.scArtikel__Buchung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scArtikel__Buchung.Panel1.SuspendLayout()
        Me.scArtikel__Buchung.Panel2.SuspendLayout()
        Me.scArtikel__Buchung.SuspendLayout()
        Me.gbArtikeldaten.SuspendLayout()
        Me.gbArtikel.SuspendLayout()
        CType(Me.scArtikel__Ctrl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scArtikel__Ctrl.Panel1.SuspendLayout()
        Me.scArtikel__Ctrl.Panel2.SuspendLayout()
        Me.scArtikel__Ctrl.SuspendLayout()
        CType(Me.scAdressenKK__ArtNrLief, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scAdressenKK__ArtNrLief.Panel1.SuspendLayout()
        Me.scAdressenKK__ArtNrLief.Panel2.SuspendLayout()
        Me.scAdressenKK__ArtNrLief.SuspendLayout()
        Me.gbMerkmaleDokument.SuspendLayout()
        Me.panArtikelbez.SuspendLayout()
        Me.gbDatenbasis.SuspendLayout()
        Me.gbLager.SuspendLayout()
        CType(Me.scLID1__LID2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scLID1__LID2.Panel1.SuspendLayout()
        Me.scLID1__LID2.Panel2.SuspendLayout()
        Me.scLID1__LID2.SuspendLayout()
        CType(Me.scLID2__LID3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scLID2__LID3.Panel1.SuspendLayout()
        Me.scLID2__LID3.Panel2.SuspendLayout()
        Me.scLID2__LID3.SuspendLayout()
        CType(Me.scLID3__LID4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scLID3__LID4.Panel1.SuspendLayout()
        Me.scLID3__LID4.Panel2.SuspendLayout()
        Me.scLID3__LID4.SuspendLayout()
        CType(Me.scLID4__LID5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scLID4__LID5.Panel1.SuspendLayout()
        Me.scLID4__LID5.Panel2.SuspendLayout()
        Me.scLID4__LID5.SuspendLayout()
        Me.gbReferenzen.SuspendLayout()
        Me.panPosition.SuspendLayout()
        CType(Me.scUG__Artikelnummer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scUG__Artikelnummer.Panel1.SuspendLayout()
        Me.scUG__Artikelnummer.Panel2.SuspendLayout()
        Me.scUG__Artikelnummer.SuspendLayout()
        CType(Me.scArtikelnummer__QualID1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scArtikelnummer__QualID1.Panel1.SuspendLayout()
        Me.scArtikelnummer__QualID1.Panel2.SuspendLayout()
        Me.scArtikelnummer__QualID1.SuspendLayout()
        Me.cmstArtikelnummer.SuspendLayout()
        CType(Me.scQualID1__QualID2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scQualID1__QualID2.Panel1.SuspendLayout()
        Me.scQualID1__QualID2.Panel2.SuspendLayout()
        Me.scQualID1__QualID2.SuspendLayout()
        Me.cmstQualID2.SuspendLayout()
        Me.panHG.SuspendLayout()
        Me.cmstHauptgruppe.SuspendLayout()
        Me.gbBuchungsdaten.SuspendLayout()
        Me.gbPreise.SuspendLayout()
        CType(Me.scVKPreise_Waehrung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scVKPreise_Waehrung.Panel1.SuspendLayout()
        Me.scVKPreise_Waehrung.Panel2.SuspendLayout()
        Me.scVKPreise_Waehrung.SuspendLayout()
        Me.panRabatttyp.SuspendLayout()
        CType(Me.scPreise__Waehrung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scPreise__Waehrung.Panel1.SuspendLayout()
        Me.scPreise__Waehrung.Panel2.SuspendLayout()
        Me.scPreise__Waehrung.SuspendLayout()
        Me.gbBestaende.SuspendLayout()
        Me.panBestaende.SuspendLayout()
        CType(Me.scBestaende__ME, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scBestaende__ME.Panel1.SuspendLayout()
        Me.scBestaende__ME.Panel2.SuspendLayout()
        Me.scBestaende__ME.SuspendLayout()
        Me.panAutoBestellvorschlag.SuspendLayout()
        Me.tpSteuerung.SuspendLayout()
        Me.gbSteuerung.SuspendLayout()
        CType(Me.scDruck__Preisgestaltung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scDruck__Preisgestaltung.Panel1.SuspendLayout()
        Me.scDruck__Preisgestaltung.Panel2.SuspendLayout()
        Me.scDruck__Preisgestaltung.SuspendLayout()
        Me.gbDruckgestaltung.SuspendLayout()
        CType(Me.nudASHoehe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTLDicke, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.scPreisgestaltung__Buchung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scPreisgestaltung__Buchung.Panel1.SuspendLayout()
        Me.scPreisgestaltung__Buchung.Panel2.SuspendLayout()
        Me.scPreisgestaltung__Buchung.SuspendLayout()
        Me.gbPreisgestaltung.SuspendLayout()
        Me.gbPGRabatte.SuspendLayout()
        Me.gbPGPreise.SuspendLayout()
        Me.gbPGSkonto.SuspendLayout()
        Me.gbBuchung.SuspendLayout()
        Me.tpKopfFussinfo.SuspendLayout()
        CType(Me.scKopf__Fuss, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scKopf__Fuss.Panel1.SuspendLayout()
        Me.scKopf__Fuss.Panel2.SuspendLayout()
        Me.scKopf__Fuss.SuspendLayout()
        Me.gbKopfInfo.SuspendLayout()
        Me.gbFussInfo.SuspendLayout()
        Me.tpBemerkungen.SuspendLayout()
        CType(Me.scBeschreibung__Bemerkung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scBeschreibung__Bemerkung.Panel1.SuspendLayout()
        Me.scBeschreibung__Bemerkung.Panel2.SuspendLayout()
        Me.scBeschreibung__Bemerkung.SuspendLayout()
        Me.gbBeschreibung.SuspendLayout()
        Me.gbBemerkung.SuspendLayout()
        Me.panFuss.SuspendLayout()
        Me.SuspendLayout()
        '
        'tscBasis
        '
        '
        'tscBasis.BottomToolStripPanel
        '
        Me.tscBasis.BottomToolStripPanel.Controls.Add(Me.sstDokumente)
        '
        'tscBasis.ContentPanel
        '
        Me.tscBasis.ContentPanel.Controls.Add(Me.tcDaten)
        Me.tscBasis.ContentPanel.Controls.Add(Me.panKopf)
        Me.tscBasis.ContentPanel.Controls.Add(Me.panFuss)
        Me.tscBasis.ContentPanel.Size = New System.Drawing.Size(772, 534)
        Me.tscBasis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tscBasis.Location = New System.Drawing.Point(0, 0)
        Me.tscBasis.Name = "tscBasis"
        Me.tscBasis.Size = New System.Drawing.Size(772, 559)
        Me.tscBasis.TabIndex = 0
        Me.tscBasis.Text = "ToolStripContainer1"
        '
        'sstDokumente
        '
        Me.sstDokumente.Dock = System.Windows.Forms.DockStyle.None
        Me.sstDokumente.Location = New System.Drawing.Point(0, 0)
        Me.sstDokumente.Name = "sstDokumente"
        Me.sstDokumente.Size = New System.Drawing.Size(202, 22)
        Me.sstDokumente.TabIndex = 0
        Me.sstDokumente.Visible = False
        '
        'tcDaten
        '
        Me.tcDaten.Controls.Add(Me.tpDetails)
        Me.tcDaten.Controls.Add(Me.tpSteuerung)
        Me.tcDaten.Controls.Add(Me.tpKopfFussinfo)
        Me.tcDaten.Controls.Add(Me.tpBemerkungen)
        Me.tcDaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcDaten.Location = New System.Drawing.Point(0, 17)
        Me.tcDaten.Name = "tcDaten"
        Me.tcDaten.SelectedIndex = 0
        Me.tcDaten.Size = New System.Drawing.Size(772, 488)
        Me.tcDaten.TabIndex = 3
        '
        'tpDetails
        '
        Me.tpDetails.Controls.Add(Me.scArtikel__Buchung)
        Me.tpDetails.Location = New System.Drawing.Point(4, 22)
        Me.tpDetails.Name = "tpDetails"
        Me.tpDetails.Padding = New System.Windows.Forms.Padding(3)
        Me.tpDetails.Size = New System.Drawing.Size(764, 462)
        Me.tpDetails.TabIndex = 0
        Me.tpDetails.Text = "Details"
        Me.tpDetails.UseVisualStyleBackColor = True
        '
        'scArtikel__Buchung
        '
        Me.scArtikel__Buchung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scArtikel__Buchung.Location = New System.Drawing.Point(3, 3)
        Me.scArtikel__Buchung.Name = "scArtikel__Buchung"
        '
        'scArtikel__Buchung.Panel1
        '
        Me.scArtikel__Buchung.Panel1.Controls.Add(Me.gbArtikeldaten)
        '
        'scArtikel__Buchung.Panel2
        '
        Me.scArtikel__Buchung.Panel2.Controls.Add(Me.gbBuchungsdaten)
        Me.scArtikel__Buchung.Size = New System.Drawing.Size(758, 456)
        Me.scArtikel__Buchung.SplitterDistance = 415
        Me.scArtikel__Buchung.TabIndex = 0
        Me.scArtikel__Buchung.TabStop = False
        '
        'gbArtikeldaten
        '
        Me.gbArtikeldaten.Controls.Add(Me.gbArtikel)
        Me.gbArtikeldaten.Controls.Add(Me.gbReferenzen)
        Me.gbArtikeldaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbArtikeldaten.Location = New System.Drawing.Point(0, 0)
        Me.gbArtikeldaten.Name = "gbArtikeldaten"
        Me.gbArtikeldaten.Padding = New System.Windows.Forms.Padding(5, 3, 5, 3)
        Me.gbArtikeldaten.Size = New System.Drawing.Size(415, 456)
        Me.gbArtikeldaten.TabIndex = 0
        Me.gbArtikeldaten.TabStop = False
        Me.gbArtikeldaten.Text = "Artikeldaten"
        '
        'gbArtikel
        '
        Me.gbArtikel.Controls.Add(Me.scArtikel__Ctrl)
        Me.gbArtikel.Controls.Add(Me.gbLager)
        Me.gbArtikel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbArtikel.Location = New System.Drawing.Point(5, 111)
        Me.gbArtikel.Name = "gbArtikel"
        Me.gbArtikel.Padding = New System.Windows.Forms.Padding(5, 0, 5, 3)
        Me.gbArtikel.Size = New System.Drawing.Size(405, 342)
        Me.gbArtikel.TabIndex = 1
        Me.gbArtikel.TabStop = False
        Me.gbArtikel.Text = "Artikel"
        '
        'scArtikel__Ctrl
        '
        Me.scArtikel__Ctrl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scArtikel__Ctrl.Location = New System.Drawing.Point(5, 13)
        Me.scArtikel__Ctrl.Name = "scArtikel__Ctrl"
        '
        'scArtikel__Ctrl.Panel1
        '
        Me.scArtikel__Ctrl.Panel1.Controls.Add(Me.scAdressenKK__ArtNrLief)
        Me.scArtikel__Ctrl.Panel1.Controls.Add(Me.gbMerkmaleDokument)
        Me.scArtikel__Ctrl.Panel1.Controls.Add(Me.panArtikelbez)
        '
        'scArtikel__Ctrl.Panel2
        '
        Me.scArtikel__Ctrl.Panel2.Controls.Add(Me.chbBestandAngepasst)
        Me.scArtikel__Ctrl.Panel2.Controls.Add(Me.chbDruckenMerkmale)
        Me.scArtikel__Ctrl.Panel2.Controls.Add(Me.chbAlternativProdukt)
        Me.scArtikel__Ctrl.Panel2.Controls.Add(Me.gbDatenbasis)
        Me.scArtikel__Ctrl.Size = New System.Drawing.Size(395, 265)
        Me.scArtikel__Ctrl.SplitterDistance = 309
        Me.scArtikel__Ctrl.TabIndex = 1
        '
        'scAdressenKK__ArtNrLief
        '
        Me.scAdressenKK__ArtNrLief.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.scAdressenKK__ArtNrLief.Location = New System.Drawing.Point(0, 221)
        Me.scAdressenKK__ArtNrLief.Margin = New System.Windows.Forms.Padding(3, 3, 3, 5)
        Me.scAdressenKK__ArtNrLief.Name = "scAdressenKK__ArtNrLief"
        '
        'scAdressenKK__ArtNrLief.Panel1
        '
        Me.scAdressenKK__ArtNrLief.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.scAdressenKK__ArtNrLief.Panel1.Controls.Add(Me.lblLieferant)
        Me.scAdressenKK__ArtNrLief.Panel1.Controls.Add(Me.txbAdressenKK)
        '
        'scAdressenKK__ArtNrLief.Panel2
        '
        Me.scAdressenKK__ArtNrLief.Panel2.Controls.Add(Me.lblArtNrLief)
        Me.scAdressenKK__ArtNrLief.Panel2.Controls.Add(Me.txbArtikelNrLieferant)
        Me.scAdressenKK__ArtNrLief.Size = New System.Drawing.Size(309, 44)
        Me.scAdressenKK__ArtNrLief.SplitterDistance = 162
        Me.scAdressenKK__ArtNrLief.TabIndex = 33
        '
        'lblLieferant
        '
        Me.lblLieferant.AutoSize = True
        Me.lblLieferant.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLieferant.Location = New System.Drawing.Point(5, 1)
        Me.lblLieferant.Name = "lblLieferant"
        Me.lblLieferant.Size = New System.Drawing.Size(86, 13)
        Me.lblLieferant.TabIndex = 27
        Me.lblLieferant.Text = "Lief-KK / Lief-Nr."
        '
        'txbAdressenKK
        '
        Me.txbAdressenKK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbAdressenKK.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbAdressenKK.Location = New System.Drawing.Point(6, 17)
        Me.txbAdressenKK.MaxLength = 43
        Me.txbAdressenKK.Name = "txbAdressenKK"
        Me.txbAdressenKK.Size = New System.Drawing.Size(154, 21)
        Me.txbAdressenKK.TabIndex = 26
        '
        'lblArtNrLief
        '
        Me.lblArtNrLief.AutoSize = True
        Me.lblArtNrLief.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArtNrLief.Location = New System.Drawing.Point(3, 1)
        Me.lblArtNrLief.Name = "lblArtNrLief"
        Me.lblArtNrLief.Size = New System.Drawing.Size(100, 13)
        Me.lblArtNrLief.TabIndex = 28
        Me.lblArtNrLief.Text = "Artikel-Nr. des Lief."
        '
        'txbArtikelNrLieferant
        '
        Me.txbArtikelNrLieferant.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbArtikelNrLieferant.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbArtikelNrLieferant.Location = New System.Drawing.Point(3, 17)
        Me.txbArtikelNrLieferant.MaxLength = 30
        Me.txbArtikelNrLieferant.Name = "txbArtikelNrLieferant"
        Me.txbArtikelNrLieferant.Size = New System.Drawing.Size(135, 21)
        Me.txbArtikelNrLieferant.TabIndex = 26
        '
        'gbMerkmaleDokument
        '
        Me.gbMerkmaleDokument.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbMerkmaleDokument.Controls.Add(Me.rtbMerkmale)
        Me.gbMerkmaleDokument.Location = New System.Drawing.Point(0, 84)
        Me.gbMerkmaleDokument.Name = "gbMerkmaleDokument"
        Me.gbMerkmaleDokument.Padding = New System.Windows.Forms.Padding(5, 1, 5, 5)
        Me.gbMerkmaleDokument.Size = New System.Drawing.Size(306, 139)
        Me.gbMerkmaleDokument.TabIndex = 1
        Me.gbMerkmaleDokument.TabStop = False
        Me.gbMerkmaleDokument.Text = "Merkmale aus der FENBETO"
        '
        'rtbMerkmale
        '
        Me.rtbMerkmale.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rtbMerkmale.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbMerkmale.Location = New System.Drawing.Point(6, 17)
        Me.rtbMerkmale.Name = "rtbMerkmale"
        Me.rtbMerkmale.Size = New System.Drawing.Size(292, 114)
        Me.rtbMerkmale.TabIndex = 1
        Me.rtbMerkmale.Text = ""
        '
        'panArtikelbez
        '
        Me.panArtikelbez.Controls.Add(Me.lblArtikelbezeichnung2)
        Me.panArtikelbez.Controls.Add(Me.lblArtikelbezeichnung1)
        Me.panArtikelbez.Controls.Add(Me.txbArtikelbezeichnung2)
        Me.panArtikelbez.Controls.Add(Me.txbArtikelbezeichnung1)
        Me.panArtikelbez.Dock = System.Windows.Forms.DockStyle.Top
        Me.panArtikelbez.Location = New System.Drawing.Point(0, 0)
        Me.panArtikelbez.Name = "panArtikelbez"
        Me.panArtikelbez.Size = New System.Drawing.Size(309, 86)
        Me.panArtikelbez.TabIndex = 0
        '
        'lblArtikelbezeichnung2
        '
        Me.lblArtikelbezeichnung2.AutoSize = True
        Me.lblArtikelbezeichnung2.Location = New System.Drawing.Point(2, 42)
        Me.lblArtikelbezeichnung2.Name = "lblArtikelbezeichnung2"
        Me.lblArtikelbezeichnung2.Size = New System.Drawing.Size(106, 13)
        Me.lblArtikelbezeichnung2.TabIndex = 31
        Me.lblArtikelbezeichnung2.Text = "Artikelbezeichnung 2"
        '
        'lblArtikelbezeichnung1
        '
        Me.lblArtikelbezeichnung1.AutoSize = True
        Me.lblArtikelbezeichnung1.Location = New System.Drawing.Point(2, 3)
        Me.lblArtikelbezeichnung1.Name = "lblArtikelbezeichnung1"
        Me.lblArtikelbezeichnung1.Size = New System.Drawing.Size(106, 13)
        Me.lblArtikelbezeichnung1.TabIndex = 30
        Me.lblArtikelbezeichnung1.Text = "Artikelbezeichnung 1"
        '
        'txbArtikelbezeichnung2
        '
        Me.txbArtikelbezeichnung2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbArtikelbezeichnung2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbArtikelbezeichnung2.Location = New System.Drawing.Point(2, 59)
        Me.txbArtikelbezeichnung2.MaxLength = 70
        Me.txbArtikelbezeichnung2.Name = "txbArtikelbezeichnung2"
        Me.txbArtikelbezeichnung2.Size = New System.Drawing.Size(304, 22)
        Me.txbArtikelbezeichnung2.TabIndex = 25
        '
        'txbArtikelbezeichnung1
        '
        Me.txbArtikelbezeichnung1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbArtikelbezeichnung1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbArtikelbezeichnung1.Location = New System.Drawing.Point(2, 17)
        Me.txbArtikelbezeichnung1.MaxLength = 70
        Me.txbArtikelbezeichnung1.Name = "txbArtikelbezeichnung1"
        Me.txbArtikelbezeichnung1.Size = New System.Drawing.Size(302, 22)
        Me.txbArtikelbezeichnung1.TabIndex = 24
        '
        'chbBestandAngepasst
        '
        Me.chbBestandAngepasst.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chbBestandAngepasst.AutoEllipsis = True
        Me.chbBestandAngepasst.Enabled = False
        Me.chbBestandAngepasst.Location = New System.Drawing.Point(4, 161)
        Me.chbBestandAngepasst.Name = "chbBestandAngepasst"
        Me.chbBestandAngepasst.Size = New System.Drawing.Size(74, 33)
        Me.chbBestandAngepasst.TabIndex = 6
        Me.chbBestandAngepasst.Text = "Lager gebucht"
        Me.chbBestandAngepasst.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chbBestandAngepasst.UseVisualStyleBackColor = True
        '
        'chbDruckenMerkmale
        '
        Me.chbDruckenMerkmale.AutoEllipsis = True
        Me.chbDruckenMerkmale.Location = New System.Drawing.Point(4, 97)
        Me.chbDruckenMerkmale.Name = "chbDruckenMerkmale"
        Me.chbDruckenMerkmale.Size = New System.Drawing.Size(74, 33)
        Me.chbDruckenMerkmale.TabIndex = 5
        Me.chbDruckenMerkmale.Text = "Drucken Merkmale"
        Me.chbDruckenMerkmale.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chbDruckenMerkmale.UseVisualStyleBackColor = True
        '
        'chbAlternativProdukt
        '
        Me.chbAlternativProdukt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chbAlternativProdukt.AutoEllipsis = True
        Me.chbAlternativProdukt.Location = New System.Drawing.Point(4, 237)
        Me.chbAlternativProdukt.Name = "chbAlternativProdukt"
        Me.chbAlternativProdukt.Size = New System.Drawing.Size(74, 33)
        Me.chbAlternativProdukt.TabIndex = 4
        Me.chbAlternativProdukt.Text = "Alternativ- Produkt"
        Me.chbAlternativProdukt.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chbAlternativProdukt.UseVisualStyleBackColor = True
        '
        'gbDatenbasis
        '
        Me.gbDatenbasis.Controls.Add(Me.rbIntern)
        Me.gbDatenbasis.Controls.Add(Me.rbOriginal)
        Me.gbDatenbasis.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbDatenbasis.Location = New System.Drawing.Point(0, 0)
        Me.gbDatenbasis.Name = "gbDatenbasis"
        Me.gbDatenbasis.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.gbDatenbasis.Size = New System.Drawing.Size(82, 86)
        Me.gbDatenbasis.TabIndex = 3
        Me.gbDatenbasis.TabStop = False
        Me.gbDatenbasis.Text = "&Infobasis"
        '
        'rbIntern
        '
        Me.rbIntern.AutoSize = True
        Me.rbIntern.Location = New System.Drawing.Point(7, 43)
        Me.rbIntern.Name = "rbIntern"
        Me.rbIntern.Size = New System.Drawing.Size(52, 17)
        Me.rbIntern.TabIndex = 4
        Me.rbIntern.TabStop = True
        Me.rbIntern.Text = "Intern"
        Me.rbIntern.UseVisualStyleBackColor = True
        '
        'rbOriginal
        '
        Me.rbOriginal.AutoSize = True
        Me.rbOriginal.Checked = True
        Me.rbOriginal.Location = New System.Drawing.Point(6, 19)
        Me.rbOriginal.Name = "rbOriginal"
        Me.rbOriginal.Size = New System.Drawing.Size(60, 17)
        Me.rbOriginal.TabIndex = 3
        Me.rbOriginal.TabStop = True
        Me.rbOriginal.Text = "Original"
        Me.rbOriginal.UseVisualStyleBackColor = True
        '
        'gbLager
        '
        Me.gbLager.Controls.Add(Me.scLID1__LID2)
        Me.gbLager.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.gbLager.Location = New System.Drawing.Point(5, 278)
        Me.gbLager.Margin = New System.Windows.Forms.Padding(3, 7, 3, 3)
        Me.gbLager.Name = "gbLager"
        Me.gbLager.Size = New System.Drawing.Size(395, 61)
        Me.gbLager.TabIndex = 0
        Me.gbLager.TabStop = False
        Me.gbLager.Text = "Aktuelle Lagerplatz-Information"
        '
        'scLID1__LID2
        '
        Me.scLID1__LID2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scLID1__LID2.Location = New System.Drawing.Point(3, 16)
        Me.scLID1__LID2.Name = "scLID1__LID2"
        '
        'scLID1__LID2.Panel1
        '
        Me.scLID1__LID2.Panel1.Controls.Add(Me.txbLID1)
        Me.scLID1__LID2.Panel1.Controls.Add(Me.lblLID1)
        '
        'scLID1__LID2.Panel2
        '
        Me.scLID1__LID2.Panel2.Controls.Add(Me.scLID2__LID3)
        Me.scLID1__LID2.Size = New System.Drawing.Size(389, 42)
        Me.scLID1__LID2.SplitterDistance = 69
        Me.scLID1__LID2.TabIndex = 1
        Me.scLID1__LID2.TabStop = False
        '
        'txbLID1
        '
        Me.txbLID1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbLID1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txbLID1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbLID1.Location = New System.Drawing.Point(2, 19)
        Me.txbLID1.MaxLength = 10
        Me.txbLID1.Name = "txbLID1"
        Me.txbLID1.Size = New System.Drawing.Size(64, 21)
        Me.txbLID1.TabIndex = 22
        '
        'lblLID1
        '
        Me.lblLID1.AutoSize = True
        Me.lblLID1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLID1.Location = New System.Drawing.Point(2, 4)
        Me.lblLID1.Name = "lblLID1"
        Me.lblLID1.Size = New System.Drawing.Size(29, 13)
        Me.lblLID1.TabIndex = 21
        Me.lblLID1.Text = "LID1"
        '
        'scLID2__LID3
        '
        Me.scLID2__LID3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scLID2__LID3.Location = New System.Drawing.Point(0, 0)
        Me.scLID2__LID3.Name = "scLID2__LID3"
        '
        'scLID2__LID3.Panel1
        '
        Me.scLID2__LID3.Panel1.Controls.Add(Me.txbLID2)
        Me.scLID2__LID3.Panel1.Controls.Add(Me.lblLID2)
        '
        'scLID2__LID3.Panel2
        '
        Me.scLID2__LID3.Panel2.Controls.Add(Me.scLID3__LID4)
        Me.scLID2__LID3.Size = New System.Drawing.Size(316, 42)
        Me.scLID2__LID3.SplitterDistance = 80
        Me.scLID2__LID3.TabIndex = 0
        Me.scLID2__LID3.TabStop = False
        '
        'txbLID2
        '
        Me.txbLID2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbLID2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txbLID2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbLID2.Location = New System.Drawing.Point(2, 19)
        Me.txbLID2.MaxLength = 10
        Me.txbLID2.Name = "txbLID2"
        Me.txbLID2.Size = New System.Drawing.Size(75, 21)
        Me.txbLID2.TabIndex = 24
        '
        'lblLID2
        '
        Me.lblLID2.AutoSize = True
        Me.lblLID2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLID2.Location = New System.Drawing.Point(2, 4)
        Me.lblLID2.Name = "lblLID2"
        Me.lblLID2.Size = New System.Drawing.Size(29, 13)
        Me.lblLID2.TabIndex = 23
        Me.lblLID2.Text = "LID2"
        '
        'scLID3__LID4
        '
        Me.scLID3__LID4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scLID3__LID4.Location = New System.Drawing.Point(0, 0)
        Me.scLID3__LID4.Name = "scLID3__LID4"
        '
        'scLID3__LID4.Panel1
        '
        Me.scLID3__LID4.Panel1.Controls.Add(Me.txbLID3)
        Me.scLID3__LID4.Panel1.Controls.Add(Me.lblLID3)
        '
        'scLID3__LID4.Panel2
        '
        Me.scLID3__LID4.Panel2.Controls.Add(Me.scLID4__LID5)
        Me.scLID3__LID4.Size = New System.Drawing.Size(232, 42)
        Me.scLID3__LID4.SplitterDistance = 77
        Me.scLID3__LID4.TabIndex = 0
        Me.scLID3__LID4.TabStop = False
        '
        'txbLID3
        '
        Me.txbLID3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbLID3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txbLID3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbLID3.Location = New System.Drawing.Point(2, 19)
        Me.txbLID3.MaxLength = 10
        Me.txbLID3.Name = "txbLID3"
        Me.txbLID3.Size = New System.Drawing.Size(72, 21)
        Me.txbLID3.TabIndex = 24
        '
        'lblLID3
        '
        Me.lblLID3.AutoSize = True
        Me.lblLID3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLID3.Location = New System.Drawing.Point(2, 4)
        Me.lblLID3.Name = "lblLID3"
        Me.lblLID3.Size = New System.Drawing.Size(29, 13)
        Me.lblLID3.TabIndex = 23
        Me.lblLID3.Text = "LID3"
        '
        'scLID4__LID5
        '
        Me.scLID4__LID5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scLID4__LID5.Location = New System.Drawing.Point(0, 0)
        Me.scLID4__LID5.Name = "scLID4__LID5"
        '
        'scLID4__LID5.Panel1
        '
        Me.scLID4__LID5.Panel1.Controls.Add(Me.txbLID4)
        Me.scLID4__LID5.Panel1.Controls.Add(Me.lblLID4)
        '
        'scLID4__LID5.Panel2
        '
        Me.scLID4__LID5.Panel2.Controls.Add(Me.txbLID5)
        Me.scLID4__LID5.Panel2.Controls.Add(Me.lblLID5)
        Me.scLID4__LID5.Size = New System.Drawing.Size(151, 42)
        Me.scLID4__LID5.SplitterDistance = 68
        Me.scLID4__LID5.TabIndex = 0
        Me.scLID4__LID5.TabStop = False
        '
        'txbLID4
        '
        Me.txbLID4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbLID4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txbLID4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbLID4.Location = New System.Drawing.Point(2, 19)
        Me.txbLID4.MaxLength = 10
        Me.txbLID4.Name = "txbLID4"
        Me.txbLID4.Size = New System.Drawing.Size(64, 21)
        Me.txbLID4.TabIndex = 24
        '
        'lblLID4
        '
        Me.lblLID4.AutoSize = True
        Me.lblLID4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLID4.Location = New System.Drawing.Point(2, 4)
        Me.lblLID4.Name = "lblLID4"
        Me.lblLID4.Size = New System.Drawing.Size(29, 13)
        Me.lblLID4.TabIndex = 23
        Me.lblLID4.Text = "LID4"
        '
        'txbLID5
        '
        Me.txbLID5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbLID5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txbLID5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbLID5.Location = New System.Drawing.Point(2, 19)
        Me.txbLID5.MaxLength = 10
        Me.txbLID5.Name = "txbLID5"
        Me.txbLID5.Size = New System.Drawing.Size(75, 21)
        Me.txbLID5.TabIndex = 24
        '
        'lblLID5
        '
        Me.lblLID5.AutoSize = True
        Me.lblLID5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLID5.Location = New System.Drawing.Point(2, 4)
        Me.lblLID5.Name = "lblLID5"
        Me.lblLID5.Size = New System.Drawing.Size(29, 13)
        Me.lblLID5.TabIndex = 23
        Me.lblLID5.Text = "LID5"
        '
        'gbReferenzen
        '
        Me.gbReferenzen.AutoSize = True
        Me.gbReferenzen.Controls.Add(Me.panPosition)
        Me.gbReferenzen.Controls.Add(Me.panHG)
        Me.gbReferenzen.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbReferenzen.Location = New System.Drawing.Point(5, 16)
        Me.gbReferenzen.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.gbReferenzen.Name = "gbReferenzen"
        Me.gbReferenzen.Padding = New System.Windows.Forms.Padding(5, 0, 5, 3)
        Me.gbReferenzen.Size = New System.Drawing.Size(405, 95)
        Me.gbReferenzen.TabIndex = 0
        Me.gbReferenzen.TabStop = False
        Me.gbReferenzen.Text = "Referenzen"
        '
        'panPosition
        '
        Me.panPosition.BackColor = System.Drawing.Color.Transparent
        Me.panPosition.Controls.Add(Me.scUG__Artikelnummer)
        Me.panPosition.Dock = System.Windows.Forms.DockStyle.Top
        Me.panPosition.Location = New System.Drawing.Point(5, 52)
        Me.panPosition.Name = "panPosition"
        Me.panPosition.Size = New System.Drawing.Size(395, 40)
        Me.panPosition.TabIndex = 1
        '
        'scUG__Artikelnummer
        '
        Me.scUG__Artikelnummer.Dock = System.Windows.Forms.DockStyle.Top
        Me.scUG__Artikelnummer.Location = New System.Drawing.Point(0, 0)
        Me.scUG__Artikelnummer.Name = "scUG__Artikelnummer"
        '
        'scUG__Artikelnummer.Panel1
        '
        Me.scUG__Artikelnummer.Panel1.Controls.Add(Me.txbPosition)
        Me.scUG__Artikelnummer.Panel1.Controls.Add(Me.lblUG)
        '
        'scUG__Artikelnummer.Panel2
        '
        Me.scUG__Artikelnummer.Panel2.Controls.Add(Me.scArtikelnummer__QualID1)
        Me.scUG__Artikelnummer.Size = New System.Drawing.Size(395, 41)
        Me.scUG__Artikelnummer.SplitterDistance = 54
        Me.scUG__Artikelnummer.SplitterWidth = 2
        Me.scUG__Artikelnummer.TabIndex = 1
        Me.scUG__Artikelnummer.TabStop = False
        '
        'txbPosition
        '
        Me.txbPosition.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbPosition.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbPosition.Location = New System.Drawing.Point(3, 14)
        Me.txbPosition.MaxLength = 3
        Me.txbPosition.Name = "txbPosition"
        Me.txbPosition.Size = New System.Drawing.Size(49, 21)
        Me.txbPosition.TabIndex = 25
        Me.txbPosition.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txbPosition.WordWrap = False
        '
        'lblUG
        '
        Me.lblUG.AutoSize = True
        Me.lblUG.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUG.Location = New System.Drawing.Point(1, 0)
        Me.lblUG.Name = "lblUG"
        Me.lblUG.Size = New System.Drawing.Size(47, 13)
        Me.lblUG.TabIndex = 23
        Me.lblUG.Text = "Pos.-Nr."
        '
        'scArtikelnummer__QualID1
        '
        Me.scArtikelnummer__QualID1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scArtikelnummer__QualID1.Location = New System.Drawing.Point(0, 0)
        Me.scArtikelnummer__QualID1.Name = "scArtikelnummer__QualID1"
        '
        'scArtikelnummer__QualID1.Panel1
        '
        Me.scArtikelnummer__QualID1.Panel1.Controls.Add(Me.cbArtikelIdent)
        Me.scArtikelnummer__QualID1.Panel1.Controls.Add(Me.lblArtikelnummer)
        '
        'scArtikelnummer__QualID1.Panel2
        '
        Me.scArtikelnummer__QualID1.Panel2.Controls.Add(Me.scQualID1__QualID2)
        Me.scArtikelnummer__QualID1.Size = New System.Drawing.Size(339, 41)
        Me.scArtikelnummer__QualID1.SplitterDistance = 107
        Me.scArtikelnummer__QualID1.SplitterWidth = 2
        Me.scArtikelnummer__QualID1.TabIndex = 0
        Me.scArtikelnummer__QualID1.TabStop = False
        '
        'cbArtikelIdent
        '
        Me.cbArtikelIdent.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbArtikelIdent.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cbArtikelIdent.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbArtikelIdent.ContextMenuStrip = Me.cmstArtikelnummer
        Me.cbArtikelIdent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbArtikelIdent.DropDownWidth = 350
        Me.cbArtikelIdent.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbArtikelIdent.FormattingEnabled = True
        Me.cbArtikelIdent.Location = New System.Drawing.Point(3, 14)
        Me.cbArtikelIdent.MaxLength = 30
        Me.cbArtikelIdent.Name = "cbArtikelIdent"
        Me.cbArtikelIdent.Size = New System.Drawing.Size(102, 22)
        Me.cbArtikelIdent.TabIndex = 25
        '
        'cmstArtikelnummer
        '
        Me.cmstArtikelnummer.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstArtikelnummer_miUebersicht, Me.cmstArtikelnummer_miNeu, Me.cmstArtikelnummer_miAnzeigen, Me.cmstArtikelnummer_Sep1, Me.cmstArtikelnummer_miUebersichtAV})
        Me.cmstArtikelnummer.Name = "cmstArtikelnummer"
        Me.cmstArtikelnummer.Size = New System.Drawing.Size(218, 98)
        '
        'cmstArtikelnummer_miUebersicht
        '
        Me.cmstArtikelnummer_miUebersicht.Name = "cmstArtikelnummer_miUebersicht"
        Me.cmstArtikelnummer_miUebersicht.Size = New System.Drawing.Size(217, 22)
        Me.cmstArtikelnummer_miUebersicht.Text = "Übersicht Artikel"
        '
        'cmstArtikelnummer_miNeu
        '
        Me.cmstArtikelnummer_miNeu.Image = My.Resources.Resources.Fliesen_Add
        Me.cmstArtikelnummer_miNeu.Name = "cmstArtikelnummer_miNeu"
        Me.cmstArtikelnummer_miNeu.Size = New System.Drawing.Size(217, 22)
        Me.cmstArtikelnummer_miNeu.Text = "Neuer Artikel"
        '
        'cmstArtikelnummer_miAnzeigen
        '
        Me.cmstArtikelnummer_miAnzeigen.Image = My.Resources.Resources.Fliesen_24Bit
        Me.cmstArtikelnummer_miAnzeigen.Name = "cmstArtikelnummer_miAnzeigen"
        Me.cmstArtikelnummer_miAnzeigen.Size = New System.Drawing.Size(217, 22)
        Me.cmstArtikelnummer_miAnzeigen.Text = "Artikel anzeigen"
        '
        'cmstArtikelnummer_Sep1
        '
        Me.cmstArtikelnummer_Sep1.Name = "cmstArtikelnummer_Sep1"
        Me.cmstArtikelnummer_Sep1.Size = New System.Drawing.Size(214, 6)
        '
        'cmstArtikelnummer_miUebersichtAV
        '
        Me.cmstArtikelnummer_miUebersichtAV.Name = "cmstArtikelnummer_miUebersichtAV"
        Me.cmstArtikelnummer_miUebersichtAV.Size = New System.Drawing.Size(217, 22)
        Me.cmstArtikelnummer_miUebersichtAV.Text = "Übersicht Varianten / Lager"
        '
        'lblArtikelnummer
        '
        Me.lblArtikelnummer.AutoSize = True
        Me.lblArtikelnummer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArtikelnummer.Location = New System.Drawing.Point(1, 0)
        Me.lblArtikelnummer.Name = "lblArtikelnummer"
        Me.lblArtikelnummer.Size = New System.Drawing.Size(75, 13)
        Me.lblArtikelnummer.TabIndex = 24
        Me.lblArtikelnummer.Text = "Artikelnummer"
        '
        'scQualID1__QualID2
        '
        Me.scQualID1__QualID2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scQualID1__QualID2.Location = New System.Drawing.Point(0, 0)
        Me.scQualID1__QualID2.Name = "scQualID1__QualID2"
        '
        'scQualID1__QualID2.Panel1
        '
        Me.scQualID1__QualID2.Panel1.Controls.Add(Me.txbQualID1)
        Me.scQualID1__QualID2.Panel1.Controls.Add(Me.lblQualID1)
        '
        'scQualID1__QualID2.Panel2
        '
        Me.scQualID1__QualID2.Panel2.Controls.Add(Me.txbQualID2)
        Me.scQualID1__QualID2.Panel2.Controls.Add(Me.lblQualID2)
        Me.scQualID1__QualID2.Size = New System.Drawing.Size(230, 41)
        Me.scQualID1__QualID2.SplitterDistance = 110
        Me.scQualID1__QualID2.SplitterWidth = 2
        Me.scQualID1__QualID2.TabIndex = 0
        Me.scQualID1__QualID2.TabStop = False
        '
        'txbQualID1
        '
        Me.txbQualID1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbQualID1.Location = New System.Drawing.Point(1, 14)
        Me.txbQualID1.MaxLength = 10
        Me.txbQualID1.Name = "txbQualID1"
        Me.txbQualID1.Size = New System.Drawing.Size(107, 20)
        Me.txbQualID1.TabIndex = 27
        '
        'lblQualID1
        '
        Me.lblQualID1.AutoSize = True
        Me.lblQualID1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQualID1.Location = New System.Drawing.Point(1, 0)
        Me.lblQualID1.Name = "lblQualID1"
        Me.lblQualID1.Size = New System.Drawing.Size(46, 13)
        Me.lblQualID1.TabIndex = 26
        Me.lblQualID1.Text = "QualID1"
        '
        'txbQualID2
        '
        Me.txbQualID2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbQualID2.ContextMenuStrip = Me.cmstQualID2
        Me.txbQualID2.Location = New System.Drawing.Point(3, 14)
        Me.txbQualID2.MaxLength = 10
        Me.txbQualID2.Name = "txbQualID2"
        Me.txbQualID2.ReadOnly = True
        Me.txbQualID2.Size = New System.Drawing.Size(110, 20)
        Me.txbQualID2.TabIndex = 29
        '
        'cmstQualID2
        '
        Me.cmstQualID2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstQualID2_miAktivieren})
        Me.cmstQualID2.Name = "cmsAdresse"
        Me.cmstQualID2.ShowImageMargin = False
        Me.cmstQualID2.Size = New System.Drawing.Size(146, 26)
        Me.cmstQualID2.Text = "Projekt"
        '
        'cmstQualID2_miAktivieren
        '
        Me.cmstQualID2_miAktivieren.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmstQualID2_miAktivieren.Name = "cmstQualID2_miAktivieren"
        Me.cmstQualID2_miAktivieren.Size = New System.Drawing.Size(145, 22)
        Me.cmstQualID2_miAktivieren.Text = "QualID2 aktivieren"
        '
        'lblQualID2
        '
        Me.lblQualID2.AutoSize = True
        Me.lblQualID2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQualID2.Location = New System.Drawing.Point(1, 0)
        Me.lblQualID2.Name = "lblQualID2"
        Me.lblQualID2.Size = New System.Drawing.Size(46, 13)
        Me.lblQualID2.TabIndex = 28
        Me.lblQualID2.Text = "QualID2"
        '
        'panHG
        '
        Me.panHG.Controls.Add(Me.cbHGKennung)
        Me.panHG.Controls.Add(Me.lblHGKennung)
        Me.panHG.Controls.Add(Me.cbHG)
        Me.panHG.Controls.Add(Me.lblHGText)
        Me.panHG.Dock = System.Windows.Forms.DockStyle.Top
        Me.panHG.Location = New System.Drawing.Point(5, 13)
        Me.panHG.Name = "panHG"
        Me.panHG.Size = New System.Drawing.Size(395, 39)
        Me.panHG.TabIndex = 0
        '
        'cbHGKennung
        '
        Me.cbHGKennung.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cbHGKennung.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbHGKennung.ContextMenuStrip = Me.cmstHauptgruppe
        Me.cbHGKennung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbHGKennung.DropDownWidth = 150
        Me.cbHGKennung.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbHGKennung.FormattingEnabled = True
        Me.cbHGKennung.Location = New System.Drawing.Point(1, 15)
        Me.cbHGKennung.Name = "cbHGKennung"
        Me.cbHGKennung.Size = New System.Drawing.Size(67, 22)
        Me.cbHGKennung.TabIndex = 25
        '
        'cmstHauptgruppe
        '
        Me.cmstHauptgruppe.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstHauptgruppe_miNeu, Me.cmstHauptgruppe_miBearbeiten, Me.cmstHauptgruppe_miLoeschen})
        Me.cmstHauptgruppe.Name = "cmstDaten"
        Me.cmstHauptgruppe.Size = New System.Drawing.Size(168, 70)
        '
        'cmstHauptgruppe_miNeu
        '
        Me.cmstHauptgruppe_miNeu.Image = My.Resources.Resources.Group_field_Add_24
        Me.cmstHauptgruppe_miNeu.Name = "cmstHauptgruppe_miNeu"
        Me.cmstHauptgruppe_miNeu.ShortcutKeyDisplayString = ""
        Me.cmstHauptgruppe_miNeu.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.cmstHauptgruppe_miNeu.Size = New System.Drawing.Size(167, 22)
        Me.cmstHauptgruppe_miNeu.Text = "&Neu"
        Me.cmstHauptgruppe_miNeu.ToolTipText = "Anlegen eines neuen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Stammsatzes"
        '
        'cmstHauptgruppe_miBearbeiten
        '
        Me.cmstHauptgruppe_miBearbeiten.Image = My.Resources.Resources.Group_field_Write_24
        Me.cmstHauptgruppe_miBearbeiten.Name = "cmstHauptgruppe_miBearbeiten"
        Me.cmstHauptgruppe_miBearbeiten.ShortcutKeyDisplayString = ""
        Me.cmstHauptgruppe_miBearbeiten.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.cmstHauptgruppe_miBearbeiten.Size = New System.Drawing.Size(167, 22)
        Me.cmstHauptgruppe_miBearbeiten.Text = "&Bearbeiten"
        Me.cmstHauptgruppe_miBearbeiten.ToolTipText = "Bearbeiten des Stammsatzes"
        '
        'cmstHauptgruppe_miLoeschen
        '
        Me.cmstHauptgruppe_miLoeschen.Image = My.Resources.Resources.Group_Remove_24
        Me.cmstHauptgruppe_miLoeschen.Name = "cmstHauptgruppe_miLoeschen"
        Me.cmstHauptgruppe_miLoeschen.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.cmstHauptgruppe_miLoeschen.Size = New System.Drawing.Size(167, 22)
        Me.cmstHauptgruppe_miLoeschen.Text = "&Löschen"
        Me.cmstHauptgruppe_miLoeschen.ToolTipText = "Löschen eines Stammsatzes"
        '
        'lblHGKennung
        '
        Me.lblHGKennung.AutoSize = True
        Me.lblHGKennung.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHGKennung.Location = New System.Drawing.Point(1, 1)
        Me.lblHGKennung.Name = "lblHGKennung"
        Me.lblHGKennung.Size = New System.Drawing.Size(59, 13)
        Me.lblHGKennung.TabIndex = 24
        Me.lblHGKennung.Text = "HG-Kenner"
        '
        'cbHG
        '
        Me.cbHG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbHG.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cbHG.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbHG.ContextMenuStrip = Me.cmstHauptgruppe
        Me.cbHG.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbHG.DropDownWidth = 150
        Me.cbHG.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbHG.FormattingEnabled = True
        Me.cbHG.Location = New System.Drawing.Point(71, 15)
        Me.cbHG.Name = "cbHG"
        Me.cbHG.Size = New System.Drawing.Size(321, 22)
        Me.cbHG.TabIndex = 23
        '
        'lblHGText
        '
        Me.lblHGText.AutoSize = True
        Me.lblHGText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHGText.Location = New System.Drawing.Point(70, 1)
        Me.lblHGText.Name = "lblHGText"
        Me.lblHGText.Size = New System.Drawing.Size(143, 13)
        Me.lblHGText.TabIndex = 22
        Me.lblHGText.Text = "Hauptgruppe-Titel (HG-Titel)"
        '
        'gbBuchungsdaten
        '
        Me.gbBuchungsdaten.Controls.Add(Me.gbPreise)
        Me.gbBuchungsdaten.Controls.Add(Me.gbBestaende)
        Me.gbBuchungsdaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbBuchungsdaten.Location = New System.Drawing.Point(0, 0)
        Me.gbBuchungsdaten.Name = "gbBuchungsdaten"
        Me.gbBuchungsdaten.Padding = New System.Windows.Forms.Padding(5, 3, 5, 3)
        Me.gbBuchungsdaten.Size = New System.Drawing.Size(339, 456)
        Me.gbBuchungsdaten.TabIndex = 0
        Me.gbBuchungsdaten.TabStop = False
        Me.gbBuchungsdaten.Text = "Buchungsdaten"
        '
        'gbPreise
        '
        Me.gbPreise.Controls.Add(Me.scVKPreise_Waehrung)
        Me.gbPreise.Controls.Add(Me.panRabatttyp)
        Me.gbPreise.Controls.Add(Me.scPreise__Waehrung)
        Me.gbPreise.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbPreise.Location = New System.Drawing.Point(5, 147)
        Me.gbPreise.Name = "gbPreise"
        Me.gbPreise.Padding = New System.Windows.Forms.Padding(5, 0, 5, 3)
        Me.gbPreise.Size = New System.Drawing.Size(329, 306)
        Me.gbPreise.TabIndex = 2
        Me.gbPreise.TabStop = False
        Me.gbPreise.Text = "Preise "
        '
        'scVKPreise_Waehrung
        '
        Me.scVKPreise_Waehrung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scVKPreise_Waehrung.Location = New System.Drawing.Point(5, 184)
        Me.scVKPreise_Waehrung.Name = "scVKPreise_Waehrung"
        '
        'scVKPreise_Waehrung.Panel1
        '
        Me.scVKPreise_Waehrung.Panel1.Controls.Add(Me.nbMwstSatz)
        Me.scVKPreise_Waehrung.Panel1.Controls.Add(Me.lblUmsatzsteuer)
        Me.scVKPreise_Waehrung.Panel1.Controls.Add(Me._02nbPreisGesamt)
        Me.scVKPreise_Waehrung.Panel1.Controls.Add(Me._02lblGesamtPreis)
        Me.scVKPreise_Waehrung.Panel1.Controls.Add(Me.nbVerkaufsPreis)
        Me.scVKPreise_Waehrung.Panel1.Controls.Add(Me.lblVerkaufsPreis)
        '
        'scVKPreise_Waehrung.Panel2
        '
        Me.scVKPreise_Waehrung.Panel2.Controls.Add(Me.lblVKPreis_Waehrung)
        Me.scVKPreise_Waehrung.Panel2.Controls.Add(Me.lblMwst_Prozent)
        Me.scVKPreise_Waehrung.Panel2.Controls.Add(Me._05lblGesamtPreis_Waehrung)
        Me.scVKPreise_Waehrung.Size = New System.Drawing.Size(319, 119)
        Me.scVKPreise_Waehrung.SplitterDistance = 156
        Me.scVKPreise_Waehrung.SplitterWidth = 2
        Me.scVKPreise_Waehrung.TabIndex = 2
        Me.scVKPreise_Waehrung.TabStop = False
        '
        'nbMwstSatz
        '
        Me.nbMwstSatz.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbMwstSatz.CalculateExact = False
        Me.nbMwstSatz.Decimale = 2
        Me.nbMwstSatz.ErrorColor = System.Drawing.Color.Red
        Me.nbMwstSatz.ErrorMinMaxMsg = "Werte liegen zwischen 1 und & vbcrlf & und 999,999"
        Me.nbMwstSatz.ErrorMsg = "Bitte die Schreibweise beachten"
        Me.nbMwstSatz.ErrorMsgPart = "Zurücksetzen ?"
        Me.nbMwstSatz.ErrorMsgTitle = "Fehler in NumericBox"
        Me.nbMwstSatz.ErrorNegativMsg = "Bitte beachten Sie die Schreibweise bei negativen Zahlen"
        Me.nbMwstSatz.Location = New System.Drawing.Point(5, 52)
        Me.nbMwstSatz.MaximumValue = 0R
        Me.nbMwstSatz.MinimumValue = 0R
        Me.nbMwstSatz.Name = "nbMwstSatz"
        Me.nbMwstSatz.NegativColor = System.Drawing.Color.Empty
        Me.nbMwstSatz.NegativValue = False
        Me.nbMwstSatz.NumValue = 0R
        Me.nbMwstSatz.Size = New System.Drawing.Size(148, 20)
        Me.nbMwstSatz.TabIndex = 40
        Me.nbMwstSatz.Text = "0,0"
        Me.nbMwstSatz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbMwstSatz.ToolTip = Nothing
        Me.nbMwstSatz.WordWrap = False
        '
        'lblUmsatzsteuer
        '
        Me.lblUmsatzsteuer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUmsatzsteuer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUmsatzsteuer.Location = New System.Drawing.Point(-1, 38)
        Me.lblUmsatzsteuer.Name = "lblUmsatzsteuer"
        Me.lblUmsatzsteuer.Size = New System.Drawing.Size(156, 13)
        Me.lblUmsatzsteuer.TabIndex = 39
        Me.lblUmsatzsteuer.Text = "Mwst."
        Me.lblUmsatzsteuer.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_02nbPreisGesamt
        '
        Me._02nbPreisGesamt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._02nbPreisGesamt.CalculateExact = False
        Me._02nbPreisGesamt.Decimale = 2
        Me._02nbPreisGesamt.ErrorColor = System.Drawing.Color.Red
        Me._02nbPreisGesamt.ErrorMinMaxMsg = "Werte liegen zwischen 1 und & vbcrlf & und 999,999"
        Me._02nbPreisGesamt.ErrorMsg = "Bitte die Schreibweise beachten"
        Me._02nbPreisGesamt.ErrorMsgPart = "Zurücksetzen ?"
        Me._02nbPreisGesamt.ErrorMsgTitle = "Fehler in NumericBox"
        Me._02nbPreisGesamt.ErrorNegativMsg = "Bitte beachten Sie die Schreibweise bei negativen Zahlen"
        Me._02nbPreisGesamt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._02nbPreisGesamt.Location = New System.Drawing.Point(5, 92)
        Me._02nbPreisGesamt.MaximumValue = 0R
        Me._02nbPreisGesamt.MinimumValue = 0R
        Me._02nbPreisGesamt.Name = "_02nbPreisGesamt"
        Me._02nbPreisGesamt.NegativColor = System.Drawing.Color.Empty
        Me._02nbPreisGesamt.NegativValue = True
        Me._02nbPreisGesamt.NumValue = 0R
        Me._02nbPreisGesamt.ReadOnly = True
        Me._02nbPreisGesamt.Size = New System.Drawing.Size(148, 22)
        Me._02nbPreisGesamt.TabIndex = 38
        Me._02nbPreisGesamt.Text = "0,0000"
        Me._02nbPreisGesamt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me._02nbPreisGesamt.ToolTip = Nothing
        Me._02nbPreisGesamt.WordWrap = False
        '
        '_02lblGesamtPreis
        '
        Me._02lblGesamtPreis.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._02lblGesamtPreis.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._02lblGesamtPreis.Location = New System.Drawing.Point(1, 77)
        Me._02lblGesamtPreis.Name = "_02lblGesamtPreis"
        Me._02lblGesamtPreis.Size = New System.Drawing.Size(152, 13)
        Me._02lblGesamtPreis.TabIndex = 37
        Me._02lblGesamtPreis.Text = "Gesamt-Preis"
        Me._02lblGesamtPreis.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'nbVerkaufsPreis
        '
        Me.nbVerkaufsPreis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbVerkaufsPreis.CalculateExact = False
        Me.nbVerkaufsPreis.Decimale = 4
        Me.nbVerkaufsPreis.ErrorColor = System.Drawing.Color.Red
        Me.nbVerkaufsPreis.ErrorMinMaxMsg = "Werte liegen zwischen 1 und & vbcrlf & und 999,999"
        Me.nbVerkaufsPreis.ErrorMsg = "Bitte die Schreibweise beachten"
        Me.nbVerkaufsPreis.ErrorMsgPart = "Zurücksetzen ?"
        Me.nbVerkaufsPreis.ErrorMsgTitle = "Fehler in NumericBox"
        Me.nbVerkaufsPreis.ErrorNegativMsg = "Bitte beachten Sie die Schreibweise bei negativen Zahlen"
        Me.nbVerkaufsPreis.Location = New System.Drawing.Point(5, 14)
        Me.nbVerkaufsPreis.MaximumValue = 0R
        Me.nbVerkaufsPreis.MinimumValue = 0R
        Me.nbVerkaufsPreis.Name = "nbVerkaufsPreis"
        Me.nbVerkaufsPreis.NegativColor = System.Drawing.Color.Empty
        Me.nbVerkaufsPreis.NegativValue = True
        Me.nbVerkaufsPreis.NumValue = 0R
        Me.nbVerkaufsPreis.Size = New System.Drawing.Size(148, 20)
        Me.nbVerkaufsPreis.TabIndex = 36
        Me.nbVerkaufsPreis.Text = "0,0000"
        Me.nbVerkaufsPreis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbVerkaufsPreis.ToolTip = Nothing
        Me.nbVerkaufsPreis.WordWrap = False
        '
        'lblVerkaufsPreis
        '
        Me.lblVerkaufsPreis.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVerkaufsPreis.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVerkaufsPreis.Location = New System.Drawing.Point(-1, 0)
        Me.lblVerkaufsPreis.Name = "lblVerkaufsPreis"
        Me.lblVerkaufsPreis.Size = New System.Drawing.Size(156, 13)
        Me.lblVerkaufsPreis.TabIndex = 35
        Me.lblVerkaufsPreis.Text = "Verkaufs-Preis"
        Me.lblVerkaufsPreis.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVKPreis_Waehrung
        '
        Me.lblVKPreis_Waehrung.AutoSize = True
        Me.lblVKPreis_Waehrung.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVKPreis_Waehrung.Location = New System.Drawing.Point(5, 17)
        Me.lblVKPreis_Waehrung.Name = "lblVKPreis_Waehrung"
        Me.lblVKPreis_Waehrung.Size = New System.Drawing.Size(72, 15)
        Me.lblVKPreis_Waehrung.TabIndex = 44
        Me.lblVKPreis_Waehrung.Text = "€uro (Netto)"
        Me.lblVKPreis_Waehrung.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMwst_Prozent
        '
        Me.lblMwst_Prozent.AutoSize = True
        Me.lblMwst_Prozent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMwst_Prozent.Location = New System.Drawing.Point(3, 55)
        Me.lblMwst_Prozent.Name = "lblMwst_Prozent"
        Me.lblMwst_Prozent.Size = New System.Drawing.Size(49, 15)
        Me.lblMwst_Prozent.TabIndex = 43
        Me.lblMwst_Prozent.Text = "Prozent"
        Me.lblMwst_Prozent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_05lblGesamtPreis_Waehrung
        '
        Me._05lblGesamtPreis_Waehrung.AutoSize = True
        Me._05lblGesamtPreis_Waehrung.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._05lblGesamtPreis_Waehrung.Location = New System.Drawing.Point(3, 94)
        Me._05lblGesamtPreis_Waehrung.Name = "_05lblGesamtPreis_Waehrung"
        Me._05lblGesamtPreis_Waehrung.Size = New System.Drawing.Size(37, 16)
        Me._05lblGesamtPreis_Waehrung.TabIndex = 42
        Me._05lblGesamtPreis_Waehrung.Text = "€uro "
        Me._05lblGesamtPreis_Waehrung.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'panRabatttyp
        '
        Me.panRabatttyp.Controls.Add(Me.cbPEVerfahren)
        Me.panRabatttyp.Controls.Add(Me.cbPEGruppe)
        Me.panRabatttyp.Controls.Add(Me.lblPEVerfahren)
        Me.panRabatttyp.Controls.Add(Me.lblPEGruppe)
        Me.panRabatttyp.Dock = System.Windows.Forms.DockStyle.Top
        Me.panRabatttyp.Location = New System.Drawing.Point(5, 93)
        Me.panRabatttyp.Name = "panRabatttyp"
        Me.panRabatttyp.Padding = New System.Windows.Forms.Padding(0, 6, 0, 0)
        Me.panRabatttyp.Size = New System.Drawing.Size(319, 91)
        Me.panRabatttyp.TabIndex = 1
        '
        'cbPEVerfahren
        '
        Me.cbPEVerfahren.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbPEVerfahren.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cbPEVerfahren.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbPEVerfahren.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPEVerfahren.DropDownWidth = 150
        Me.cbPEVerfahren.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbPEVerfahren.FormattingEnabled = True
        Me.cbPEVerfahren.Location = New System.Drawing.Point(4, 61)
        Me.cbPEVerfahren.Name = "cbPEVerfahren"
        Me.cbPEVerfahren.Size = New System.Drawing.Size(312, 22)
        Me.cbPEVerfahren.TabIndex = 39
        '
        'cbPEGruppe
        '
        Me.cbPEGruppe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbPEGruppe.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cbPEGruppe.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbPEGruppe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPEGruppe.DropDownWidth = 150
        Me.cbPEGruppe.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbPEGruppe.FormattingEnabled = True
        Me.cbPEGruppe.Location = New System.Drawing.Point(4, 20)
        Me.cbPEGruppe.Name = "cbPEGruppe"
        Me.cbPEGruppe.Size = New System.Drawing.Size(312, 22)
        Me.cbPEGruppe.TabIndex = 38
        '
        'lblPEVerfahren
        '
        Me.lblPEVerfahren.AutoSize = True
        Me.lblPEVerfahren.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPEVerfahren.Location = New System.Drawing.Point(2, 45)
        Me.lblPEVerfahren.Name = "lblPEVerfahren"
        Me.lblPEVerfahren.Size = New System.Drawing.Size(92, 13)
        Me.lblPEVerfahren.TabIndex = 36
        Me.lblPEVerfahren.Text = "Rabatt-Verfahren"
        '
        'lblPEGruppe
        '
        Me.lblPEGruppe.AutoSize = True
        Me.lblPEGruppe.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPEGruppe.Location = New System.Drawing.Point(1, 6)
        Me.lblPEGruppe.Name = "lblPEGruppe"
        Me.lblPEGruppe.Size = New System.Drawing.Size(122, 13)
        Me.lblPEGruppe.TabIndex = 34
        Me.lblPEGruppe.Text = "PreisErmittlungs-Gruppe"
        '
        'scPreise__Waehrung
        '
        Me.scPreise__Waehrung.Dock = System.Windows.Forms.DockStyle.Top
        Me.scPreise__Waehrung.Location = New System.Drawing.Point(5, 13)
        Me.scPreise__Waehrung.Name = "scPreise__Waehrung"
        '
        'scPreise__Waehrung.Panel1
        '
        Me.scPreise__Waehrung.Panel1.Controls.Add(Me.nbRabatt)
        Me.scPreise__Waehrung.Panel1.Controls.Add(Me.lblRabatt)
        Me.scPreise__Waehrung.Panel1.Controls.Add(Me.nbPreisSTD)
        Me.scPreise__Waehrung.Panel1.Controls.Add(Me.lblStandardPreis)
        '
        'scPreise__Waehrung.Panel2
        '
        Me.scPreise__Waehrung.Panel2.Controls.Add(Me.lblPreisSTD_Waehrung)
        Me.scPreise__Waehrung.Panel2.Controls.Add(Me.cbRabattArt)
        Me.scPreise__Waehrung.Panel2.Controls.Add(Me.lblRabattArt)
        Me.scPreise__Waehrung.Size = New System.Drawing.Size(319, 80)
        Me.scPreise__Waehrung.SplitterDistance = 158
        Me.scPreise__Waehrung.SplitterWidth = 2
        Me.scPreise__Waehrung.TabIndex = 0
        Me.scPreise__Waehrung.TabStop = False
        '
        'nbRabatt
        '
        Me.nbRabatt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbRabatt.CalculateExact = False
        Me.nbRabatt.Decimale = 4
        Me.nbRabatt.ErrorColor = System.Drawing.Color.Red
        Me.nbRabatt.ErrorMinMaxMsg = "Werte liegen zwischen 1 und & vbcrlf & und 999,999"
        Me.nbRabatt.ErrorMsg = "Bitte die Schreibweise beachten"
        Me.nbRabatt.ErrorMsgPart = "Zurücksetzen ?"
        Me.nbRabatt.ErrorMsgTitle = "Fehler in NumericBox"
        Me.nbRabatt.ErrorNegativMsg = "Bitte beachten Sie die Schreibweise bei negativen Zahlen"
        Me.nbRabatt.Location = New System.Drawing.Point(3, 55)
        Me.nbRabatt.MaximumValue = 0R
        Me.nbRabatt.MinimumValue = 0R
        Me.nbRabatt.Name = "nbRabatt"
        Me.nbRabatt.NegativColor = System.Drawing.Color.Empty
        Me.nbRabatt.NegativValue = True
        Me.nbRabatt.NumValue = 0R
        Me.nbRabatt.Size = New System.Drawing.Size(153, 20)
        Me.nbRabatt.TabIndex = 36
        Me.nbRabatt.Text = "0,0000"
        Me.nbRabatt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbRabatt.ToolTip = Nothing
        Me.nbRabatt.WordWrap = False
        '
        'lblRabatt
        '
        Me.lblRabatt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRabatt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRabatt.Location = New System.Drawing.Point(1, 40)
        Me.lblRabatt.Name = "lblRabatt"
        Me.lblRabatt.Size = New System.Drawing.Size(156, 13)
        Me.lblRabatt.TabIndex = 35
        Me.lblRabatt.Text = "Rabatt"
        Me.lblRabatt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'nbPreisSTD
        '
        Me.nbPreisSTD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbPreisSTD.CalculateExact = False
        Me.nbPreisSTD.Decimale = 4
        Me.nbPreisSTD.ErrorColor = System.Drawing.Color.Red
        Me.nbPreisSTD.ErrorMinMaxMsg = "Werte liegen zwischen 1 und & vbcrlf & und 999,999"
        Me.nbPreisSTD.ErrorMsg = "Bitte die Schreibweise beachten"
        Me.nbPreisSTD.ErrorMsgPart = "Zurücksetzen ?"
        Me.nbPreisSTD.ErrorMsgTitle = "Fehler in NumericBox"
        Me.nbPreisSTD.ErrorNegativMsg = "Bitte beachten Sie die Schreibweise bei negativen Zahlen"
        Me.nbPreisSTD.Location = New System.Drawing.Point(3, 14)
        Me.nbPreisSTD.MaximumValue = 0R
        Me.nbPreisSTD.MinimumValue = 0R
        Me.nbPreisSTD.Name = "nbPreisSTD"
        Me.nbPreisSTD.NegativColor = System.Drawing.Color.Empty
        Me.nbPreisSTD.NegativValue = True
        Me.nbPreisSTD.NumValue = 0R
        Me.nbPreisSTD.Size = New System.Drawing.Size(153, 20)
        Me.nbPreisSTD.TabIndex = 34
        Me.nbPreisSTD.Text = "0,0000"
        Me.nbPreisSTD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbPreisSTD.ToolTip = Nothing
        Me.nbPreisSTD.WordWrap = False
        '
        'lblStandardPreis
        '
        Me.lblStandardPreis.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStandardPreis.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStandardPreis.Location = New System.Drawing.Point(1, 0)
        Me.lblStandardPreis.Name = "lblStandardPreis"
        Me.lblStandardPreis.Size = New System.Drawing.Size(156, 13)
        Me.lblStandardPreis.TabIndex = 33
        Me.lblStandardPreis.Text = "Standard-Preis"
        Me.lblStandardPreis.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblPreisSTD_Waehrung
        '
        Me.lblPreisSTD_Waehrung.AutoSize = True
        Me.lblPreisSTD_Waehrung.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPreisSTD_Waehrung.Location = New System.Drawing.Point(3, 17)
        Me.lblPreisSTD_Waehrung.Name = "lblPreisSTD_Waehrung"
        Me.lblPreisSTD_Waehrung.Size = New System.Drawing.Size(72, 15)
        Me.lblPreisSTD_Waehrung.TabIndex = 45
        Me.lblPreisSTD_Waehrung.Text = "€uro (Netto)"
        Me.lblPreisSTD_Waehrung.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbRabattArt
        '
        Me.cbRabattArt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbRabattArt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cbRabattArt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbRabattArt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRabattArt.DropDownWidth = 150
        Me.cbRabattArt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbRabattArt.FormattingEnabled = True
        Me.cbRabattArt.Location = New System.Drawing.Point(2, 55)
        Me.cbRabattArt.Name = "cbRabattArt"
        Me.cbRabattArt.Size = New System.Drawing.Size(154, 22)
        Me.cbRabattArt.TabIndex = 37
        '
        'lblRabattArt
        '
        Me.lblRabattArt.AutoSize = True
        Me.lblRabattArt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRabattArt.Location = New System.Drawing.Point(1, 40)
        Me.lblRabattArt.Name = "lblRabattArt"
        Me.lblRabattArt.Size = New System.Drawing.Size(59, 13)
        Me.lblRabattArt.TabIndex = 36
        Me.lblRabattArt.Text = "Rabatt-Art"
        '
        'gbBestaende
        '
        Me.gbBestaende.Controls.Add(Me.panBestaende)
        Me.gbBestaende.Controls.Add(Me.panAutoBestellvorschlag)
        Me.gbBestaende.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbBestaende.Location = New System.Drawing.Point(5, 16)
        Me.gbBestaende.Name = "gbBestaende"
        Me.gbBestaende.Padding = New System.Windows.Forms.Padding(5, 0, 5, 3)
        Me.gbBestaende.Size = New System.Drawing.Size(329, 131)
        Me.gbBestaende.TabIndex = 1
        Me.gbBestaende.TabStop = False
        Me.gbBestaende.Text = "Bestände"
        '
        'panBestaende
        '
        Me.panBestaende.Controls.Add(Me.scBestaende__ME)
        Me.panBestaende.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panBestaende.Location = New System.Drawing.Point(5, 13)
        Me.panBestaende.Name = "panBestaende"
        Me.panBestaende.Size = New System.Drawing.Size(319, 80)
        Me.panBestaende.TabIndex = 1
        '
        'scBestaende__ME
        '
        Me.scBestaende__ME.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scBestaende__ME.Location = New System.Drawing.Point(0, 0)
        Me.scBestaende__ME.Name = "scBestaende__ME"
        '
        'scBestaende__ME.Panel1
        '
        Me.scBestaende__ME.Panel1.Controls.Add(Me.nbBuchMenge)
        Me.scBestaende__ME.Panel1.Controls.Add(Me.lblBuchMenge)
        Me.scBestaende__ME.Panel1.Controls.Add(Me.nbAktuellerBestand)
        Me.scBestaende__ME.Panel1.Controls.Add(Me.lblAktuellerBestand)
        '
        'scBestaende__ME.Panel2
        '
        Me.scBestaende__ME.Panel2.Controls.Add(Me.cbLagerMe)
        Me.scBestaende__ME.Panel2.Controls.Add(Me.cbVKMe)
        Me.scBestaende__ME.Panel2.Controls.Add(Me.lblMe_BuchMenge)
        Me.scBestaende__ME.Panel2.Controls.Add(Me.lblMe_AktuellerBestand)
        Me.scBestaende__ME.Size = New System.Drawing.Size(319, 80)
        Me.scBestaende__ME.SplitterDistance = 161
        Me.scBestaende__ME.SplitterWidth = 2
        Me.scBestaende__ME.TabIndex = 2
        Me.scBestaende__ME.TabStop = False
        '
        'nbBuchMenge
        '
        Me.nbBuchMenge.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbBuchMenge.CalculateExact = False
        Me.nbBuchMenge.Decimale = 3
        Me.nbBuchMenge.ErrorColor = System.Drawing.Color.Red
        Me.nbBuchMenge.ErrorMinMaxMsg = "Wert muss > 0 sein"
        Me.nbBuchMenge.ErrorMsg = "Bitte die Schreibweise beachten"
        Me.nbBuchMenge.ErrorMsgPart = "Zurücksetzen ?"
        Me.nbBuchMenge.ErrorMsgTitle = "Fehler in NumericBox"
        Me.nbBuchMenge.ErrorNegativMsg = "Bitte beachten Sie die Schreibweise bei negativen Zahlen"
        Me.nbBuchMenge.Location = New System.Drawing.Point(5, 56)
        Me.nbBuchMenge.MaximumValue = 0R
        Me.nbBuchMenge.MinimumValue = 0R
        Me.nbBuchMenge.Name = "nbBuchMenge"
        Me.nbBuchMenge.NegativColor = System.Drawing.Color.Empty
        Me.nbBuchMenge.NegativValue = True
        Me.nbBuchMenge.NumValue = 0R
        Me.nbBuchMenge.Size = New System.Drawing.Size(154, 20)
        Me.nbBuchMenge.TabIndex = 30
        Me.nbBuchMenge.Text = "0,000"
        Me.nbBuchMenge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbBuchMenge.ToolTip = Nothing
        Me.nbBuchMenge.WordWrap = False
        '
        'lblBuchMenge
        '
        Me.lblBuchMenge.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBuchMenge.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuchMenge.Location = New System.Drawing.Point(1, 42)
        Me.lblBuchMenge.Name = "lblBuchMenge"
        Me.lblBuchMenge.Size = New System.Drawing.Size(156, 13)
        Me.lblBuchMenge.TabIndex = 29
        Me.lblBuchMenge.Text = "Buchungs-Menge"
        Me.lblBuchMenge.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'nbAktuellerBestand
        '
        Me.nbAktuellerBestand.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbAktuellerBestand.CalculateExact = False
        Me.nbAktuellerBestand.Decimale = 3
        Me.nbAktuellerBestand.ErrorColor = System.Drawing.Color.Red
        Me.nbAktuellerBestand.ErrorMinMaxMsg = "Werte liegen zwischen 1 und & vbcrlf & und 999,999"
        Me.nbAktuellerBestand.ErrorMsg = "Bitte die Schreibweise beachten"
        Me.nbAktuellerBestand.ErrorMsgPart = "Zurücksetzen ?"
        Me.nbAktuellerBestand.ErrorMsgTitle = "Fehler in NumericBox"
        Me.nbAktuellerBestand.ErrorNegativMsg = "Bitte beachten Sie die Schreibweise bei negativen Zahlen"
        Me.nbAktuellerBestand.Location = New System.Drawing.Point(5, 17)
        Me.nbAktuellerBestand.MaximumValue = 0R
        Me.nbAktuellerBestand.MinimumValue = 0R
        Me.nbAktuellerBestand.Name = "nbAktuellerBestand"
        Me.nbAktuellerBestand.NegativColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.nbAktuellerBestand.NegativValue = True
        Me.nbAktuellerBestand.NumValue = 0R
        Me.nbAktuellerBestand.Size = New System.Drawing.Size(154, 20)
        Me.nbAktuellerBestand.TabIndex = 28
        Me.nbAktuellerBestand.Text = "0,00"
        Me.nbAktuellerBestand.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbAktuellerBestand.ToolTip = Nothing
        Me.nbAktuellerBestand.WordWrap = False
        '
        'lblAktuellerBestand
        '
        Me.lblAktuellerBestand.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAktuellerBestand.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAktuellerBestand.Location = New System.Drawing.Point(1, 3)
        Me.lblAktuellerBestand.Name = "lblAktuellerBestand"
        Me.lblAktuellerBestand.Size = New System.Drawing.Size(156, 13)
        Me.lblAktuellerBestand.TabIndex = 27
        Me.lblAktuellerBestand.Text = "Aktueller Bestand"
        Me.lblAktuellerBestand.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        Me.cbLagerMe.Location = New System.Drawing.Point(2, 17)
        Me.cbLagerMe.Name = "cbLagerMe"
        Me.cbLagerMe.Size = New System.Drawing.Size(151, 22)
        Me.cbLagerMe.TabIndex = 32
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
        Me.cbVKMe.Location = New System.Drawing.Point(2, 56)
        Me.cbVKMe.Name = "cbVKMe"
        Me.cbVKMe.Size = New System.Drawing.Size(151, 22)
        Me.cbVKMe.TabIndex = 31
        '
        'lblMe_BuchMenge
        '
        Me.lblMe_BuchMenge.AutoSize = True
        Me.lblMe_BuchMenge.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMe_BuchMenge.Location = New System.Drawing.Point(1, 42)
        Me.lblMe_BuchMenge.Name = "lblMe_BuchMenge"
        Me.lblMe_BuchMenge.Size = New System.Drawing.Size(67, 13)
        Me.lblMe_BuchMenge.TabIndex = 30
        Me.lblMe_BuchMenge.Text = "Verkaufs-ME"
        '
        'lblMe_AktuellerBestand
        '
        Me.lblMe_AktuellerBestand.AutoSize = True
        Me.lblMe_AktuellerBestand.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMe_AktuellerBestand.Location = New System.Drawing.Point(1, 3)
        Me.lblMe_AktuellerBestand.Name = "lblMe_AktuellerBestand"
        Me.lblMe_AktuellerBestand.Size = New System.Drawing.Size(52, 13)
        Me.lblMe_AktuellerBestand.TabIndex = 27
        Me.lblMe_AktuellerBestand.Text = "Lager-ME"
        '
        'panAutoBestellvorschlag
        '
        Me.panAutoBestellvorschlag.Controls.Add(Me._01btnPreisermittlung)
        Me.panAutoBestellvorschlag.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panAutoBestellvorschlag.Location = New System.Drawing.Point(5, 93)
        Me.panAutoBestellvorschlag.Name = "panAutoBestellvorschlag"
        Me.panAutoBestellvorschlag.Size = New System.Drawing.Size(319, 35)
        Me.panAutoBestellvorschlag.TabIndex = 0
        '
        '_01btnPreisermittlung
        '
        Me._01btnPreisermittlung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._01btnPreisermittlung.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._01btnPreisermittlung.Location = New System.Drawing.Point(3, 4)
        Me._01btnPreisermittlung.Name = "_01btnPreisermittlung"
        Me._01btnPreisermittlung.Size = New System.Drawing.Size(315, 30)
        Me._01btnPreisermittlung.TabIndex = 0
        Me._01btnPreisermittlung.Text = "Zurücksetzen auf DB-Preise"
        Me._01btnPreisermittlung.UseVisualStyleBackColor = True
        '
        'tpSteuerung
        '
        Me.tpSteuerung.Controls.Add(Me.gbSteuerung)
        Me.tpSteuerung.Location = New System.Drawing.Point(4, 22)
        Me.tpSteuerung.Name = "tpSteuerung"
        Me.tpSteuerung.Padding = New System.Windows.Forms.Padding(3)
        Me.tpSteuerung.Size = New System.Drawing.Size(764, 462)
        Me.tpSteuerung.TabIndex = 3
        Me.tpSteuerung.Text = "Steuerung"
        Me.tpSteuerung.UseVisualStyleBackColor = True
        '
        'gbSteuerung
        '
        Me.gbSteuerung.Controls.Add(Me.scDruck__Preisgestaltung)
        Me.gbSteuerung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbSteuerung.Location = New System.Drawing.Point(3, 3)
        Me.gbSteuerung.Name = "gbSteuerung"
        Me.gbSteuerung.Size = New System.Drawing.Size(758, 456)
        Me.gbSteuerung.TabIndex = 0
        Me.gbSteuerung.TabStop = False
        Me.gbSteuerung.Text = "Steuerung"
        '
        'scDruck__Preisgestaltung
        '
        Me.scDruck__Preisgestaltung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scDruck__Preisgestaltung.Location = New System.Drawing.Point(3, 16)
        Me.scDruck__Preisgestaltung.Name = "scDruck__Preisgestaltung"
        '
        'scDruck__Preisgestaltung.Panel1
        '
        Me.scDruck__Preisgestaltung.Panel1.Controls.Add(Me.gbDruckgestaltung)
        Me.scDruck__Preisgestaltung.Panel1.Padding = New System.Windows.Forms.Padding(3)
        '
        'scDruck__Preisgestaltung.Panel2
        '
        Me.scDruck__Preisgestaltung.Panel2.Controls.Add(Me.scPreisgestaltung__Buchung)
        Me.scDruck__Preisgestaltung.Size = New System.Drawing.Size(752, 437)
        Me.scDruck__Preisgestaltung.SplitterDistance = 285
        Me.scDruck__Preisgestaltung.TabIndex = 0
        '
        'gbDruckgestaltung
        '
        Me.gbDruckgestaltung.Controls.Add(Me.lblZSText)
        Me.gbDruckgestaltung.Controls.Add(Me.txbZSText)
        Me.gbDruckgestaltung.Controls.Add(Me.lblFreiraum)
        Me.gbDruckgestaltung.Controls.Add(Me.nudASHoehe)
        Me.gbDruckgestaltung.Controls.Add(Me.lblLinienhoehe)
        Me.gbDruckgestaltung.Controls.Add(Me.nudTLDicke)
        Me.gbDruckgestaltung.Controls.Add(Me.rtbFTBeschreibung)
        Me.gbDruckgestaltung.Controls.Add(Me.chbAS)
        Me.gbDruckgestaltung.Controls.Add(Me.chbFT)
        Me.gbDruckgestaltung.Controls.Add(Me.chbTL)
        Me.gbDruckgestaltung.Controls.Add(Me.chbZS)
        Me.gbDruckgestaltung.Controls.Add(Me.chbSW)
        Me.gbDruckgestaltung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbDruckgestaltung.Location = New System.Drawing.Point(3, 3)
        Me.gbDruckgestaltung.Name = "gbDruckgestaltung"
        Me.gbDruckgestaltung.Size = New System.Drawing.Size(279, 431)
        Me.gbDruckgestaltung.TabIndex = 0
        Me.gbDruckgestaltung.TabStop = False
        Me.gbDruckgestaltung.Text = "Druckgestaltung"
        '
        'lblZSText
        '
        Me.lblZSText.AutoSize = True
        Me.lblZSText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZSText.Location = New System.Drawing.Point(36, 86)
        Me.lblZSText.Name = "lblZSText"
        Me.lblZSText.Size = New System.Drawing.Size(116, 13)
        Me.lblZSText.TabIndex = 29
        Me.lblZSText.Text = "Zwischensummen-Text"
        '
        'txbZSText
        '
        Me.txbZSText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbZSText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbZSText.Location = New System.Drawing.Point(35, 102)
        Me.txbZSText.MaxLength = 50
        Me.txbZSText.Name = "txbZSText"
        Me.txbZSText.Size = New System.Drawing.Size(239, 22)
        Me.txbZSText.TabIndex = 28
        '
        'lblFreiraum
        '
        Me.lblFreiraum.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblFreiraum.AutoSize = True
        Me.lblFreiraum.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFreiraum.Location = New System.Drawing.Point(35, 377)
        Me.lblFreiraum.Name = "lblFreiraum"
        Me.lblFreiraum.Size = New System.Drawing.Size(138, 13)
        Me.lblFreiraum.TabIndex = 27
        Me.lblFreiraum.Text = "Höhe des Freiraumes in mm"
        '
        'nudASHoehe
        '
        Me.nudASHoehe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudASHoehe.Location = New System.Drawing.Point(35, 400)
        Me.nudASHoehe.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudASHoehe.Name = "nudASHoehe"
        Me.nudASHoehe.Size = New System.Drawing.Size(238, 20)
        Me.nudASHoehe.TabIndex = 26
        Me.nudASHoehe.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'lblLinienhoehe
        '
        Me.lblLinienhoehe.AutoSize = True
        Me.lblLinienhoehe.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLinienhoehe.Location = New System.Drawing.Point(35, 159)
        Me.lblLinienhoehe.Name = "lblLinienhoehe"
        Me.lblLinienhoehe.Size = New System.Drawing.Size(154, 13)
        Me.lblLinienhoehe.TabIndex = 25
        Me.lblLinienhoehe.Text = "Linienhöhe in 0,1 mm-Schritten"
        '
        'nudTLDicke
        '
        Me.nudTLDicke.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudTLDicke.Location = New System.Drawing.Point(35, 177)
        Me.nudTLDicke.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudTLDicke.Name = "nudTLDicke"
        Me.nudTLDicke.Size = New System.Drawing.Size(238, 20)
        Me.nudTLDicke.TabIndex = 6
        Me.nudTLDicke.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'rtbFTBeschreibung
        '
        Me.rtbFTBeschreibung.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rtbFTBeschreibung.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbFTBeschreibung.Location = New System.Drawing.Point(35, 230)
        Me.rtbFTBeschreibung.Name = "rtbFTBeschreibung"
        Me.rtbFTBeschreibung.Size = New System.Drawing.Size(238, 108)
        Me.rtbFTBeschreibung.TabIndex = 5
        Me.rtbFTBeschreibung.Text = ""
        '
        'chbAS
        '
        Me.chbAS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chbAS.AutoSize = True
        Me.chbAS.Location = New System.Drawing.Point(14, 352)
        Me.chbAS.Name = "chbAS"
        Me.chbAS.Size = New System.Drawing.Size(116, 17)
        Me.chbAS.TabIndex = 4
        Me.chbAS.Text = "Freiraum / Abstand"
        Me.chbAS.UseVisualStyleBackColor = True
        '
        'chbFT
        '
        Me.chbFT.AutoSize = True
        Me.chbFT.Location = New System.Drawing.Point(15, 208)
        Me.chbFT.Name = "chbFT"
        Me.chbFT.Size = New System.Drawing.Size(60, 17)
        Me.chbFT.TabIndex = 3
        Me.chbFT.Text = "Freitext"
        Me.chbFT.UseVisualStyleBackColor = True
        '
        'chbTL
        '
        Me.chbTL.AutoSize = True
        Me.chbTL.Location = New System.Drawing.Point(15, 136)
        Me.chbTL.Name = "chbTL"
        Me.chbTL.Size = New System.Drawing.Size(72, 17)
        Me.chbTL.TabIndex = 2
        Me.chbTL.Text = "Trennlinie"
        Me.chbTL.UseVisualStyleBackColor = True
        '
        'chbZS
        '
        Me.chbZS.AutoSize = True
        Me.chbZS.Location = New System.Drawing.Point(15, 60)
        Me.chbZS.Name = "chbZS"
        Me.chbZS.Size = New System.Drawing.Size(105, 17)
        Me.chbZS.TabIndex = 1
        Me.chbZS.Text = "Zwischensumme"
        Me.chbZS.UseVisualStyleBackColor = True
        '
        'chbSW
        '
        Me.chbSW.AutoSize = True
        Me.chbSW.Location = New System.Drawing.Point(15, 31)
        Me.chbSW.Name = "chbSW"
        Me.chbSW.Size = New System.Drawing.Size(95, 17)
        Me.chbSW.TabIndex = 0
        Me.chbSW.Text = "Seitenwechsel"
        Me.chbSW.UseVisualStyleBackColor = True
        '
        'scPreisgestaltung__Buchung
        '
        Me.scPreisgestaltung__Buchung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scPreisgestaltung__Buchung.Location = New System.Drawing.Point(0, 0)
        Me.scPreisgestaltung__Buchung.Name = "scPreisgestaltung__Buchung"
        '
        'scPreisgestaltung__Buchung.Panel1
        '
        Me.scPreisgestaltung__Buchung.Panel1.Controls.Add(Me.gbPreisgestaltung)
        Me.scPreisgestaltung__Buchung.Panel1.Padding = New System.Windows.Forms.Padding(3)
        '
        'scPreisgestaltung__Buchung.Panel2
        '
        Me.scPreisgestaltung__Buchung.Panel2.Controls.Add(Me.gbBuchung)
        Me.scPreisgestaltung__Buchung.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.scPreisgestaltung__Buchung.Size = New System.Drawing.Size(463, 437)
        Me.scPreisgestaltung__Buchung.SplitterDistance = 177
        Me.scPreisgestaltung__Buchung.TabIndex = 0
        '
        'gbPreisgestaltung
        '
        Me.gbPreisgestaltung.Controls.Add(Me.gbPGRabatte)
        Me.gbPreisgestaltung.Controls.Add(Me.gbPGPreise)
        Me.gbPreisgestaltung.Controls.Add(Me.gbPGSkonto)
        Me.gbPreisgestaltung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbPreisgestaltung.Location = New System.Drawing.Point(3, 3)
        Me.gbPreisgestaltung.Name = "gbPreisgestaltung"
        Me.gbPreisgestaltung.Padding = New System.Windows.Forms.Padding(6)
        Me.gbPreisgestaltung.Size = New System.Drawing.Size(171, 431)
        Me.gbPreisgestaltung.TabIndex = 0
        Me.gbPreisgestaltung.TabStop = False
        Me.gbPreisgestaltung.Text = "Preisgestaltung"
        '
        'gbPGRabatte
        '
        Me.gbPGRabatte.Controls.Add(Me.chbKategorieRabatt)
        Me.gbPGRabatte.Controls.Add(Me.chbArtikelRabatt)
        Me.gbPGRabatte.Controls.Add(Me.chbAktionsRabatt)
        Me.gbPGRabatte.Controls.Add(Me.chbKundenRabatt)
        Me.gbPGRabatte.Controls.Add(Me.chbWarengruppenRabatt)
        Me.gbPGRabatte.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbPGRabatte.Location = New System.Drawing.Point(6, 218)
        Me.gbPGRabatte.Name = "gbPGRabatte"
        Me.gbPGRabatte.Size = New System.Drawing.Size(159, 207)
        Me.gbPGRabatte.TabIndex = 9
        Me.gbPGRabatte.TabStop = False
        Me.gbPGRabatte.Text = "Rabattberechnung"
        '
        'chbKategorieRabatt
        '
        Me.chbKategorieRabatt.AutoSize = True
        Me.chbKategorieRabatt.Enabled = False
        Me.chbKategorieRabatt.Location = New System.Drawing.Point(14, 86)
        Me.chbKategorieRabatt.Name = "chbKategorieRabatt"
        Me.chbKategorieRabatt.Size = New System.Drawing.Size(106, 17)
        Me.chbKategorieRabatt.TabIndex = 4
        Me.chbKategorieRabatt.Text = "Kategorie-Rabatt"
        Me.chbKategorieRabatt.UseVisualStyleBackColor = True
        Me.chbKategorieRabatt.Visible = False
        '
        'chbArtikelRabatt
        '
        Me.chbArtikelRabatt.AutoSize = True
        Me.chbArtikelRabatt.Location = New System.Drawing.Point(14, 27)
        Me.chbArtikelRabatt.Name = "chbArtikelRabatt"
        Me.chbArtikelRabatt.Size = New System.Drawing.Size(108, 17)
        Me.chbArtikelRabatt.TabIndex = 2
        Me.chbArtikelRabatt.Text = "Artikelrabatt aktiv"
        Me.chbArtikelRabatt.UseVisualStyleBackColor = True
        '
        'chbAktionsRabatt
        '
        Me.chbAktionsRabatt.AutoSize = True
        Me.chbAktionsRabatt.Enabled = False
        Me.chbAktionsRabatt.Location = New System.Drawing.Point(14, 143)
        Me.chbAktionsRabatt.Name = "chbAktionsRabatt"
        Me.chbAktionsRabatt.Size = New System.Drawing.Size(96, 17)
        Me.chbAktionsRabatt.TabIndex = 6
        Me.chbAktionsRabatt.Text = "Aktions-Rabatt"
        Me.chbAktionsRabatt.UseVisualStyleBackColor = True
        Me.chbAktionsRabatt.Visible = False
        '
        'chbKundenRabatt
        '
        Me.chbKundenRabatt.AutoSize = True
        Me.chbKundenRabatt.Location = New System.Drawing.Point(14, 56)
        Me.chbKundenRabatt.Name = "chbKundenRabatt"
        Me.chbKundenRabatt.Size = New System.Drawing.Size(90, 17)
        Me.chbKundenRabatt.TabIndex = 3
        Me.chbKundenRabatt.Text = "Kundenrabatt"
        Me.chbKundenRabatt.UseVisualStyleBackColor = True
        Me.chbKundenRabatt.Visible = False
        '
        'chbWarengruppenRabatt
        '
        Me.chbWarengruppenRabatt.AutoSize = True
        Me.chbWarengruppenRabatt.Enabled = False
        Me.chbWarengruppenRabatt.Location = New System.Drawing.Point(14, 115)
        Me.chbWarengruppenRabatt.Name = "chbWarengruppenRabatt"
        Me.chbWarengruppenRabatt.Size = New System.Drawing.Size(108, 17)
        Me.chbWarengruppenRabatt.TabIndex = 5
        Me.chbWarengruppenRabatt.Text = "Warengrg-Rabatt"
        Me.chbWarengruppenRabatt.UseVisualStyleBackColor = True
        Me.chbWarengruppenRabatt.Visible = False
        '
        'gbPGPreise
        '
        Me.gbPGPreise.Controls.Add(Me.chbKategoriePreis)
        Me.gbPGPreise.Controls.Add(Me.chbKundenPreis)
        Me.gbPGPreise.Controls.Add(Me.chbSonderPreis)
        Me.gbPGPreise.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbPGPreise.Location = New System.Drawing.Point(6, 102)
        Me.gbPGPreise.Name = "gbPGPreise"
        Me.gbPGPreise.Size = New System.Drawing.Size(159, 116)
        Me.gbPGPreise.TabIndex = 8
        Me.gbPGPreise.TabStop = False
        Me.gbPGPreise.Text = "Preisberechnung"
        '
        'chbKategoriePreis
        '
        Me.chbKategoriePreis.AutoSize = True
        Me.chbKategoriePreis.Enabled = False
        Me.chbKategoriePreis.Location = New System.Drawing.Point(15, 86)
        Me.chbKategoriePreis.Name = "chbKategoriePreis"
        Me.chbKategoriePreis.Size = New System.Drawing.Size(119, 17)
        Me.chbKategoriePreis.TabIndex = 7
        Me.chbKategoriePreis.Text = "Kategoriepreis aktiv"
        Me.chbKategoriePreis.UseVisualStyleBackColor = True
        Me.chbKategoriePreis.Visible = False
        '
        'chbKundenPreis
        '
        Me.chbKundenPreis.AutoSize = True
        Me.chbKundenPreis.Location = New System.Drawing.Point(15, 56)
        Me.chbKundenPreis.Name = "chbKundenPreis"
        Me.chbKundenPreis.Size = New System.Drawing.Size(111, 17)
        Me.chbKundenPreis.TabIndex = 6
        Me.chbKundenPreis.Text = "Kundenpreis aktiv"
        Me.chbKundenPreis.UseVisualStyleBackColor = True
        '
        'chbSonderPreis
        '
        Me.chbSonderPreis.AutoSize = True
        Me.chbSonderPreis.Location = New System.Drawing.Point(15, 27)
        Me.chbSonderPreis.Name = "chbSonderPreis"
        Me.chbSonderPreis.Size = New System.Drawing.Size(108, 17)
        Me.chbSonderPreis.TabIndex = 5
        Me.chbSonderPreis.Text = "Sonderpreis aktiv"
        Me.chbSonderPreis.UseVisualStyleBackColor = True
        '
        'gbPGSkonto
        '
        Me.gbPGSkonto.Controls.Add(Me.chbProvision)
        Me.gbPGSkonto.Controls.Add(Me.chbSkonto)
        Me.gbPGSkonto.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbPGSkonto.Location = New System.Drawing.Point(6, 19)
        Me.gbPGSkonto.Name = "gbPGSkonto"
        Me.gbPGSkonto.Size = New System.Drawing.Size(159, 83)
        Me.gbPGSkonto.TabIndex = 7
        Me.gbPGSkonto.TabStop = False
        Me.gbPGSkonto.Text = "Skonto anwenden"
        '
        'chbProvision
        '
        Me.chbProvision.AutoSize = True
        Me.chbProvision.Location = New System.Drawing.Point(14, 51)
        Me.chbProvision.Name = "chbProvision"
        Me.chbProvision.Size = New System.Drawing.Size(95, 17)
        Me.chbProvision.TabIndex = 1
        Me.chbProvision.Text = "Provision aktiv"
        Me.chbProvision.UseVisualStyleBackColor = True
        Me.chbProvision.Visible = False
        '
        'chbSkonto
        '
        Me.chbSkonto.AutoSize = True
        Me.chbSkonto.Location = New System.Drawing.Point(15, 22)
        Me.chbSkonto.Name = "chbSkonto"
        Me.chbSkonto.Size = New System.Drawing.Size(86, 17)
        Me.chbSkonto.TabIndex = 0
        Me.chbSkonto.Text = "Skonto aktiv"
        Me.chbSkonto.UseVisualStyleBackColor = True
        '
        'gbBuchung
        '
        Me.gbBuchung.Controls.Add(Me.chbLagerhaltig)
        Me.gbBuchung.Controls.Add(Me.chbBuchungUnterbestand)
        Me.gbBuchung.Controls.Add(Me.chbAutoBestandsanpassung)
        Me.gbBuchung.Controls.Add(Me.chbAutoBestellung)
        Me.gbBuchung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbBuchung.Location = New System.Drawing.Point(3, 3)
        Me.gbBuchung.Name = "gbBuchung"
        Me.gbBuchung.Size = New System.Drawing.Size(276, 431)
        Me.gbBuchung.TabIndex = 0
        Me.gbBuchung.TabStop = False
        Me.gbBuchung.Text = "Buchung"
        '
        'chbLagerhaltig
        '
        Me.chbLagerhaltig.AutoSize = True
        Me.chbLagerhaltig.Enabled = False
        Me.chbLagerhaltig.Location = New System.Drawing.Point(15, 159)
        Me.chbLagerhaltig.Name = "chbLagerhaltig"
        Me.chbLagerhaltig.Size = New System.Drawing.Size(78, 17)
        Me.chbLagerhaltig.TabIndex = 3
        Me.chbLagerhaltig.Text = "Lagerhaltig"
        Me.chbLagerhaltig.UseVisualStyleBackColor = True
        '
        'chbBuchungUnterbestand
        '
        Me.chbBuchungUnterbestand.AutoSize = True
        Me.chbBuchungUnterbestand.Location = New System.Drawing.Point(35, 97)
        Me.chbBuchungUnterbestand.Name = "chbBuchungUnterbestand"
        Me.chbBuchungUnterbestand.Size = New System.Drawing.Size(157, 17)
        Me.chbBuchungUnterbestand.TabIndex = 2
        Me.chbBuchungUnterbestand.Text = "Buchung bei Unterdeckung"
        Me.chbBuchungUnterbestand.UseVisualStyleBackColor = True
        '
        'chbAutoBestandsanpassung
        '
        Me.chbAutoBestandsanpassung.AutoSize = True
        Me.chbAutoBestandsanpassung.Location = New System.Drawing.Point(15, 62)
        Me.chbAutoBestandsanpassung.Name = "chbAutoBestandsanpassung"
        Me.chbAutoBestandsanpassung.Size = New System.Drawing.Size(189, 17)
        Me.chbAutoBestandsanpassung.TabIndex = 1
        Me.chbAutoBestandsanpassung.Text = "Automatische Bestandsanpassung"
        Me.chbAutoBestandsanpassung.UseVisualStyleBackColor = True
        '
        'chbAutoBestellung
        '
        Me.chbAutoBestellung.AutoSize = True
        Me.chbAutoBestellung.Location = New System.Drawing.Point(15, 31)
        Me.chbAutoBestellung.Name = "chbAutoBestellung"
        Me.chbAutoBestellung.Size = New System.Drawing.Size(142, 17)
        Me.chbAutoBestellung.TabIndex = 0
        Me.chbAutoBestellung.Text = "Automatische Bestellung"
        Me.chbAutoBestellung.UseVisualStyleBackColor = True
        Me.chbAutoBestellung.Visible = False
        '
        'tpKopfFussinfo
        '
        Me.tpKopfFussinfo.Controls.Add(Me.scKopf__Fuss)
        Me.tpKopfFussinfo.Location = New System.Drawing.Point(4, 22)
        Me.tpKopfFussinfo.Name = "tpKopfFussinfo"
        Me.tpKopfFussinfo.Padding = New System.Windows.Forms.Padding(3)
        Me.tpKopfFussinfo.Size = New System.Drawing.Size(764, 462)
        Me.tpKopfFussinfo.TabIndex = 1
        Me.tpKopfFussinfo.Text = "Kopf-, Fuß-Info"
        Me.tpKopfFussinfo.UseVisualStyleBackColor = True
        '
        'scKopf__Fuss
        '
        Me.scKopf__Fuss.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scKopf__Fuss.Location = New System.Drawing.Point(3, 3)
        Me.scKopf__Fuss.Name = "scKopf__Fuss"
        Me.scKopf__Fuss.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'scKopf__Fuss.Panel1
        '
        Me.scKopf__Fuss.Panel1.Controls.Add(Me.gbKopfInfo)
        '
        'scKopf__Fuss.Panel2
        '
        Me.scKopf__Fuss.Panel2.Controls.Add(Me.gbFussInfo)
        Me.scKopf__Fuss.Size = New System.Drawing.Size(758, 456)
        Me.scKopf__Fuss.SplitterDistance = 235
        Me.scKopf__Fuss.TabIndex = 0
        Me.scKopf__Fuss.TabStop = False
        '
        'gbKopfInfo
        '
        Me.gbKopfInfo.Controls.Add(Me.rtbKopfInfo)
        Me.gbKopfInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbKopfInfo.Location = New System.Drawing.Point(0, 0)
        Me.gbKopfInfo.Name = "gbKopfInfo"
        Me.gbKopfInfo.Padding = New System.Windows.Forms.Padding(6, 3, 6, 6)
        Me.gbKopfInfo.Size = New System.Drawing.Size(758, 235)
        Me.gbKopfInfo.TabIndex = 0
        Me.gbKopfInfo.TabStop = False
        Me.gbKopfInfo.Text = "Kopf-Info"
        '
        'rtbKopfInfo
        '
        Me.rtbKopfInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbKopfInfo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbKopfInfo.Location = New System.Drawing.Point(6, 16)
        Me.rtbKopfInfo.Name = "rtbKopfInfo"
        Me.rtbKopfInfo.Size = New System.Drawing.Size(746, 213)
        Me.rtbKopfInfo.TabIndex = 0
        Me.rtbKopfInfo.Text = ""
        '
        'gbFussInfo
        '
        Me.gbFussInfo.Controls.Add(Me.rtbFussInfo)
        Me.gbFussInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbFussInfo.Location = New System.Drawing.Point(0, 0)
        Me.gbFussInfo.Name = "gbFussInfo"
        Me.gbFussInfo.Padding = New System.Windows.Forms.Padding(6, 3, 6, 6)
        Me.gbFussInfo.Size = New System.Drawing.Size(758, 217)
        Me.gbFussInfo.TabIndex = 0
        Me.gbFussInfo.TabStop = False
        Me.gbFussInfo.Text = "Fuß-Info"
        '
        'rtbFussInfo
        '
        Me.rtbFussInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbFussInfo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbFussInfo.Location = New System.Drawing.Point(6, 16)
        Me.rtbFussInfo.Name = "rtbFussInfo"
        Me.rtbFussInfo.Size = New System.Drawing.Size(746, 195)
        Me.rtbFussInfo.TabIndex = 0
        Me.rtbFussInfo.Text = ""
        '
        'tpBemerkungen
        '
        Me.tpBemerkungen.Controls.Add(Me.scBeschreibung__Bemerkung)
        Me.tpBemerkungen.Location = New System.Drawing.Point(4, 22)
        Me.tpBemerkungen.Name = "tpBemerkungen"
        Me.tpBemerkungen.Padding = New System.Windows.Forms.Padding(3)
        Me.tpBemerkungen.Size = New System.Drawing.Size(764, 462)
        Me.tpBemerkungen.TabIndex = 4
        Me.tpBemerkungen.Text = "Beschreibung / Bemerkungen"
        Me.tpBemerkungen.UseVisualStyleBackColor = True
        '
        'scBeschreibung__Bemerkung
        '
        Me.scBeschreibung__Bemerkung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scBeschreibung__Bemerkung.Location = New System.Drawing.Point(3, 3)
        Me.scBeschreibung__Bemerkung.Name = "scBeschreibung__Bemerkung"
        Me.scBeschreibung__Bemerkung.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'scBeschreibung__Bemerkung.Panel1
        '
        Me.scBeschreibung__Bemerkung.Panel1.Controls.Add(Me.gbBeschreibung)
        '
        'scBeschreibung__Bemerkung.Panel2
        '
        Me.scBeschreibung__Bemerkung.Panel2.Controls.Add(Me.gbBemerkung)
        Me.scBeschreibung__Bemerkung.Size = New System.Drawing.Size(758, 456)
        Me.scBeschreibung__Bemerkung.SplitterDistance = 147
        Me.scBeschreibung__Bemerkung.TabIndex = 0
        '
        'gbBeschreibung
        '
        Me.gbBeschreibung.Controls.Add(Me.chbDruckenBeschreibung)
        Me.gbBeschreibung.Controls.Add(Me.rtbBeschreibung)
        Me.gbBeschreibung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbBeschreibung.Location = New System.Drawing.Point(0, 0)
        Me.gbBeschreibung.Name = "gbBeschreibung"
        Me.gbBeschreibung.Padding = New System.Windows.Forms.Padding(6, 3, 6, 6)
        Me.gbBeschreibung.Size = New System.Drawing.Size(758, 147)
        Me.gbBeschreibung.TabIndex = 0
        Me.gbBeschreibung.TabStop = False
        Me.gbBeschreibung.Text = "Zusatzliche Beschreibung zum Artikel"
        '
        'chbDruckenBeschreibung
        '
        Me.chbDruckenBeschreibung.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbDruckenBeschreibung.AutoSize = True
        Me.chbDruckenBeschreibung.Location = New System.Drawing.Point(684, 24)
        Me.chbDruckenBeschreibung.Name = "chbDruckenBeschreibung"
        Me.chbDruckenBeschreibung.Size = New System.Drawing.Size(67, 17)
        Me.chbDruckenBeschreibung.TabIndex = 1
        Me.chbDruckenBeschreibung.Text = "Drucken"
        Me.chbDruckenBeschreibung.ThreeState = True
        Me.chbDruckenBeschreibung.UseVisualStyleBackColor = True
        '
        'rtbBeschreibung
        '
        Me.rtbBeschreibung.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rtbBeschreibung.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbBeschreibung.Location = New System.Drawing.Point(8, 19)
        Me.rtbBeschreibung.Name = "rtbBeschreibung"
        Me.rtbBeschreibung.Size = New System.Drawing.Size(665, 120)
        Me.rtbBeschreibung.TabIndex = 0
        Me.rtbBeschreibung.Text = ""
        '
        'gbBemerkung
        '
        Me.gbBemerkung.Controls.Add(Me._10txbBemerkung)
        Me.gbBemerkung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbBemerkung.Location = New System.Drawing.Point(0, 0)
        Me.gbBemerkung.Name = "gbBemerkung"
        Me.gbBemerkung.Padding = New System.Windows.Forms.Padding(6, 3, 6, 6)
        Me.gbBemerkung.Size = New System.Drawing.Size(758, 305)
        Me.gbBemerkung.TabIndex = 0
        Me.gbBemerkung.TabStop = False
        Me.gbBemerkung.Text = "Zusätzliche Bemerkung zum Artikel"
        '
        '_10txbBemerkung
        '
        Me._10txbBemerkung.Dock = System.Windows.Forms.DockStyle.Fill
        Me._10txbBemerkung.Location = New System.Drawing.Point(6, 16)
        Me._10txbBemerkung.Multiline = True
        Me._10txbBemerkung.Name = "_10txbBemerkung"
        Me._10txbBemerkung.Size = New System.Drawing.Size(746, 283)
        Me._10txbBemerkung.TabIndex = 0
        '
        'panKopf
        '
        Me.panKopf.Dock = System.Windows.Forms.DockStyle.Top
        Me.panKopf.Location = New System.Drawing.Point(0, 0)
        Me.panKopf.Name = "panKopf"
        Me.panKopf.Size = New System.Drawing.Size(772, 17)
        Me.panKopf.TabIndex = 2
        '
        'panFuss
        '
        Me.panFuss.BackColor = System.Drawing.Color.LightSteelBlue
        Me.panFuss.Controls.Add(Me.btnOK)
        Me.panFuss.Controls.Add(Me.btnAbbrechen)
        Me.panFuss.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panFuss.Location = New System.Drawing.Point(0, 505)
        Me.panFuss.Name = "panFuss"
        Me.panFuss.Size = New System.Drawing.Size(772, 29)
        Me.panFuss.TabIndex = 1
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(692, 2)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(76, 26)
        Me.btnOK.TabIndex = 32
        Me.btnOK.TabStop = False
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Location = New System.Drawing.Point(613, 2)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(76, 26)
        Me.btnAbbrechen.TabIndex = 31
        Me.btnAbbrechen.TabStop = False
        Me.btnAbbrechen.Text = "Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'frmBuchungsDetailsSng
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(772, 559)
        Me.Controls.Add(Me.tscBasis)
        Me.Name = "frmBuchungsDetailsSng"
        Me.Text = "frmBuchungsDetailsSng"
        Me.tscBasis.BottomToolStripPanel.ResumeLayout(False)
        Me.tscBasis.BottomToolStripPanel.PerformLayout()
        Me.tscBasis.ContentPanel.ResumeLayout(False)
        Me.tscBasis.ResumeLayout(False)
        Me.tscBasis.PerformLayout()
        Me.tcDaten.ResumeLayout(False)
        Me.tpDetails.ResumeLayout(False)
        Me.scArtikel__Buchung.Panel1.ResumeLayout(False)
        Me.scArtikel__Buchung.Panel2.ResumeLayout(False)
        CType(Me.scArtikel__Buchung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scArtikel__Buchung.ResumeLayout(False)
        Me.gbArtikeldaten.ResumeLayout(False)
        Me.gbArtikeldaten.PerformLayout()
        Me.gbArtikel.ResumeLayout(False)
        Me.scArtikel__Ctrl.Panel1.ResumeLayout(False)
        Me.scArtikel__Ctrl.Panel2.ResumeLayout(False)
        CType(Me.scArtikel__Ctrl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scArtikel__Ctrl.ResumeLayout(False)
        Me.scAdressenKK__ArtNrLief.Panel1.ResumeLayout(False)
        Me.scAdressenKK__ArtNrLief.Panel1.PerformLayout()
        Me.scAdressenKK__ArtNrLief.Panel2.ResumeLayout(False)
        Me.scAdressenKK__ArtNrLief.Panel2.PerformLayout()
        CType(Me.scAdressenKK__ArtNrLief, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scAdressenKK__ArtNrLief.ResumeLayout(False)
        Me.gbMerkmaleDokument.ResumeLayout(False)
        Me.panArtikelbez.ResumeLayout(False)
        Me.panArtikelbez.PerformLayout()
        Me.gbDatenbasis.ResumeLayout(False)
        Me.gbDatenbasis.PerformLayout()
        Me.gbLager.ResumeLayout(False)
        Me.scLID1__LID2.Panel1.ResumeLayout(False)
        Me.scLID1__LID2.Panel1.PerformLayout()
        Me.scLID1__LID2.Panel2.ResumeLayout(False)
        CType(Me.scLID1__LID2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scLID1__LID2.ResumeLayout(False)
        Me.scLID2__LID3.Panel1.ResumeLayout(False)
        Me.scLID2__LID3.Panel1.PerformLayout()
        Me.scLID2__LID3.Panel2.ResumeLayout(False)
        CType(Me.scLID2__LID3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scLID2__LID3.ResumeLayout(False)
        Me.scLID3__LID4.Panel1.ResumeLayout(False)
        Me.scLID3__LID4.Panel1.PerformLayout()
        Me.scLID3__LID4.Panel2.ResumeLayout(False)
        CType(Me.scLID3__LID4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scLID3__LID4.ResumeLayout(False)
        Me.scLID4__LID5.Panel1.ResumeLayout(False)
        Me.scLID4__LID5.Panel1.PerformLayout()
        Me.scLID4__LID5.Panel2.ResumeLayout(False)
        Me.scLID4__LID5.Panel2.PerformLayout()
        CType(Me.scLID4__LID5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scLID4__LID5.ResumeLayout(False)
        Me.gbReferenzen.ResumeLayout(False)
        Me.panPosition.ResumeLayout(False)
        Me.scUG__Artikelnummer.Panel1.ResumeLayout(False)
        Me.scUG__Artikelnummer.Panel1.PerformLayout()
        Me.scUG__Artikelnummer.Panel2.ResumeLayout(False)
        CType(Me.scUG__Artikelnummer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scUG__Artikelnummer.ResumeLayout(False)
        Me.scArtikelnummer__QualID1.Panel1.ResumeLayout(False)
        Me.scArtikelnummer__QualID1.Panel1.PerformLayout()
        Me.scArtikelnummer__QualID1.Panel2.ResumeLayout(False)
        CType(Me.scArtikelnummer__QualID1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scArtikelnummer__QualID1.ResumeLayout(False)
        Me.cmstArtikelnummer.ResumeLayout(False)
        Me.scQualID1__QualID2.Panel1.ResumeLayout(False)
        Me.scQualID1__QualID2.Panel1.PerformLayout()
        Me.scQualID1__QualID2.Panel2.ResumeLayout(False)
        Me.scQualID1__QualID2.Panel2.PerformLayout()
        CType(Me.scQualID1__QualID2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scQualID1__QualID2.ResumeLayout(False)
        Me.cmstQualID2.ResumeLayout(False)
        Me.panHG.ResumeLayout(False)
        Me.panHG.PerformLayout()
        Me.cmstHauptgruppe.ResumeLayout(False)
        Me.gbBuchungsdaten.ResumeLayout(False)
        Me.gbPreise.ResumeLayout(False)
        Me.scVKPreise_Waehrung.Panel1.ResumeLayout(False)
        Me.scVKPreise_Waehrung.Panel1.PerformLayout()
        Me.scVKPreise_Waehrung.Panel2.ResumeLayout(False)
        Me.scVKPreise_Waehrung.Panel2.PerformLayout()
        CType(Me.scVKPreise_Waehrung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scVKPreise_Waehrung.ResumeLayout(False)
        Me.panRabatttyp.ResumeLayout(False)
        Me.panRabatttyp.PerformLayout()
        Me.scPreise__Waehrung.Panel1.ResumeLayout(False)
        Me.scPreise__Waehrung.Panel1.PerformLayout()
        Me.scPreise__Waehrung.Panel2.ResumeLayout(False)
        Me.scPreise__Waehrung.Panel2.PerformLayout()
        CType(Me.scPreise__Waehrung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scPreise__Waehrung.ResumeLayout(False)
        Me.gbBestaende.ResumeLayout(False)
        Me.panBestaende.ResumeLayout(False)
        Me.scBestaende__ME.Panel1.ResumeLayout(False)
        Me.scBestaende__ME.Panel1.PerformLayout()
        Me.scBestaende__ME.Panel2.ResumeLayout(False)
        Me.scBestaende__ME.Panel2.PerformLayout()
        CType(Me.scBestaende__ME, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scBestaende__ME.ResumeLayout(False)
        Me.panAutoBestellvorschlag.ResumeLayout(False)
        Me.tpSteuerung.ResumeLayout(False)
        Me.gbSteuerung.ResumeLayout(False)
        Me.scDruck__Preisgestaltung.Panel1.ResumeLayout(False)
        Me.scDruck__Preisgestaltung.Panel2.ResumeLayout(False)
        CType(Me.scDruck__Preisgestaltung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scDruck__Preisgestaltung.ResumeLayout(False)
        Me.gbDruckgestaltung.ResumeLayout(False)
        Me.gbDruckgestaltung.PerformLayout()
        CType(Me.nudASHoehe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTLDicke, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scPreisgestaltung__Buchung.Panel1.ResumeLayout(False)
        Me.scPreisgestaltung__Buchung.Panel2.ResumeLayout(False)
        CType(Me.scPreisgestaltung__Buchung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scPreisgestaltung__Buchung.ResumeLayout(False)
        Me.gbPreisgestaltung.ResumeLayout(False)
        Me.gbPGRabatte.ResumeLayout(False)
        Me.gbPGRabatte.PerformLayout()
        Me.gbPGPreise.ResumeLayout(False)
        Me.gbPGPreise.PerformLayout()
        Me.gbPGSkonto.ResumeLayout(False)
        Me.gbPGSkonto.PerformLayout()
        Me.gbBuchung.ResumeLayout(False)
        Me.gbBuchung.PerformLayout()
        Me.tpKopfFussinfo.ResumeLayout(False)
        Me.scKopf__Fuss.Panel1.ResumeLayout(False)
        Me.scKopf__Fuss.Panel2.ResumeLayout(False)
        CType(Me.scKopf__Fuss, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scKopf__Fuss.ResumeLayout(False)
        Me.gbKopfInfo.ResumeLayout(False)
        Me.gbFussInfo.ResumeLayout(False)
        Me.tpBemerkungen.ResumeLayout(False)
        Me.scBeschreibung__Bemerkung.Panel1.ResumeLayout(False)
        Me.scBeschreibung__Bemerkung.Panel2.ResumeLayout(False)
        CType(Me.scBeschreibung__Bemerkung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scBeschreibung__Bemerkung.ResumeLayout(False)
        Me.gbBeschreibung.ResumeLayout(False)
        Me.gbBeschreibung.PerformLayout()
        Me.gbBemerkung.ResumeLayout(False)
        Me.gbBemerkung.PerformLayout()
        Me.panFuss.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
