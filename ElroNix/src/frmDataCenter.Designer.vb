Partial Class frmDataCenter
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GroupItem1 As sevSoft.OutBar.GroupItem
        Dim MenuItem1 As sevSoft.OutBar.MenuItem
        Dim MenuItem6 As sevSoft.OutBar.MenuItem
        Dim MenuItem11 As sevSoft.OutBar.MenuItem
        Dim GroupItem2 As sevSoft.OutBar.GroupItem
        Dim GroupItem4 As sevSoft.OutBar.GroupItem
        Dim MenuItem12 As sevSoft.OutBar.MenuItem
        Dim MenuItem13 As sevSoft.OutBar.MenuItem
        Dim MenuItem14 As sevSoft.OutBar.MenuItem
        Dim MenuItem15 As sevSoft.OutBar.MenuItem
        Dim MenuItem9 As sevSoft.OutBar.MenuItem
        Dim GroupItem6 As sevSoft.OutBar.GroupItem
        Dim MenuItem16 As sevSoft.OutBar.MenuItem
        Dim MenuItem17 As sevSoft.OutBar.MenuItem
        Dim MenuItem18 As sevSoft.OutBar.MenuItem
        Dim MenuItem119 As sevSoft.OutBar.MenuItem
        Dim MenuItem120 As sevSoft.OutBar.MenuItem
        Dim GroupItem8 As sevSoft.OutBar.GroupItem
        Dim MenuItem121 As sevSoft.OutBar.MenuItem
        Dim MenuItem122 As sevSoft.OutBar.MenuItem
        Dim GroupItem10 As sevSoft.OutBar.GroupItem
        Dim MenuItem123 As sevSoft.OutBar.MenuItem
        Dim MenuItem124 As sevSoft.OutBar.MenuItem
        Dim MenuItem125 As sevSoft.OutBar.MenuItem
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDataCenter))
        GroupItem1 = New sevSoft.OutBar.GroupItem()
        MenuItem1 = New sevSoft.OutBar.MenuItem()
        MenuItem6 = New sevSoft.OutBar.MenuItem()
        MenuItem11 = New sevSoft.OutBar.MenuItem()
        GroupItem2 = New sevSoft.OutBar.GroupItem()
        GroupItem4 = New sevSoft.OutBar.GroupItem()
        MenuItem12 = New sevSoft.OutBar.MenuItem()
        MenuItem13 = New sevSoft.OutBar.MenuItem()
        MenuItem14 = New sevSoft.OutBar.MenuItem()
        MenuItem15 = New sevSoft.OutBar.MenuItem()
        MenuItem9 = New sevSoft.OutBar.MenuItem()
        GroupItem6 = New sevSoft.OutBar.GroupItem()
        MenuItem16 = New sevSoft.OutBar.MenuItem()
        MenuItem17 = New sevSoft.OutBar.MenuItem()
        MenuItem18 = New sevSoft.OutBar.MenuItem()
        MenuItem119 = New sevSoft.OutBar.MenuItem()
        MenuItem120 = New sevSoft.OutBar.MenuItem()
        GroupItem8 = New sevSoft.OutBar.GroupItem()
        MenuItem121 = New sevSoft.OutBar.MenuItem()
        MenuItem122 = New sevSoft.OutBar.MenuItem()
        GroupItem10 = New sevSoft.OutBar.GroupItem()
        MenuItem123 = New sevSoft.OutBar.MenuItem()
        MenuItem124 = New sevSoft.OutBar.MenuItem()
        MenuItem125 = New sevSoft.OutBar.MenuItem()
        Me.tpAlle = New System.Windows.Forms.TabPage()
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer()
        Me.sstDataCenter = New System.Windows.Forms.StatusStrip()
        Me.sstAdressenMulti_sbDurchsicht = New System.Windows.Forms.ToolStripSplitButton()
        Me.sstAdressenMulti_sbDurchsicht_mi80 = New System.Windows.Forms.ToolStripMenuItem()
        Me.sstAdressenMulti_sbDurchsicht_mi60 = New System.Windows.Forms.ToolStripMenuItem()
        Me.sstAdressenMulti_sbDurchsicht_mi40 = New System.Windows.Forms.ToolStripMenuItem()
        Me.sstAdressenMulti_sbDurchsicht_mi20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.sstAdressenMulti_sbDurchsicht_miKeine = New System.Windows.Forms.ToolStripMenuItem()
        Me.sstDataCenter_tsslAnwender = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sstDataCenter_tsslDatum = New System.Windows.Forms.ToolStripStatusLabel()
        Me.panBasis = New System.Windows.Forms.Panel()
        Me.scOutBar__dgv_SD = New System.Windows.Forms.SplitContainer()
        Me.OutBar = New sevSoft.OutBar()
        Me.panDaten = New System.Windows.Forms.Panel()
        Me.panInfo = New System.Windows.Forms.Panel()
        Me._05lblFilter = New System.Windows.Forms.Label()
        Me._05lblPositionen = New System.Windows.Forms.Label()
        Me.panSteuerung = New System.Windows.Forms.Panel()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.btnSchliessen = New System.Windows.Forms.Button()
        Me.panBigfont = New System.Windows.Forms.Panel()
        Me.lblBigfont = New System.Windows.Forms.Label()
        Me.panFilter = New System.Windows.Forms.Panel()
        Me.tcFilter = New System.Windows.Forms.TabControl()
        Me.tpA = New System.Windows.Forms.TabPage()
        Me.tpAE = New System.Windows.Forms.TabPage()
        Me.tpB = New System.Windows.Forms.TabPage()
        Me.tpC = New System.Windows.Forms.TabPage()
        Me.tpD = New System.Windows.Forms.TabPage()
        Me.tpE = New System.Windows.Forms.TabPage()
        Me.tpF = New System.Windows.Forms.TabPage()
        Me.tpG = New System.Windows.Forms.TabPage()
        Me.tpH = New System.Windows.Forms.TabPage()
        Me.tpI = New System.Windows.Forms.TabPage()
        Me.tpJ = New System.Windows.Forms.TabPage()
        Me.tpK = New System.Windows.Forms.TabPage()
        Me.tpL = New System.Windows.Forms.TabPage()
        Me.tpM = New System.Windows.Forms.TabPage()
        Me.tpN = New System.Windows.Forms.TabPage()
        Me.tpO = New System.Windows.Forms.TabPage()
        Me.tpOE = New System.Windows.Forms.TabPage()
        Me.tpP = New System.Windows.Forms.TabPage()
        Me.tpQ = New System.Windows.Forms.TabPage()
        Me.tpR = New System.Windows.Forms.TabPage()
        Me.tpS = New System.Windows.Forms.TabPage()
        Me.tpT = New System.Windows.Forms.TabPage()
        Me.tpU = New System.Windows.Forms.TabPage()
        Me.tpUE = New System.Windows.Forms.TabPage()
        Me.tpV = New System.Windows.Forms.TabPage()
        Me.tpW = New System.Windows.Forms.TabPage()
        Me.tpX = New System.Windows.Forms.TabPage()
        Me.tpY = New System.Windows.Forms.TabPage()
        Me.tpZ = New System.Windows.Forms.TabPage()
        Me.tp1_3 = New System.Windows.Forms.TabPage()
        Me.panSuchen = New System.Windows.Forms.Panel()
        Me.scSpalte__Option_SD = New System.Windows.Forms.SplitContainer()
        Me.cbSpaltenname = New System.Windows.Forms.ComboBox()
        Me.lblDieSpalte = New System.Windows.Forms.Label()
        Me.scOption__Suchtext_SD = New System.Windows.Forms.SplitContainer()
        Me.cbOption = New System.Windows.Forms.ComboBox()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.btnSuchen = New System.Windows.Forms.Button()
        Me.txbSuchbegriff = New System.Windows.Forms.TextBox()
        Me.lblSuchbegriff = New System.Windows.Forms.Label()
        Me.panKopf = New System.Windows.Forms.Panel()
        Me.mstDataCenter = New System.Windows.Forms.MenuStrip()
        Me.mstMainClassic_miElroNix = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDataCenter_miMandant = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDataCenter_miDrucken1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDataCenter_miDruckereinrichtung = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDataCenter_miAV = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDataCenter_miDatenbank = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDataCenter_miBackup = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDataCenter_miRestore = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDataCenter_MiReorg = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDataCenter_miBeenden = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDataCenter_Ansicht = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDataCenter_miSymbolleiste = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDataCenter_miStatusleiste = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDataCenter_miQuickinfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDataCenter_miKomfortfilter = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDataCenter_miQuickfilter = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDataCenter_miGrossschrift = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDataCenter_miInfozeile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDataCenter_miMenuleiste = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDataCenter_miEinstellungen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDataCenter_miAllgemeines = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDataCenter_miArtikel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDataCenter_miAdressen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDataCenter_miBuchungen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDataCenter_miLieferanten = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDataCenter_miFENBETO = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDataCenter_miDrucken = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDataCenter_miReferenzen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDC_RefTab_miAdressArten = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDC_RefTab_miAdressGruppen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDC_RefTab_miAdressstatus = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDC_RefTab_miAnreden = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDC_RefTab_miBanken = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDC_RefTab_miBB = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDC_RefTab_miBriefanreden = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDC_RefTab_miBriefgruesse = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDC_RefTab_miBuchungsarten = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDC_RefTab_miJournalTexte = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDC_RefTab_miLaender = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDC_RefTab_miMahntexte = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDC_RefTab_miMengeneinheiten = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDC_RefTab_miOrte = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDC_RefTab_miSkontos = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDC_RefTab_miFENBETO = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDC_RefTab_miSteuersaetze = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDC_RefTab_miTitel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDC_RefTab_miVerweisarten = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDC_RefTab_miWarengruppen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDC_RefTab_miZustellungsvermerke = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintSetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mstMainClassic_miBeenden = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.UndoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RedoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDataCenter_MiZusatzinfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDC_Zusatzinfo_miNotizenGlobal = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDC_Zusatzinfo_miWiedervorlagen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDataCenter_miWerkzeuge = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDC_Werkzeuge_miTaschenrechner = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDC_Werkzeuge_miNotePad = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDC_Werkzeuge_miWordPad = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDataCenter_miHilfe = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDataCenter_miHandbuch = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InfoÜberElroNixToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProduktRegistrierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDataCenter_miLizenzAktivierung = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDataCenter_miSysteminfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.DokumenteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AngebotToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AuftragToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RechnungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GutschriftToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LieferscheinToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BarverkaufToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StammdatenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KundenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArtikelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LieferantenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mstDataCenter_miExtra = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RechnerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabellenkalkulationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tstDataCenter = New System.Windows.Forms.ToolStrip()
        Me.tstAdressen_btnNeu = New System.Windows.Forms.ToolStripButton()
        Me.tstAdressen_btnBearbeiten = New System.Windows.Forms.ToolStripButton()
        Me.tstAdressen_btnKopieren = New System.Windows.Forms.ToolStripButton()
        Me.tstAdressen_btnLoeschen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.cmstDataCenter = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmstDaten_miNeu = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDaten_miBearbeiten = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDaten_miKopieren = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDaten_miLoeschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDaten_Sep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmstDaten_miDrucken = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDaten_miVorschau = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDaten_Sep3 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmstDaten_miAdressenAlleBuchungen = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDaten_miArtikelAlleBuchungen = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDaten_miLiefererAlleBuchungen = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDaten_miAdressenAlleArtikel = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDaten_miArtikelAlleAdressen = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDaten_Sep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmstDaten_miMenuleiste = New System.Windows.Forms.ToolStripMenuItem()
        Me.timRefreshTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ttTest = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmstDataCenterNotizen = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmstDataCenterNotizen_miAdressen = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDataCenterNotizen_miArtikel = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDataCenterNotizen_miLieferanten = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDataCenterNotizen_miDirektNotiz = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDataCenterNotizen_miSep = New System.Windows.Forms.ToolStripSeparator()
        Me.cmstDataCenterNotizen_miOVNotizenGlobal = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDataCenterNotizen_miDirektNotizGlobal = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDataCenterNotizen_Sep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmstDataCenterNotizen_miZA_AdressenNr = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDataCenterNotizen_miZA_ArtikelNr = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDataCenterNotizen_miZA_LieferantenNr = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDataCenterNotizen_miSep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmstDataCenterNotizen_miZA_WahlFeld = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDataCenterAA = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmstDataCenterAA_miOVKundenAA = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDataCenterAA_miOVLieferantenAA = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDataCenterAA_miEinzelansicht = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDataCenterAA_miSep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmstDataCenterAA_miZA_AdressenNr = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDataCenterAA_miZA_WahlFeld = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDataCenterAA_miSep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmstDataCenterAA_miAlleBuchungen = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDataCenterAP = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmstDataCenterAP_miOVKundenAP = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDataCenterAP_miOVLieferantenAP = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDataCenterAP_miEinzelansicht = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDataCenterAP_miSep = New System.Windows.Forms.ToolStripSeparator()
        Me.cmstDataCenterAP_miZA_AdressenNr = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDataCenterAP_miZA_WahlFeld = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDataCenterFENBETO = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmstDataCenterFENBETO_miAnzeigen = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDataCenterFENBETO_miBearbeiten = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDataCenterFENBETO_Sep = New System.Windows.Forms.ToolStripSeparator()
        Me.cmstDataCenterFENBETO_miZA_ArtikelNr = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDataCenterFENBETO_Sep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmstDataCenterFENBETO_miZA_WahlFeld = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDataCenterOP = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmstDatenCenterOP_miAnzeigeJournal = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDatenCenterOP_miAnzeigeRG = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDatenCenterOP_miSep = New System.Windows.Forms.ToolStripSeparator()
        Me.cmstDatenCenterOP_miZA_RechNr = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDatenCenterOP_miZA_KundenNr = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDatenCenterOP_miSep3 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmstDatenCenterOP_miZA_Wahlfeld = New System.Windows.Forms.ToolStripMenuItem()
        Me.timUhrzeit = New System.Windows.Forms.Timer(Me.components)
        Me.cmstDataCenterLager = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmstDataCenterLager_miOVArtikel = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDataCenterLager_miEinzelansicht = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDatenCenterLager_miSep = New System.Windows.Forms.ToolStripSeparator()
        Me.cmstDataCenterLager_miZA_ArtikelNr = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDataCenterLager_miZA_Wahlfeld = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDataCenterLager_miSep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmstDataCenterLager_miAlleBuchungen = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDataCenterLager_miSep3 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmstDataCenterLager_miInventurliste = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDataCenterMahnungen = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmstDCMahnungen_miMPAktivieren = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDCMahnungen_miMPNextMahnstufe = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDCMahnungen_miMPPreviousMahnstufe = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDCMahnungen_Sep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmstDCMahnungen_miMPAbbrechen = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDCMahnungen_miMPReaktivieren = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDCMahnungen_Sep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmstDCMahnungen_miMPMahnstufeDirektSetzen = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDCMahnungen_Sep3 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmstDCMahnungen_miMPBearbeiten = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDCMahnungen_miMPLoeschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDCMahnungen_Sep4 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmstDCMahnungen_miMPDrucken = New System.Windows.Forms.ToolStripMenuItem()
        Me.timLogInAktivTime = New System.Windows.Forms.Timer(Me.components)
        Me.cmstDataCenterWV = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmstDCWV_miOverview = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDCWV_miDirektanzeige = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDCWV_Sep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmstDCWV_miNotizOverArt = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDCWV_miNotizOverAdr = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDCWV_miNotizOverLief = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDCWV_miDirektanzeigeNotiz = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDCWV_Sep4 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmstDCWV_miOVNotizenGlobal = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDCWV_miDirektanzeigeNotizGlobal = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDCWV_Sep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmstDCWV_miCopyWVNr = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstDCWV_miCopyWahlfeld = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripContainer1.BottomToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.TopToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        Me.sstDataCenter.SuspendLayout()
        Me.panBasis.SuspendLayout()
        CType(Me.scOutBar__dgv_SD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scOutBar__dgv_SD.Panel1.SuspendLayout()
        Me.scOutBar__dgv_SD.Panel2.SuspendLayout()
        Me.scOutBar__dgv_SD.SuspendLayout()
        Me.panInfo.SuspendLayout()
        Me.panSteuerung.SuspendLayout()
        Me.panBigfont.SuspendLayout()
        Me.panFilter.SuspendLayout()
        Me.tcFilter.SuspendLayout()
        Me.panSuchen.SuspendLayout()
        CType(Me.scSpalte__Option_SD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scSpalte__Option_SD.Panel1.SuspendLayout()
        Me.scSpalte__Option_SD.Panel2.SuspendLayout()
        Me.scSpalte__Option_SD.SuspendLayout()
        CType(Me.scOption__Suchtext_SD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scOption__Suchtext_SD.Panel1.SuspendLayout()
        Me.scOption__Suchtext_SD.Panel2.SuspendLayout()
        Me.scOption__Suchtext_SD.SuspendLayout()
        Me.mstDataCenter.SuspendLayout()
        Me.tstDataCenter.SuspendLayout()
        Me.cmstDataCenter.SuspendLayout()
        Me.cmstDataCenterNotizen.SuspendLayout()
        Me.cmstDataCenterAA.SuspendLayout()
        Me.cmstDataCenterAP.SuspendLayout()
        Me.cmstDataCenterFENBETO.SuspendLayout()
        Me.cmstDataCenterOP.SuspendLayout()
        Me.cmstDataCenterLager.SuspendLayout()
        Me.cmstDataCenterMahnungen.SuspendLayout()
        Me.cmstDataCenterWV.SuspendLayout()
        Me.SuspendLayout()
        'tpAlle
        Me.tpAlle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpAlle.Location = New System.Drawing.Point(4, 24)
        Me.tpAlle.Name = "tpAlle"
        Me.tpAlle.Size = New System.Drawing.Size(786, 0)
        Me.tpAlle.TabIndex = 31
        Me.tpAlle.Text = "Alle"
        Me.tpAlle.UseVisualStyleBackColor = True
        'ToolStripContainer1.BottomToolStripPanel
        Me.ToolStripContainer1.BottomToolStripPanel.Controls.Add(Me.sstDataCenter)
        'ToolStripContainer1.ContentPanel
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.panBasis)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.panKopf)
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(952, 582)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.Size = New System.Drawing.Size(952, 661)
        Me.ToolStripContainer1.TabIndex = 0
        Me.ToolStripContainer1.TabStop = False
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        'ToolStripContainer1.TopToolStripPanel
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.mstDataCenter)
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.tstDataCenter)
        'sstDataCenter
        Me.sstDataCenter.Dock = System.Windows.Forms.DockStyle.None
        Me.sstDataCenter.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.sstAdressenMulti_sbDurchsicht, Me.sstDataCenter_tsslAnwender, Me.sstDataCenter_tsslDatum})
        Me.sstDataCenter.Location = New System.Drawing.Point(0, 0)
        Me.sstDataCenter.MinimumSize = New System.Drawing.Size(0, 23)
        Me.sstDataCenter.Name = "sstDataCenter"
        Me.sstDataCenter.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.sstDataCenter.Size = New System.Drawing.Size(952, 23)
        Me.sstDataCenter.TabIndex = 0
        'sstAdressenMulti_sbDurchsicht
        Me.sstAdressenMulti_sbDurchsicht.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.sstAdressenMulti_sbDurchsicht.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.sstAdressenMulti_sbDurchsicht_mi80, Me.sstAdressenMulti_sbDurchsicht_mi60, Me.sstAdressenMulti_sbDurchsicht_mi40, Me.sstAdressenMulti_sbDurchsicht_mi20, Me.sstAdressenMulti_sbDurchsicht_miKeine})
        Me.sstAdressenMulti_sbDurchsicht.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sstAdressenMulti_sbDurchsicht.Image = CType(resources.GetObject("sstAdressenMulti_sbDurchsicht.Image"), System.Drawing.Image)
        Me.sstAdressenMulti_sbDurchsicht.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.sstAdressenMulti_sbDurchsicht.Name = "sstAdressenMulti_sbDurchsicht"
        Me.sstAdressenMulti_sbDurchsicht.Size = New System.Drawing.Size(82, 21)
        Me.sstAdressenMulti_sbDurchsicht.Text = "Durchsicht"
        Me.sstAdressenMulti_sbDurchsicht.Visible = False
        'sstAdressenMulti_sbDurchsicht_mi80
        Me.sstAdressenMulti_sbDurchsicht_mi80.Name = "sstAdressenMulti_sbDurchsicht_mi80"
        Me.sstAdressenMulti_sbDurchsicht_mi80.Size = New System.Drawing.Size(106, 22)
        Me.sstAdressenMulti_sbDurchsicht_mi80.Text = "80 %"
        'sstAdressenMulti_sbDurchsicht_mi60
        Me.sstAdressenMulti_sbDurchsicht_mi60.Name = "sstAdressenMulti_sbDurchsicht_mi60"
        Me.sstAdressenMulti_sbDurchsicht_mi60.Size = New System.Drawing.Size(106, 22)
        Me.sstAdressenMulti_sbDurchsicht_mi60.Text = "60 %"
        'sstAdressenMulti_sbDurchsicht_mi40
        Me.sstAdressenMulti_sbDurchsicht_mi40.Name = "sstAdressenMulti_sbDurchsicht_mi40"
        Me.sstAdressenMulti_sbDurchsicht_mi40.Size = New System.Drawing.Size(106, 22)
        Me.sstAdressenMulti_sbDurchsicht_mi40.Text = "40 %"
        'sstAdressenMulti_sbDurchsicht_mi20
        Me.sstAdressenMulti_sbDurchsicht_mi20.Name = "sstAdressenMulti_sbDurchsicht_mi20"
        Me.sstAdressenMulti_sbDurchsicht_mi20.Size = New System.Drawing.Size(106, 22)
        Me.sstAdressenMulti_sbDurchsicht_mi20.Text = "20 %"
        'sstAdressenMulti_sbDurchsicht_miKeine
        Me.sstAdressenMulti_sbDurchsicht_miKeine.Name = "sstAdressenMulti_sbDurchsicht_miKeine"
        Me.sstAdressenMulti_sbDurchsicht_miKeine.Size = New System.Drawing.Size(106, 22)
        Me.sstAdressenMulti_sbDurchsicht_miKeine.Text = "Keine"
        'sstDataCenter_tsslAnwender
        Me.sstDataCenter_tsslAnwender.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sstDataCenter_tsslAnwender.Name = "sstDataCenter_tsslAnwender"
        Me.sstDataCenter_tsslAnwender.Size = New System.Drawing.Size(468, 18)
        Me.sstDataCenter_tsslAnwender.Spring = True
        Me.sstDataCenter_tsslAnwender.Text = "Anwender: Max Mustermann"
        Me.sstDataCenter_tsslAnwender.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'sstDataCenter_tsslDatum
        Me.sstDataCenter_tsslDatum.AutoSize = False
        Me.sstDataCenter_tsslDatum.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.sstDataCenter_tsslDatum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sstDataCenter_tsslDatum.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.sstDataCenter_tsslDatum.Name = "sstDataCenter_tsslDatum"
        Me.sstDataCenter_tsslDatum.Size = New System.Drawing.Size(468, 18)
        Me.sstDataCenter_tsslDatum.Spring = True
        Me.sstDataCenter_tsslDatum.Text = "Datum: 31.12.2014"
        Me.sstDataCenter_tsslDatum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'panBasis
        Me.panBasis.BackColor = System.Drawing.SystemColors.GrayText
        Me.panBasis.Controls.Add(Me.scOutBar__dgv_SD)
        Me.panBasis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panBasis.Location = New System.Drawing.Point(0, 30)
        Me.panBasis.Name = "panBasis"
        Me.panBasis.Size = New System.Drawing.Size(952, 552)
        Me.panBasis.TabIndex = 0
        'scOutBar__dgv_SD
        Me.scOutBar__dgv_SD.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.scOutBar__dgv_SD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scOutBar__dgv_SD.Location = New System.Drawing.Point(0, 0)
        Me.scOutBar__dgv_SD.Name = "scOutBar__dgv_SD"
        'scOutBar__dgv_SD.Panel1
        Me.scOutBar__dgv_SD.Panel1.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.scOutBar__dgv_SD.Panel1.Controls.Add(Me.OutBar)
        Me.scOutBar__dgv_SD.Panel1.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.scOutBar__dgv_SD.Panel1MinSize = 40
        'scOutBar__dgv_SD.Panel2
        Me.scOutBar__dgv_SD.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.scOutBar__dgv_SD.Panel2.Controls.Add(Me.panDaten)
        Me.scOutBar__dgv_SD.Panel2.Controls.Add(Me.panInfo)
        Me.scOutBar__dgv_SD.Panel2.Controls.Add(Me.panSteuerung)
        Me.scOutBar__dgv_SD.Panel2.Controls.Add(Me.panBigfont)
        Me.scOutBar__dgv_SD.Panel2.Controls.Add(Me.panFilter)
        Me.scOutBar__dgv_SD.Panel2.Controls.Add(Me.panSuchen)
        Me.scOutBar__dgv_SD.Panel2.Margin = New System.Windows.Forms.Padding(30, 0, 0, 0)
        Me.scOutBar__dgv_SD.Panel2MinSize = 100
        Me.scOutBar__dgv_SD.Size = New System.Drawing.Size(952, 552)
        Me.scOutBar__dgv_SD.SplitterDistance = 156
        Me.scOutBar__dgv_SD.SplitterWidth = 2
        Me.scOutBar__dgv_SD.TabIndex = 0
        Me.scOutBar__dgv_SD.TabStop = False
        'OutBar
        Me.OutBar.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OutBar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OutBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OutBar.Group = 1
        Me.OutBar.GroupBorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(13, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.OutBar.GroupFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OutBar.GroupHeight = 35
        GroupItem1.BackColorFrom = System.Drawing.Color.Empty
        GroupItem1.BackColorTo = System.Drawing.Color.Empty
        GroupItem1.ForeColor = System.Drawing.Color.Empty
        GroupItem1.Image = My.Resources.Resources.Folder2_24
        GroupItem1.Key = "Stammdaten"
        MenuItem1.ForeColor = System.Drawing.Color.Empty
        MenuItem1.Image = My.Resources.Resources.Fliesen_48Bit
        MenuItem1.Key = "Artikel"
        MenuItem1.Text = "Artikel"
        MenuItem1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        MenuItem6.ForeColor = System.Drawing.Color.Empty
        MenuItem6.Image = My.Resources.Resources.Users_48
        MenuItem6.Key = "Adressen"
        MenuItem6.Text = "Kunden"
        MenuItem11.ForeColor = System.Drawing.Color.Empty
        MenuItem11.Image = My.Resources.Resources.Company_48
        MenuItem11.Key = "Lieferanten"
        MenuItem11.Text = "Lieferanten"
        GroupItem1.MenuItems.Add(MenuItem1)
        GroupItem1.MenuItems.Add(MenuItem6)
        GroupItem1.MenuItems.Add(MenuItem11)
        GroupItem1.Style = CType(1, sevSoft.OutBar.GroupItem.GroupStyle)
        GroupItem1.Text = "  Stammdaten"
        GroupItem2.BackColorFrom = System.Drawing.Color.Empty
        GroupItem2.BackColorTo = System.Drawing.Color.Empty
        GroupItem2.ForeColor = System.Drawing.Color.Empty
        GroupItem2.Image = My.Resources.Resources.Columns_24
        GroupItem2.ItemDisplayStyle = CType(1, sevSoft.OutBar.GroupItem.DisplayStyle)
        GroupItem2.Key = "FENBETO"
        GroupItem2.Style = CType(1, sevSoft.OutBar.GroupItem.GroupStyle)
        GroupItem2.Text = "  Sachmerkmal-Leisten"
        GroupItem4.BackColorFrom = System.Drawing.Color.Empty
        GroupItem4.BackColorTo = System.Drawing.Color.Empty
        GroupItem4.ForeColor = System.Drawing.Color.Empty
        GroupItem4.Image = My.Resources.Resources.References2_24
        GroupItem4.Key = "Referenzen"
        MenuItem12.ForeColor = System.Drawing.Color.Empty
        MenuItem12.Image = My.Resources.Resources.Clipboard_Paste_48
        MenuItem12.Key = "Notizen"
        MenuItem12.Text = "Notizen"
        MenuItem13.ForeColor = System.Drawing.Color.Empty
        MenuItem13.Image = My.Resources.Resources.Group_48
        MenuItem13.Key = "AlternativAdressen"
        MenuItem13.Text = "Alternative Adressen"
        MenuItem14.ForeColor = System.Drawing.Color.Empty
        MenuItem14.Image = My.Resources.Resources.Contacts_48
        MenuItem14.Key = "Ansprechpartner"
        MenuItem14.Text = "Ansprechpartner"
        MenuItem15.ForeColor = System.Drawing.Color.Empty
        MenuItem15.Image = My.Resources.Resources.Shipping_48
        MenuItem15.Key = "Lager"
        MenuItem15.Text = "Lager / Varianten "
        MenuItem9.ForeColor = System.Drawing.Color.Empty
        MenuItem9.Image = My.Resources.Resources.Monitoring_48
        MenuItem9.Key = "Wiedervorlagen"
        MenuItem9.Text = "Wiedervorlagen"
        GroupItem4.MenuItems.Add(MenuItem12)
        GroupItem4.MenuItems.Add(MenuItem13)
        GroupItem4.MenuItems.Add(MenuItem14)
        GroupItem4.MenuItems.Add(MenuItem15)
        GroupItem4.MenuItems.Add(MenuItem9)
        GroupItem4.Style = CType(1, sevSoft.OutBar.GroupItem.GroupStyle)
        GroupItem4.Text = "  Referenzen / Verweise"
        GroupItem6.BackColorFrom = System.Drawing.Color.Empty
        GroupItem6.BackColorTo = System.Drawing.Color.Empty
        GroupItem6.ForeColor = System.Drawing.Color.Empty
        GroupItem6.Image = My.Resources.Resources.Cash_Register_24
        GroupItem6.Key = "Verkauf"
        MenuItem16.ForeColor = System.Drawing.Color.Empty
        MenuItem16.Image = My.Resources.Resources.Invoice_48
        MenuItem16.Key = "Rechnungen"
        MenuItem16.Text = "Rechnungen"
        MenuItem17.ForeColor = System.Drawing.Color.Empty
        MenuItem17.Image = My.Resources.Resources.Credit_Note_48
        MenuItem17.Key = "Gutschriften"
        MenuItem17.Text = "Gutschriften"
        MenuItem18.ForeColor = System.Drawing.Color.Empty
        MenuItem18.Image = My.Resources.Resources.Delivery_Note_48
        MenuItem18.Key = "Angebote"
        MenuItem18.Text = "Angebote"
        MenuItem119.ForeColor = System.Drawing.Color.Empty
        MenuItem119.Image = My.Resources.Resources.Packing_list2_48
        MenuItem119.Key = "Lieferscheine"
        MenuItem119.Text = "Lieferscheine"
        MenuItem120.ForeColor = System.Drawing.Color.Empty
        MenuItem120.Image = My.Resources.Resources.Complaint_48
        MenuItem120.Key = "AuftBest"
        MenuItem120.Text = "Auftragsbestätigungen"
        GroupItem6.MenuItems.Add(MenuItem16)
        GroupItem6.MenuItems.Add(MenuItem17)
        GroupItem6.MenuItems.Add(MenuItem18)
        GroupItem6.MenuItems.Add(MenuItem119)
        GroupItem6.MenuItems.Add(MenuItem120)
        GroupItem6.Style = CType(1, sevSoft.OutBar.GroupItem.GroupStyle)
        GroupItem6.Text = "  Verkauf"
        GroupItem8.BackColorFrom = System.Drawing.Color.Empty
        GroupItem8.BackColorTo = System.Drawing.Color.Empty
        GroupItem8.ForeColor = System.Drawing.Color.Empty
        GroupItem8.Image = My.Resources.Resources.Company_Doc_24
        GroupItem8.Key = "Einkauf"
        MenuItem121.ForeColor = System.Drawing.Color.Empty
        MenuItem121.Image = My.Resources.Resources.Order_48
        MenuItem121.Key = "Bestellungen"
        MenuItem121.Text = "Bestellungen"
        MenuItem122.ForeColor = System.Drawing.Color.Empty
        MenuItem122.Key = "VorlBestellungen"
        MenuItem122.Text = "Bestellvorschläge"
        MenuItem122.Visible = False
        GroupItem8.MenuItems.Add(MenuItem121)
        GroupItem8.MenuItems.Add(MenuItem122)
        GroupItem8.Style = CType(1, sevSoft.OutBar.GroupItem.GroupStyle)
        GroupItem8.Text = "  Einkauf"
        GroupItem10.BackColorFrom = System.Drawing.Color.Empty
        GroupItem10.BackColorTo = System.Drawing.Color.Empty
        GroupItem10.ForeColor = System.Drawing.Color.Empty
        GroupItem10.Image = My.Resources.Resources.Abacus_24
        GroupItem10.Key = "Finanzen"
        MenuItem123.ForeColor = System.Drawing.Color.Empty
        MenuItem123.Image = My.Resources.Resources.Loan_48
        MenuItem123.Key = "OffenePosten"
        MenuItem123.Text = "Offene Posten"
        MenuItem124.ForeColor = System.Drawing.Color.Empty
        MenuItem124.Image = My.Resources.Resources.Remittance_48
        MenuItem124.Key = "Mahnungen"
        MenuItem124.Text = "Mahnungen"
        MenuItem125.ForeColor = System.Drawing.Color.Empty
        MenuItem125.Key = "Rechnungseingang"
        MenuItem125.Text = "Rechnungs-Eingang"
        MenuItem125.Visible = False
        GroupItem10.MenuItems.Add(MenuItem123)
        GroupItem10.MenuItems.Add(MenuItem124)
        GroupItem10.MenuItems.Add(MenuItem125)
        GroupItem10.Style = CType(1, sevSoft.OutBar.GroupItem.GroupStyle)
        GroupItem10.Text = "  Finanzen"
        Me.OutBar.GroupItems.Add(GroupItem1)
        Me.OutBar.GroupItems.Add(GroupItem2)
        Me.OutBar.GroupItems.Add(GroupItem4)
        Me.OutBar.GroupItems.Add(GroupItem6)
        Me.OutBar.GroupItems.Add(GroupItem8)
        Me.OutBar.GroupItems.Add(GroupItem10)
        Me.OutBar.GroupStartUp = 1
        Me.OutBar.GroupTextAlignment = CType(0, sevSoft.OutBar.GroupItem.TextAlignment)
        Me.OutBar.ItemBorderStyle = CType(3, sevSoft.OutBar.MenuItem.BorderStyle)
        Me.OutBar.ItemDistance = 50
        Me.OutBar.ItemForeColorDisabled = System.Drawing.SystemColors.Highlight
        Me.OutBar.ItemSize = New System.Drawing.Size(52, 52)
        Me.OutBar.LoadDefaults = False
        Me.OutBar.Location = New System.Drawing.Point(2, 0)
        Me.OutBar.Name = "OutBar"
        Me.OutBar.Size = New System.Drawing.Size(154, 552)
        Me.OutBar.TabIndex = 0
        Me.OutBar.ToolTipIsBalloon = True
        'panDaten
        Me.panDaten.BackColor = System.Drawing.SystemColors.Control
        Me.panDaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panDaten.Location = New System.Drawing.Point(0, 78)
        Me.panDaten.Name = "panDaten"
        Me.panDaten.Size = New System.Drawing.Size(794, 417)
        Me.panDaten.TabIndex = 4
        'panInfo
        Me.panInfo.BackColor = System.Drawing.SystemColors.Control
        Me.panInfo.Controls.Add(Me._05lblFilter)
        Me.panInfo.Controls.Add(Me._05lblPositionen)
        Me.panInfo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panInfo.Location = New System.Drawing.Point(0, 495)
        Me.panInfo.Name = "panInfo"
        Me.panInfo.Size = New System.Drawing.Size(794, 25)
        Me.panInfo.TabIndex = 3
        Me.panInfo.Visible = False
        '_05lblFilter
        Me._05lblFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._05lblFilter.AutoSize = True
        Me._05lblFilter.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._05lblFilter.Location = New System.Drawing.Point(208, 4)
        Me._05lblFilter.Name = "_05lblFilter"
        Me._05lblFilter.Size = New System.Drawing.Size(49, 16)
        Me._05lblFilter.TabIndex = 1
        Me._05lblFilter.Text = "Filter: "
        '_05lblPositionen
        Me._05lblPositionen.AutoSize = True
        Me._05lblPositionen.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._05lblPositionen.Location = New System.Drawing.Point(3, 4)
        Me._05lblPositionen.Name = "_05lblPositionen"
        Me._05lblPositionen.Size = New System.Drawing.Size(131, 16)
        Me._05lblPositionen.TabIndex = 0
        Me._05lblPositionen.Text = "Übersichtsgruppe: "
        'panSteuerung
        Me.panSteuerung.BackColor = System.Drawing.Color.LightSteelBlue
        Me.panSteuerung.Controls.Add(Me.btnRefresh)
        Me.panSteuerung.Controls.Add(Me.btnSchliessen)
        Me.panSteuerung.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panSteuerung.Location = New System.Drawing.Point(0, 520)
        Me.panSteuerung.Name = "panSteuerung"
        Me.panSteuerung.Size = New System.Drawing.Size(794, 32)
        Me.panSteuerung.TabIndex = 1
        'btnRefresh
        Me.btnRefresh.Image = My.Resources.Resources.Refresh_Blue_24
        Me.btnRefresh.Location = New System.Drawing.Point(3, 2)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(28, 28)
        Me.btnRefresh.TabIndex = 2
        Me.btnRefresh.UseVisualStyleBackColor = True
        'btnSchliessen
        Me.btnSchliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSchliessen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSchliessen.Location = New System.Drawing.Point(707, 2)
        Me.btnSchliessen.Name = "btnSchliessen"
        Me.btnSchliessen.Size = New System.Drawing.Size(84, 28)
        Me.btnSchliessen.TabIndex = 1
        Me.btnSchliessen.TabStop = False
        Me.btnSchliessen.Text = "&Schließen"
        Me.btnSchliessen.UseVisualStyleBackColor = True
        'panBigfont
        Me.panBigfont.BackColor = System.Drawing.SystemColors.Control
        Me.panBigfont.Controls.Add(Me.lblBigfont)
        Me.panBigfont.Dock = System.Windows.Forms.DockStyle.Top
        Me.panBigfont.Location = New System.Drawing.Point(0, 53)
        Me.panBigfont.Name = "panBigfont"
        Me.panBigfont.Size = New System.Drawing.Size(794, 25)
        Me.panBigfont.TabIndex = 0
        'lblBigfont
        Me.lblBigfont.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBigfont.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblBigfont.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBigfont.Location = New System.Drawing.Point(0, 0)
        Me.lblBigfont.MinimumSize = New System.Drawing.Size(0, 20)
        Me.lblBigfont.Name = "lblBigfont"
        Me.lblBigfont.Size = New System.Drawing.Size(792, 25)
        Me.lblBigfont.TabIndex = 0
        'panFilter
        Me.panFilter.BackColor = System.Drawing.SystemColors.Control
        Me.panFilter.Controls.Add(Me.tcFilter)
        Me.panFilter.Dock = System.Windows.Forms.DockStyle.Top
        Me.panFilter.Location = New System.Drawing.Point(0, 29)
        Me.panFilter.Margin = New System.Windows.Forms.Padding(0)
        Me.panFilter.Name = "panFilter"
        Me.panFilter.Size = New System.Drawing.Size(794, 24)
        Me.panFilter.TabIndex = 0
        'tcFilter
        Me.tcFilter.Controls.Add(Me.tpAlle)
        Me.tcFilter.Controls.Add(Me.tpA)
        Me.tcFilter.Controls.Add(Me.tpAE)
        Me.tcFilter.Controls.Add(Me.tpB)
        Me.tcFilter.Controls.Add(Me.tpC)
        Me.tcFilter.Controls.Add(Me.tpD)
        Me.tcFilter.Controls.Add(Me.tpE)
        Me.tcFilter.Controls.Add(Me.tpF)
        Me.tcFilter.Controls.Add(Me.tpG)
        Me.tcFilter.Controls.Add(Me.tpH)
        Me.tcFilter.Controls.Add(Me.tpI)
        Me.tcFilter.Controls.Add(Me.tpJ)
        Me.tcFilter.Controls.Add(Me.tpK)
        Me.tcFilter.Controls.Add(Me.tpL)
        Me.tcFilter.Controls.Add(Me.tpM)
        Me.tcFilter.Controls.Add(Me.tpN)
        Me.tcFilter.Controls.Add(Me.tpO)
        Me.tcFilter.Controls.Add(Me.tpOE)
        Me.tcFilter.Controls.Add(Me.tpP)
        Me.tcFilter.Controls.Add(Me.tpQ)
        Me.tcFilter.Controls.Add(Me.tpR)
        Me.tcFilter.Controls.Add(Me.tpS)
        Me.tcFilter.Controls.Add(Me.tpT)
        Me.tcFilter.Controls.Add(Me.tpU)
        Me.tcFilter.Controls.Add(Me.tpUE)
        Me.tcFilter.Controls.Add(Me.tpV)
        Me.tcFilter.Controls.Add(Me.tpW)
        Me.tcFilter.Controls.Add(Me.tpX)
        Me.tcFilter.Controls.Add(Me.tpY)
        Me.tcFilter.Controls.Add(Me.tpZ)
        Me.tcFilter.Controls.Add(Me.tp1_3)
        Me.tcFilter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcFilter.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcFilter.HotTrack = True
        Me.tcFilter.ItemSize = New System.Drawing.Size(30, 20)
        Me.tcFilter.Location = New System.Drawing.Point(0, 0)
        Me.tcFilter.Name = "tcFilter"
        Me.tcFilter.Padding = New System.Drawing.Point(1, 3)
        Me.tcFilter.SelectedIndex = 0
        Me.tcFilter.Size = New System.Drawing.Size(794, 24)
        Me.tcFilter.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tcFilter.TabIndex = 6
        'tpA
        Me.tpA.AutoScroll = True
        Me.tpA.Location = New System.Drawing.Point(4, 24)
        Me.tpA.Name = "tpA"
        Me.tpA.Padding = New System.Windows.Forms.Padding(3)
        Me.tpA.Size = New System.Drawing.Size(786, 0)
        Me.tpA.TabIndex = 0
        Me.tpA.Text = "A"
        Me.tpA.UseVisualStyleBackColor = True
        'tpAE
        Me.tpAE.Location = New System.Drawing.Point(4, 24)
        Me.tpAE.Name = "tpAE"
        Me.tpAE.Size = New System.Drawing.Size(786, 0)
        Me.tpAE.TabIndex = 28
        Me.tpAE.Text = "Ä"
        Me.tpAE.UseVisualStyleBackColor = True
        'tpB
        Me.tpB.Location = New System.Drawing.Point(4, 24)
        Me.tpB.Name = "tpB"
        Me.tpB.Padding = New System.Windows.Forms.Padding(3)
        Me.tpB.Size = New System.Drawing.Size(786, 0)
        Me.tpB.TabIndex = 1
        Me.tpB.Text = "B"
        Me.tpB.UseVisualStyleBackColor = True
        'tpC
        Me.tpC.Location = New System.Drawing.Point(4, 24)
        Me.tpC.Name = "tpC"
        Me.tpC.Size = New System.Drawing.Size(786, 0)
        Me.tpC.TabIndex = 2
        Me.tpC.Text = "C"
        Me.tpC.UseVisualStyleBackColor = True
        'tpD
        Me.tpD.Location = New System.Drawing.Point(4, 24)
        Me.tpD.Name = "tpD"
        Me.tpD.Size = New System.Drawing.Size(786, 0)
        Me.tpD.TabIndex = 3
        Me.tpD.Text = "D"
        Me.tpD.UseVisualStyleBackColor = True
        'tpE
        Me.tpE.Location = New System.Drawing.Point(4, 24)
        Me.tpE.Name = "tpE"
        Me.tpE.Size = New System.Drawing.Size(786, 0)
        Me.tpE.TabIndex = 4
        Me.tpE.Text = "E"
        Me.tpE.UseVisualStyleBackColor = True
        'tpF
        Me.tpF.Location = New System.Drawing.Point(4, 24)
        Me.tpF.Name = "tpF"
        Me.tpF.Size = New System.Drawing.Size(786, 0)
        Me.tpF.TabIndex = 5
        Me.tpF.Text = "F"
        Me.tpF.UseVisualStyleBackColor = True
        'tpG
        Me.tpG.Location = New System.Drawing.Point(4, 24)
        Me.tpG.Name = "tpG"
        Me.tpG.Size = New System.Drawing.Size(786, 0)
        Me.tpG.TabIndex = 6
        Me.tpG.Text = "G"
        Me.tpG.UseVisualStyleBackColor = True
        'tpH
        Me.tpH.Location = New System.Drawing.Point(4, 24)
        Me.tpH.Name = "tpH"
        Me.tpH.Size = New System.Drawing.Size(786, 0)
        Me.tpH.TabIndex = 7
        Me.tpH.Text = "H"
        Me.tpH.UseVisualStyleBackColor = True
        'tpI
        Me.tpI.Location = New System.Drawing.Point(4, 24)
        Me.tpI.Name = "tpI"
        Me.tpI.Size = New System.Drawing.Size(786, 0)
        Me.tpI.TabIndex = 8
        Me.tpI.Text = "I"
        Me.tpI.UseVisualStyleBackColor = True
        'tpJ
        Me.tpJ.Location = New System.Drawing.Point(4, 24)
        Me.tpJ.Name = "tpJ"
        Me.tpJ.Size = New System.Drawing.Size(786, 0)
        Me.tpJ.TabIndex = 9
        Me.tpJ.Text = "J"
        Me.tpJ.UseVisualStyleBackColor = True
        'tpK
        Me.tpK.Location = New System.Drawing.Point(4, 24)
        Me.tpK.Name = "tpK"
        Me.tpK.Size = New System.Drawing.Size(786, 0)
        Me.tpK.TabIndex = 10
        Me.tpK.Text = "K"
        Me.tpK.UseVisualStyleBackColor = True
        'tpL
        Me.tpL.Location = New System.Drawing.Point(4, 24)
        Me.tpL.Name = "tpL"
        Me.tpL.Size = New System.Drawing.Size(786, 0)
        Me.tpL.TabIndex = 11
        Me.tpL.Text = "L"
        Me.tpL.UseVisualStyleBackColor = True
        'tpM
        Me.tpM.Location = New System.Drawing.Point(4, 24)
        Me.tpM.Name = "tpM"
        Me.tpM.Size = New System.Drawing.Size(786, 0)
        Me.tpM.TabIndex = 12
        Me.tpM.Text = "M"
        Me.tpM.UseVisualStyleBackColor = True
        'tpN
        Me.tpN.Location = New System.Drawing.Point(4, 24)
        Me.tpN.Name = "tpN"
        Me.tpN.Size = New System.Drawing.Size(786, 0)
        Me.tpN.TabIndex = 13
        Me.tpN.Text = "N"
        Me.tpN.UseVisualStyleBackColor = True
        'tpO
        Me.tpO.Location = New System.Drawing.Point(4, 24)
        Me.tpO.Name = "tpO"
        Me.tpO.Size = New System.Drawing.Size(786, 0)
        Me.tpO.TabIndex = 14
        Me.tpO.Text = "O"
        Me.tpO.UseVisualStyleBackColor = True
        'tpOE
        Me.tpOE.Location = New System.Drawing.Point(4, 24)
        Me.tpOE.Name = "tpOE"
        Me.tpOE.Size = New System.Drawing.Size(786, 0)
        Me.tpOE.TabIndex = 27
        Me.tpOE.Text = "Ö"
        Me.tpOE.UseVisualStyleBackColor = True
        'tpP
        Me.tpP.Location = New System.Drawing.Point(4, 24)
        Me.tpP.Name = "tpP"
        Me.tpP.Size = New System.Drawing.Size(786, 0)
        Me.tpP.TabIndex = 15
        Me.tpP.Text = "P"
        Me.tpP.UseVisualStyleBackColor = True
        'tpQ
        Me.tpQ.Location = New System.Drawing.Point(4, 24)
        Me.tpQ.Name = "tpQ"
        Me.tpQ.Size = New System.Drawing.Size(786, 0)
        Me.tpQ.TabIndex = 16
        Me.tpQ.Text = "Q"
        Me.tpQ.UseVisualStyleBackColor = True
        'tpR
        Me.tpR.Location = New System.Drawing.Point(4, 24)
        Me.tpR.Name = "tpR"
        Me.tpR.Size = New System.Drawing.Size(786, 0)
        Me.tpR.TabIndex = 17
        Me.tpR.Text = "R"
        Me.tpR.UseVisualStyleBackColor = True
        'tpS
        Me.tpS.Location = New System.Drawing.Point(4, 24)
        Me.tpS.Name = "tpS"
        Me.tpS.Size = New System.Drawing.Size(786, 0)
        Me.tpS.TabIndex = 18
        Me.tpS.Text = "S"
        Me.tpS.UseVisualStyleBackColor = True
        'tpT
        Me.tpT.Location = New System.Drawing.Point(4, 24)
        Me.tpT.Name = "tpT"
        Me.tpT.Size = New System.Drawing.Size(786, 0)
        Me.tpT.TabIndex = 19
        Me.tpT.Text = "T"
        Me.tpT.UseVisualStyleBackColor = True
        'tpU
        Me.tpU.Location = New System.Drawing.Point(4, 24)
        Me.tpU.Name = "tpU"
        Me.tpU.Size = New System.Drawing.Size(786, 0)
        Me.tpU.TabIndex = 20
        Me.tpU.Text = "U"
        Me.tpU.UseVisualStyleBackColor = True
        'tpUE
        Me.tpUE.Location = New System.Drawing.Point(4, 24)
        Me.tpUE.Name = "tpUE"
        Me.tpUE.Size = New System.Drawing.Size(786, 0)
        Me.tpUE.TabIndex = 26
        Me.tpUE.Text = "Ü"
        Me.tpUE.UseVisualStyleBackColor = True
        'tpV
        Me.tpV.Location = New System.Drawing.Point(4, 24)
        Me.tpV.Name = "tpV"
        Me.tpV.Size = New System.Drawing.Size(786, 0)
        Me.tpV.TabIndex = 21
        Me.tpV.Text = "V"
        Me.tpV.UseVisualStyleBackColor = True
        'tpW
        Me.tpW.Location = New System.Drawing.Point(4, 24)
        Me.tpW.Name = "tpW"
        Me.tpW.Size = New System.Drawing.Size(786, 0)
        Me.tpW.TabIndex = 22
        Me.tpW.Text = "W"
        Me.tpW.UseVisualStyleBackColor = True
        'tpX
        Me.tpX.Location = New System.Drawing.Point(4, 24)
        Me.tpX.Name = "tpX"
        Me.tpX.Size = New System.Drawing.Size(786, 0)
        Me.tpX.TabIndex = 23
        Me.tpX.Text = "X"
        Me.tpX.UseVisualStyleBackColor = True
        'tpY
        Me.tpY.Location = New System.Drawing.Point(4, 24)
        Me.tpY.Name = "tpY"
        Me.tpY.Size = New System.Drawing.Size(786, 0)
        Me.tpY.TabIndex = 24
        Me.tpY.Text = "Y"
        Me.tpY.UseVisualStyleBackColor = True
        'tpZ
        Me.tpZ.Location = New System.Drawing.Point(4, 24)
        Me.tpZ.Name = "tpZ"
        Me.tpZ.Size = New System.Drawing.Size(786, 0)
        Me.tpZ.TabIndex = 25
        Me.tpZ.Text = "Z"
        Me.tpZ.UseVisualStyleBackColor = True
        'tp1_3
        Me.tp1_3.Location = New System.Drawing.Point(4, 24)
        Me.tp1_3.Name = "tp1_3"
        Me.tp1_3.Size = New System.Drawing.Size(786, 0)
        Me.tp1_3.TabIndex = 29
        Me.tp1_3.Text = "0-9"
        Me.tp1_3.UseVisualStyleBackColor = True
        'panSuchen
        Me.panSuchen.BackColor = System.Drawing.SystemColors.Control
        Me.panSuchen.Controls.Add(Me.scSpalte__Option_SD)
        Me.panSuchen.Dock = System.Windows.Forms.DockStyle.Top
        Me.panSuchen.Location = New System.Drawing.Point(0, 0)
        Me.panSuchen.Name = "panSuchen"
        Me.panSuchen.Size = New System.Drawing.Size(794, 29)
        Me.panSuchen.TabIndex = 0
        'scSpalte__Option_SD
        Me.scSpalte__Option_SD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scSpalte__Option_SD.Location = New System.Drawing.Point(0, 0)
        Me.scSpalte__Option_SD.Name = "scSpalte__Option_SD"
        'scSpalte__Option_SD.Panel1
        Me.scSpalte__Option_SD.Panel1.Controls.Add(Me.cbSpaltenname)
        Me.scSpalte__Option_SD.Panel1.Controls.Add(Me.lblDieSpalte)
        Me.scSpalte__Option_SD.Panel1MinSize = 200
        'scSpalte__Option_SD.Panel2
        Me.scSpalte__Option_SD.Panel2.Controls.Add(Me.scOption__Suchtext_SD)
        Me.scSpalte__Option_SD.Size = New System.Drawing.Size(794, 29)
        Me.scSpalte__Option_SD.SplitterDistance = 259
        Me.scSpalte__Option_SD.TabIndex = 0
        Me.scSpalte__Option_SD.TabStop = False
        'cbSpaltenname
        Me.cbSpaltenname.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbSpaltenname.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSpaltenname.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbSpaltenname.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSpaltenname.FormattingEnabled = True
        Me.cbSpaltenname.Location = New System.Drawing.Point(72, 2)
        Me.cbSpaltenname.Name = "cbSpaltenname"
        Me.cbSpaltenname.Size = New System.Drawing.Size(182, 23)
        Me.cbSpaltenname.TabIndex = 1
        'lblDieSpalte
        Me.lblDieSpalte.AutoSize = True
        Me.lblDieSpalte.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDieSpalte.Location = New System.Drawing.Point(5, 2)
        Me.lblDieSpalte.MinimumSize = New System.Drawing.Size(64, 20)
        Me.lblDieSpalte.Name = "lblDieSpalte"
        Me.lblDieSpalte.Size = New System.Drawing.Size(64, 20)
        Me.lblDieSpalte.TabIndex = 0
        Me.lblDieSpalte.Text = "Die Spalte"
        Me.lblDieSpalte.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'scOption__Suchtext_SD
        Me.scOption__Suchtext_SD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scOption__Suchtext_SD.Location = New System.Drawing.Point(0, 0)
        Me.scOption__Suchtext_SD.Name = "scOption__Suchtext_SD"
        'scOption__Suchtext_SD.Panel1
        Me.scOption__Suchtext_SD.Panel1.Controls.Add(Me.cbOption)
        Me.scOption__Suchtext_SD.Panel1MinSize = 200
        'scOption__Suchtext_SD.Panel2
        Me.scOption__Suchtext_SD.Panel2.Controls.Add(Me.btnReset)
        Me.scOption__Suchtext_SD.Panel2.Controls.Add(Me.btnSuchen)
        Me.scOption__Suchtext_SD.Panel2.Controls.Add(Me.txbSuchbegriff)
        Me.scOption__Suchtext_SD.Panel2.Controls.Add(Me.lblSuchbegriff)
        Me.scOption__Suchtext_SD.Size = New System.Drawing.Size(531, 29)
        Me.scOption__Suchtext_SD.SplitterDistance = 200
        Me.scOption__Suchtext_SD.TabIndex = 0
        Me.scOption__Suchtext_SD.TabStop = False
        'cbOption
        Me.cbOption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbOption.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOption.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbOption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbOption.FormattingEnabled = True
        Me.cbOption.Location = New System.Drawing.Point(4, 2)
        Me.cbOption.Name = "cbOption"
        Me.cbOption.Size = New System.Drawing.Size(193, 23)
        Me.cbOption.TabIndex = 2
        'btnReset
        Me.btnReset.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReset.Location = New System.Drawing.Point(265, 2)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(59, 24)
        Me.btnReset.TabIndex = 5
        Me.btnReset.Text = "Reset"
        Me.btnReset.UseVisualStyleBackColor = True
        'btnSuchen
        Me.btnSuchen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSuchen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSuchen.Location = New System.Drawing.Point(205, 2)
        Me.btnSuchen.Name = "btnSuchen"
        Me.btnSuchen.Size = New System.Drawing.Size(59, 24)
        Me.btnSuchen.TabIndex = 4
        Me.btnSuchen.Text = "Suchen"
        Me.btnSuchen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSuchen.UseVisualStyleBackColor = True
        'txbSuchbegriff
        Me.txbSuchbegriff.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbSuchbegriff.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbSuchbegriff.Location = New System.Drawing.Point(106, 2)
        Me.txbSuchbegriff.MinimumSize = New System.Drawing.Size(4, 23)
        Me.txbSuchbegriff.Name = "txbSuchbegriff"
        Me.txbSuchbegriff.Size = New System.Drawing.Size(93, 23)
        Me.txbSuchbegriff.TabIndex = 3
        'lblSuchbegriff
        Me.lblSuchbegriff.AutoSize = True
        Me.lblSuchbegriff.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSuchbegriff.Location = New System.Drawing.Point(3, 3)
        Me.lblSuchbegriff.MinimumSize = New System.Drawing.Size(84, 20)
        Me.lblSuchbegriff.Name = "lblSuchbegriff"
        Me.lblSuchbegriff.Size = New System.Drawing.Size(97, 20)
        Me.lblSuchbegriff.TabIndex = 3
        Me.lblSuchbegriff.Text = "dem Suchbegriff"
        Me.lblSuchbegriff.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'panKopf
        Me.panKopf.BackColor = System.Drawing.SystemColors.Control
        Me.panKopf.Dock = System.Windows.Forms.DockStyle.Top
        Me.panKopf.Location = New System.Drawing.Point(0, 0)
        Me.panKopf.Name = "panKopf"
        Me.panKopf.Size = New System.Drawing.Size(952, 30)
        Me.panKopf.TabIndex = 0
        Me.panKopf.Visible = False
        'mstDataCenter
        Me.mstDataCenter.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.mstDataCenter.Dock = System.Windows.Forms.DockStyle.None
        Me.mstDataCenter.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.mstDataCenter.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mstMainClassic_miElroNix, Me.mstDataCenter_Ansicht, Me.mstDataCenter_miEinstellungen, Me.mstDataCenter_miReferenzen, Me.FileMenu, Me.EditMenu, Me.mstDataCenter_MiZusatzinfo, Me.mstDataCenter_miWerkzeuge, Me.mstDataCenter_miHilfe, Me.DokumenteToolStripMenuItem, Me.StammdatenToolStripMenuItem, Me.mstDataCenter_miExtra})
        Me.mstDataCenter.Location = New System.Drawing.Point(0, 0)
        Me.mstDataCenter.Name = "mstDataCenter"
        Me.mstDataCenter.Padding = New System.Windows.Forms.Padding(0)
        Me.mstDataCenter.Size = New System.Drawing.Size(952, 24)
        Me.mstDataCenter.TabIndex = 6
        'mstMainClassic_miElroNix
        Me.mstMainClassic_miElroNix.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mstDataCenter_miMandant, Me.mstDataCenter_miDrucken1, Me.mstDataCenter_miDruckereinrichtung, Me.mstDataCenter_miAV, Me.mstDataCenter_miDatenbank, Me.mstDataCenter_miBeenden})
        Me.mstMainClassic_miElroNix.Name = "mstMainClassic_miElroNix"
        Me.mstMainClassic_miElroNix.Size = New System.Drawing.Size(81, 24)
        Me.mstMainClassic_miElroNix.Text = "&ElroNix"
        'mstDataCenter_miMandant
        Me.mstDataCenter_miMandant.Name = "mstDataCenter_miMandant"
        Me.mstDataCenter_miMandant.Size = New System.Drawing.Size(193, 22)
        Me.mstDataCenter_miMandant.Text = "Mandant"
        Me.mstDataCenter_miMandant.Visible = False
        'mstDataCenter_miDrucken1
        Me.mstDataCenter_miDrucken1.Name = "mstDataCenter_miDrucken1"
        Me.mstDataCenter_miDrucken1.Size = New System.Drawing.Size(193, 22)
        Me.mstDataCenter_miDrucken1.Text = "Drucken"
        Me.mstDataCenter_miDrucken1.Visible = False
        'mstDataCenter_miDruckereinrichtung
        Me.mstDataCenter_miDruckereinrichtung.Name = "mstDataCenter_miDruckereinrichtung"
        Me.mstDataCenter_miDruckereinrichtung.Size = New System.Drawing.Size(193, 22)
        Me.mstDataCenter_miDruckereinrichtung.Text = "Druckereinrichtung"
        Me.mstDataCenter_miDruckereinrichtung.Visible = False
        'mstDataCenter_miAV
        Me.mstDataCenter_miAV.Image = My.Resources.Resources.Admin_24
        Me.mstDataCenter_miAV.Name = "mstDataCenter_miAV"
        Me.mstDataCenter_miAV.Size = New System.Drawing.Size(193, 22)
        Me.mstDataCenter_miAV.Text = "Anwender-Verwaltung"
        'mstDataCenter_miDatenbank
        Me.mstDataCenter_miDatenbank.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mstDataCenter_miBackup, Me.mstDataCenter_miRestore, Me.mstDataCenter_MiReorg})
        Me.mstDataCenter_miDatenbank.Image = My.Resources.Resources.Database_24
        Me.mstDataCenter_miDatenbank.Name = "mstDataCenter_miDatenbank"
        Me.mstDataCenter_miDatenbank.Size = New System.Drawing.Size(193, 22)
        Me.mstDataCenter_miDatenbank.Text = "Datenbank"
        'mstDataCenter_miBackup
        Me.mstDataCenter_miBackup.Image = My.Resources.Resources.Database_Save
        Me.mstDataCenter_miBackup.Name = "mstDataCenter_miBackup"
        Me.mstDataCenter_miBackup.Size = New System.Drawing.Size(194, 22)
        Me.mstDataCenter_miBackup.Text = "Daten sichern"
        'mstDataCenter_miRestore
        Me.mstDataCenter_miRestore.Image = My.Resources.Resources.Database_Back_24
        Me.mstDataCenter_miRestore.Name = "mstDataCenter_miRestore"
        Me.mstDataCenter_miRestore.Size = New System.Drawing.Size(194, 22)
        Me.mstDataCenter_miRestore.Text = "Daten wiederherstellen"
        'mstDataCenter_MiReorg
        Me.mstDataCenter_MiReorg.Name = "mstDataCenter_MiReorg"
        Me.mstDataCenter_MiReorg.Size = New System.Drawing.Size(194, 22)
        Me.mstDataCenter_MiReorg.Text = "Reorganisation"
        Me.mstDataCenter_MiReorg.Visible = False
        'mstDataCenter_miBeenden
        Me.mstDataCenter_miBeenden.Image = My.Resources.Resources.Exit_24
        Me.mstDataCenter_miBeenden.Name = "mstDataCenter_miBeenden"
        Me.mstDataCenter_miBeenden.Size = New System.Drawing.Size(193, 22)
        Me.mstDataCenter_miBeenden.Text = "Beenden"
        'mstDataCenter_Ansicht
        Me.mstDataCenter_Ansicht.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.mstDataCenter_Ansicht.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mstDataCenter_miSymbolleiste, Me.mstDataCenter_miStatusleiste, Me.mstDataCenter_miQuickinfo, Me.mstDataCenter_miKomfortfilter, Me.mstDataCenter_miQuickfilter, Me.mstDataCenter_miGrossschrift, Me.mstDataCenter_miInfozeile, Me.mstDataCenter_miMenuleiste})
        Me.mstDataCenter_Ansicht.Name = "mstDataCenter_Ansicht"
        Me.mstDataCenter_Ansicht.Size = New System.Drawing.Size(59, 24)
        Me.mstDataCenter_Ansicht.Text = "&Ansicht"
        Me.mstDataCenter_Ansicht.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        'mstDataCenter_miSymbolleiste
        Me.mstDataCenter_miSymbolleiste.CheckOnClick = True
        Me.mstDataCenter_miSymbolleiste.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.mstDataCenter_miSymbolleiste.Name = "mstDataCenter_miSymbolleiste"
        Me.mstDataCenter_miSymbolleiste.Size = New System.Drawing.Size(142, 22)
        Me.mstDataCenter_miSymbolleiste.Text = "&Symbolleiste"
        Me.mstDataCenter_miSymbolleiste.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.mstDataCenter_miSymbolleiste.Visible = False
        'mstDataCenter_miStatusleiste
        Me.mstDataCenter_miStatusleiste.Checked = True
        Me.mstDataCenter_miStatusleiste.Name = "mstDataCenter_miStatusleiste"
        Me.mstDataCenter_miStatusleiste.Size = New System.Drawing.Size(142, 22)
        Me.mstDataCenter_miStatusleiste.Text = "Status&zeile"
        'mstDataCenter_miQuickinfo
        Me.mstDataCenter_miQuickinfo.Name = "mstDataCenter_miQuickinfo"
        Me.mstDataCenter_miQuickinfo.Size = New System.Drawing.Size(142, 22)
        Me.mstDataCenter_miQuickinfo.Text = "Quickinfo"
        Me.mstDataCenter_miQuickinfo.Visible = False
        'mstDataCenter_miKomfortfilter
        Me.mstDataCenter_miKomfortfilter.Checked = True
        Me.mstDataCenter_miKomfortfilter.Name = "mstDataCenter_miKomfortfilter"
        Me.mstDataCenter_miKomfortfilter.Size = New System.Drawing.Size(142, 22)
        Me.mstDataCenter_miKomfortfilter.Text = "Komfortfilter"
        'mstDataCenter_miQuickfilter
        Me.mstDataCenter_miQuickfilter.Checked = True
        Me.mstDataCenter_miQuickfilter.Name = "mstDataCenter_miQuickfilter"
        Me.mstDataCenter_miQuickfilter.Size = New System.Drawing.Size(142, 22)
        Me.mstDataCenter_miQuickfilter.Text = "Quickfilter"
        'mstDataCenter_miGrossschrift
        Me.mstDataCenter_miGrossschrift.Checked = True
        Me.mstDataCenter_miGrossschrift.Name = "mstDataCenter_miGrossschrift"
        Me.mstDataCenter_miGrossschrift.Size = New System.Drawing.Size(142, 22)
        Me.mstDataCenter_miGrossschrift.Text = "Großschrift"
        'mstDataCenter_miInfozeile
        Me.mstDataCenter_miInfozeile.Name = "mstDataCenter_miInfozeile"
        Me.mstDataCenter_miInfozeile.Size = New System.Drawing.Size(142, 22)
        Me.mstDataCenter_miInfozeile.Text = "Infozeile"
        'mstDataCenter_miMenuleiste
        Me.mstDataCenter_miMenuleiste.Checked = True
        Me.mstDataCenter_miMenuleiste.Name = "mstDataCenter_miMenuleiste"
        Me.mstDataCenter_miMenuleiste.Size = New System.Drawing.Size(142, 22)
        Me.mstDataCenter_miMenuleiste.Text = "Menüleiste"
        'mstDataCenter_miEinstellungen
        Me.mstDataCenter_miEinstellungen.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mstDataCenter_miAllgemeines, Me.mstDataCenter_miArtikel, Me.mstDataCenter_miAdressen, Me.mstDataCenter_miBuchungen, Me.mstDataCenter_miLieferanten, Me.mstDataCenter_miFENBETO, Me.mstDataCenter_miDrucken})
        Me.mstDataCenter_miEinstellungen.Name = "mstDataCenter_miEinstellungen"
        Me.mstDataCenter_miEinstellungen.Size = New System.Drawing.Size(90, 24)
        Me.mstDataCenter_miEinstellungen.Text = "Einstellungen"
        'mstDataCenter_miAllgemeines
        Me.mstDataCenter_miAllgemeines.Name = "mstDataCenter_miAllgemeines"
        Me.mstDataCenter_miAllgemeines.Size = New System.Drawing.Size(199, 22)
        Me.mstDataCenter_miAllgemeines.Text = "Allgemeines"
        'mstDataCenter_miArtikel
        Me.mstDataCenter_miArtikel.Image = My.Resources.Resources.Fliesen_24Bit
        Me.mstDataCenter_miArtikel.Name = "mstDataCenter_miArtikel"
        Me.mstDataCenter_miArtikel.Size = New System.Drawing.Size(199, 22)
        Me.mstDataCenter_miArtikel.Text = "Artikel"
        'mstDataCenter_miAdressen
        Me.mstDataCenter_miAdressen.Image = My.Resources.Resources.Users_24
        Me.mstDataCenter_miAdressen.Name = "mstDataCenter_miAdressen"
        Me.mstDataCenter_miAdressen.Size = New System.Drawing.Size(199, 22)
        Me.mstDataCenter_miAdressen.Text = "Adressen"
        'mstDataCenter_miBuchungen
        Me.mstDataCenter_miBuchungen.Name = "mstDataCenter_miBuchungen"
        Me.mstDataCenter_miBuchungen.Size = New System.Drawing.Size(199, 22)
        Me.mstDataCenter_miBuchungen.Text = "Buchungen"
        'mstDataCenter_miLieferanten
        Me.mstDataCenter_miLieferanten.Enabled = False
        Me.mstDataCenter_miLieferanten.Name = "mstDataCenter_miLieferanten"
        Me.mstDataCenter_miLieferanten.Size = New System.Drawing.Size(199, 22)
        Me.mstDataCenter_miLieferanten.Text = "Lieferanten"
        Me.mstDataCenter_miLieferanten.Visible = False
        'mstDataCenter_miFENBETO
        Me.mstDataCenter_miFENBETO.Image = My.Resources.Resources.Columns_24
        Me.mstDataCenter_miFENBETO.Name = "mstDataCenter_miFENBETO"
        Me.mstDataCenter_miFENBETO.Size = New System.Drawing.Size(199, 22)
        Me.mstDataCenter_miFENBETO.Text = "FENBETO"
        'mstDataCenter_miDrucken
        Me.mstDataCenter_miDrucken.Name = "mstDataCenter_miDrucken"
        Me.mstDataCenter_miDrucken.Size = New System.Drawing.Size(199, 22)
        Me.mstDataCenter_miDrucken.Text = "Dokumentengestaltung"
        'mstDataCenter_miReferenzen
        Me.mstDataCenter_miReferenzen.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mstDC_RefTab_miAdressArten, Me.mstDC_RefTab_miAdressGruppen, Me.mstDC_RefTab_miAdressstatus, Me.mstDC_RefTab_miAnreden, Me.mstDC_RefTab_miBanken, Me.mstDC_RefTab_miBB, Me.mstDC_RefTab_miBriefanreden, Me.mstDC_RefTab_miBriefgruesse, Me.mstDC_RefTab_miBuchungsarten, Me.mstDC_RefTab_miJournalTexte, Me.mstDC_RefTab_miLaender, Me.mstDC_RefTab_miMahntexte, Me.mstDC_RefTab_miMengeneinheiten, Me.mstDC_RefTab_miOrte, Me.mstDC_RefTab_miSkontos, Me.mstDC_RefTab_miFENBETO, Me.mstDC_RefTab_miSteuersaetze, Me.mstDC_RefTab_miTitel, Me.mstDC_RefTab_miVerweisarten, Me.mstDC_RefTab_miWarengruppen, Me.mstDC_RefTab_miZustellungsvermerke})
        Me.mstDataCenter_miReferenzen.Name = "mstDataCenter_miReferenzen"
        Me.mstDataCenter_miReferenzen.Size = New System.Drawing.Size(106, 24)
        Me.mstDataCenter_miReferenzen.Text = "&Referenztabellen"
        'mstDC_RefTab_miAdressArten
        Me.mstDC_RefTab_miAdressArten.Name = "mstDC_RefTab_miAdressArten"
        Me.mstDC_RefTab_miAdressArten.Size = New System.Drawing.Size(188, 22)
        Me.mstDC_RefTab_miAdressArten.Text = "Adress-Arten"
        'mstDC_RefTab_miAdressGruppen
        Me.mstDC_RefTab_miAdressGruppen.Name = "mstDC_RefTab_miAdressGruppen"
        Me.mstDC_RefTab_miAdressGruppen.Size = New System.Drawing.Size(188, 22)
        Me.mstDC_RefTab_miAdressGruppen.Text = "Adress-Gruppen"
        'mstDC_RefTab_miAdressstatus
        Me.mstDC_RefTab_miAdressstatus.Enabled = False
        Me.mstDC_RefTab_miAdressstatus.Name = "mstDC_RefTab_miAdressstatus"
        Me.mstDC_RefTab_miAdressstatus.Size = New System.Drawing.Size(188, 22)
        Me.mstDC_RefTab_miAdressstatus.Text = "Adress-Status"
        Me.mstDC_RefTab_miAdressstatus.Visible = False
        'mstDC_RefTab_miAnreden
        Me.mstDC_RefTab_miAnreden.Name = "mstDC_RefTab_miAnreden"
        Me.mstDC_RefTab_miAnreden.Size = New System.Drawing.Size(188, 22)
        Me.mstDC_RefTab_miAnreden.Text = "Anreden"
        'mstDC_RefTab_miBanken
        Me.mstDC_RefTab_miBanken.Enabled = False
        Me.mstDC_RefTab_miBanken.Name = "mstDC_RefTab_miBanken"
        Me.mstDC_RefTab_miBanken.Size = New System.Drawing.Size(188, 22)
        Me.mstDC_RefTab_miBanken.Text = "Banken"
        Me.mstDC_RefTab_miBanken.Visible = False
        'mstDC_RefTab_miBB
        Me.mstDC_RefTab_miBB.Name = "mstDC_RefTab_miBB"
        Me.mstDC_RefTab_miBB.Size = New System.Drawing.Size(188, 22)
        Me.mstDC_RefTab_miBB.Text = "Berufsbezeichnungen"
        'mstDC_RefTab_miBriefanreden
        Me.mstDC_RefTab_miBriefanreden.Name = "mstDC_RefTab_miBriefanreden"
        Me.mstDC_RefTab_miBriefanreden.Size = New System.Drawing.Size(188, 22)
        Me.mstDC_RefTab_miBriefanreden.Text = "Briefanreden"
        'mstDC_RefTab_miBriefgruesse
        Me.mstDC_RefTab_miBriefgruesse.Name = "mstDC_RefTab_miBriefgruesse"
        Me.mstDC_RefTab_miBriefgruesse.Size = New System.Drawing.Size(188, 22)
        Me.mstDC_RefTab_miBriefgruesse.Text = "Briefgrüße"
        'mstDC_RefTab_miBuchungsarten
        Me.mstDC_RefTab_miBuchungsarten.Enabled = False
        Me.mstDC_RefTab_miBuchungsarten.Name = "mstDC_RefTab_miBuchungsarten"
        Me.mstDC_RefTab_miBuchungsarten.Size = New System.Drawing.Size(188, 22)
        Me.mstDC_RefTab_miBuchungsarten.Text = "Buchungs-Arten"
        Me.mstDC_RefTab_miBuchungsarten.Visible = False
        'mstDC_RefTab_miJournalTexte
        Me.mstDC_RefTab_miJournalTexte.Name = "mstDC_RefTab_miJournalTexte"
        Me.mstDC_RefTab_miJournalTexte.Size = New System.Drawing.Size(188, 22)
        Me.mstDC_RefTab_miJournalTexte.Text = "Journal-Texte"
        'mstDC_RefTab_miLaender
        Me.mstDC_RefTab_miLaender.Name = "mstDC_RefTab_miLaender"
        Me.mstDC_RefTab_miLaender.Size = New System.Drawing.Size(188, 22)
        Me.mstDC_RefTab_miLaender.Text = "Länder"
        'mstDC_RefTab_miMahntexte
        Me.mstDC_RefTab_miMahntexte.Name = "mstDC_RefTab_miMahntexte"
        Me.mstDC_RefTab_miMahntexte.Size = New System.Drawing.Size(188, 22)
        Me.mstDC_RefTab_miMahntexte.Text = "Mahn-Texte"
        'mstDC_RefTab_miMengeneinheiten
        Me.mstDC_RefTab_miMengeneinheiten.Name = "mstDC_RefTab_miMengeneinheiten"
        Me.mstDC_RefTab_miMengeneinheiten.Size = New System.Drawing.Size(188, 22)
        Me.mstDC_RefTab_miMengeneinheiten.Text = "Mengen-Einheiten"
        'mstDC_RefTab_miOrte
        Me.mstDC_RefTab_miOrte.Name = "mstDC_RefTab_miOrte"
        Me.mstDC_RefTab_miOrte.Size = New System.Drawing.Size(188, 22)
        Me.mstDC_RefTab_miOrte.Text = "Orte"
        'mstDC_RefTab_miSkontos
        Me.mstDC_RefTab_miSkontos.Name = "mstDC_RefTab_miSkontos"
        Me.mstDC_RefTab_miSkontos.Size = New System.Drawing.Size(188, 22)
        Me.mstDC_RefTab_miSkontos.Text = "Skontos"
        'mstDC_RefTab_miFENBETO
        Me.mstDC_RefTab_miFENBETO.Name = "mstDC_RefTab_miFENBETO"
        Me.mstDC_RefTab_miFENBETO.Size = New System.Drawing.Size(188, 22)
        Me.mstDC_RefTab_miFENBETO.Text = "Sachmerkmal-Leiste"
        Me.mstDC_RefTab_miFENBETO.Visible = False
        'mstDC_RefTab_miSteuersaetze
        Me.mstDC_RefTab_miSteuersaetze.Name = "mstDC_RefTab_miSteuersaetze"
        Me.mstDC_RefTab_miSteuersaetze.Size = New System.Drawing.Size(188, 22)
        Me.mstDC_RefTab_miSteuersaetze.Text = "Steuersätze"
        'mstDC_RefTab_miTitel
        Me.mstDC_RefTab_miTitel.Name = "mstDC_RefTab_miTitel"
        Me.mstDC_RefTab_miTitel.Size = New System.Drawing.Size(188, 22)
        Me.mstDC_RefTab_miTitel.Text = "Titel"
        'mstDC_RefTab_miVerweisarten
        Me.mstDC_RefTab_miVerweisarten.Enabled = False
        Me.mstDC_RefTab_miVerweisarten.Name = "mstDC_RefTab_miVerweisarten"
        Me.mstDC_RefTab_miVerweisarten.Size = New System.Drawing.Size(188, 22)
        Me.mstDC_RefTab_miVerweisarten.Text = "Verweis-Arten"
        Me.mstDC_RefTab_miVerweisarten.Visible = False
        'mstDC_RefTab_miWarengruppen
        Me.mstDC_RefTab_miWarengruppen.Name = "mstDC_RefTab_miWarengruppen"
        Me.mstDC_RefTab_miWarengruppen.Size = New System.Drawing.Size(188, 22)
        Me.mstDC_RefTab_miWarengruppen.Text = "Waren-Gruppen"
        'mstDC_RefTab_miZustellungsvermerke
        Me.mstDC_RefTab_miZustellungsvermerke.Name = "mstDC_RefTab_miZustellungsvermerke"
        Me.mstDC_RefTab_miZustellungsvermerke.Size = New System.Drawing.Size(188, 22)
        Me.mstDC_RefTab_miZustellungsvermerke.Text = "Zustellungsvermerke"
        'FileMenu
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.OpenToolStripMenuItem, Me.ToolStripSeparator4, Me.SaveToolStripMenuItem, Me.SaveAsToolStripMenuItem, Me.ToolStripSeparator5, Me.PrintToolStripMenuItem, Me.PrintPreviewToolStripMenuItem, Me.PrintSetupToolStripMenuItem, Me.ToolStripSeparator6, Me.mstMainClassic_miBeenden})
        Me.FileMenu.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Size = New System.Drawing.Size(46, 24)
        Me.FileMenu.Text = "&Datei"
        Me.FileMenu.Visible = False
        'NewToolStripMenuItem
        Me.NewToolStripMenuItem.Image = CType(resources.GetObject("NewToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.NewToolStripMenuItem.Text = "&Neu"
        'OpenToolStripMenuItem
        Me.OpenToolStripMenuItem.Image = CType(resources.GetObject("OpenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.OpenToolStripMenuItem.Text = "&Öffnen"
        'ToolStripSeparator4
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(165, 6)
        'SaveToolStripMenuItem
        Me.SaveToolStripMenuItem.Image = CType(resources.GetObject("SaveToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SaveToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.SaveToolStripMenuItem.Text = "&Speichern"
        'SaveAsToolStripMenuItem
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.SaveAsToolStripMenuItem.Text = "Speichern &unter"
        'ToolStripSeparator5
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(165, 6)
        'PrintToolStripMenuItem
        Me.PrintToolStripMenuItem.Image = CType(resources.GetObject("PrintToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrintToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.PrintToolStripMenuItem.Text = "&Drucken"
        'PrintPreviewToolStripMenuItem
        Me.PrintPreviewToolStripMenuItem.Image = CType(resources.GetObject("PrintPreviewToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrintPreviewToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
        Me.PrintPreviewToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.PrintPreviewToolStripMenuItem.Text = "&Seitenansicht"
        'PrintSetupToolStripMenuItem
        Me.PrintSetupToolStripMenuItem.Name = "PrintSetupToolStripMenuItem"
        Me.PrintSetupToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.PrintSetupToolStripMenuItem.Text = "Druckeinrichtung"
        'ToolStripSeparator6
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(165, 6)
        'mstMainClassic_miBeenden
        Me.mstMainClassic_miBeenden.Name = "mstMainClassic_miBeenden"
        Me.mstMainClassic_miBeenden.Size = New System.Drawing.Size(168, 22)
        Me.mstMainClassic_miBeenden.Text = "&Beenden"
        'EditMenu
        Me.EditMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UndoToolStripMenuItem, Me.RedoToolStripMenuItem, Me.ToolStripSeparator7, Me.CutToolStripMenuItem, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.ToolStripSeparator8, Me.SelectAllToolStripMenuItem})
        Me.EditMenu.Name = "EditMenu"
        Me.EditMenu.Size = New System.Drawing.Size(75, 24)
        Me.EditMenu.Text = "&Bearbeiten"
        Me.EditMenu.Visible = False
        'UndoToolStripMenuItem
        Me.UndoToolStripMenuItem.Image = CType(resources.GetObject("UndoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.UndoToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.UndoToolStripMenuItem.Name = "UndoToolStripMenuItem"
        Me.UndoToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.UndoToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.UndoToolStripMenuItem.Text = "&Rückgängig"
        'RedoToolStripMenuItem
        Me.RedoToolStripMenuItem.Image = CType(resources.GetObject("RedoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RedoToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.RedoToolStripMenuItem.Name = "RedoToolStripMenuItem"
        Me.RedoToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.RedoToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.RedoToolStripMenuItem.Text = "&Wiederholen"
        'ToolStripSeparator7
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(194, 6)
        'CutToolStripMenuItem
        Me.CutToolStripMenuItem.Image = CType(resources.GetObject("CutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CutToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        Me.CutToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.CutToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.CutToolStripMenuItem.Text = "&Ausschneiden"
        'CopyToolStripMenuItem
        Me.CopyToolStripMenuItem.Image = CType(resources.GetObject("CopyToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CopyToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.CopyToolStripMenuItem.Text = "&Kopieren"
        'PasteToolStripMenuItem
        Me.PasteToolStripMenuItem.Image = CType(resources.GetObject("PasteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PasteToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.PasteToolStripMenuItem.Text = "&Einfügen"
        'ToolStripSeparator8
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(194, 6)
        'SelectAllToolStripMenuItem
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.SelectAllToolStripMenuItem.Text = "&Alle auswählen"
        'mstDataCenter_MiZusatzinfo
        Me.mstDataCenter_MiZusatzinfo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mstDC_Zusatzinfo_miNotizenGlobal, Me.mstDC_Zusatzinfo_miWiedervorlagen})
        Me.mstDataCenter_MiZusatzinfo.Name = "mstDataCenter_MiZusatzinfo"
        Me.mstDataCenter_MiZusatzinfo.Size = New System.Drawing.Size(58, 24)
        Me.mstDataCenter_MiZusatzinfo.Text = "Dienste"
        'mstDC_Zusatzinfo_miNotizenGlobal
        Me.mstDC_Zusatzinfo_miNotizenGlobal.Image = My.Resources.Resources.Clipboard_Paste_24
        Me.mstDC_Zusatzinfo_miNotizenGlobal.Name = "mstDC_Zusatzinfo_miNotizenGlobal"
        Me.mstDC_Zusatzinfo_miNotizenGlobal.Size = New System.Drawing.Size(158, 22)
        Me.mstDC_Zusatzinfo_miNotizenGlobal.Text = "Globale Notizen"
        'mstDC_Zusatzinfo_miWiedervorlagen
        Me.mstDC_Zusatzinfo_miWiedervorlagen.Image = My.Resources.Resources.Monitoring_24
        Me.mstDC_Zusatzinfo_miWiedervorlagen.Name = "mstDC_Zusatzinfo_miWiedervorlagen"
        Me.mstDC_Zusatzinfo_miWiedervorlagen.Size = New System.Drawing.Size(158, 22)
        Me.mstDC_Zusatzinfo_miWiedervorlagen.Text = "Wiedervorlagen"
        'mstDataCenter_miWerkzeuge
        Me.mstDataCenter_miWerkzeuge.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mstDC_Werkzeuge_miTaschenrechner, Me.mstDC_Werkzeuge_miNotePad, Me.mstDC_Werkzeuge_miWordPad})
        Me.mstDataCenter_miWerkzeuge.Name = "mstDataCenter_miWerkzeuge"
        Me.mstDataCenter_miWerkzeuge.Size = New System.Drawing.Size(77, 24)
        Me.mstDataCenter_miWerkzeuge.Text = "Werkzeuge"
        'mstDC_Werkzeuge_miTaschenrechner
        Me.mstDC_Werkzeuge_miTaschenrechner.Name = "mstDC_Werkzeuge_miTaschenrechner"
        Me.mstDC_Werkzeuge_miTaschenrechner.Size = New System.Drawing.Size(158, 22)
        Me.mstDC_Werkzeuge_miTaschenrechner.Text = "Taschenrechner"
        'mstDC_Werkzeuge_miNotePad
        Me.mstDC_Werkzeuge_miNotePad.Name = "mstDC_Werkzeuge_miNotePad"
        Me.mstDC_Werkzeuge_miNotePad.Size = New System.Drawing.Size(158, 22)
        Me.mstDC_Werkzeuge_miNotePad.Text = "NotePad"
        'mstDC_Werkzeuge_miWordPad
        Me.mstDC_Werkzeuge_miWordPad.Name = "mstDC_Werkzeuge_miWordPad"
        Me.mstDC_Werkzeuge_miWordPad.Size = New System.Drawing.Size(158, 22)
        Me.mstDC_Werkzeuge_miWordPad.Text = "WordPad"
        'mstDataCenter_miHilfe
        Me.mstDataCenter_miHilfe.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mstDataCenter_miHandbuch, Me.AboutToolStripMenuItem, Me.InfoÜberElroNixToolStripMenuItem, Me.ProduktRegistrierenToolStripMenuItem, Me.mstDataCenter_miLizenzAktivierung, Me.mstDataCenter_miSysteminfo})
        Me.mstDataCenter_miHilfe.Name = "mstDataCenter_miHilfe"
        Me.mstDataCenter_miHilfe.Size = New System.Drawing.Size(44, 24)
        Me.mstDataCenter_miHilfe.Text = "&Hilfe"
        'mstDataCenter_miHandbuch
        Me.mstDataCenter_miHandbuch.Name = "mstDataCenter_miHandbuch"
        Me.mstDataCenter_miHandbuch.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.mstDataCenter_miHandbuch.Size = New System.Drawing.Size(187, 22)
        Me.mstDataCenter_miHandbuch.Text = "Handbuch"
        'AboutToolStripMenuItem
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.AboutToolStripMenuItem.Text = "&Info..."
        Me.AboutToolStripMenuItem.Visible = False
        'InfoÜberElroNixToolStripMenuItem
        Me.InfoÜberElroNixToolStripMenuItem.Name = "InfoÜberElroNixToolStripMenuItem"
        Me.InfoÜberElroNixToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.InfoÜberElroNixToolStripMenuItem.Text = "Info über ElroNix"
        Me.InfoÜberElroNixToolStripMenuItem.Visible = False
        'ProduktRegistrierenToolStripMenuItem
        Me.ProduktRegistrierenToolStripMenuItem.Name = "ProduktRegistrierenToolStripMenuItem"
        Me.ProduktRegistrierenToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.ProduktRegistrierenToolStripMenuItem.Text = "Produkt registrieren"
        Me.ProduktRegistrierenToolStripMenuItem.Visible = False
        'mstDataCenter_miLizenzAktivierung
        Me.mstDataCenter_miLizenzAktivierung.Name = "mstDataCenter_miLizenzAktivierung"
        Me.mstDataCenter_miLizenzAktivierung.Size = New System.Drawing.Size(187, 22)
        Me.mstDataCenter_miLizenzAktivierung.Text = "Lizenz-Aktivierung"
        'mstDataCenter_miSysteminfo
        Me.mstDataCenter_miSysteminfo.Name = "mstDataCenter_miSysteminfo"
        Me.mstDataCenter_miSysteminfo.Size = New System.Drawing.Size(187, 22)
        Me.mstDataCenter_miSysteminfo.Text = "Systeminformation"
        'DokumenteToolStripMenuItem
        Me.DokumenteToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AngebotToolStripMenuItem, Me.AuftragToolStripMenuItem, Me.RechnungToolStripMenuItem, Me.GutschriftToolStripMenuItem, Me.LieferscheinToolStripMenuItem, Me.BarverkaufToolStripMenuItem})
        Me.DokumenteToolStripMenuItem.Name = "DokumenteToolStripMenuItem"
        Me.DokumenteToolStripMenuItem.Size = New System.Drawing.Size(81, 24)
        Me.DokumenteToolStripMenuItem.Text = "Do&kumente"
        Me.DokumenteToolStripMenuItem.Visible = False
        'AngebotToolStripMenuItem
        Me.AngebotToolStripMenuItem.Name = "AngebotToolStripMenuItem"
        Me.AngebotToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.AngebotToolStripMenuItem.Text = "Angebot"
        'AuftragToolStripMenuItem
        Me.AuftragToolStripMenuItem.Name = "AuftragToolStripMenuItem"
        Me.AuftragToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.AuftragToolStripMenuItem.Text = "Auftrag"
        'RechnungToolStripMenuItem
        Me.RechnungToolStripMenuItem.Name = "RechnungToolStripMenuItem"
        Me.RechnungToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.RechnungToolStripMenuItem.Text = "Rechnung"
        'GutschriftToolStripMenuItem
        Me.GutschriftToolStripMenuItem.Name = "GutschriftToolStripMenuItem"
        Me.GutschriftToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.GutschriftToolStripMenuItem.Text = "Gutschrift"
        'LieferscheinToolStripMenuItem
        Me.LieferscheinToolStripMenuItem.Name = "LieferscheinToolStripMenuItem"
        Me.LieferscheinToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.LieferscheinToolStripMenuItem.Text = "Lieferschein"
        'BarverkaufToolStripMenuItem
        Me.BarverkaufToolStripMenuItem.Name = "BarverkaufToolStripMenuItem"
        Me.BarverkaufToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.BarverkaufToolStripMenuItem.Text = "Barverkauf"
        'StammdatenToolStripMenuItem
        Me.StammdatenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KundenToolStripMenuItem, Me.ArtikelToolStripMenuItem, Me.LieferantenToolStripMenuItem})
        Me.StammdatenToolStripMenuItem.Name = "StammdatenToolStripMenuItem"
        Me.StammdatenToolStripMenuItem.Size = New System.Drawing.Size(87, 24)
        Me.StammdatenToolStripMenuItem.Text = "&Stammdaten"
        Me.StammdatenToolStripMenuItem.Visible = False
        'KundenToolStripMenuItem
        Me.KundenToolStripMenuItem.Name = "KundenToolStripMenuItem"
        Me.KundenToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.KundenToolStripMenuItem.Text = "Kunden"
        'ArtikelToolStripMenuItem
        Me.ArtikelToolStripMenuItem.Name = "ArtikelToolStripMenuItem"
        Me.ArtikelToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.ArtikelToolStripMenuItem.Text = "Artikel"
        'LieferantenToolStripMenuItem
        Me.LieferantenToolStripMenuItem.Name = "LieferantenToolStripMenuItem"
        Me.LieferantenToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.LieferantenToolStripMenuItem.Text = "Lieferanten"
        'mstDataCenter_miExtra
        Me.mstDataCenter_miExtra.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptionsToolStripMenuItem, Me.RechnerToolStripMenuItem, Me.TabellenkalkulationToolStripMenuItem})
        Me.mstDataCenter_miExtra.Name = "mstDataCenter_miExtra"
        Me.mstDataCenter_miExtra.Size = New System.Drawing.Size(49, 24)
        Me.mstDataCenter_miExtra.Text = "&Extras"
        Me.mstDataCenter_miExtra.Visible = False
        'OptionsToolStripMenuItem
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.OptionsToolStripMenuItem.Text = "&Optionen"
        'RechnerToolStripMenuItem
        Me.RechnerToolStripMenuItem.Name = "RechnerToolStripMenuItem"
        Me.RechnerToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.RechnerToolStripMenuItem.Text = "Rechner"
        'TabellenkalkulationToolStripMenuItem
        Me.TabellenkalkulationToolStripMenuItem.Name = "TabellenkalkulationToolStripMenuItem"
        Me.TabellenkalkulationToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.TabellenkalkulationToolStripMenuItem.Text = "Tabellenkalkulation"
        'tstDataCenter
        Me.tstDataCenter.Dock = System.Windows.Forms.DockStyle.None
        Me.tstDataCenter.ImageScalingSize = New System.Drawing.Size(25, 25)
        Me.tstDataCenter.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tstAdressen_btnNeu, Me.tstAdressen_btnBearbeiten, Me.tstAdressen_btnKopieren, Me.tstAdressen_btnLoeschen, Me.ToolStripButton1})
        Me.tstDataCenter.Location = New System.Drawing.Point(3, 24)
        Me.tstDataCenter.Name = "tstDataCenter"
        Me.tstDataCenter.Size = New System.Drawing.Size(128, 32)
        Me.tstDataCenter.TabIndex = 7
        'tstAdressen_btnNeu
        Me.tstAdressen_btnNeu.Image = My.Resources.Resources.Neu2
        Me.tstAdressen_btnNeu.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tstAdressen_btnNeu.Name = "tstAdressen_btnNeu"
        Me.tstAdressen_btnNeu.Size = New System.Drawing.Size(29, 29)
        Me.tstAdressen_btnNeu.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tstAdressen_btnNeu.ToolTipText = "Neu"
        'tstAdressen_btnBearbeiten
        Me.tstAdressen_btnBearbeiten.Image = My.Resources.Resources.Bearbeiten
        Me.tstAdressen_btnBearbeiten.Name = "tstAdressen_btnBearbeiten"
        Me.tstAdressen_btnBearbeiten.Size = New System.Drawing.Size(29, 29)
        Me.tstAdressen_btnBearbeiten.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tstAdressen_btnBearbeiten.ToolTipText = "Bearbeiten"
        'tstAdressen_btnKopieren
        Me.tstAdressen_btnKopieren.Image = My.Resources.Resources.Duplizieren
        Me.tstAdressen_btnKopieren.Name = "tstAdressen_btnKopieren"
        Me.tstAdressen_btnKopieren.Size = New System.Drawing.Size(29, 29)
        Me.tstAdressen_btnKopieren.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tstAdressen_btnKopieren.ToolTipText = "Kopieren"
        'tstAdressen_btnLoeschen
        Me.tstAdressen_btnLoeschen.Image = My.Resources.Resources.Delete2
        Me.tstAdressen_btnLoeschen.Name = "tstAdressen_btnLoeschen"
        Me.tstAdressen_btnLoeschen.Size = New System.Drawing.Size(29, 29)
        Me.tstAdressen_btnLoeschen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tstAdressen_btnLoeschen.ToolTipText = "Löschen"
        'ToolStripButton1
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = My.Resources.Resources.Tiles
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(29, 29)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.ToolStripButton1.Visible = False
        'cmstDataCenter
        Me.cmstDataCenter.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstDaten_miNeu, Me.cmstDaten_miBearbeiten, Me.cmstDaten_miKopieren, Me.cmstDaten_miLoeschen, Me.cmstDaten_Sep1, Me.cmstDaten_miDrucken, Me.cmstDaten_miVorschau, Me.cmstDaten_Sep3, Me.cmstDaten_miAdressenAlleBuchungen, Me.cmstDaten_miArtikelAlleBuchungen, Me.cmstDaten_miLiefererAlleBuchungen, Me.cmstDaten_miAdressenAlleArtikel, Me.cmstDaten_miArtikelAlleAdressen, Me.cmstDaten_Sep2, Me.cmstDaten_miMenuleiste})
        Me.cmstDataCenter.Name = "cmstDaten"
        Me.cmstDataCenter.Size = New System.Drawing.Size(193, 286)
        'cmstDaten_miNeu
        Me.cmstDaten_miNeu.Image = My.Resources.Resources.Neu2
        Me.cmstDaten_miNeu.Name = "cmstDaten_miNeu"
        Me.cmstDaten_miNeu.ShortcutKeyDisplayString = ""
        Me.cmstDaten_miNeu.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.cmstDaten_miNeu.Size = New System.Drawing.Size(192, 22)
        Me.cmstDaten_miNeu.Text = "&Neu"
        'cmstDaten_miBearbeiten
        Me.cmstDaten_miBearbeiten.Name = "cmstDaten_miBearbeiten"
        Me.cmstDaten_miBearbeiten.ShortcutKeyDisplayString = ""
        Me.cmstDaten_miBearbeiten.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.cmstDaten_miBearbeiten.Size = New System.Drawing.Size(192, 22)
        Me.cmstDaten_miBearbeiten.Text = "&Bearbeiten"
        'cmstDaten_miKopieren
        Me.cmstDaten_miKopieren.Name = "cmstDaten_miKopieren"
        Me.cmstDaten_miKopieren.ShortcutKeyDisplayString = ""
        Me.cmstDaten_miKopieren.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.cmstDaten_miKopieren.Size = New System.Drawing.Size(192, 22)
        Me.cmstDaten_miKopieren.Text = "&Kopieren"
        'cmstDaten_miLoeschen
        Me.cmstDaten_miLoeschen.Name = "cmstDaten_miLoeschen"
        Me.cmstDaten_miLoeschen.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.cmstDaten_miLoeschen.Size = New System.Drawing.Size(192, 22)
        Me.cmstDaten_miLoeschen.Text = "&Löschen"
        'cmstDaten_Sep1
        Me.cmstDaten_Sep1.Name = "cmstDaten_Sep1"
        Me.cmstDaten_Sep1.Size = New System.Drawing.Size(189, 6)
        Me.cmstDaten_Sep1.Visible = False
        'cmstDaten_miDrucken
        Me.cmstDaten_miDrucken.Name = "cmstDaten_miDrucken"
        Me.cmstDaten_miDrucken.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.cmstDaten_miDrucken.Size = New System.Drawing.Size(192, 22)
        Me.cmstDaten_miDrucken.Text = "&Drucken"
        Me.cmstDaten_miDrucken.Visible = False
        'cmstDaten_miVorschau
        Me.cmstDaten_miVorschau.Name = "cmstDaten_miVorschau"
        Me.cmstDaten_miVorschau.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.cmstDaten_miVorschau.Size = New System.Drawing.Size(192, 22)
        Me.cmstDaten_miVorschau.Text = "&Vorschau"
        Me.cmstDaten_miVorschau.Visible = False
        'cmstDaten_Sep3
        Me.cmstDaten_Sep3.Name = "cmstDaten_Sep3"
        Me.cmstDaten_Sep3.Size = New System.Drawing.Size(189, 6)
        Me.cmstDaten_Sep3.Visible = False
        'cmstDaten_miAdressenAlleBuchungen
        Me.cmstDaten_miAdressenAlleBuchungen.Name = "cmstDaten_miAdressenAlleBuchungen"
        Me.cmstDaten_miAdressenAlleBuchungen.Size = New System.Drawing.Size(192, 22)
        Me.cmstDaten_miAdressenAlleBuchungen.Text = "Alle Buchungen"
        Me.cmstDaten_miAdressenAlleBuchungen.Visible = False
        'cmstDaten_miArtikelAlleBuchungen
        Me.cmstDaten_miArtikelAlleBuchungen.Name = "cmstDaten_miArtikelAlleBuchungen"
        Me.cmstDaten_miArtikelAlleBuchungen.Size = New System.Drawing.Size(192, 22)
        Me.cmstDaten_miArtikelAlleBuchungen.Text = "Alle Buchungen"
        Me.cmstDaten_miArtikelAlleBuchungen.Visible = False
        'cmstDaten_miLiefererAlleBuchungen
        Me.cmstDaten_miLiefererAlleBuchungen.Name = "cmstDaten_miLiefererAlleBuchungen"
        Me.cmstDaten_miLiefererAlleBuchungen.Size = New System.Drawing.Size(192, 22)
        Me.cmstDaten_miLiefererAlleBuchungen.Text = "Alle Buchungen"
        Me.cmstDaten_miLiefererAlleBuchungen.Visible = False
        'cmstDaten_miAdressenAlleArtikel
        Me.cmstDaten_miAdressenAlleArtikel.Name = "cmstDaten_miAdressenAlleArtikel"
        Me.cmstDaten_miAdressenAlleArtikel.Size = New System.Drawing.Size(192, 22)
        Me.cmstDaten_miAdressenAlleArtikel.Text = "Alle Artikel"
        'cmstDaten_miArtikelAlleAdressen
        Me.cmstDaten_miArtikelAlleAdressen.Name = "cmstDaten_miArtikelAlleAdressen"
        Me.cmstDaten_miArtikelAlleAdressen.Size = New System.Drawing.Size(192, 22)
        Me.cmstDaten_miArtikelAlleAdressen.Text = "Alle Kunden"
        'cmstDaten_Sep2
        Me.cmstDaten_Sep2.Name = "cmstDaten_Sep2"
        Me.cmstDaten_Sep2.Size = New System.Drawing.Size(189, 6)
        Me.cmstDaten_Sep2.Visible = False
        'cmstDaten_miMenuleiste
        Me.cmstDaten_miMenuleiste.Name = "cmstDaten_miMenuleiste"
        Me.cmstDaten_miMenuleiste.Size = New System.Drawing.Size(192, 22)
        Me.cmstDaten_miMenuleiste.Text = "Menüleiste anschalten"
        Me.cmstDaten_miMenuleiste.Visible = False
        'timRefreshTimer
        Me.timRefreshTimer.Interval = 10000
        'ttTest
        Me.ttTest.IsBalloon = True
        'cmstDataCenterNotizen
        Me.cmstDataCenterNotizen.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmstDataCenterNotizen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstDataCenterNotizen_miAdressen, Me.cmstDataCenterNotizen_miArtikel, Me.cmstDataCenterNotizen_miLieferanten, Me.cmstDataCenterNotizen_miDirektNotiz, Me.cmstDataCenterNotizen_miSep, Me.cmstDataCenterNotizen_miOVNotizenGlobal, Me.cmstDataCenterNotizen_miDirektNotizGlobal, Me.cmstDataCenterNotizen_Sep1, Me.cmstDataCenterNotizen_miZA_AdressenNr, Me.cmstDataCenterNotizen_miZA_ArtikelNr, Me.cmstDataCenterNotizen_miZA_LieferantenNr, Me.cmstDataCenterNotizen_miSep2, Me.cmstDataCenterNotizen_miZA_WahlFeld})
        Me.cmstDataCenterNotizen.Name = "cmstDataCenter_Notizen"
        Me.cmstDataCenterNotizen.Size = New System.Drawing.Size(234, 322)
        'cmstDataCenterNotizen_miAdressen
        Me.cmstDataCenterNotizen_miAdressen.Image = My.Resources.Resources.Users_24
        Me.cmstDataCenterNotizen_miAdressen.Name = "cmstDataCenterNotizen_miAdressen"
        Me.cmstDataCenterNotizen_miAdressen.Size = New System.Drawing.Size(233, 30)
        Me.cmstDataCenterNotizen_miAdressen.Text = "Übersicht Kundennotizen"
        'cmstDataCenterNotizen_miArtikel
        Me.cmstDataCenterNotizen_miArtikel.Image = My.Resources.Resources.Fliesen_24Bit
        Me.cmstDataCenterNotizen_miArtikel.Name = "cmstDataCenterNotizen_miArtikel"
        Me.cmstDataCenterNotizen_miArtikel.Size = New System.Drawing.Size(233, 30)
        Me.cmstDataCenterNotizen_miArtikel.Text = "Übersicht Artikelnotizen"
        'cmstDataCenterNotizen_miLieferanten
        Me.cmstDataCenterNotizen_miLieferanten.Image = My.Resources.Resources.Company_48
        Me.cmstDataCenterNotizen_miLieferanten.Name = "cmstDataCenterNotizen_miLieferanten"
        Me.cmstDataCenterNotizen_miLieferanten.Size = New System.Drawing.Size(233, 30)
        Me.cmstDataCenterNotizen_miLieferanten.Text = "Übersicht Lieferantennotizen"
        'cmstDataCenterNotizen_miDirektNotiz
        Me.cmstDataCenterNotizen_miDirektNotiz.Name = "cmstDataCenterNotizen_miDirektNotiz"
        Me.cmstDataCenterNotizen_miDirektNotiz.Size = New System.Drawing.Size(233, 30)
        Me.cmstDataCenterNotizen_miDirektNotiz.Text = "Einzelansicht Notiz"
        'cmstDataCenterNotizen_miSep
        Me.cmstDataCenterNotizen_miSep.Name = "cmstDataCenterNotizen_miSep"
        Me.cmstDataCenterNotizen_miSep.Size = New System.Drawing.Size(230, 6)
        'cmstDataCenterNotizen_miOVNotizenGlobal
        Me.cmstDataCenterNotizen_miOVNotizenGlobal.Name = "cmstDataCenterNotizen_miOVNotizenGlobal"
        Me.cmstDataCenterNotizen_miOVNotizenGlobal.Size = New System.Drawing.Size(233, 30)
        Me.cmstDataCenterNotizen_miOVNotizenGlobal.Text = "Übersicht globale Notizen"
        'cmstDataCenterNotizen_miDirektNotizGlobal
        Me.cmstDataCenterNotizen_miDirektNotizGlobal.Name = "cmstDataCenterNotizen_miDirektNotizGlobal"
        Me.cmstDataCenterNotizen_miDirektNotizGlobal.Size = New System.Drawing.Size(233, 30)
        Me.cmstDataCenterNotizen_miDirektNotizGlobal.Text = "Einzelansicht globale Notiz"
        'cmstDataCenterNotizen_Sep1
        Me.cmstDataCenterNotizen_Sep1.Name = "cmstDataCenterNotizen_Sep1"
        Me.cmstDataCenterNotizen_Sep1.Size = New System.Drawing.Size(230, 6)
        'cmstDataCenterNotizen_miZA_AdressenNr
        Me.cmstDataCenterNotizen_miZA_AdressenNr.Name = "cmstDataCenterNotizen_miZA_AdressenNr"
        Me.cmstDataCenterNotizen_miZA_AdressenNr.Size = New System.Drawing.Size(233, 30)
        Me.cmstDataCenterNotizen_miZA_AdressenNr.Text = "Kunden Nr.  kopieren"
        'cmstDataCenterNotizen_miZA_ArtikelNr
        Me.cmstDataCenterNotizen_miZA_ArtikelNr.Name = "cmstDataCenterNotizen_miZA_ArtikelNr"
        Me.cmstDataCenterNotizen_miZA_ArtikelNr.Size = New System.Drawing.Size(233, 30)
        Me.cmstDataCenterNotizen_miZA_ArtikelNr.Text = "Artikel Nr. kopieren"
        'cmstDataCenterNotizen_miZA_LieferantenNr
        Me.cmstDataCenterNotizen_miZA_LieferantenNr.Name = "cmstDataCenterNotizen_miZA_LieferantenNr"
        Me.cmstDataCenterNotizen_miZA_LieferantenNr.Size = New System.Drawing.Size(233, 30)
        Me.cmstDataCenterNotizen_miZA_LieferantenNr.Text = "Lieferanten Nr. kopieren"
        'cmstDataCenterNotizen_miSep2
        Me.cmstDataCenterNotizen_miSep2.Name = "cmstDataCenterNotizen_miSep2"
        Me.cmstDataCenterNotizen_miSep2.Size = New System.Drawing.Size(230, 6)
        'cmstDataCenterNotizen_miZA_WahlFeld
        Me.cmstDataCenterNotizen_miZA_WahlFeld.Name = "cmstDataCenterNotizen_miZA_WahlFeld"
        Me.cmstDataCenterNotizen_miZA_WahlFeld.Size = New System.Drawing.Size(233, 30)
        Me.cmstDataCenterNotizen_miZA_WahlFeld.Text = "Wahlfeld kopieren"
        'cmstDataCenterAA
        Me.cmstDataCenterAA.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmstDataCenterAA.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstDataCenterAA_miOVKundenAA, Me.cmstDataCenterAA_miOVLieferantenAA, Me.cmstDataCenterAA_miEinzelansicht, Me.cmstDataCenterAA_miSep1, Me.cmstDataCenterAA_miZA_AdressenNr, Me.cmstDataCenterAA_miZA_WahlFeld, Me.cmstDataCenterAA_miSep2, Me.cmstDataCenterAA_miAlleBuchungen})
        Me.cmstDataCenterAA.Name = "cmstDataCenter_Notizen"
        Me.cmstDataCenterAA.Size = New System.Drawing.Size(235, 196)
        'cmstDataCenterAA_miOVKundenAA
        Me.cmstDataCenterAA_miOVKundenAA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmstDataCenterAA_miOVKundenAA.Image = My.Resources.Resources.Users_24
        Me.cmstDataCenterAA_miOVKundenAA.Name = "cmstDataCenterAA_miOVKundenAA"
        Me.cmstDataCenterAA_miOVKundenAA.Size = New System.Drawing.Size(234, 30)
        Me.cmstDataCenterAA_miOVKundenAA.Text = "Übersicht Kunden-AA"
        'cmstDataCenterAA_miOVLieferantenAA
        Me.cmstDataCenterAA_miOVLieferantenAA.Image = My.Resources.Resources.Company_24
        Me.cmstDataCenterAA_miOVLieferantenAA.Name = "cmstDataCenterAA_miOVLieferantenAA"
        Me.cmstDataCenterAA_miOVLieferantenAA.Size = New System.Drawing.Size(234, 30)
        Me.cmstDataCenterAA_miOVLieferantenAA.Text = "Übersicht Lieferanten-AA"
        'cmstDataCenterAA_miEinzelansicht
        Me.cmstDataCenterAA_miEinzelansicht.Image = My.Resources.Resources.Group_24
        Me.cmstDataCenterAA_miEinzelansicht.Name = "cmstDataCenterAA_miEinzelansicht"
        Me.cmstDataCenterAA_miEinzelansicht.Size = New System.Drawing.Size(234, 30)
        Me.cmstDataCenterAA_miEinzelansicht.Text = "Einzelansicht"
        'cmstDataCenterAA_miSep1
        Me.cmstDataCenterAA_miSep1.Name = "cmstDataCenterAA_miSep1"
        Me.cmstDataCenterAA_miSep1.Size = New System.Drawing.Size(231, 6)
        'cmstDataCenterAA_miZA_AdressenNr
        Me.cmstDataCenterAA_miZA_AdressenNr.Name = "cmstDataCenterAA_miZA_AdressenNr"
        Me.cmstDataCenterAA_miZA_AdressenNr.Size = New System.Drawing.Size(234, 30)
        Me.cmstDataCenterAA_miZA_AdressenNr.Text = "Kunden-/ Lief.- Nr.  kopieren"
        'cmstDataCenterAA_miZA_WahlFeld
        Me.cmstDataCenterAA_miZA_WahlFeld.Name = "cmstDataCenterAA_miZA_WahlFeld"
        Me.cmstDataCenterAA_miZA_WahlFeld.Size = New System.Drawing.Size(234, 30)
        Me.cmstDataCenterAA_miZA_WahlFeld.Text = "Wahlfeld kopieren"
        'cmstDataCenterAA_miSep2
        Me.cmstDataCenterAA_miSep2.Name = "cmstDataCenterAA_miSep2"
        Me.cmstDataCenterAA_miSep2.Size = New System.Drawing.Size(231, 6)
        'cmstDataCenterAA_miAlleBuchungen
        Me.cmstDataCenterAA_miAlleBuchungen.Image = My.Resources.Resources.Tax_Form_24
        Me.cmstDataCenterAA_miAlleBuchungen.Name = "cmstDataCenterAA_miAlleBuchungen"
        Me.cmstDataCenterAA_miAlleBuchungen.Size = New System.Drawing.Size(234, 30)
        Me.cmstDataCenterAA_miAlleBuchungen.Text = "Alle Buchungen"
        'cmstDataCenterAP
        Me.cmstDataCenterAP.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmstDataCenterAP.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstDataCenterAP_miOVKundenAP, Me.cmstDataCenterAP_miOVLieferantenAP, Me.cmstDataCenterAP_miEinzelansicht, Me.cmstDataCenterAP_miSep, Me.cmstDataCenterAP_miZA_AdressenNr, Me.cmstDataCenterAP_miZA_WahlFeld})
        Me.cmstDataCenterAP.Name = "cmstDataCenter_Notizen"
        Me.cmstDataCenterAP.Size = New System.Drawing.Size(232, 160)
        'cmstDataCenterAP_miOVKundenAP
        Me.cmstDataCenterAP_miOVKundenAP.Image = My.Resources.Resources.Users_24
        Me.cmstDataCenterAP_miOVKundenAP.Name = "cmstDataCenterAP_miOVKundenAP"
        Me.cmstDataCenterAP_miOVKundenAP.Size = New System.Drawing.Size(231, 30)
        Me.cmstDataCenterAP_miOVKundenAP.Text = "Übersicht Kunden-AP"
        'cmstDataCenterAP_miOVLieferantenAP
        Me.cmstDataCenterAP_miOVLieferantenAP.Image = My.Resources.Resources.Company_24
        Me.cmstDataCenterAP_miOVLieferantenAP.Name = "cmstDataCenterAP_miOVLieferantenAP"
        Me.cmstDataCenterAP_miOVLieferantenAP.Size = New System.Drawing.Size(231, 30)
        Me.cmstDataCenterAP_miOVLieferantenAP.Text = "Übersicht Lieferanten-AP"
        'cmstDataCenterAP_miEinzelansicht
        Me.cmstDataCenterAP_miEinzelansicht.Image = My.Resources.Resources.Contacts_24
        Me.cmstDataCenterAP_miEinzelansicht.Name = "cmstDataCenterAP_miEinzelansicht"
        Me.cmstDataCenterAP_miEinzelansicht.Size = New System.Drawing.Size(231, 30)
        Me.cmstDataCenterAP_miEinzelansicht.Text = "Einzelansicht"
        'cmstDataCenterAP_miSep
        Me.cmstDataCenterAP_miSep.Name = "cmstDataCenterAP_miSep"
        Me.cmstDataCenterAP_miSep.Size = New System.Drawing.Size(228, 6)
        'cmstDataCenterAP_miZA_AdressenNr
        Me.cmstDataCenterAP_miZA_AdressenNr.Name = "cmstDataCenterAP_miZA_AdressenNr"
        Me.cmstDataCenterAP_miZA_AdressenNr.Size = New System.Drawing.Size(231, 30)
        Me.cmstDataCenterAP_miZA_AdressenNr.Text = "Kunden-/Lief.- Nr.  kopieren"
        'cmstDataCenterAP_miZA_WahlFeld
        Me.cmstDataCenterAP_miZA_WahlFeld.Name = "cmstDataCenterAP_miZA_WahlFeld"
        Me.cmstDataCenterAP_miZA_WahlFeld.Size = New System.Drawing.Size(231, 30)
        Me.cmstDataCenterAP_miZA_WahlFeld.Text = "Wahlfeld kopieren"
        'cmstDataCenterFENBETO
        Me.cmstDataCenterFENBETO.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmstDataCenterFENBETO.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstDataCenterFENBETO_miAnzeigen, Me.cmstDataCenterFENBETO_miBearbeiten, Me.cmstDataCenterFENBETO_Sep, Me.cmstDataCenterFENBETO_miZA_ArtikelNr, Me.cmstDataCenterFENBETO_Sep2, Me.cmstDataCenterFENBETO_miZA_WahlFeld})
        Me.cmstDataCenterFENBETO.Name = "cmstDataCenter_Notizen"
        Me.cmstDataCenterFENBETO.Size = New System.Drawing.Size(180, 104)
        'cmstDataCenterFENBETO_miAnzeigen
        Me.cmstDataCenterFENBETO_miAnzeigen.Name = "cmstDataCenterFENBETO_miAnzeigen"
        Me.cmstDataCenterFENBETO_miAnzeigen.Size = New System.Drawing.Size(179, 22)
        Me.cmstDataCenterFENBETO_miAnzeigen.Text = "Anzeigen "
        'cmstDataCenterFENBETO_miBearbeiten
        Me.cmstDataCenterFENBETO_miBearbeiten.Name = "cmstDataCenterFENBETO_miBearbeiten"
        Me.cmstDataCenterFENBETO_miBearbeiten.Size = New System.Drawing.Size(179, 22)
        Me.cmstDataCenterFENBETO_miBearbeiten.Text = "Bearbeiten"
        'cmstDataCenterFENBETO_Sep
        Me.cmstDataCenterFENBETO_Sep.Name = "cmstDataCenterFENBETO_Sep"
        Me.cmstDataCenterFENBETO_Sep.Size = New System.Drawing.Size(176, 6)
        'cmstDataCenterFENBETO_miZA_ArtikelNr
        Me.cmstDataCenterFENBETO_miZA_ArtikelNr.Name = "cmstDataCenterFENBETO_miZA_ArtikelNr"
        Me.cmstDataCenterFENBETO_miZA_ArtikelNr.Size = New System.Drawing.Size(179, 22)
        Me.cmstDataCenterFENBETO_miZA_ArtikelNr.Text = "Artikel Nr.  kopieren"
        'cmstDataCenterFENBETO_Sep2
        Me.cmstDataCenterFENBETO_Sep2.Name = "cmstDataCenterFENBETO_Sep2"
        Me.cmstDataCenterFENBETO_Sep2.Size = New System.Drawing.Size(176, 6)
        'cmstDataCenterFENBETO_miZA_WahlFeld
        Me.cmstDataCenterFENBETO_miZA_WahlFeld.Name = "cmstDataCenterFENBETO_miZA_WahlFeld"
        Me.cmstDataCenterFENBETO_miZA_WahlFeld.Size = New System.Drawing.Size(179, 22)
        Me.cmstDataCenterFENBETO_miZA_WahlFeld.Text = "Wahlfeld kopieren"
        'cmstDataCenterOP
        Me.cmstDataCenterOP.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmstDataCenterOP.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstDatenCenterOP_miAnzeigeJournal, Me.cmstDatenCenterOP_miAnzeigeRG, Me.cmstDatenCenterOP_miSep, Me.cmstDatenCenterOP_miZA_RechNr, Me.cmstDatenCenterOP_miZA_KundenNr, Me.cmstDatenCenterOP_miSep3, Me.cmstDatenCenterOP_miZA_Wahlfeld})
        Me.cmstDataCenterOP.Name = "cmstDataCenter_Notizen"
        Me.cmstDataCenterOP.Size = New System.Drawing.Size(212, 166)
        'cmstDatenCenterOP_miAnzeigeJournal
        Me.cmstDatenCenterOP_miAnzeigeJournal.Image = My.Resources.Resources.Money1_24
        Me.cmstDatenCenterOP_miAnzeigeJournal.Name = "cmstDatenCenterOP_miAnzeigeJournal"
        Me.cmstDatenCenterOP_miAnzeigeJournal.Size = New System.Drawing.Size(211, 30)
        Me.cmstDatenCenterOP_miAnzeigeJournal.Text = "Journal anzeigen"
        'cmstDatenCenterOP_miAnzeigeRG
        Me.cmstDatenCenterOP_miAnzeigeRG.Image = My.Resources.Resources.Invoice_24
        Me.cmstDatenCenterOP_miAnzeigeRG.Name = "cmstDatenCenterOP_miAnzeigeRG"
        Me.cmstDatenCenterOP_miAnzeigeRG.Size = New System.Drawing.Size(211, 30)
        Me.cmstDatenCenterOP_miAnzeigeRG.Text = "Rechnung anzeigen"
        'cmstDatenCenterOP_miSep
        Me.cmstDatenCenterOP_miSep.Name = "cmstDatenCenterOP_miSep"
        Me.cmstDatenCenterOP_miSep.Size = New System.Drawing.Size(208, 6)
        'cmstDatenCenterOP_miZA_RechNr
        Me.cmstDatenCenterOP_miZA_RechNr.Name = "cmstDatenCenterOP_miZA_RechNr"
        Me.cmstDatenCenterOP_miZA_RechNr.Size = New System.Drawing.Size(211, 30)
        Me.cmstDatenCenterOP_miZA_RechNr.Text = "Rechnungs-Nr. kopieren"
        'cmstDatenCenterOP_miZA_KundenNr
        Me.cmstDatenCenterOP_miZA_KundenNr.Name = "cmstDatenCenterOP_miZA_KundenNr"
        Me.cmstDatenCenterOP_miZA_KundenNr.Size = New System.Drawing.Size(211, 30)
        Me.cmstDatenCenterOP_miZA_KundenNr.Text = "Kunden-Nr. kopieren"
        'cmstDatenCenterOP_miSep3
        Me.cmstDatenCenterOP_miSep3.Name = "cmstDatenCenterOP_miSep3"
        Me.cmstDatenCenterOP_miSep3.Size = New System.Drawing.Size(208, 6)
        'cmstDatenCenterOP_miZA_Wahlfeld
        Me.cmstDatenCenterOP_miZA_Wahlfeld.Name = "cmstDatenCenterOP_miZA_Wahlfeld"
        Me.cmstDatenCenterOP_miZA_Wahlfeld.Size = New System.Drawing.Size(211, 30)
        Me.cmstDatenCenterOP_miZA_Wahlfeld.Text = "Wahlfeld kopieren"
        'timUhrzeit
        Me.timUhrzeit.Interval = 1000
        'cmstDataCenterLager
        Me.cmstDataCenterLager.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmstDataCenterLager.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstDataCenterLager_miOVArtikel, Me.cmstDataCenterLager_miEinzelansicht, Me.cmstDatenCenterLager_miSep, Me.cmstDataCenterLager_miZA_ArtikelNr, Me.cmstDataCenterLager_miZA_Wahlfeld, Me.cmstDataCenterLager_miSep2, Me.cmstDataCenterLager_miAlleBuchungen, Me.cmstDataCenterLager_miSep3, Me.cmstDataCenterLager_miInventurliste})
        Me.cmstDataCenterLager.Name = "cmstDataCenter_Notizen"
        Me.cmstDataCenterLager.Size = New System.Drawing.Size(188, 202)
        'cmstDataCenterLager_miOVArtikel
        Me.cmstDataCenterLager_miOVArtikel.Image = My.Resources.Resources.Fliesen_24Bit
        Me.cmstDataCenterLager_miOVArtikel.Name = "cmstDataCenterLager_miOVArtikel"
        Me.cmstDataCenterLager_miOVArtikel.Size = New System.Drawing.Size(187, 30)
        Me.cmstDataCenterLager_miOVArtikel.Text = "Übersicht Lager"
        'cmstDataCenterLager_miEinzelansicht
        Me.cmstDataCenterLager_miEinzelansicht.Image = My.Resources.Resources.Shipping_24
        Me.cmstDataCenterLager_miEinzelansicht.Name = "cmstDataCenterLager_miEinzelansicht"
        Me.cmstDataCenterLager_miEinzelansicht.Size = New System.Drawing.Size(187, 30)
        Me.cmstDataCenterLager_miEinzelansicht.Text = "Einzelansicht"
        'cmstDatenCenterLager_miSep
        Me.cmstDatenCenterLager_miSep.Name = "cmstDatenCenterLager_miSep"
        Me.cmstDatenCenterLager_miSep.Size = New System.Drawing.Size(184, 6)
        'cmstDataCenterLager_miZA_ArtikelNr
        Me.cmstDataCenterLager_miZA_ArtikelNr.Name = "cmstDataCenterLager_miZA_ArtikelNr"
        Me.cmstDataCenterLager_miZA_ArtikelNr.Size = New System.Drawing.Size(187, 30)
        Me.cmstDataCenterLager_miZA_ArtikelNr.Text = "Artikel Nr.  kopieren"
        'cmstDataCenterLager_miZA_Wahlfeld
        Me.cmstDataCenterLager_miZA_Wahlfeld.Name = "cmstDataCenterLager_miZA_Wahlfeld"
        Me.cmstDataCenterLager_miZA_Wahlfeld.Size = New System.Drawing.Size(187, 30)
        Me.cmstDataCenterLager_miZA_Wahlfeld.Text = "Wahlfeld kopieren"
        'cmstDataCenterLager_miSep2
        Me.cmstDataCenterLager_miSep2.Name = "cmstDataCenterLager_miSep2"
        Me.cmstDataCenterLager_miSep2.Size = New System.Drawing.Size(184, 6)
        'cmstDataCenterLager_miAlleBuchungen
        Me.cmstDataCenterLager_miAlleBuchungen.Name = "cmstDataCenterLager_miAlleBuchungen"
        Me.cmstDataCenterLager_miAlleBuchungen.Size = New System.Drawing.Size(187, 30)
        Me.cmstDataCenterLager_miAlleBuchungen.Text = "Alle Buchungen"
        'cmstDataCenterLager_miSep3
        Me.cmstDataCenterLager_miSep3.Name = "cmstDataCenterLager_miSep3"
        Me.cmstDataCenterLager_miSep3.Size = New System.Drawing.Size(184, 6)
        'cmstDataCenterLager_miInventurliste
        Me.cmstDataCenterLager_miInventurliste.Name = "cmstDataCenterLager_miInventurliste"
        Me.cmstDataCenterLager_miInventurliste.Size = New System.Drawing.Size(187, 30)
        Me.cmstDataCenterLager_miInventurliste.Text = "Inventurliste "
        'cmstDataCenterMahnungen
        Me.cmstDataCenterMahnungen.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmstDataCenterMahnungen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstDCMahnungen_miMPAktivieren, Me.cmstDCMahnungen_miMPNextMahnstufe, Me.cmstDCMahnungen_miMPPreviousMahnstufe, Me.cmstDCMahnungen_Sep1, Me.cmstDCMahnungen_miMPAbbrechen, Me.cmstDCMahnungen_miMPReaktivieren, Me.cmstDCMahnungen_Sep2, Me.cmstDCMahnungen_miMPMahnstufeDirektSetzen, Me.cmstDCMahnungen_Sep3, Me.cmstDCMahnungen_miMPBearbeiten, Me.cmstDCMahnungen_miMPLoeschen, Me.cmstDCMahnungen_Sep4, Me.cmstDCMahnungen_miMPDrucken})
        Me.cmstDataCenterMahnungen.Name = "cmstDataCenter_Notizen"
        Me.cmstDataCenterMahnungen.Size = New System.Drawing.Size(217, 298)
        'cmstDCMahnungen_miMPAktivieren
        Me.cmstDCMahnungen_miMPAktivieren.Image = My.Resources.Resources.Money1_24
        Me.cmstDCMahnungen_miMPAktivieren.Name = "cmstDCMahnungen_miMPAktivieren"
        Me.cmstDCMahnungen_miMPAktivieren.Size = New System.Drawing.Size(216, 30)
        Me.cmstDCMahnungen_miMPAktivieren.Text = "Mahnprozess aktivieren"
        'cmstDCMahnungen_miMPNextMahnstufe
        Me.cmstDCMahnungen_miMPNextMahnstufe.Name = "cmstDCMahnungen_miMPNextMahnstufe"
        Me.cmstDCMahnungen_miMPNextMahnstufe.Size = New System.Drawing.Size(216, 30)
        Me.cmstDCMahnungen_miMPNextMahnstufe.Text = "Mahnstufe erhöhen"
        'cmstDCMahnungen_miMPPreviousMahnstufe
        Me.cmstDCMahnungen_miMPPreviousMahnstufe.Name = "cmstDCMahnungen_miMPPreviousMahnstufe"
        Me.cmstDCMahnungen_miMPPreviousMahnstufe.Size = New System.Drawing.Size(216, 30)
        Me.cmstDCMahnungen_miMPPreviousMahnstufe.Text = "Mahnstufe zurücksetzen"
        'cmstDCMahnungen_Sep1
        Me.cmstDCMahnungen_Sep1.Name = "cmstDCMahnungen_Sep1"
        Me.cmstDCMahnungen_Sep1.Size = New System.Drawing.Size(213, 6)
        'cmstDCMahnungen_miMPAbbrechen
        Me.cmstDCMahnungen_miMPAbbrechen.Image = My.Resources.Resources.Invoice_24
        Me.cmstDCMahnungen_miMPAbbrechen.Name = "cmstDCMahnungen_miMPAbbrechen"
        Me.cmstDCMahnungen_miMPAbbrechen.Size = New System.Drawing.Size(216, 30)
        Me.cmstDCMahnungen_miMPAbbrechen.Text = "Mahnprozess abbrechen"
        'cmstDCMahnungen_miMPReaktivieren
        Me.cmstDCMahnungen_miMPReaktivieren.Name = "cmstDCMahnungen_miMPReaktivieren"
        Me.cmstDCMahnungen_miMPReaktivieren.Size = New System.Drawing.Size(216, 30)
        Me.cmstDCMahnungen_miMPReaktivieren.Text = "Mahnprozess reaktivieren"
        'cmstDCMahnungen_Sep2
        Me.cmstDCMahnungen_Sep2.Name = "cmstDCMahnungen_Sep2"
        Me.cmstDCMahnungen_Sep2.Size = New System.Drawing.Size(213, 6)
        'cmstDCMahnungen_miMPMahnstufeDirektSetzen
        Me.cmstDCMahnungen_miMPMahnstufeDirektSetzen.Name = "cmstDCMahnungen_miMPMahnstufeDirektSetzen"
        Me.cmstDCMahnungen_miMPMahnstufeDirektSetzen.Size = New System.Drawing.Size(216, 30)
        Me.cmstDCMahnungen_miMPMahnstufeDirektSetzen.Text = "Mahnstufe direkt setzen"
        'cmstDCMahnungen_Sep3
        Me.cmstDCMahnungen_Sep3.Name = "cmstDCMahnungen_Sep3"
        Me.cmstDCMahnungen_Sep3.Size = New System.Drawing.Size(213, 6)
        'cmstDCMahnungen_miMPBearbeiten
        Me.cmstDCMahnungen_miMPBearbeiten.Name = "cmstDCMahnungen_miMPBearbeiten"
        Me.cmstDCMahnungen_miMPBearbeiten.Size = New System.Drawing.Size(216, 30)
        Me.cmstDCMahnungen_miMPBearbeiten.Text = "Mahnprozess bearbeiten"
        'cmstDCMahnungen_miMPLoeschen
        Me.cmstDCMahnungen_miMPLoeschen.Name = "cmstDCMahnungen_miMPLoeschen"
        Me.cmstDCMahnungen_miMPLoeschen.Size = New System.Drawing.Size(216, 30)
        Me.cmstDCMahnungen_miMPLoeschen.Text = "Mahnprozess löschen"
        'cmstDCMahnungen_Sep4
        Me.cmstDCMahnungen_Sep4.Name = "cmstDCMahnungen_Sep4"
        Me.cmstDCMahnungen_Sep4.Size = New System.Drawing.Size(213, 6)
        'cmstDCMahnungen_miMPDrucken
        Me.cmstDCMahnungen_miMPDrucken.Name = "cmstDCMahnungen_miMPDrucken"
        Me.cmstDCMahnungen_miMPDrucken.Size = New System.Drawing.Size(216, 30)
        Me.cmstDCMahnungen_miMPDrucken.Text = "Drucken / Ansicht"
        'timLogInAktivTime
        Me.timLogInAktivTime.Interval = 30000
        'cmstDataCenterWV
        Me.cmstDataCenterWV.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmstDataCenterWV.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstDCWV_miOverview, Me.cmstDCWV_miDirektanzeige, Me.cmstDCWV_Sep1, Me.cmstDCWV_miNotizOverArt, Me.cmstDCWV_miNotizOverAdr, Me.cmstDCWV_miNotizOverLief, Me.cmstDCWV_miDirektanzeigeNotiz, Me.cmstDCWV_Sep4, Me.cmstDCWV_miOVNotizenGlobal, Me.cmstDCWV_miDirektanzeigeNotizGlobal, Me.cmstDCWV_Sep2, Me.cmstDCWV_miCopyWVNr, Me.cmstDCWV_miCopyWahlfeld})
        Me.cmstDataCenterWV.Name = "cmstDataCenter_Notizen"
        Me.cmstDataCenterWV.Size = New System.Drawing.Size(218, 242)
        'cmstDCWV_miOverview
        Me.cmstDCWV_miOverview.Name = "cmstDCWV_miOverview"
        Me.cmstDCWV_miOverview.Size = New System.Drawing.Size(217, 22)
        Me.cmstDCWV_miOverview.Text = "Übersicht WV"
        'cmstDCWV_miDirektanzeige
        Me.cmstDCWV_miDirektanzeige.Name = "cmstDCWV_miDirektanzeige"
        Me.cmstDCWV_miDirektanzeige.Size = New System.Drawing.Size(217, 22)
        Me.cmstDCWV_miDirektanzeige.Text = "Einzelansicht WV"
        'cmstDCWV_Sep1
        Me.cmstDCWV_Sep1.Name = "cmstDCWV_Sep1"
        Me.cmstDCWV_Sep1.Size = New System.Drawing.Size(214, 6)
        'cmstDCWV_miNotizOverArt
        Me.cmstDCWV_miNotizOverArt.Name = "cmstDCWV_miNotizOverArt"
        Me.cmstDCWV_miNotizOverArt.Size = New System.Drawing.Size(217, 22)
        Me.cmstDCWV_miNotizOverArt.Text = "Übersicht Artikelnotiz"
        'cmstDCWV_miNotizOverAdr
        Me.cmstDCWV_miNotizOverAdr.Name = "cmstDCWV_miNotizOverAdr"
        Me.cmstDCWV_miNotizOverAdr.Size = New System.Drawing.Size(217, 22)
        Me.cmstDCWV_miNotizOverAdr.Text = "Übersicht Adressennotiz"
        'cmstDCWV_miNotizOverLief
        Me.cmstDCWV_miNotizOverLief.Name = "cmstDCWV_miNotizOverLief"
        Me.cmstDCWV_miNotizOverLief.Size = New System.Drawing.Size(217, 22)
        Me.cmstDCWV_miNotizOverLief.Text = "Übersicht Lieferantennotiz"
        'cmstDCWV_miDirektanzeigeNotiz
        Me.cmstDCWV_miDirektanzeigeNotiz.Name = "cmstDCWV_miDirektanzeigeNotiz"
        Me.cmstDCWV_miDirektanzeigeNotiz.Size = New System.Drawing.Size(217, 22)
        Me.cmstDCWV_miDirektanzeigeNotiz.Text = "Einzelansicht Notiz"
        'cmstDCWV_Sep4
        Me.cmstDCWV_Sep4.Name = "cmstDCWV_Sep4"
        Me.cmstDCWV_Sep4.Size = New System.Drawing.Size(214, 6)
        'cmstDCWV_miOVNotizenGlobal
        Me.cmstDCWV_miOVNotizenGlobal.Name = "cmstDCWV_miOVNotizenGlobal"
        Me.cmstDCWV_miOVNotizenGlobal.Size = New System.Drawing.Size(217, 22)
        Me.cmstDCWV_miOVNotizenGlobal.Text = "Übersicht globale Notizen"
        'cmstDCWV_miDirektanzeigeNotizGlobal
        Me.cmstDCWV_miDirektanzeigeNotizGlobal.Name = "cmstDCWV_miDirektanzeigeNotizGlobal"
        Me.cmstDCWV_miDirektanzeigeNotizGlobal.Size = New System.Drawing.Size(217, 22)
        Me.cmstDCWV_miDirektanzeigeNotizGlobal.Text = "Einzelanzeige globale Notiz"
        'cmstDCWV_Sep2
        Me.cmstDCWV_Sep2.Name = "cmstDCWV_Sep2"
        Me.cmstDCWV_Sep2.Size = New System.Drawing.Size(214, 6)
        'cmstDCWV_miCopyWVNr
        Me.cmstDCWV_miCopyWVNr.Name = "cmstDCWV_miCopyWVNr"
        Me.cmstDCWV_miCopyWVNr.Size = New System.Drawing.Size(217, 22)
        Me.cmstDCWV_miCopyWVNr.Text = "Verweisnummer kopieren"
        'cmstDCWV_miCopyWahlfeld
        Me.cmstDCWV_miCopyWahlfeld.Name = "cmstDCWV_miCopyWahlfeld"
        Me.cmstDCWV_miCopyWahlfeld.Size = New System.Drawing.Size(217, 22)
        Me.cmstDCWV_miCopyWahlfeld.Text = "Wahlfeld kopieren"
        'frmDataCenter
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(952, 661)
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Name = "frmDataCenter"
        Me.Text = "ElroNix  (DatenCenter)"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStripContainer1.BottomToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.BottomToolStripPanel.PerformLayout()
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.PerformLayout()
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        Me.sstDataCenter.ResumeLayout(False)
        Me.sstDataCenter.PerformLayout()
        Me.panBasis.ResumeLayout(False)
        Me.scOutBar__dgv_SD.Panel1.ResumeLayout(False)
        Me.scOutBar__dgv_SD.Panel2.ResumeLayout(False)
        CType(Me.scOutBar__dgv_SD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scOutBar__dgv_SD.ResumeLayout(False)
        Me.panInfo.ResumeLayout(False)
        Me.panInfo.PerformLayout()
        Me.panSteuerung.ResumeLayout(False)
        Me.panBigfont.ResumeLayout(False)
        Me.panFilter.ResumeLayout(False)
        Me.tcFilter.ResumeLayout(False)
        Me.panSuchen.ResumeLayout(False)
        Me.scSpalte__Option_SD.Panel1.ResumeLayout(False)
        Me.scSpalte__Option_SD.Panel1.PerformLayout()
        Me.scSpalte__Option_SD.Panel2.ResumeLayout(False)
        CType(Me.scSpalte__Option_SD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scSpalte__Option_SD.ResumeLayout(False)
        Me.scOption__Suchtext_SD.Panel1.ResumeLayout(False)
        Me.scOption__Suchtext_SD.Panel2.ResumeLayout(False)
        Me.scOption__Suchtext_SD.Panel2.PerformLayout()
        CType(Me.scOption__Suchtext_SD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scOption__Suchtext_SD.ResumeLayout(False)
        Me.mstDataCenter.ResumeLayout(False)
        Me.mstDataCenter.PerformLayout()
        Me.tstDataCenter.ResumeLayout(False)
        Me.tstDataCenter.PerformLayout()
        Me.cmstDataCenter.ResumeLayout(False)
        Me.cmstDataCenterNotizen.ResumeLayout(False)
        Me.cmstDataCenterAA.ResumeLayout(False)
        Me.cmstDataCenterAP.ResumeLayout(False)
        Me.cmstDataCenterFENBETO.ResumeLayout(False)
        Me.cmstDataCenterOP.ResumeLayout(False)
        Me.cmstDataCenterLager.ResumeLayout(False)
        Me.cmstDataCenterMahnungen.ResumeLayout(False)
        Me.cmstDataCenterWV.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
