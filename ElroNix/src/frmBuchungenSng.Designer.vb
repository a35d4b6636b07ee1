Partial Class frmBuchungenSng
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
      components = New System.ComponentModel.Container
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBuchungenSng))
      Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
      Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
      Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
      Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
      Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
      Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
      Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
      Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
      Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
      Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
      Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
      Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
      Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
      Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
      Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
      Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
      Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
      Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
      Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
      Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
      Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
      Me.tscBasis = New System.Windows.Forms.ToolStripContainer
      Me.sstDokumente = New System.Windows.Forms.StatusStrip
      Me.scDaten__Links_Rechts = New System.Windows.Forms.SplitContainer
      Me.scDaten__Mitte_Rechts = New System.Windows.Forms.SplitContainer
      Me.scDaten__Adresse_Tabs = New System.Windows.Forms.SplitContainer
      Me.gbDokument = New System.Windows.Forms.GroupBox
      Me.scHA__Adresse_Zusatz = New System.Windows.Forms.SplitContainer
      Me.gbAdresse = New System.Windows.Forms.GroupBox
      Me.panAdresse = New System.Windows.Forms.Panel
      Me._lblAdresse = New System.Windows.Forms.Label
      Me.cmstAdresse = New System.Windows.Forms.ContextMenuStrip(Me.components)
      Me.cmstAdresse_miUebersicht = New System.Windows.Forms.ToolStripMenuItem
      Me.cmstAdresse_miNeu = New System.Windows.Forms.ToolStripMenuItem
      Me.cmstAdresse_Sep1 = New System.Windows.Forms.ToolStripSeparator
      Me.cmstAdresse_miAAUebersicht = New System.Windows.Forms.ToolStripMenuItem
      Me.cmstAdresse_miAANeu = New System.Windows.Forms.ToolStripMenuItem
      Me.cmstAdresse_Sep2 = New System.Windows.Forms.ToolStripSeparator
      Me.cmstAdresse_miBearbeiten = New System.Windows.Forms.ToolStripMenuItem
      Me.scHA__Anrede_Titel = New System.Windows.Forms.SplitContainer
      Me.cbAdressenIdent = New System.Windows.Forms.ComboBox
      Me.lblAdressennummer = New System.Windows.Forms.Label
      Me.cbMatchCode = New System.Windows.Forms.ComboBox
      Me.lblMatchCode = New System.Windows.Forms.Label
      Me.gbZusatz = New System.Windows.Forms.GroupBox
      Me.panZusatz = New System.Windows.Forms.Panel
      Me.lblSachbearbeiter = New System.Windows.Forms.Label
      Me.cbSachbearbeiter = New System.Windows.Forms.ComboBox
      Me.cbZustellungsvermerk3 = New System.Windows.Forms.ComboBox
      Me.Zustellungsvermerk3 = New System.Windows.Forms.Label
      Me.cbZustellungsvermerk2 = New System.Windows.Forms.ComboBox
      Me.Zustellungsvermerk2 = New System.Windows.Forms.Label
      Me.cbZustellungsvermerk1 = New System.Windows.Forms.ComboBox
      Me.Zustellungsvermerk1 = New System.Windows.Forms.Label
      Me.dtpErstellungsdatum = New System.Windows.Forms.DateTimePicker
      Me.dtxbBuchungsDatum = New ElroNix.DateTextbox
      Me.lblErstellungsdatum = New System.Windows.Forms.Label
      Me.tcPositionen = New System.Windows.Forms.TabControl
      Me.tpPositionen = New System.Windows.Forms.TabPage
      Me.dgvPositionen = New System.Windows.Forms.DataGridView
      Me.BD_BuchDetailIdent = New System.Windows.Forms.DataGridViewTextBoxColumn
      Me.BD_BuchungsIdent = New System.Windows.Forms.DataGridViewTextBoxColumn
      Me.BD_BuchungsDetailHGIdent = New System.Windows.Forms.DataGridViewTextBoxColumn
      Me.BD_PositionsNummer = New System.Windows.Forms.DataGridViewTextBoxColumn
      Me.BD_ArtikelNummer = New System.Windows.Forms.DataGridViewTextBoxColumn
      Me.BD_HG_POS = New System.Windows.Forms.DataGridViewTextBoxColumn
      Me.BD_QualID1 = New System.Windows.Forms.DataGridViewTextBoxColumn
      Me.BD_QualID2 = New System.Windows.Forms.DataGridViewTextBoxColumn
      Me.BD_Lieferant = New System.Windows.Forms.DataGridViewTextBoxColumn
      Me.BD_Menge = New System.Windows.Forms.DataGridViewTextBoxColumn
      Me.BD_MeIdent = New System.Windows.Forms.DataGridViewTextBoxColumn
      Me.BD_Artikelbezeichnung1 = New System.Windows.Forms.DataGridViewTextBoxColumn
      Me.BD_Artikelbezeichnung2 = New System.Windows.Forms.DataGridViewTextBoxColumn
      Me.BD_UmsatzsteuerSatz = New System.Windows.Forms.DataGridViewTextBoxColumn
      Me.BD_PreisStd = New System.Windows.Forms.DataGridViewTextBoxColumn
      Me.BD_Preis = New System.Windows.Forms.DataGridViewTextBoxColumn
      Me.BD_PreisGesamt = New System.Windows.Forms.DataGridViewTextBoxColumn
      Me.BD_Skonto = New System.Windows.Forms.DataGridViewTextBoxColumn
      Me.BD_Provision = New System.Windows.Forms.DataGridViewTextBoxColumn
      Me.BD_PreisSTDCopy = New System.Windows.Forms.DataGridViewTextBoxColumn
      Me.BD_PreisCopy = New System.Windows.Forms.DataGridViewTextBoxColumn
      Me.BD_PreisGesamtCopy = New System.Windows.Forms.DataGridViewTextBoxColumn
      Me.BD_HG_POS_SORT = New System.Windows.Forms.DataGridViewTextBoxColumn
      Me.BD_HGKennung = New System.Windows.Forms.DataGridViewTextBoxColumn
      Me.BD_Alternativ_Produkt = New System.Windows.Forms.DataGridViewCheckBoxColumn
      Me.BD_ArtikelNrLieferant = New System.Windows.Forms.DataGridViewTextBoxColumn
      Me.cmstPositionen = New System.Windows.Forms.ContextMenuStrip(Me.components)
      Me.cmstPositionen_miNeu = New System.Windows.Forms.ToolStripMenuItem
      Me.cmstPositionen_miBearbeiten = New System.Windows.Forms.ToolStripMenuItem
      Me.cmstPositionen_miKopieren = New System.Windows.Forms.ToolStripMenuItem
      Me.cmstPositionen_miLoeschen = New System.Windows.Forms.ToolStripMenuItem
      Me.cmstPositionen_Sep1 = New System.Windows.Forms.ToolStripSeparator
      Me.cmstPositionen_miOben = New System.Windows.Forms.ToolStripMenuItem
      Me.cmstPositionen_miUnten = New System.Windows.Forms.ToolStripMenuItem
      Me.cmstPositionen_Sep2 = New System.Windows.Forms.ToolStripSeparator
      Me.cmstPositionen_miNeuNumAlle = New System.Windows.Forms.ToolStripMenuItem
      Me.cmstPositionen_miNeuNumHG = New System.Windows.Forms.ToolStripMenuItem
      Me.tpDokumenttexte = New System.Windows.Forms.TabPage
      Me.gbDokumenttexte = New System.Windows.Forms.GroupBox
      Me.scDokTexte__Kopf_Fuss = New System.Windows.Forms.SplitContainer
      Me.gbKopftext = New System.Windows.Forms.GroupBox
      Me.rtbKopfinfo = New System.Windows.Forms.RichTextBox
      Me.gbFusstext = New System.Windows.Forms.GroupBox
      Me.rtbFussInfo = New System.Windows.Forms.RichTextBox
      Me.tpProjektinfo = New System.Windows.Forms.TabPage
      Me.gbProjektinfo = New System.Windows.Forms.GroupBox
      Me.scProjekt__Adresse_Zusatz = New System.Windows.Forms.SplitContainer
      Me.scProjekt__Adresse_Beschreibung = New System.Windows.Forms.SplitContainer
      Me.gbProjektadresse = New System.Windows.Forms.GroupBox
      Me.panProjektadresse = New System.Windows.Forms.Panel
      Me._lblProjektadresse = New System.Windows.Forms.Label
      Me.cmstProjekt = New System.Windows.Forms.ContextMenuStrip(Me.components)
      Me.cmstProjekt_miAAUebersicht = New System.Windows.Forms.ToolStripMenuItem
      Me.cmstProjekt_miAANeu = New System.Windows.Forms.ToolStripMenuItem
      Me.cmstProjekt_miAABearbeiten = New System.Windows.Forms.ToolStripMenuItem
      Me.cmstProjekt_miAALoeschen = New System.Windows.Forms.ToolStripMenuItem
      Me.panProjektLeiter = New System.Windows.Forms.Panel
      Me.gbProjektleiter = New System.Windows.Forms.GroupBox
      Me.panProjektleiter2 = New System.Windows.Forms.Panel
      Me._lblProjektleiter = New System.Windows.Forms.Label
      Me.gbProjektbeschreibung = New System.Windows.Forms.GroupBox
      Me.rtbProjektbeschreibung = New System.Windows.Forms.RichTextBox
      Me.gbProjektzusatz = New System.Windows.Forms.GroupBox
      Me.rtbProjektZusatzinfo = New System.Windows.Forms.RichTextBox
      Me.tpBemerkungen = New System.Windows.Forms.TabPage
      Me.gbBemerkungen = New System.Windows.Forms.GroupBox
      Me._10txbBemerkung = New System.Windows.Forms.TextBox
      Me.panGrossschrift = New System.Windows.Forms.Panel
      Me.panPreise = New System.Windows.Forms.Panel
      Me.scPreise__Links_Rechts = New System.Windows.Forms.SplitContainer
      Me.scPreise__Leer_HalbeSteuer = New System.Windows.Forms.SplitContainer
      Me._03nbFrei = New NumericBox.NumericBox
      Me.scPreise__Umsatz_HalbeSteuer = New System.Windows.Forms.SplitContainer
      Me._03nbUmsatz = New NumericBox.NumericBox
      Me._lblUmsatz = New System.Windows.Forms.Label
      Me._03nbUmsatzsteuerES = New NumericBox.NumericBox
      Me._lblHalbeMwst = New System.Windows.Forms.Label
      Me.scPreise__VolleSteuer_Gesamtbetrag = New System.Windows.Forms.SplitContainer
      Me.scPreise__VolleSteuer_SummenRabatt = New System.Windows.Forms.SplitContainer
      Me._03nbUmsatzsteuerNS = New NumericBox.NumericBox
      Me._lblVolleMwst = New System.Windows.Forms.Label
      Me._03nbSummenRabatt = New NumericBox.NumericBox
      Me._lblSummenRabatt = New System.Windows.Forms.Label
      Me.scPreise__RA_GesamtSumme = New System.Windows.Forms.SplitContainer
      Me.cbRabattArt = New System.Windows.Forms.ComboBox
      Me._04nbGesamtUmsatz = New NumericBox.NumericBox
      Me._lblGesamtsumme = New System.Windows.Forms.Label
      Me.panMeldungen = New System.Windows.Forms.Panel
      Me._lblSkontoText = New System.Windows.Forms.Label
      Me.panFuss = New System.Windows.Forms.Panel
      Me.btnBearbeiten = New System.Windows.Forms.Button
      Me.btnDruckansicht = New System.Windows.Forms.Button
      Me.btnOK = New System.Windows.Forms.Button
      Me.btnAbbrechen = New System.Windows.Forms.Button
      Me.panKopf = New System.Windows.Forms.Panel
      Me.scKopf__Links_Rechts = New System.Windows.Forms.SplitContainer
      Me.panBuchungsart = New System.Windows.Forms.Panel
      Me._lblBuchungsArt = New System.Windows.Forms.Label
      Me.scKopf__DokNr_MatchCode = New System.Windows.Forms.SplitContainer
      Me.gbDokumentenNummer = New System.Windows.Forms.GroupBox
      Me._01txbBuchungsNummer = New System.Windows.Forms.TextBox
      Me.gbMatchCode = New System.Windows.Forms.GroupBox
      Me._01txbMatchCode = New System.Windows.Forms.TextBox
      Me.gbKlassifikation = New System.Windows.Forms.GroupBox
      Me.scKopf__Summenbild_Frei = New System.Windows.Forms.SplitContainer
      Me.scKopf__JaNein_Status = New System.Windows.Forms.SplitContainer
      Me.chbPosDrucken = New System.Windows.Forms.CheckBox
      Me.chbSummenBild = New System.Windows.Forms.CheckBox
      Me.chbUmsatzsteuerBefreit = New System.Windows.Forms.CheckBox
      Me.cbBuchungsBasis = New System.Windows.Forms.ComboBox
      Me.lblBuchungsBasis = New System.Windows.Forms.Label
      Me.cbBuchungsStatus = New System.Windows.Forms.ComboBox
      Me.lblStatus = New System.Windows.Forms.Label
      Me.btnSkonto = New System.Windows.Forms.Button
      Me.cbSkonto = New System.Windows.Forms.ComboBox
      Me.lblZahlungsweise = New System.Windows.Forms.Label
      Me.cbSkontoBasis = New System.Windows.Forms.ComboBox
      Me.lblSkontoBasis = New System.Windows.Forms.Label
      Me.ttKopfText = New System.Windows.Forms.ToolTip(Me.components)
      Me.ttFussText = New System.Windows.Forms.ToolTip(Me.components)
      Me.tscBasis.BottomToolStripPanel.SuspendLayout()
      Me.tscBasis.ContentPanel.SuspendLayout()
      Me.tscBasis.SuspendLayout()
      CType(Me.scDaten__Links_Rechts, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.scDaten__Links_Rechts.Panel2.SuspendLayout()
      Me.scDaten__Links_Rechts.SuspendLayout()
      CType(Me.scDaten__Mitte_Rechts, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.scDaten__Mitte_Rechts.Panel1.SuspendLayout()
      Me.scDaten__Mitte_Rechts.SuspendLayout()
      CType(Me.scDaten__Adresse_Tabs, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.scDaten__Adresse_Tabs.Panel1.SuspendLayout()
      Me.scDaten__Adresse_Tabs.Panel2.SuspendLayout()
      Me.scDaten__Adresse_Tabs.SuspendLayout()
      Me.gbDokument.SuspendLayout()
      CType(Me.scHA__Adresse_Zusatz, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.scHA__Adresse_Zusatz.Panel1.SuspendLayout()
      Me.scHA__Adresse_Zusatz.Panel2.SuspendLayout()
      Me.scHA__Adresse_Zusatz.SuspendLayout()
      Me.gbAdresse.SuspendLayout()
      Me.panAdresse.SuspendLayout()
      Me.cmstAdresse.SuspendLayout()
      CType(Me.scHA__Anrede_Titel, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.scHA__Anrede_Titel.Panel1.SuspendLayout()
      Me.scHA__Anrede_Titel.Panel2.SuspendLayout()
      Me.scHA__Anrede_Titel.SuspendLayout()
      Me.gbZusatz.SuspendLayout()
      Me.panZusatz.SuspendLayout()
      Me.tcPositionen.SuspendLayout()
      Me.tpPositionen.SuspendLayout()
      CType(Me.dgvPositionen, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.cmstPositionen.SuspendLayout()
      Me.tpDokumenttexte.SuspendLayout()
      Me.gbDokumenttexte.SuspendLayout()
      CType(Me.scDokTexte__Kopf_Fuss, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.scDokTexte__Kopf_Fuss.Panel1.SuspendLayout()
      Me.scDokTexte__Kopf_Fuss.Panel2.SuspendLayout()
      Me.scDokTexte__Kopf_Fuss.SuspendLayout()
      Me.gbKopftext.SuspendLayout()
      Me.gbFusstext.SuspendLayout()
      Me.tpProjektinfo.SuspendLayout()
      Me.gbProjektinfo.SuspendLayout()
      CType(Me.scProjekt__Adresse_Zusatz, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.scProjekt__Adresse_Zusatz.Panel1.SuspendLayout()
      Me.scProjekt__Adresse_Zusatz.Panel2.SuspendLayout()
      Me.scProjekt__Adresse_Zusatz.SuspendLayout()
      CType(Me.scProjekt__Adresse_Beschreibung, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.scProjekt__Adresse_Beschreibung.Panel1.SuspendLayout()
      Me.scProjekt__Adresse_Beschreibung.Panel2.SuspendLayout()
      Me.scProjekt__Adresse_Beschreibung.SuspendLayout()
      Me.gbProjektadresse.SuspendLayout()
      Me.panProjektadresse.SuspendLayout()
      Me.cmstProjekt.SuspendLayout()
      Me.panProjektLeiter.SuspendLayout()
      Me.gbProjektleiter.SuspendLayout()
      Me.panProjektleiter2.SuspendLayout()
      Me.gbProjektbeschreibung.SuspendLayout()
      Me.gbProjektzusatz.SuspendLayout()
      Me.tpBemerkungen.SuspendLayout()
      Me.gbBemerkungen.SuspendLayout()
      Me.panPreise.SuspendLayout()
      CType(Me.scPreise__Links_Rechts, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.scPreise__Links_Rechts.Panel1.SuspendLayout()
      Me.scPreise__Links_Rechts.Panel2.SuspendLayout()
      Me.scPreise__Links_Rechts.SuspendLayout()
      CType(Me.scPreise__Leer_HalbeSteuer, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.scPreise__Leer_HalbeSteuer.Panel1.SuspendLayout()
      Me.scPreise__Leer_HalbeSteuer.Panel2.SuspendLayout()
      Me.scPreise__Leer_HalbeSteuer.SuspendLayout()
      CType(Me.scPreise__Umsatz_HalbeSteuer, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.scPreise__Umsatz_HalbeSteuer.Panel1.SuspendLayout()
      Me.scPreise__Umsatz_HalbeSteuer.Panel2.SuspendLayout()
      Me.scPreise__Umsatz_HalbeSteuer.SuspendLayout()
      CType(Me.scPreise__VolleSteuer_Gesamtbetrag, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.scPreise__VolleSteuer_Gesamtbetrag.Panel1.SuspendLayout()
      Me.scPreise__VolleSteuer_Gesamtbetrag.Panel2.SuspendLayout()
      Me.scPreise__VolleSteuer_Gesamtbetrag.SuspendLayout()
      CType(Me.scPreise__VolleSteuer_SummenRabatt, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.scPreise__VolleSteuer_SummenRabatt.Panel1.SuspendLayout()
      Me.scPreise__VolleSteuer_SummenRabatt.Panel2.SuspendLayout()
      Me.scPreise__VolleSteuer_SummenRabatt.SuspendLayout()
      CType(Me.scPreise__RA_GesamtSumme, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.scPreise__RA_GesamtSumme.Panel1.SuspendLayout()
      Me.scPreise__RA_GesamtSumme.Panel2.SuspendLayout()
      Me.scPreise__RA_GesamtSumme.SuspendLayout()
      Me.panMeldungen.SuspendLayout()
      Me.panFuss.SuspendLayout()
      Me.panKopf.SuspendLayout()
      CType(Me.scKopf__Links_Rechts, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.scKopf__Links_Rechts.Panel1.SuspendLayout()
      Me.scKopf__Links_Rechts.Panel2.SuspendLayout()
      Me.scKopf__Links_Rechts.SuspendLayout()
      Me.panBuchungsart.SuspendLayout()
      CType(Me.scKopf__DokNr_MatchCode, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.scKopf__DokNr_MatchCode.Panel1.SuspendLayout()
      Me.scKopf__DokNr_MatchCode.Panel2.SuspendLayout()
      Me.scKopf__DokNr_MatchCode.SuspendLayout()
      Me.gbDokumentenNummer.SuspendLayout()
      Me.gbMatchCode.SuspendLayout()
      Me.gbKlassifikation.SuspendLayout()
      CType(Me.scKopf__Summenbild_Frei, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.scKopf__Summenbild_Frei.Panel1.SuspendLayout()
      Me.scKopf__Summenbild_Frei.Panel2.SuspendLayout()
      Me.scKopf__Summenbild_Frei.SuspendLayout()
      CType(Me.scKopf__JaNein_Status, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.scKopf__JaNein_Status.Panel1.SuspendLayout()
      Me.scKopf__JaNein_Status.Panel2.SuspendLayout()
      Me.scKopf__JaNein_Status.SuspendLayout()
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
      Me.tscBasis.ContentPanel.Controls.Add(Me.scDaten__Links_Rechts)
      Me.tscBasis.ContentPanel.Controls.Add(Me.panFuss)
      Me.tscBasis.ContentPanel.Controls.Add(Me.panKopf)
      Me.tscBasis.ContentPanel.Size = New System.Drawing.Size(892, 741)
      Me.tscBasis.Dock = System.Windows.Forms.DockStyle.Fill
      Me.tscBasis.Location = New System.Drawing.Point(0, 0)
      Me.tscBasis.Name = "tscBasis"
      Me.tscBasis.Size = New System.Drawing.Size(892, 766)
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
      'scDaten__Links_Rechts
      '
      Me.scDaten__Links_Rechts.Dock = System.Windows.Forms.DockStyle.Fill
      Me.scDaten__Links_Rechts.Location = New System.Drawing.Point(0, 98)
      Me.scDaten__Links_Rechts.Name = "scDaten__Links_Rechts"
      Me.scDaten__Links_Rechts.Panel1Collapsed = True
      '
      'scDaten__Links_Rechts.Panel2
      '
      Me.scDaten__Links_Rechts.Panel2.Controls.Add(Me.scDaten__Mitte_Rechts)
      Me.scDaten__Links_Rechts.Panel2.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
      Me.scDaten__Links_Rechts.Panel2.Padding = New System.Windows.Forms.Padding(0, 3, 0, 3)
      Me.scDaten__Links_Rechts.Size = New System.Drawing.Size(892, 614)
      Me.scDaten__Links_Rechts.SplitterDistance = 49
      Me.scDaten__Links_Rechts.TabIndex = 2
      Me.scDaten__Links_Rechts.TabStop = False
      '
      'scDaten__Mitte_Rechts
      '
      Me.scDaten__Mitte_Rechts.Dock = System.Windows.Forms.DockStyle.Fill
      Me.scDaten__Mitte_Rechts.Location = New System.Drawing.Point(0, 3)
      Me.scDaten__Mitte_Rechts.Name = "scDaten__Mitte_Rechts"
      '
      'scDaten__Mitte_Rechts.Panel1
      '
      Me.scDaten__Mitte_Rechts.Panel1.Controls.Add(Me.scDaten__Adresse_Tabs)
      Me.scDaten__Mitte_Rechts.Panel1.Controls.Add(Me.panGrossschrift)
      Me.scDaten__Mitte_Rechts.Panel1.Controls.Add(Me.panPreise)
      Me.scDaten__Mitte_Rechts.Panel1.Controls.Add(Me.panMeldungen)
      Me.scDaten__Mitte_Rechts.Panel2Collapsed = True
      Me.scDaten__Mitte_Rechts.Size = New System.Drawing.Size(892, 608)
      Me.scDaten__Mitte_Rechts.SplitterDistance = 776
      Me.scDaten__Mitte_Rechts.TabIndex = 0
      Me.scDaten__Mitte_Rechts.TabStop = False
      '
      'scDaten__Adresse_Tabs
      '
      Me.scDaten__Adresse_Tabs.Dock = System.Windows.Forms.DockStyle.Fill
      Me.scDaten__Adresse_Tabs.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
      Me.scDaten__Adresse_Tabs.Location = New System.Drawing.Point(0, 22)
      Me.scDaten__Adresse_Tabs.Name = "scDaten__Adresse_Tabs"
      '
      'scDaten__Adresse_Tabs.Panel1
      '
      Me.scDaten__Adresse_Tabs.Panel1.Controls.Add(Me.gbDokument)
      Me.scDaten__Adresse_Tabs.Panel1.Padding = New System.Windows.Forms.Padding(3)
      '
      'scDaten__Adresse_Tabs.Panel2
      '
      Me.scDaten__Adresse_Tabs.Panel2.Controls.Add(Me.tcPositionen)
      Me.scDaten__Adresse_Tabs.Panel2.Padding = New System.Windows.Forms.Padding(2)
      Me.scDaten__Adresse_Tabs.Size = New System.Drawing.Size(892, 522)
      Me.scDaten__Adresse_Tabs.SplitterDistance = 245
      Me.scDaten__Adresse_Tabs.TabIndex = 3
      Me.scDaten__Adresse_Tabs.TabStop = False
      '
      'gbDokument
      '
      Me.gbDokument.Controls.Add(Me.scHA__Adresse_Zusatz)
      Me.gbDokument.Dock = System.Windows.Forms.DockStyle.Fill
      Me.gbDokument.Location = New System.Drawing.Point(3, 3)
      Me.gbDokument.Name = "gbDokument"
      Me.gbDokument.Padding = New System.Windows.Forms.Padding(5, 3, 5, 5)
      Me.gbDokument.Size = New System.Drawing.Size(239, 516)
      Me.gbDokument.TabIndex = 0
      Me.gbDokument.TabStop = False
      Me.gbDokument.Text = "Empfänger-Angaben"
      '
      'scHA__Adresse_Zusatz
      '
      Me.scHA__Adresse_Zusatz.Dock = System.Windows.Forms.DockStyle.Fill
      Me.scHA__Adresse_Zusatz.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
      Me.scHA__Adresse_Zusatz.Location = New System.Drawing.Point(5, 16)
      Me.scHA__Adresse_Zusatz.Name = "scHA__Adresse_Zusatz"
      Me.scHA__Adresse_Zusatz.Orientation = System.Windows.Forms.Orientation.Horizontal
      '
      'scHA__Adresse_Zusatz.Panel1
      '
      Me.scHA__Adresse_Zusatz.Panel1.Controls.Add(Me.gbAdresse)
      Me.scHA__Adresse_Zusatz.Panel1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
      '
      'scHA__Adresse_Zusatz.Panel2
      '
      Me.scHA__Adresse_Zusatz.Panel2.Controls.Add(Me.gbZusatz)
      Me.scHA__Adresse_Zusatz.Panel2.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
      Me.scHA__Adresse_Zusatz.Size = New System.Drawing.Size(229, 495)
      Me.scHA__Adresse_Zusatz.SplitterDistance = 190
      Me.scHA__Adresse_Zusatz.TabIndex = 0
      Me.scHA__Adresse_Zusatz.TabStop = False
      '
      'gbAdresse
      '
      Me.gbAdresse.Controls.Add(Me.panAdresse)
      Me.gbAdresse.Controls.Add(Me.scHA__Anrede_Titel)
      Me.gbAdresse.Dock = System.Windows.Forms.DockStyle.Fill
      Me.gbAdresse.Location = New System.Drawing.Point(0, 0)
      Me.gbAdresse.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
      Me.gbAdresse.Name = "gbAdresse"
      Me.gbAdresse.Padding = New System.Windows.Forms.Padding(5)
      Me.gbAdresse.Size = New System.Drawing.Size(229, 185)
      Me.gbAdresse.TabIndex = 0
      Me.gbAdresse.TabStop = False
      Me.gbAdresse.Text = "Adresse"
      '
      'panAdresse
      '
      Me.panAdresse.AutoScroll = True
      Me.panAdresse.Controls.Add(Me._lblAdresse)
      Me.panAdresse.Dock = System.Windows.Forms.DockStyle.Fill
      Me.panAdresse.Location = New System.Drawing.Point(5, 62)
      Me.panAdresse.Name = "panAdresse"
      Me.panAdresse.Size = New System.Drawing.Size(219, 118)
      Me.panAdresse.TabIndex = 5
      '
      '_lblAdresse
      '
      Me._lblAdresse.ContextMenuStrip = Me.cmstAdresse
      Me._lblAdresse.Dock = System.Windows.Forms.DockStyle.Fill
      Me._lblAdresse.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me._lblAdresse.Location = New System.Drawing.Point(0, 0)
      Me._lblAdresse.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
      Me._lblAdresse.Name = "_lblAdresse"
      Me._lblAdresse.Padding = New System.Windows.Forms.Padding(5)
      Me._lblAdresse.Size = New System.Drawing.Size(219, 118)
      Me._lblAdresse.TabIndex = 0
      '
      'cmstAdresse
      '
      Me.cmstAdresse.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstAdresse_miUebersicht, Me.cmstAdresse_miNeu, Me.cmstAdresse_Sep1, Me.cmstAdresse_miAAUebersicht, Me.cmstAdresse_miAANeu, Me.cmstAdresse_Sep2, Me.cmstAdresse_miBearbeiten})
      Me.cmstAdresse.Name = "cmsAdresse"
      Me.cmstAdresse.Size = New System.Drawing.Size(234, 126)
      Me.cmstAdresse.Text = "Adresse"
      '
      'cmstAdresse_miUebersicht
      '
      Me.cmstAdresse_miUebersicht.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
      Me.cmstAdresse_miUebersicht.Name = "cmstAdresse_miUebersicht"
      Me.cmstAdresse_miUebersicht.Size = New System.Drawing.Size(233, 22)
      Me.cmstAdresse_miUebersicht.Text = "Übersicht Haupt-Adressen"
      '
      'cmstAdresse_miNeu
      '
      Me.cmstAdresse_miNeu.Name = "cmstAdresse_miNeu"
      Me.cmstAdresse_miNeu.Size = New System.Drawing.Size(233, 22)
      Me.cmstAdresse_miNeu.Text = "Neue Haupt-Adresse"
      '
      'cmstAdresse_Sep1
      '
      Me.cmstAdresse_Sep1.Name = "cmstAdresse_Sep1"
      Me.cmstAdresse_Sep1.Size = New System.Drawing.Size(230, 6)
      '
      'cmstAdresse_miAAUebersicht
      '
      Me.cmstAdresse_miAAUebersicht.Name = "cmstAdresse_miAAUebersicht"
      Me.cmstAdresse_miAAUebersicht.Size = New System.Drawing.Size(233, 22)
      Me.cmstAdresse_miAAUebersicht.Text = "Übersicht alternative Adressen"
      '
      'cmstAdresse_miAANeu
      '
      Me.cmstAdresse_miAANeu.Name = "cmstAdresse_miAANeu"
      Me.cmstAdresse_miAANeu.Size = New System.Drawing.Size(233, 22)
      Me.cmstAdresse_miAANeu.Text = "Neue alternative Adresse"
      '
      'cmstAdresse_Sep2
      '
      Me.cmstAdresse_Sep2.Name = "cmstAdresse_Sep2"
      Me.cmstAdresse_Sep2.Size = New System.Drawing.Size(230, 6)
      '
      'cmstAdresse_miBearbeiten
      '
      Me.cmstAdresse_miBearbeiten.Name = "cmstAdresse_miBearbeiten"
      Me.cmstAdresse_miBearbeiten.Size = New System.Drawing.Size(233, 22)
      Me.cmstAdresse_miBearbeiten.Text = "Bearbeiten aktive Adresse"
      '
      'scHA__Anrede_Titel
      '
      Me.scHA__Anrede_Titel.Dock = System.Windows.Forms.DockStyle.Top
      Me.scHA__Anrede_Titel.Location = New System.Drawing.Point(5, 18)
      Me.scHA__Anrede_Titel.Name = "scHA__Anrede_Titel"
      '
      'scHA__Anrede_Titel.Panel1
      '
      Me.scHA__Anrede_Titel.Panel1.Controls.Add(Me.cbAdressenIdent)
      Me.scHA__Anrede_Titel.Panel1.Controls.Add(Me.lblAdressennummer)
      '
      'scHA__Anrede_Titel.Panel2
      '
      Me.scHA__Anrede_Titel.Panel2.Controls.Add(Me.cbMatchCode)
      Me.scHA__Anrede_Titel.Panel2.Controls.Add(Me.lblMatchCode)
      Me.scHA__Anrede_Titel.Size = New System.Drawing.Size(219, 44)
      Me.scHA__Anrede_Titel.SplitterDistance = 104
      Me.scHA__Anrede_Titel.TabIndex = 2
      Me.scHA__Anrede_Titel.TabStop = False
      Me.scHA__Anrede_Titel.Visible = False
      '
      'cbAdressenIdent
      '
      Me.cbAdressenIdent.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.cbAdressenIdent.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
      Me.cbAdressenIdent.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.cbAdressenIdent.DropDownHeight = 350
      Me.cbAdressenIdent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.cbAdressenIdent.DropDownWidth = 200
      Me.cbAdressenIdent.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.cbAdressenIdent.FormattingEnabled = True
      Me.cbAdressenIdent.IntegralHeight = False
      Me.cbAdressenIdent.Location = New System.Drawing.Point(2, 17)
      Me.cbAdressenIdent.MaxDropDownItems = 30
      Me.cbAdressenIdent.Name = "cbAdressenIdent"
      Me.cbAdressenIdent.Size = New System.Drawing.Size(99, 24)
      Me.cbAdressenIdent.TabIndex = 1
      '
      'lblAdressennummer
      '
      Me.lblAdressennummer.AutoSize = True
      Me.lblAdressennummer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblAdressennummer.Location = New System.Drawing.Point(3, 3)
      Me.lblAdressennummer.Name = "lblAdressennummer"
      Me.lblAdressennummer.Size = New System.Drawing.Size(71, 13)
      Me.lblAdressennummer.TabIndex = 0
      Me.lblAdressennummer.Text = "Adressen-Nr."
      '
      'cbMatchCode
      '
      Me.cbMatchCode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.cbMatchCode.DropDownHeight = 350
      Me.cbMatchCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.cbMatchCode.DropDownWidth = 200
      Me.cbMatchCode.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.cbMatchCode.FormattingEnabled = True
      Me.cbMatchCode.IntegralHeight = False
      Me.cbMatchCode.Location = New System.Drawing.Point(3, 17)
      Me.cbMatchCode.Name = "cbMatchCode"
      Me.cbMatchCode.Size = New System.Drawing.Size(106, 24)
      Me.cbMatchCode.TabIndex = 3
      '
      'lblMatchCode
      '
      Me.lblMatchCode.AutoSize = True
      Me.lblMatchCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblMatchCode.Location = New System.Drawing.Point(4, 2)
      Me.lblMatchCode.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
      Me.lblMatchCode.Name = "lblMatchCode"
      Me.lblMatchCode.Size = New System.Drawing.Size(61, 13)
      Me.lblMatchCode.TabIndex = 2
      Me.lblMatchCode.Text = "MatchCode"
      '
      'gbZusatz
      '
      Me.gbZusatz.Controls.Add(Me.panZusatz)
      Me.gbZusatz.Dock = System.Windows.Forms.DockStyle.Fill
      Me.gbZusatz.Location = New System.Drawing.Point(0, 5)
      Me.gbZusatz.Name = "gbZusatz"
      Me.gbZusatz.Padding = New System.Windows.Forms.Padding(5)
      Me.gbZusatz.Size = New System.Drawing.Size(229, 296)
      Me.gbZusatz.TabIndex = 0
      Me.gbZusatz.TabStop = False
      Me.gbZusatz.Text = "Zusatz"
      '
      'panZusatz
      '
      Me.panZusatz.AutoScroll = True
      Me.panZusatz.Controls.Add(Me.lblSachbearbeiter)
      Me.panZusatz.Controls.Add(Me.cbSachbearbeiter)
      Me.panZusatz.Controls.Add(Me.cbZustellungsvermerk3)
      Me.panZusatz.Controls.Add(Me.Zustellungsvermerk3)
      Me.panZusatz.Controls.Add(Me.cbZustellungsvermerk2)
      Me.panZusatz.Controls.Add(Me.Zustellungsvermerk2)
      Me.panZusatz.Controls.Add(Me.cbZustellungsvermerk1)
      Me.panZusatz.Controls.Add(Me.Zustellungsvermerk1)
      Me.panZusatz.Controls.Add(Me.dtpErstellungsdatum)
      Me.panZusatz.Controls.Add(Me.dtxbBuchungsDatum)
      Me.panZusatz.Controls.Add(Me.lblErstellungsdatum)
      Me.panZusatz.Dock = System.Windows.Forms.DockStyle.Fill
      Me.panZusatz.Location = New System.Drawing.Point(5, 18)
      Me.panZusatz.Name = "panZusatz"
      Me.panZusatz.Size = New System.Drawing.Size(219, 273)
      Me.panZusatz.TabIndex = 0
      Me.panZusatz.TabStop = True
      '
      'lblSachbearbeiter
      '
      Me.lblSachbearbeiter.AutoSize = True
      Me.lblSachbearbeiter.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblSachbearbeiter.Location = New System.Drawing.Point(5, 47)
      Me.lblSachbearbeiter.Name = "lblSachbearbeiter"
      Me.lblSachbearbeiter.Size = New System.Drawing.Size(96, 13)
      Me.lblSachbearbeiter.TabIndex = 25
      Me.lblSachbearbeiter.Text = "Sachbearbeiter(in)"
      '
      'cbSachbearbeiter
      '
      Me.cbSachbearbeiter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.cbSachbearbeiter.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
      Me.cbSachbearbeiter.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
      Me.cbSachbearbeiter.DropDownHeight = 350
      Me.cbSachbearbeiter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.cbSachbearbeiter.DropDownWidth = 200
      Me.cbSachbearbeiter.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.cbSachbearbeiter.FormattingEnabled = True
      Me.cbSachbearbeiter.IntegralHeight = False
      Me.cbSachbearbeiter.Location = New System.Drawing.Point(6, 63)
      Me.cbSachbearbeiter.MaxDropDownItems = 30
      Me.cbSachbearbeiter.Name = "cbSachbearbeiter"
      Me.cbSachbearbeiter.Size = New System.Drawing.Size(206, 24)
      Me.cbSachbearbeiter.TabIndex = 24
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
      Me.cbZustellungsvermerk3.Location = New System.Drawing.Point(5, 216)
      Me.cbZustellungsvermerk3.MaxDropDownItems = 30
      Me.cbZustellungsvermerk3.Name = "cbZustellungsvermerk3"
      Me.cbZustellungsvermerk3.Size = New System.Drawing.Size(206, 24)
      Me.cbZustellungsvermerk3.TabIndex = 23
      '
      'Zustellungsvermerk3
      '
      Me.Zustellungsvermerk3.AutoSize = True
      Me.Zustellungsvermerk3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Zustellungsvermerk3.Location = New System.Drawing.Point(5, 200)
      Me.Zustellungsvermerk3.Name = "Zustellungsvermerk3"
      Me.Zustellungsvermerk3.Size = New System.Drawing.Size(90, 13)
      Me.Zustellungsvermerk3.TabIndex = 22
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
      Me.cbZustellungsvermerk2.Location = New System.Drawing.Point(5, 166)
      Me.cbZustellungsvermerk2.MaxDropDownItems = 30
      Me.cbZustellungsvermerk2.Name = "cbZustellungsvermerk2"
      Me.cbZustellungsvermerk2.Size = New System.Drawing.Size(206, 24)
      Me.cbZustellungsvermerk2.TabIndex = 21
      '
      'Zustellungsvermerk2
      '
      Me.Zustellungsvermerk2.AutoSize = True
      Me.Zustellungsvermerk2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Zustellungsvermerk2.Location = New System.Drawing.Point(5, 151)
      Me.Zustellungsvermerk2.Name = "Zustellungsvermerk2"
      Me.Zustellungsvermerk2.Size = New System.Drawing.Size(73, 13)
      Me.Zustellungsvermerk2.TabIndex = 20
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
      Me.cbZustellungsvermerk1.Location = New System.Drawing.Point(5, 120)
      Me.cbZustellungsvermerk1.MaxDropDownItems = 30
      Me.cbZustellungsvermerk1.Name = "cbZustellungsvermerk1"
      Me.cbZustellungsvermerk1.Size = New System.Drawing.Size(206, 24)
      Me.cbZustellungsvermerk1.TabIndex = 19
      '
      'Zustellungsvermerk1
      '
      Me.Zustellungsvermerk1.AutoSize = True
      Me.Zustellungsvermerk1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Zustellungsvermerk1.Location = New System.Drawing.Point(5, 104)
      Me.Zustellungsvermerk1.Name = "Zustellungsvermerk1"
      Me.Zustellungsvermerk1.Size = New System.Drawing.Size(97, 13)
      Me.Zustellungsvermerk1.TabIndex = 18
      Me.Zustellungsvermerk1.Text = "Versendungs-Form"
      '
      'dtpErstellungsdatum
      '
      Me.dtpErstellungsdatum.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.dtpErstellungsdatum.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
      Me.dtpErstellungsdatum.Location = New System.Drawing.Point(196, 21)
      Me.dtpErstellungsdatum.Name = "dtpErstellungsdatum"
      Me.dtpErstellungsdatum.Size = New System.Drawing.Size(18, 20)
      Me.dtpErstellungsdatum.TabIndex = 7
      Me.dtpErstellungsdatum.TabStop = False
      '
      'dtxbBuchungsDatum
      '
      Me.dtxbBuchungsDatum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.dtxbBuchungsDatum.DBValue = CType(resources.GetObject("dtxbBuchungsDatum.DBValue"), Object)
      Me.dtxbBuchungsDatum.Enabled = False
      Me.dtxbBuchungsDatum.ErrorText = "Das eingegebene Datum ist ungültig !!!"
      Me.dtxbBuchungsDatum.Location = New System.Drawing.Point(5, 21)
      Me.dtxbBuchungsDatum.MaxLength = 10
      Me.dtxbBuchungsDatum.Name = "dtxbBuchungsDatum"
      Me.dtxbBuchungsDatum.NullText = "..."
      Me.dtxbBuchungsDatum.Size = New System.Drawing.Size(191, 20)
      Me.dtxbBuchungsDatum.TabIndex = 9
      Me.dtxbBuchungsDatum.Text = "..."
      Me.dtxbBuchungsDatum.Value = New Date(CType(0, Long))
      '
      'lblErstellungsdatum
      '
      Me.lblErstellungsdatum.AutoSize = True
      Me.lblErstellungsdatum.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblErstellungsdatum.Location = New System.Drawing.Point(3, 3)
      Me.lblErstellungsdatum.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
      Me.lblErstellungsdatum.Name = "lblErstellungsdatum"
      Me.lblErstellungsdatum.Size = New System.Drawing.Size(89, 13)
      Me.lblErstellungsdatum.TabIndex = 5
      Me.lblErstellungsdatum.Text = "Erstellungsdatum"
      '
      'tcPositionen
      '
      Me.tcPositionen.Controls.Add(Me.tpPositionen)
      Me.tcPositionen.Controls.Add(Me.tpDokumenttexte)
      Me.tcPositionen.Controls.Add(Me.tpProjektinfo)
      Me.tcPositionen.Controls.Add(Me.tpBemerkungen)
      Me.tcPositionen.Dock = System.Windows.Forms.DockStyle.Fill
      Me.tcPositionen.Location = New System.Drawing.Point(2, 2)
      Me.tcPositionen.Name = "tcPositionen"
      Me.tcPositionen.SelectedIndex = 0
      Me.tcPositionen.Size = New System.Drawing.Size(639, 518)
      Me.tcPositionen.TabIndex = 0
      Me.tcPositionen.TabStop = False
      '
      'tpPositionen
      '
      Me.tpPositionen.Controls.Add(Me.dgvPositionen)
      Me.tpPositionen.Location = New System.Drawing.Point(4, 22)
      Me.tpPositionen.Name = "tpPositionen"
      Me.tpPositionen.Padding = New System.Windows.Forms.Padding(3)
      Me.tpPositionen.Size = New System.Drawing.Size(631, 492)
      Me.tpPositionen.TabIndex = 0
      Me.tpPositionen.Text = "Positionen"
      Me.tpPositionen.UseVisualStyleBackColor = True
      '
      'dgvPositionen
      '
      Me.dgvPositionen.AllowUserToAddRows = False
      Me.dgvPositionen.AllowUserToDeleteRows = False
      Me.dgvPositionen.AllowUserToOrderColumns = True
      DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
      DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
      DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.WindowText
      DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
      DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
      DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
      Me.dgvPositionen.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle19
      Me.dgvPositionen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
      Me.dgvPositionen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BD_BuchDetailIdent, Me.BD_BuchungsIdent, Me.BD_BuchungsDetailHGIdent, Me.BD_PositionsNummer, Me.BD_ArtikelNummer, Me.BD_HG_POS, Me.BD_QualID1, Me.BD_QualID2, Me.BD_Lieferant, Me.BD_Menge, Me.BD_MeIdent, Me.BD_Artikelbezeichnung1, Me.BD_Artikelbezeichnung2, Me.BD_UmsatzsteuerSatz, Me.BD_PreisStd, Me.BD_Preis, Me.BD_PreisGesamt, Me.BD_Skonto, Me.BD_Provision, Me.BD_PreisSTDCopy, Me.BD_PreisCopy, Me.BD_PreisGesamtCopy, Me.BD_HG_POS_SORT, Me.BD_HGKennung, Me.BD_Alternativ_Produkt, Me.BD_ArtikelNrLieferant})
      Me.dgvPositionen.ContextMenuStrip = Me.cmstPositionen
      DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
      DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
      DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
      DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
      DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
      DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
      Me.dgvPositionen.DefaultCellStyle = DataGridViewCellStyle1
      Me.dgvPositionen.Dock = System.Windows.Forms.DockStyle.Fill
      Me.dgvPositionen.Location = New System.Drawing.Point(3, 3)
      Me.dgvPositionen.Name = "dgvPositionen"
      Me.dgvPositionen.ReadOnly = True
      DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
      DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
      DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
      DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
      DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
      DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
      Me.dgvPositionen.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
      Me.dgvPositionen.RowHeadersVisible = False
      Me.dgvPositionen.Size = New System.Drawing.Size(625, 486)
      Me.dgvPositionen.TabIndex = 0
      Me.dgvPositionen.TabStop = False
      '
      'BD_BuchDetailIdent
      '
      Me.BD_BuchDetailIdent.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
      Me.BD_BuchDetailIdent.DataPropertyName = "BuchDetailIdent"
      DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
      Me.BD_BuchDetailIdent.DefaultCellStyle = DataGridViewCellStyle3
      Me.BD_BuchDetailIdent.HeaderText = "BuchDetailIdent"
      Me.BD_BuchDetailIdent.Name = "BD_BuchDetailIdent"
      Me.BD_BuchDetailIdent.ReadOnly = True
      Me.BD_BuchDetailIdent.Visible = False
      Me.BD_BuchDetailIdent.Width = 10
      '
      'BD_BuchungsIdent
      '
      Me.BD_BuchungsIdent.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
      Me.BD_BuchungsIdent.DataPropertyName = "BuchungsIdent"
      DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
      Me.BD_BuchungsIdent.DefaultCellStyle = DataGridViewCellStyle4
      Me.BD_BuchungsIdent.HeaderText = "BuchungsIdent"
      Me.BD_BuchungsIdent.Name = "BD_BuchungsIdent"
      Me.BD_BuchungsIdent.ReadOnly = True
      Me.BD_BuchungsIdent.Visible = False
      '
      'BD_BuchungsDetailHGIdent
      '
      Me.BD_BuchungsDetailHGIdent.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
      Me.BD_BuchungsDetailHGIdent.DataPropertyName = "BuchungsDetailHGIdent"
      DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
      DataGridViewCellStyle5.NullValue = "Mein"
      Me.BD_BuchungsDetailHGIdent.DefaultCellStyle = DataGridViewCellStyle5
      Me.BD_BuchungsDetailHGIdent.HeaderText = "HG"
      Me.BD_BuchungsDetailHGIdent.Name = "BD_BuchungsDetailHGIdent"
      Me.BD_BuchungsDetailHGIdent.ReadOnly = True
      Me.BD_BuchungsDetailHGIdent.Visible = False
      '
      'BD_PositionsNummer
      '
      Me.BD_PositionsNummer.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
      Me.BD_PositionsNummer.DataPropertyName = "Positionsnummer"
      DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
      Me.BD_PositionsNummer.DefaultCellStyle = DataGridViewCellStyle6
      Me.BD_PositionsNummer.HeaderText = "Positionsnummer"
      Me.BD_PositionsNummer.Name = "BD_PositionsNummer"
      Me.BD_PositionsNummer.ReadOnly = True
      Me.BD_PositionsNummer.Visible = False
      '
      'BD_ArtikelNummer
      '
      Me.BD_ArtikelNummer.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
      Me.BD_ArtikelNummer.DataPropertyName = "ArtikelNummer"
      DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
      Me.BD_ArtikelNummer.DefaultCellStyle = DataGridViewCellStyle7
      Me.BD_ArtikelNummer.HeaderText = "Art.-Nr"
      Me.BD_ArtikelNummer.Name = "BD_ArtikelNummer"
      Me.BD_ArtikelNummer.ReadOnly = True
      '
      'BD_HG_POS
      '
      Me.BD_HG_POS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
      Me.BD_HG_POS.DataPropertyName = "HG_POS"
      DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
      Me.BD_HG_POS.DefaultCellStyle = DataGridViewCellStyle8
      Me.BD_HG_POS.HeaderText = "Pos."
      Me.BD_HG_POS.Name = "BD_HG_POS"
      Me.BD_HG_POS.ReadOnly = True
      Me.BD_HG_POS.ToolTipText = "Mein Tooltip"
      '
      'BD_QualID1
      '
      Me.BD_QualID1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
      Me.BD_QualID1.DataPropertyName = "QualID1"
      DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
      Me.BD_QualID1.DefaultCellStyle = DataGridViewCellStyle9
      Me.BD_QualID1.HeaderText = "QualID1"
      Me.BD_QualID1.Name = "BD_QualID1"
      Me.BD_QualID1.ReadOnly = True
      '
      'BD_QualID2
      '
      Me.BD_QualID2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
      Me.BD_QualID2.DataPropertyName = "QualID2"
      DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
      Me.BD_QualID2.DefaultCellStyle = DataGridViewCellStyle10
      Me.BD_QualID2.HeaderText = "QualID2"
      Me.BD_QualID2.Name = "BD_QualID2"
      Me.BD_QualID2.ReadOnly = True
      '
      'BD_Lieferant
      '
      Me.BD_Lieferant.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
      Me.BD_Lieferant.DataPropertyName = "Lieferant"
      DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
      DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
      Me.BD_Lieferant.DefaultCellStyle = DataGridViewCellStyle14
      Me.BD_Lieferant.HeaderText = "Lieferant"
      Me.BD_Lieferant.Name = "BD_Lieferant"
      Me.BD_Lieferant.ReadOnly = True
      '
      'BD_Menge
      '
      Me.BD_Menge.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
      Me.BD_Menge.DataPropertyName = "Menge"
      DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
      Me.BD_Menge.DefaultCellStyle = DataGridViewCellStyle11
      Me.BD_Menge.HeaderText = "Menge"
      Me.BD_Menge.Name = "BD_Menge"
      Me.BD_Menge.ReadOnly = True
      '
      'BD_MeIdent
      '
      Me.BD_MeIdent.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
      Me.BD_MeIdent.DataPropertyName = "ME"
      DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
      Me.BD_MeIdent.DefaultCellStyle = DataGridViewCellStyle12
      Me.BD_MeIdent.HeaderText = "ME"
      Me.BD_MeIdent.Name = "BD_MeIdent"
      Me.BD_MeIdent.ReadOnly = True
      Me.BD_MeIdent.ToolTipText = "Mengen-Einheit"
      '
      'BD_Artikelbezeichnung1
      '
      Me.BD_Artikelbezeichnung1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
      Me.BD_Artikelbezeichnung1.DataPropertyName = "Artikelbezeichnung1"
      DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
      Me.BD_Artikelbezeichnung1.DefaultCellStyle = DataGridViewCellStyle13
      Me.BD_Artikelbezeichnung1.HeaderText = "Art. Bezeichnung 1"
      Me.BD_Artikelbezeichnung1.Name = "BD_Artikelbezeichnung1"
      Me.BD_Artikelbezeichnung1.ReadOnly = True
      '
      'BD_Artikelbezeichnung2
      '
      Me.BD_Artikelbezeichnung2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
      Me.BD_Artikelbezeichnung2.DataPropertyName = "Artikelbezeichnung2"
      DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
      Me.BD_Artikelbezeichnung2.DefaultCellStyle = DataGridViewCellStyle15
      Me.BD_Artikelbezeichnung2.HeaderText = "Art. Bezeichnung 2"
      Me.BD_Artikelbezeichnung2.Name = "BD_Artikelbezeichnung2"
      Me.BD_Artikelbezeichnung2.ReadOnly = True
      '
      'BD_UmsatzsteuerSatz
      '
      Me.BD_UmsatzsteuerSatz.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
      Me.BD_UmsatzsteuerSatz.DataPropertyName = "UmsatzsteuerSatz"
      DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
      Me.BD_UmsatzsteuerSatz.DefaultCellStyle = DataGridViewCellStyle16
      Me.BD_UmsatzsteuerSatz.HeaderText = "Mwst. %"
      Me.BD_UmsatzsteuerSatz.Name = "BD_UmsatzsteuerSatz"
      Me.BD_UmsatzsteuerSatz.ReadOnly = True
      Me.BD_UmsatzsteuerSatz.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
      '
      'BD_PreisStd
      '
      Me.BD_PreisStd.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
      Me.BD_PreisStd.DataPropertyName = "PreisSTD"
      DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
      Me.BD_PreisStd.DefaultCellStyle = DataGridViewCellStyle20
      Me.BD_PreisStd.HeaderText = "L.-Preis"
      Me.BD_PreisStd.Name = "BD_PreisStd"
      Me.BD_PreisStd.ReadOnly = True
      Me.BD_PreisStd.ToolTipText = "Listen-Preis"
      '
      'BD_Preis
      '
      Me.BD_Preis.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
      Me.BD_Preis.DataPropertyName = "Preis"
      DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
      Me.BD_Preis.DefaultCellStyle = DataGridViewCellStyle21
      Me.BD_Preis.HeaderText = "R.-Preis"
      Me.BD_Preis.Name = "BD_Preis"
      Me.BD_Preis.ReadOnly = True
      Me.BD_Preis.ToolTipText = "Rabatt-Preis"
      '
      'BD_PreisGesamt
      '
      Me.BD_PreisGesamt.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
      Me.BD_PreisGesamt.DataPropertyName = "PreisGesamt"
      DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
      Me.BD_PreisGesamt.DefaultCellStyle = DataGridViewCellStyle22
      Me.BD_PreisGesamt.HeaderText = "G.-Preis"
      Me.BD_PreisGesamt.Name = "BD_PreisGesamt"
      Me.BD_PreisGesamt.ReadOnly = True
      Me.BD_PreisGesamt.ToolTipText = "Gesamt-Preis"
      '
      'BD_Skonto
      '
      Me.BD_Skonto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
      Me.BD_Skonto.DataPropertyName = "Skonto"
      Me.BD_Skonto.HeaderText = "Skonto"
      Me.BD_Skonto.Name = "BD_Skonto"
      Me.BD_Skonto.ReadOnly = True
      Me.BD_Skonto.Visible = False
      '
      'BD_Provision
      '
      Me.BD_Provision.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
      Me.BD_Provision.DataPropertyName = "Provision"
      Me.BD_Provision.HeaderText = "Provision"
      Me.BD_Provision.Name = "BD_Provision"
      Me.BD_Provision.ReadOnly = True
      Me.BD_Provision.Visible = False
      '
      'BD_PreisSTDCopy
      '
      Me.BD_PreisSTDCopy.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
      Me.BD_PreisSTDCopy.DataPropertyName = "PreisSTDCopy"
      Me.BD_PreisSTDCopy.HeaderText = "PreisSTDCopy"
      Me.BD_PreisSTDCopy.Name = "BD_PreisSTDCopy"
      Me.BD_PreisSTDCopy.ReadOnly = True
      Me.BD_PreisSTDCopy.Visible = False
      '
      'BD_PreisCopy
      '
      Me.BD_PreisCopy.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
      Me.BD_PreisCopy.DataPropertyName = "PreisCopy"
      Me.BD_PreisCopy.HeaderText = "PreisCopy"
      Me.BD_PreisCopy.Name = "BD_PreisCopy"
      Me.BD_PreisCopy.ReadOnly = True
      Me.BD_PreisCopy.Visible = False
      '
      'BD_PreisGesamtCopy
      '
      Me.BD_PreisGesamtCopy.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
      Me.BD_PreisGesamtCopy.DataPropertyName = "PreisGesamtCopy"
      Me.BD_PreisGesamtCopy.HeaderText = "PreisGesamtCopy"
      Me.BD_PreisGesamtCopy.Name = "BD_PreisGesamtCopy"
      Me.BD_PreisGesamtCopy.ReadOnly = True
      Me.BD_PreisGesamtCopy.Visible = False
      '
      'BD_HG_POS_SORT
      '
      Me.BD_HG_POS_SORT.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
      Me.BD_HG_POS_SORT.DataPropertyName = "HG_POS_SORT"
      Me.BD_HG_POS_SORT.HeaderText = "HG_POS_SORT"
      Me.BD_HG_POS_SORT.Name = "BD_HG_POS_SORT"
      Me.BD_HG_POS_SORT.ReadOnly = True
      Me.BD_HG_POS_SORT.Visible = False
      '
      'BD_HGKennung
      '
      Me.BD_HGKennung.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
      Me.BD_HGKennung.DataPropertyName = "HGKennung"
      Me.BD_HGKennung.HeaderText = "HGKennung"
      Me.BD_HGKennung.Name = "BD_HGKennung"
      Me.BD_HGKennung.ReadOnly = True
      Me.BD_HGKennung.Visible = False
      '
      'BD_Alternativ_Produkt
      '
      Me.BD_Alternativ_Produkt.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
      Me.BD_Alternativ_Produkt.DataPropertyName = "AlternativProdukt"
      DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
      DataGridViewCellStyle23.NullValue = False
      Me.BD_Alternativ_Produkt.DefaultCellStyle = DataGridViewCellStyle23
      Me.BD_Alternativ_Produkt.HeaderText = "AP"
      Me.BD_Alternativ_Produkt.Name = "BD_Alternativ_Produkt"
      Me.BD_Alternativ_Produkt.ReadOnly = True
      Me.BD_Alternativ_Produkt.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
      Me.BD_Alternativ_Produkt.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
      Me.BD_Alternativ_Produkt.ToolTipText = "Alternativ-Posten"
      Me.BD_Alternativ_Produkt.Visible = False
      Me.BD_Alternativ_Produkt.Width = 50
      '
      'BD_ArtikelNrLieferant
      '
      Me.BD_ArtikelNrLieferant.DataPropertyName = "ArtikelNrLieferant"
      Me.BD_ArtikelNrLieferant.HeaderText = "Artikel-Nr. Lieferant"
      Me.BD_ArtikelNrLieferant.Name = "BD_ArtikelNrLieferant"
      Me.BD_ArtikelNrLieferant.ReadOnly = True
      Me.BD_ArtikelNrLieferant.Visible = False
      '
      'cmstPositionen
      '
      Me.cmstPositionen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstPositionen_miNeu, Me.cmstPositionen_miBearbeiten, Me.cmstPositionen_miKopieren, Me.cmstPositionen_miLoeschen, Me.cmstPositionen_Sep1, Me.cmstPositionen_miOben, Me.cmstPositionen_miUnten, Me.cmstPositionen_Sep2, Me.cmstPositionen_miNeuNumAlle, Me.cmstPositionen_miNeuNumHG})
      Me.cmstPositionen.Name = "cmstDaten"
      Me.cmstPositionen.Size = New System.Drawing.Size(207, 192)
      '
      'cmstPositionen_miNeu
      '
      Me.cmstPositionen_miNeu.Name = "cmstPositionen_miNeu"
      Me.cmstPositionen_miNeu.ShortcutKeyDisplayString = ""
      Me.cmstPositionen_miNeu.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
      Me.cmstPositionen_miNeu.Size = New System.Drawing.Size(206, 22)
      Me.cmstPositionen_miNeu.Text = "&Neu"
      '
      'cmstPositionen_miBearbeiten
      '
      Me.cmstPositionen_miBearbeiten.Name = "cmstPositionen_miBearbeiten"
      Me.cmstPositionen_miBearbeiten.ShortcutKeyDisplayString = ""
      Me.cmstPositionen_miBearbeiten.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
      Me.cmstPositionen_miBearbeiten.Size = New System.Drawing.Size(206, 22)
      Me.cmstPositionen_miBearbeiten.Text = "&Bearbeiten"
      '
      'cmstPositionen_miKopieren
      '
      Me.cmstPositionen_miKopieren.Name = "cmstPositionen_miKopieren"
      Me.cmstPositionen_miKopieren.ShortcutKeyDisplayString = ""
      Me.cmstPositionen_miKopieren.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
      Me.cmstPositionen_miKopieren.Size = New System.Drawing.Size(206, 22)
      Me.cmstPositionen_miKopieren.Text = "&Kopieren"
      Me.cmstPositionen_miKopieren.Visible = False
      '
      'cmstPositionen_miLoeschen
      '
      Me.cmstPositionen_miLoeschen.Name = "cmstPositionen_miLoeschen"
      Me.cmstPositionen_miLoeschen.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
      Me.cmstPositionen_miLoeschen.Size = New System.Drawing.Size(206, 22)
      Me.cmstPositionen_miLoeschen.Text = "&Löschen"
      '
      'cmstPositionen_Sep1
      '
      Me.cmstPositionen_Sep1.Name = "cmstPositionen_Sep1"
      Me.cmstPositionen_Sep1.Size = New System.Drawing.Size(203, 6)
      '
      'cmstPositionen_miOben
      '
      Me.cmstPositionen_miOben.Image = My.Resources.Resources.Action_Up_24
      Me.cmstPositionen_miOben.Name = "cmstPositionen_miOben"
      Me.cmstPositionen_miOben.Size = New System.Drawing.Size(206, 22)
      Me.cmstPositionen_miOben.Text = "Position nach oben"
      '
      'cmstPositionen_miUnten
      '
      Me.cmstPositionen_miUnten.Image = My.Resources.Resources.Action_Down_24
      Me.cmstPositionen_miUnten.Name = "cmstPositionen_miUnten"
      Me.cmstPositionen_miUnten.Size = New System.Drawing.Size(206, 22)
      Me.cmstPositionen_miUnten.Text = "Position nach unten"
      '
      'cmstPositionen_Sep2
      '
      Me.cmstPositionen_Sep2.Name = "cmstPositionen_Sep2"
      Me.cmstPositionen_Sep2.Size = New System.Drawing.Size(203, 6)
      '
      'cmstPositionen_miNeuNumAlle
      '
      Me.cmstPositionen_miNeuNumAlle.Image = My.Resources.Resources.Page_number_24
      Me.cmstPositionen_miNeuNumAlle.Name = "cmstPositionen_miNeuNumAlle"
      Me.cmstPositionen_miNeuNumAlle.Size = New System.Drawing.Size(206, 22)
      Me.cmstPositionen_miNeuNumAlle.Text = "Nummerierung über Alle"
      '
      'cmstPositionen_miNeuNumHG
      '
      Me.cmstPositionen_miNeuNumHG.Image = My.Resources.Resources.Group_field_Page_Number_24
      Me.cmstPositionen_miNeuNumHG.Name = "cmstPositionen_miNeuNumHG"
      Me.cmstPositionen_miNeuNumHG.Size = New System.Drawing.Size(206, 22)
      Me.cmstPositionen_miNeuNumHG.Text = "Nummerierung in HG"
      '
      'tpDokumenttexte
      '
      Me.tpDokumenttexte.Controls.Add(Me.gbDokumenttexte)
      Me.tpDokumenttexte.Location = New System.Drawing.Point(4, 22)
      Me.tpDokumenttexte.Name = "tpDokumenttexte"
      Me.tpDokumenttexte.Padding = New System.Windows.Forms.Padding(3)
      Me.tpDokumenttexte.Size = New System.Drawing.Size(631, 492)
      Me.tpDokumenttexte.TabIndex = 2
      Me.tpDokumenttexte.Text = "Dokumenttexte"
      Me.tpDokumenttexte.UseVisualStyleBackColor = True
      '
      'gbDokumenttexte
      '
      Me.gbDokumenttexte.Controls.Add(Me.scDokTexte__Kopf_Fuss)
      Me.gbDokumenttexte.Dock = System.Windows.Forms.DockStyle.Fill
      Me.gbDokumenttexte.Location = New System.Drawing.Point(3, 3)
      Me.gbDokumenttexte.Name = "gbDokumenttexte"
      Me.gbDokumenttexte.Padding = New System.Windows.Forms.Padding(5)
      Me.gbDokumenttexte.Size = New System.Drawing.Size(625, 486)
      Me.gbDokumenttexte.TabIndex = 0
      Me.gbDokumenttexte.TabStop = False
      Me.gbDokumenttexte.Text = "Dokument-Texte"
      '
      'scDokTexte__Kopf_Fuss
      '
      Me.scDokTexte__Kopf_Fuss.Dock = System.Windows.Forms.DockStyle.Fill
      Me.scDokTexte__Kopf_Fuss.Location = New System.Drawing.Point(5, 18)
      Me.scDokTexte__Kopf_Fuss.Name = "scDokTexte__Kopf_Fuss"
      Me.scDokTexte__Kopf_Fuss.Orientation = System.Windows.Forms.Orientation.Horizontal
      '
      'scDokTexte__Kopf_Fuss.Panel1
      '
      Me.scDokTexte__Kopf_Fuss.Panel1.Controls.Add(Me.gbKopftext)
      Me.scDokTexte__Kopf_Fuss.Panel1.Padding = New System.Windows.Forms.Padding(3, 3, 3, 5)
      '
      'scDokTexte__Kopf_Fuss.Panel2
      '
      Me.scDokTexte__Kopf_Fuss.Panel2.Controls.Add(Me.gbFusstext)
      Me.scDokTexte__Kopf_Fuss.Panel2.Padding = New System.Windows.Forms.Padding(3, 5, 3, 3)
      Me.scDokTexte__Kopf_Fuss.Size = New System.Drawing.Size(615, 463)
      Me.scDokTexte__Kopf_Fuss.SplitterDistance = 196
      Me.scDokTexte__Kopf_Fuss.TabIndex = 0
      Me.scDokTexte__Kopf_Fuss.TabStop = False
      '
      'gbKopftext
      '
      Me.gbKopftext.Controls.Add(Me.rtbKopfinfo)
      Me.gbKopftext.Dock = System.Windows.Forms.DockStyle.Fill
      Me.gbKopftext.Location = New System.Drawing.Point(3, 3)
      Me.gbKopftext.Name = "gbKopftext"
      Me.gbKopftext.Padding = New System.Windows.Forms.Padding(5)
      Me.gbKopftext.Size = New System.Drawing.Size(609, 188)
      Me.gbKopftext.TabIndex = 0
      Me.gbKopftext.TabStop = False
      Me.gbKopftext.Text = "Kopftext (Einleitender Text)"
      '
      'rtbKopfinfo
      '
      Me.rtbKopfinfo.Dock = System.Windows.Forms.DockStyle.Fill
      Me.rtbKopfinfo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.rtbKopfinfo.Location = New System.Drawing.Point(5, 18)
      Me.rtbKopfinfo.Name = "rtbKopfinfo"
      Me.rtbKopfinfo.Size = New System.Drawing.Size(599, 165)
      Me.rtbKopfinfo.TabIndex = 0
      Me.rtbKopfinfo.Text = ""
      Me.ttKopfText.SetToolTip(Me.rtbKopfinfo, resources.GetString("rtbKopfinfo.ToolTip"))
      '
      'gbFusstext
      '
      Me.gbFusstext.Controls.Add(Me.rtbFussInfo)
      Me.gbFusstext.Dock = System.Windows.Forms.DockStyle.Fill
      Me.gbFusstext.Location = New System.Drawing.Point(3, 5)
      Me.gbFusstext.Name = "gbFusstext"
      Me.gbFusstext.Padding = New System.Windows.Forms.Padding(5)
      Me.gbFusstext.Size = New System.Drawing.Size(609, 255)
      Me.gbFusstext.TabIndex = 0
      Me.gbFusstext.TabStop = False
      Me.gbFusstext.Text = "Fußtext (Abschließender Text)"
      '
      'rtbFussInfo
      '
      Me.rtbFussInfo.BorderStyle = System.Windows.Forms.BorderStyle.None
      Me.rtbFussInfo.Dock = System.Windows.Forms.DockStyle.Fill
      Me.rtbFussInfo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.rtbFussInfo.Location = New System.Drawing.Point(5, 18)
      Me.rtbFussInfo.Name = "rtbFussInfo"
      Me.rtbFussInfo.Size = New System.Drawing.Size(599, 232)
      Me.rtbFussInfo.TabIndex = 0
      Me.rtbFussInfo.Text = ""
      Me.ttFussText.SetToolTip(Me.rtbFussInfo, resources.GetString("rtbFussInfo.ToolTip"))
      '
      'tpProjektinfo
      '
      Me.tpProjektinfo.Controls.Add(Me.gbProjektinfo)
      Me.tpProjektinfo.Location = New System.Drawing.Point(4, 22)
      Me.tpProjektinfo.Name = "tpProjektinfo"
      Me.tpProjektinfo.Padding = New System.Windows.Forms.Padding(3)
      Me.tpProjektinfo.Size = New System.Drawing.Size(619, 486)
      Me.tpProjektinfo.TabIndex = 1
      Me.tpProjektinfo.Text = "Projektinfo"
      Me.tpProjektinfo.UseVisualStyleBackColor = True
      '
      'gbProjektinfo
      '
      Me.gbProjektinfo.Controls.Add(Me.scProjekt__Adresse_Zusatz)
      Me.gbProjektinfo.Dock = System.Windows.Forms.DockStyle.Fill
      Me.gbProjektinfo.Location = New System.Drawing.Point(3, 3)
      Me.gbProjektinfo.Name = "gbProjektinfo"
      Me.gbProjektinfo.Padding = New System.Windows.Forms.Padding(5)
      Me.gbProjektinfo.Size = New System.Drawing.Size(613, 480)
      Me.gbProjektinfo.TabIndex = 0
      Me.gbProjektinfo.TabStop = False
      Me.gbProjektinfo.Text = "Projektinfo"
      '
      'scProjekt__Adresse_Zusatz
      '
      Me.scProjekt__Adresse_Zusatz.Dock = System.Windows.Forms.DockStyle.Fill
      Me.scProjekt__Adresse_Zusatz.Location = New System.Drawing.Point(5, 18)
      Me.scProjekt__Adresse_Zusatz.Name = "scProjekt__Adresse_Zusatz"
      Me.scProjekt__Adresse_Zusatz.Orientation = System.Windows.Forms.Orientation.Horizontal
      '
      'scProjekt__Adresse_Zusatz.Panel1
      '
      Me.scProjekt__Adresse_Zusatz.Panel1.Controls.Add(Me.scProjekt__Adresse_Beschreibung)
      Me.scProjekt__Adresse_Zusatz.Panel1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
      '
      'scProjekt__Adresse_Zusatz.Panel2
      '
      Me.scProjekt__Adresse_Zusatz.Panel2.Controls.Add(Me.gbProjektzusatz)
      Me.scProjekt__Adresse_Zusatz.Panel2.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
      Me.scProjekt__Adresse_Zusatz.Size = New System.Drawing.Size(603, 457)
      Me.scProjekt__Adresse_Zusatz.SplitterDistance = 290
      Me.scProjekt__Adresse_Zusatz.TabIndex = 0
      Me.scProjekt__Adresse_Zusatz.TabStop = False
      '
      'scProjekt__Adresse_Beschreibung
      '
      Me.scProjekt__Adresse_Beschreibung.Dock = System.Windows.Forms.DockStyle.Fill
      Me.scProjekt__Adresse_Beschreibung.Location = New System.Drawing.Point(0, 0)
      Me.scProjekt__Adresse_Beschreibung.Name = "scProjekt__Adresse_Beschreibung"
      '
      'scProjekt__Adresse_Beschreibung.Panel1
      '
      Me.scProjekt__Adresse_Beschreibung.Panel1.Controls.Add(Me.gbProjektadresse)
      '
      'scProjekt__Adresse_Beschreibung.Panel2
      '
      Me.scProjekt__Adresse_Beschreibung.Panel2.Controls.Add(Me.gbProjektbeschreibung)
      Me.scProjekt__Adresse_Beschreibung.Size = New System.Drawing.Size(603, 285)
      Me.scProjekt__Adresse_Beschreibung.SplitterDistance = 249
      Me.scProjekt__Adresse_Beschreibung.TabIndex = 0
      Me.scProjekt__Adresse_Beschreibung.TabStop = False
      '
      'gbProjektadresse
      '
      Me.gbProjektadresse.Controls.Add(Me.panProjektadresse)
      Me.gbProjektadresse.Controls.Add(Me.panProjektLeiter)
      Me.gbProjektadresse.Dock = System.Windows.Forms.DockStyle.Fill
      Me.gbProjektadresse.Location = New System.Drawing.Point(0, 0)
      Me.gbProjektadresse.Name = "gbProjektadresse"
      Me.gbProjektadresse.Padding = New System.Windows.Forms.Padding(5)
      Me.gbProjektadresse.Size = New System.Drawing.Size(249, 285)
      Me.gbProjektadresse.TabIndex = 0
      Me.gbProjektadresse.TabStop = False
      Me.gbProjektadresse.Text = "Adresse / Projektleiter(in)"
      '
      'panProjektadresse
      '
      Me.panProjektadresse.AutoScroll = True
      Me.panProjektadresse.Controls.Add(Me._lblProjektadresse)
      Me.panProjektadresse.Dock = System.Windows.Forms.DockStyle.Fill
      Me.panProjektadresse.Location = New System.Drawing.Point(5, 18)
      Me.panProjektadresse.Name = "panProjektadresse"
      Me.panProjektadresse.Padding = New System.Windows.Forms.Padding(3)
      Me.panProjektadresse.Size = New System.Drawing.Size(239, 215)
      Me.panProjektadresse.TabIndex = 1
      '
      '_lblProjektadresse
      '
      Me._lblProjektadresse.BackColor = System.Drawing.SystemColors.Control
      Me._lblProjektadresse.ContextMenuStrip = Me.cmstProjekt
      Me._lblProjektadresse.Dock = System.Windows.Forms.DockStyle.Fill
      Me._lblProjektadresse.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me._lblProjektadresse.Location = New System.Drawing.Point(3, 3)
      Me._lblProjektadresse.Name = "_lblProjektadresse"
      Me._lblProjektadresse.Padding = New System.Windows.Forms.Padding(5)
      Me._lblProjektadresse.Size = New System.Drawing.Size(233, 209)
      Me._lblProjektadresse.TabIndex = 0
      '
      'cmstProjekt
      '
      Me.cmstProjekt.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstProjekt_miAAUebersicht, Me.cmstProjekt_miAANeu, Me.cmstProjekt_miAABearbeiten, Me.cmstProjekt_miAALoeschen})
      Me.cmstProjekt.Name = "cmsAdresse"
      Me.cmstProjekt.Size = New System.Drawing.Size(234, 92)
      Me.cmstProjekt.Text = "Projekt"
      '
      'cmstProjekt_miAAUebersicht
      '
      Me.cmstProjekt_miAAUebersicht.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
      Me.cmstProjekt_miAAUebersicht.Image = My.Resources.Resources.Group_24
      Me.cmstProjekt_miAAUebersicht.Name = "cmstProjekt_miAAUebersicht"
      Me.cmstProjekt_miAAUebersicht.Size = New System.Drawing.Size(233, 22)
      Me.cmstProjekt_miAAUebersicht.Text = "Übersicht alternative Adressen"
      '
      'cmstProjekt_miAANeu
      '
      Me.cmstProjekt_miAANeu.Image = My.Resources.Resources.Group_Add_24
      Me.cmstProjekt_miAANeu.Name = "cmstProjekt_miAANeu"
      Me.cmstProjekt_miAANeu.Size = New System.Drawing.Size(233, 22)
      Me.cmstProjekt_miAANeu.Text = "Neue alternative Adresse"
      '
      'cmstProjekt_miAABearbeiten
      '
      Me.cmstProjekt_miAABearbeiten.Image = My.Resources.Resources.Group_Write_24
      Me.cmstProjekt_miAABearbeiten.Name = "cmstProjekt_miAABearbeiten"
      Me.cmstProjekt_miAABearbeiten.Size = New System.Drawing.Size(233, 22)
      Me.cmstProjekt_miAABearbeiten.Text = "Bearbeiten alternative Adresse"
      '
      'cmstProjekt_miAALoeschen
      '
      Me.cmstProjekt_miAALoeschen.Image = My.Resources.Resources.Erase_Delete
      Me.cmstProjekt_miAALoeschen.Name = "cmstProjekt_miAALoeschen"
      Me.cmstProjekt_miAALoeschen.Size = New System.Drawing.Size(233, 22)
      Me.cmstProjekt_miAALoeschen.Text = "Eintrag löschen"
      '
      'panProjektLeiter
      '
      Me.panProjektLeiter.Controls.Add(Me.gbProjektleiter)
      Me.panProjektLeiter.Dock = System.Windows.Forms.DockStyle.Bottom
      Me.panProjektLeiter.Location = New System.Drawing.Point(5, 233)
      Me.panProjektLeiter.Name = "panProjektLeiter"
      Me.panProjektLeiter.Size = New System.Drawing.Size(239, 47)
      Me.panProjektLeiter.TabIndex = 0
      '
      'gbProjektleiter
      '
      Me.gbProjektleiter.Controls.Add(Me.panProjektleiter2)
      Me.gbProjektleiter.Dock = System.Windows.Forms.DockStyle.Fill
      Me.gbProjektleiter.Location = New System.Drawing.Point(0, 0)
      Me.gbProjektleiter.Name = "gbProjektleiter"
      Me.gbProjektleiter.Padding = New System.Windows.Forms.Padding(5)
      Me.gbProjektleiter.Size = New System.Drawing.Size(239, 47)
      Me.gbProjektleiter.TabIndex = 0
      Me.gbProjektleiter.TabStop = False
      Me.gbProjektleiter.Text = "Projektleiter(in)"
      '
      'panProjektleiter2
      '
      Me.panProjektleiter2.BackColor = System.Drawing.SystemColors.Control
      Me.panProjektleiter2.Controls.Add(Me._lblProjektleiter)
      Me.panProjektleiter2.Dock = System.Windows.Forms.DockStyle.Fill
      Me.panProjektleiter2.Location = New System.Drawing.Point(5, 18)
      Me.panProjektleiter2.Name = "panProjektleiter2"
      Me.panProjektleiter2.Padding = New System.Windows.Forms.Padding(3)
      Me.panProjektleiter2.Size = New System.Drawing.Size(229, 24)
      Me.panProjektleiter2.TabIndex = 0
      '
      '_lblProjektleiter
      '
      Me._lblProjektleiter.AutoSize = True
      Me._lblProjektleiter.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me._lblProjektleiter.Location = New System.Drawing.Point(8, 7)
      Me._lblProjektleiter.Name = "_lblProjektleiter"
      Me._lblProjektleiter.Size = New System.Drawing.Size(0, 15)
      Me._lblProjektleiter.TabIndex = 4
      '
      'gbProjektbeschreibung
      '
      Me.gbProjektbeschreibung.Controls.Add(Me.rtbProjektbeschreibung)
      Me.gbProjektbeschreibung.Dock = System.Windows.Forms.DockStyle.Fill
      Me.gbProjektbeschreibung.Location = New System.Drawing.Point(0, 0)
      Me.gbProjektbeschreibung.Name = "gbProjektbeschreibung"
      Me.gbProjektbeschreibung.Padding = New System.Windows.Forms.Padding(7)
      Me.gbProjektbeschreibung.Size = New System.Drawing.Size(350, 285)
      Me.gbProjektbeschreibung.TabIndex = 0
      Me.gbProjektbeschreibung.TabStop = False
      Me.gbProjektbeschreibung.Text = "Projekt-Beschreibung  (Aus den alternativen Adressen)"
      '
      'rtbProjektbeschreibung
      '
      Me.rtbProjektbeschreibung.BorderStyle = System.Windows.Forms.BorderStyle.None
      Me.rtbProjektbeschreibung.Dock = System.Windows.Forms.DockStyle.Fill
      Me.rtbProjektbeschreibung.Enabled = False
      Me.rtbProjektbeschreibung.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.rtbProjektbeschreibung.Location = New System.Drawing.Point(7, 20)
      Me.rtbProjektbeschreibung.MaxLength = 0
      Me.rtbProjektbeschreibung.Name = "rtbProjektbeschreibung"
      Me.rtbProjektbeschreibung.ReadOnly = True
      Me.rtbProjektbeschreibung.Size = New System.Drawing.Size(336, 258)
      Me.rtbProjektbeschreibung.TabIndex = 0
      Me.rtbProjektbeschreibung.Text = ""
      '
      'gbProjektzusatz
      '
      Me.gbProjektzusatz.Controls.Add(Me.rtbProjektZusatzinfo)
      Me.gbProjektzusatz.Dock = System.Windows.Forms.DockStyle.Fill
      Me.gbProjektzusatz.Location = New System.Drawing.Point(0, 5)
      Me.gbProjektzusatz.Name = "gbProjektzusatz"
      Me.gbProjektzusatz.Padding = New System.Windows.Forms.Padding(7)
      Me.gbProjektzusatz.Size = New System.Drawing.Size(603, 158)
      Me.gbProjektzusatz.TabIndex = 0
      Me.gbProjektzusatz.TabStop = False
      Me.gbProjektzusatz.Text = "Zusatzinfos zum Projekt"
      '
      'rtbProjektZusatzinfo
      '
      Me.rtbProjektZusatzinfo.BorderStyle = System.Windows.Forms.BorderStyle.None
      Me.rtbProjektZusatzinfo.Dock = System.Windows.Forms.DockStyle.Fill
      Me.rtbProjektZusatzinfo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.rtbProjektZusatzinfo.Location = New System.Drawing.Point(7, 20)
      Me.rtbProjektZusatzinfo.Name = "rtbProjektZusatzinfo"
      Me.rtbProjektZusatzinfo.Size = New System.Drawing.Size(589, 131)
      Me.rtbProjektZusatzinfo.TabIndex = 0
      Me.rtbProjektZusatzinfo.Text = ""
      '
      'tpBemerkungen
      '
      Me.tpBemerkungen.Controls.Add(Me.gbBemerkungen)
      Me.tpBemerkungen.Location = New System.Drawing.Point(4, 22)
      Me.tpBemerkungen.Name = "tpBemerkungen"
      Me.tpBemerkungen.Padding = New System.Windows.Forms.Padding(3)
      Me.tpBemerkungen.Size = New System.Drawing.Size(619, 486)
      Me.tpBemerkungen.TabIndex = 3
      Me.tpBemerkungen.Text = "Bemerkungen"
      Me.tpBemerkungen.UseVisualStyleBackColor = True
      '
      'gbBemerkungen
      '
      Me.gbBemerkungen.Controls.Add(Me._10txbBemerkung)
      Me.gbBemerkungen.Dock = System.Windows.Forms.DockStyle.Fill
      Me.gbBemerkungen.Location = New System.Drawing.Point(3, 3)
      Me.gbBemerkungen.Name = "gbBemerkungen"
      Me.gbBemerkungen.Padding = New System.Windows.Forms.Padding(5)
      Me.gbBemerkungen.Size = New System.Drawing.Size(613, 480)
      Me.gbBemerkungen.TabIndex = 0
      Me.gbBemerkungen.TabStop = False
      Me.gbBemerkungen.Text = "Allgemeine Bemerkungen zum Dokument"
      '
      '_10txbBemerkung
      '
      Me._10txbBemerkung.Dock = System.Windows.Forms.DockStyle.Fill
      Me._10txbBemerkung.Location = New System.Drawing.Point(5, 18)
      Me._10txbBemerkung.MaxLength = 0
      Me._10txbBemerkung.Multiline = True
      Me._10txbBemerkung.Name = "_10txbBemerkung"
      Me._10txbBemerkung.Size = New System.Drawing.Size(603, 457)
      Me._10txbBemerkung.TabIndex = 0
      '
      'panGrossschrift
      '
      Me.panGrossschrift.BackColor = System.Drawing.Color.LightSteelBlue
      Me.panGrossschrift.Dock = System.Windows.Forms.DockStyle.Top
      Me.panGrossschrift.Location = New System.Drawing.Point(0, 0)
      Me.panGrossschrift.Name = "panGrossschrift"
      Me.panGrossschrift.Size = New System.Drawing.Size(892, 22)
      Me.panGrossschrift.TabIndex = 2
      '
      'panPreise
      '
      Me.panPreise.BackColor = System.Drawing.Color.LightSteelBlue
      Me.panPreise.Controls.Add(Me.scPreise__Links_Rechts)
      Me.panPreise.Dock = System.Windows.Forms.DockStyle.Bottom
      Me.panPreise.Location = New System.Drawing.Point(0, 544)
      Me.panPreise.Name = "panPreise"
      Me.panPreise.Size = New System.Drawing.Size(892, 42)
      Me.panPreise.TabIndex = 1
      '
      'scPreise__Links_Rechts
      '
      Me.scPreise__Links_Rechts.Dock = System.Windows.Forms.DockStyle.Fill
      Me.scPreise__Links_Rechts.Location = New System.Drawing.Point(0, 0)
      Me.scPreise__Links_Rechts.Name = "scPreise__Links_Rechts"
      '
      'scPreise__Links_Rechts.Panel1
      '
      Me.scPreise__Links_Rechts.Panel1.Controls.Add(Me.scPreise__Leer_HalbeSteuer)
      '
      'scPreise__Links_Rechts.Panel2
      '
      Me.scPreise__Links_Rechts.Panel2.Controls.Add(Me.scPreise__VolleSteuer_Gesamtbetrag)
      Me.scPreise__Links_Rechts.Size = New System.Drawing.Size(892, 42)
      Me.scPreise__Links_Rechts.SplitterDistance = 422
      Me.scPreise__Links_Rechts.TabIndex = 0
      Me.scPreise__Links_Rechts.TabStop = False
      '
      'scPreise__Leer_HalbeSteuer
      '
      Me.scPreise__Leer_HalbeSteuer.Dock = System.Windows.Forms.DockStyle.Fill
      Me.scPreise__Leer_HalbeSteuer.Location = New System.Drawing.Point(0, 0)
      Me.scPreise__Leer_HalbeSteuer.Name = "scPreise__Leer_HalbeSteuer"
      '
      'scPreise__Leer_HalbeSteuer.Panel1
      '
      Me.scPreise__Leer_HalbeSteuer.Panel1.Controls.Add(Me._03nbFrei)
      '
      'scPreise__Leer_HalbeSteuer.Panel2
      '
      Me.scPreise__Leer_HalbeSteuer.Panel2.Controls.Add(Me.scPreise__Umsatz_HalbeSteuer)
      Me.scPreise__Leer_HalbeSteuer.Size = New System.Drawing.Size(422, 42)
      Me.scPreise__Leer_HalbeSteuer.SplitterDistance = 105
      Me.scPreise__Leer_HalbeSteuer.TabIndex = 0
      Me.scPreise__Leer_HalbeSteuer.TabStop = False
      '
      '_03nbFrei
      '
      Me._03nbFrei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me._03nbFrei.CalculateExact = False
      Me._03nbFrei.Decimale = 2
      Me._03nbFrei.Enabled = False
      Me._03nbFrei.ErrorColor = System.Drawing.Color.Empty
      Me._03nbFrei.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
      Me._03nbFrei.ErrorMsg = "Eingabe fehlerhaft"
      Me._03nbFrei.ErrorMsgPart = "Eingabe zurücksetzen?"
      Me._03nbFrei.ErrorMsgTitle = "NumericBox"
      Me._03nbFrei.ErrorNegativMsg = Nothing
      Me._03nbFrei.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me._03nbFrei.Location = New System.Drawing.Point(3, 17)
      Me._03nbFrei.MaximumValue = 0
      Me._03nbFrei.MinimumValue = 0
      Me._03nbFrei.Name = "_03nbFrei"
      Me._03nbFrei.NegativColor = System.Drawing.Color.Empty
      Me._03nbFrei.NegativValue = False
      Me._03nbFrei.NumValue = 0
      Me._03nbFrei.ReadOnly = True
      Me._03nbFrei.Size = New System.Drawing.Size(100, 21)
      Me._03nbFrei.TabIndex = 8
      Me._03nbFrei.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
      Me._03nbFrei.ToolTip = Nothing
      '
      'scPreise__Umsatz_HalbeSteuer
      '
      Me.scPreise__Umsatz_HalbeSteuer.Dock = System.Windows.Forms.DockStyle.Fill
      Me.scPreise__Umsatz_HalbeSteuer.Location = New System.Drawing.Point(0, 0)
      Me.scPreise__Umsatz_HalbeSteuer.Name = "scPreise__Umsatz_HalbeSteuer"
      '
      'scPreise__Umsatz_HalbeSteuer.Panel1
      '
      Me.scPreise__Umsatz_HalbeSteuer.Panel1.Controls.Add(Me._03nbUmsatz)
      Me.scPreise__Umsatz_HalbeSteuer.Panel1.Controls.Add(Me._lblUmsatz)
      '
      'scPreise__Umsatz_HalbeSteuer.Panel2
      '
      Me.scPreise__Umsatz_HalbeSteuer.Panel2.Controls.Add(Me._03nbUmsatzsteuerES)
      Me.scPreise__Umsatz_HalbeSteuer.Panel2.Controls.Add(Me._lblHalbeMwst)
      Me.scPreise__Umsatz_HalbeSteuer.Size = New System.Drawing.Size(313, 42)
      Me.scPreise__Umsatz_HalbeSteuer.SplitterDistance = 159
      Me.scPreise__Umsatz_HalbeSteuer.TabIndex = 0
      Me.scPreise__Umsatz_HalbeSteuer.TabStop = False
      '
      '_03nbUmsatz
      '
      Me._03nbUmsatz.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me._03nbUmsatz.CalculateExact = False
      Me._03nbUmsatz.Decimale = 4
      Me._03nbUmsatz.Enabled = False
      Me._03nbUmsatz.ErrorColor = System.Drawing.Color.Empty
      Me._03nbUmsatz.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
      Me._03nbUmsatz.ErrorMsg = "Eingabe fehlerhaft"
      Me._03nbUmsatz.ErrorMsgPart = "Eingabe zurücksetzen?"
      Me._03nbUmsatz.ErrorMsgTitle = "NumericBox"
      Me._03nbUmsatz.ErrorNegativMsg = Nothing
      Me._03nbUmsatz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me._03nbUmsatz.Location = New System.Drawing.Point(0, 17)
      Me._03nbUmsatz.MaximumValue = 0
      Me._03nbUmsatz.MinimumValue = 0
      Me._03nbUmsatz.Name = "_03nbUmsatz"
      Me._03nbUmsatz.NegativColor = System.Drawing.Color.Empty
      Me._03nbUmsatz.NegativValue = False
      Me._03nbUmsatz.NumValue = 0
      Me._03nbUmsatz.ReadOnly = True
      Me._03nbUmsatz.Size = New System.Drawing.Size(158, 21)
      Me._03nbUmsatz.TabIndex = 9
      Me._03nbUmsatz.Text = "0,0000"
      Me._03nbUmsatz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
      Me._03nbUmsatz.ToolTip = Nothing
      Me._03nbUmsatz.WordWrap = False
      '
      '_lblUmsatz
      '
      Me._lblUmsatz.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me._lblUmsatz.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me._lblUmsatz.Location = New System.Drawing.Point(2, 0)
      Me._lblUmsatz.Name = "_lblUmsatz"
      Me._lblUmsatz.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me._lblUmsatz.Size = New System.Drawing.Size(155, 14)
      Me._lblUmsatz.TabIndex = 8
      Me._lblUmsatz.Text = "Umsatz  (Netto)"
      Me._lblUmsatz.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      '_03nbUmsatzsteuerES
      '
      Me._03nbUmsatzsteuerES.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me._03nbUmsatzsteuerES.CalculateExact = False
      Me._03nbUmsatzsteuerES.Decimale = 2
      Me._03nbUmsatzsteuerES.Enabled = False
      Me._03nbUmsatzsteuerES.ErrorColor = System.Drawing.Color.Empty
      Me._03nbUmsatzsteuerES.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
      Me._03nbUmsatzsteuerES.ErrorMsg = "Eingabe fehlerhaft"
      Me._03nbUmsatzsteuerES.ErrorMsgPart = "Eingabe zurücksetzen?"
      Me._03nbUmsatzsteuerES.ErrorMsgTitle = "NumericBox"
      Me._03nbUmsatzsteuerES.ErrorNegativMsg = Nothing
      Me._03nbUmsatzsteuerES.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me._03nbUmsatzsteuerES.Location = New System.Drawing.Point(0, 17)
      Me._03nbUmsatzsteuerES.MaximumValue = 0
      Me._03nbUmsatzsteuerES.MinimumValue = 0
      Me._03nbUmsatzsteuerES.Name = "_03nbUmsatzsteuerES"
      Me._03nbUmsatzsteuerES.NegativColor = System.Drawing.Color.Empty
      Me._03nbUmsatzsteuerES.NegativValue = False
      Me._03nbUmsatzsteuerES.NumValue = 0
      Me._03nbUmsatzsteuerES.ReadOnly = True
      Me._03nbUmsatzsteuerES.Size = New System.Drawing.Size(150, 21)
      Me._03nbUmsatzsteuerES.TabIndex = 7
      Me._03nbUmsatzsteuerES.Text = "0,00"
      Me._03nbUmsatzsteuerES.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
      Me._03nbUmsatzsteuerES.ToolTip = Nothing
      '
      '_lblHalbeMwst
      '
      Me._lblHalbeMwst.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me._lblHalbeMwst.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me._lblHalbeMwst.Location = New System.Drawing.Point(0, 0)
      Me._lblHalbeMwst.Name = "_lblHalbeMwst"
      Me._lblHalbeMwst.Size = New System.Drawing.Size(149, 14)
      Me._lblHalbeMwst.TabIndex = 6
      Me._lblHalbeMwst.Text = "Mwst. 7,0 %"
      Me._lblHalbeMwst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'scPreise__VolleSteuer_Gesamtbetrag
      '
      Me.scPreise__VolleSteuer_Gesamtbetrag.Dock = System.Windows.Forms.DockStyle.Fill
      Me.scPreise__VolleSteuer_Gesamtbetrag.Location = New System.Drawing.Point(0, 0)
      Me.scPreise__VolleSteuer_Gesamtbetrag.Name = "scPreise__VolleSteuer_Gesamtbetrag"
      '
      'scPreise__VolleSteuer_Gesamtbetrag.Panel1
      '
      Me.scPreise__VolleSteuer_Gesamtbetrag.Panel1.Controls.Add(Me.scPreise__VolleSteuer_SummenRabatt)
      '
      'scPreise__VolleSteuer_Gesamtbetrag.Panel2
      '
      Me.scPreise__VolleSteuer_Gesamtbetrag.Panel2.Controls.Add(Me.scPreise__RA_GesamtSumme)
      Me.scPreise__VolleSteuer_Gesamtbetrag.Size = New System.Drawing.Size(466, 42)
      Me.scPreise__VolleSteuer_Gesamtbetrag.SplitterDistance = 248
      Me.scPreise__VolleSteuer_Gesamtbetrag.TabIndex = 0
      Me.scPreise__VolleSteuer_Gesamtbetrag.TabStop = False
      '
      'scPreise__VolleSteuer_SummenRabatt
      '
      Me.scPreise__VolleSteuer_SummenRabatt.Dock = System.Windows.Forms.DockStyle.Fill
      Me.scPreise__VolleSteuer_SummenRabatt.Location = New System.Drawing.Point(0, 0)
      Me.scPreise__VolleSteuer_SummenRabatt.Name = "scPreise__VolleSteuer_SummenRabatt"
      '
      'scPreise__VolleSteuer_SummenRabatt.Panel1
      '
      Me.scPreise__VolleSteuer_SummenRabatt.Panel1.Controls.Add(Me._03nbUmsatzsteuerNS)
      Me.scPreise__VolleSteuer_SummenRabatt.Panel1.Controls.Add(Me._lblVolleMwst)
      '
      'scPreise__VolleSteuer_SummenRabatt.Panel2
      '
      Me.scPreise__VolleSteuer_SummenRabatt.Panel2.Controls.Add(Me._03nbSummenRabatt)
      Me.scPreise__VolleSteuer_SummenRabatt.Panel2.Controls.Add(Me._lblSummenRabatt)
      Me.scPreise__VolleSteuer_SummenRabatt.Size = New System.Drawing.Size(248, 42)
      Me.scPreise__VolleSteuer_SummenRabatt.SplitterDistance = 122
      Me.scPreise__VolleSteuer_SummenRabatt.TabIndex = 21
      '
      '_03nbUmsatzsteuerNS
      '
      Me._03nbUmsatzsteuerNS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me._03nbUmsatzsteuerNS.CalculateExact = False
      Me._03nbUmsatzsteuerNS.Decimale = 2
      Me._03nbUmsatzsteuerNS.Enabled = False
      Me._03nbUmsatzsteuerNS.ErrorColor = System.Drawing.Color.Empty
      Me._03nbUmsatzsteuerNS.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
      Me._03nbUmsatzsteuerNS.ErrorMsg = "Eingabe fehlerhaft"
      Me._03nbUmsatzsteuerNS.ErrorMsgPart = "Eingabe zurücksetzen?"
      Me._03nbUmsatzsteuerNS.ErrorMsgTitle = "NumericBox"
      Me._03nbUmsatzsteuerNS.ErrorNegativMsg = Nothing
      Me._03nbUmsatzsteuerNS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me._03nbUmsatzsteuerNS.Location = New System.Drawing.Point(0, 17)
      Me._03nbUmsatzsteuerNS.MaximumValue = 0
      Me._03nbUmsatzsteuerNS.MinimumValue = 0
      Me._03nbUmsatzsteuerNS.Name = "_03nbUmsatzsteuerNS"
      Me._03nbUmsatzsteuerNS.NegativColor = System.Drawing.Color.Empty
      Me._03nbUmsatzsteuerNS.NegativValue = False
      Me._03nbUmsatzsteuerNS.NumValue = 0
      Me._03nbUmsatzsteuerNS.ReadOnly = True
      Me._03nbUmsatzsteuerNS.Size = New System.Drawing.Size(122, 21)
      Me._03nbUmsatzsteuerNS.TabIndex = 9
      Me._03nbUmsatzsteuerNS.Text = "0,00"
      Me._03nbUmsatzsteuerNS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
      Me._03nbUmsatzsteuerNS.ToolTip = Nothing
      '
      '_lblVolleMwst
      '
      Me._lblVolleMwst.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me._lblVolleMwst.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me._lblVolleMwst.Location = New System.Drawing.Point(3, 0)
      Me._lblVolleMwst.Name = "_lblVolleMwst"
      Me._lblVolleMwst.Size = New System.Drawing.Size(121, 14)
      Me._lblVolleMwst.TabIndex = 8
      Me._lblVolleMwst.Text = "Mwst. 19,0 %"
      Me._lblVolleMwst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      '_03nbSummenRabatt
      '
      Me._03nbSummenRabatt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me._03nbSummenRabatt.CalculateExact = False
      Me._03nbSummenRabatt.Decimale = 2
      Me._03nbSummenRabatt.ErrorColor = System.Drawing.Color.Empty
      Me._03nbSummenRabatt.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
      Me._03nbSummenRabatt.ErrorMsg = "Eingabe fehlerhaft"
      Me._03nbSummenRabatt.ErrorMsgPart = "Eingabe zurücksetzen?"
      Me._03nbSummenRabatt.ErrorMsgTitle = "NumericBox"
      Me._03nbSummenRabatt.ErrorNegativMsg = Nothing
      Me._03nbSummenRabatt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me._03nbSummenRabatt.Location = New System.Drawing.Point(0, 17)
      Me._03nbSummenRabatt.MaximumValue = 0
      Me._03nbSummenRabatt.MinimumValue = 0
      Me._03nbSummenRabatt.Name = "_03nbSummenRabatt"
      Me._03nbSummenRabatt.NegativColor = System.Drawing.Color.Empty
      Me._03nbSummenRabatt.NegativValue = True
      Me._03nbSummenRabatt.NumValue = 0
      Me._03nbSummenRabatt.Size = New System.Drawing.Size(122, 21)
      Me._03nbSummenRabatt.TabIndex = 11
      Me._03nbSummenRabatt.Text = "0,00"
      Me._03nbSummenRabatt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
      Me._03nbSummenRabatt.ToolTip = Nothing
      '
      '_lblSummenRabatt
      '
      Me._lblSummenRabatt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me._lblSummenRabatt.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me._lblSummenRabatt.Location = New System.Drawing.Point(0, 0)
      Me._lblSummenRabatt.Name = "_lblSummenRabatt"
      Me._lblSummenRabatt.Size = New System.Drawing.Size(120, 14)
      Me._lblSummenRabatt.TabIndex = 10
      Me._lblSummenRabatt.Text = "Rabatt (Brutto)"
      Me._lblSummenRabatt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'scPreise__RA_GesamtSumme
      '
      Me.scPreise__RA_GesamtSumme.Dock = System.Windows.Forms.DockStyle.Fill
      Me.scPreise__RA_GesamtSumme.Location = New System.Drawing.Point(0, 0)
      Me.scPreise__RA_GesamtSumme.Name = "scPreise__RA_GesamtSumme"
      '
      'scPreise__RA_GesamtSumme.Panel1
      '
      Me.scPreise__RA_GesamtSumme.Panel1.Controls.Add(Me.cbRabattArt)
      '
      'scPreise__RA_GesamtSumme.Panel2
      '
      Me.scPreise__RA_GesamtSumme.Panel2.Controls.Add(Me._04nbGesamtUmsatz)
      Me.scPreise__RA_GesamtSumme.Panel2.Controls.Add(Me._lblGesamtsumme)
      Me.scPreise__RA_GesamtSumme.Size = New System.Drawing.Size(214, 42)
      Me.scPreise__RA_GesamtSumme.SplitterDistance = 101
      Me.scPreise__RA_GesamtSumme.TabIndex = 0
      Me.scPreise__RA_GesamtSumme.TabStop = False
      '
      'cbRabattArt
      '
      Me.cbRabattArt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.cbRabattArt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.cbRabattArt.Enabled = False
      Me.cbRabattArt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.cbRabattArt.FormattingEnabled = True
      Me.cbRabattArt.Items.AddRange(New Object() {"Nein", "Ja"})
      Me.cbRabattArt.Location = New System.Drawing.Point(0, 17)
      Me.cbRabattArt.Name = "cbRabattArt"
      Me.cbRabattArt.Size = New System.Drawing.Size(101, 22)
      Me.cbRabattArt.TabIndex = 17
      '
      '_04nbGesamtUmsatz
      '
      Me._04nbGesamtUmsatz.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me._04nbGesamtUmsatz.CalculateExact = True
      Me._04nbGesamtUmsatz.Decimale = 2
      Me._04nbGesamtUmsatz.Enabled = False
      Me._04nbGesamtUmsatz.ErrorColor = System.Drawing.Color.Empty
      Me._04nbGesamtUmsatz.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
      Me._04nbGesamtUmsatz.ErrorMsg = "Eingabe fehlerhaft"
      Me._04nbGesamtUmsatz.ErrorMsgPart = "Eingabe zurücksetzen?"
      Me._04nbGesamtUmsatz.ErrorMsgTitle = "NumericBox"
      Me._04nbGesamtUmsatz.ErrorNegativMsg = Nothing
      Me._04nbGesamtUmsatz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me._04nbGesamtUmsatz.Location = New System.Drawing.Point(0, 17)
      Me._04nbGesamtUmsatz.MaximumValue = 0
      Me._04nbGesamtUmsatz.MinimumValue = 0
      Me._04nbGesamtUmsatz.Name = "_04nbGesamtUmsatz"
      Me._04nbGesamtUmsatz.NegativColor = System.Drawing.Color.Red
      Me._04nbGesamtUmsatz.NegativValue = True
      Me._04nbGesamtUmsatz.NumValue = 0
      Me._04nbGesamtUmsatz.Size = New System.Drawing.Size(107, 21)
      Me._04nbGesamtUmsatz.TabIndex = 13
      Me._04nbGesamtUmsatz.Text = "0,00"
      Me._04nbGesamtUmsatz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
      Me._04nbGesamtUmsatz.ToolTip = Nothing
      Me._04nbGesamtUmsatz.WordWrap = False
      '
      '_lblGesamtsumme
      '
      Me._lblGesamtsumme.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me._lblGesamtsumme.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me._lblGesamtsumme.Location = New System.Drawing.Point(1, 0)
      Me._lblGesamtsumme.Name = "_lblGesamtsumme"
      Me._lblGesamtsumme.Size = New System.Drawing.Size(107, 16)
      Me._lblGesamtsumme.TabIndex = 12
      Me._lblGesamtsumme.Text = "Gesamtsumme"
      Me._lblGesamtsumme.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'panMeldungen
      '
      Me.panMeldungen.Controls.Add(Me._lblSkontoText)
      Me.panMeldungen.Dock = System.Windows.Forms.DockStyle.Bottom
      Me.panMeldungen.Location = New System.Drawing.Point(0, 586)
      Me.panMeldungen.Name = "panMeldungen"
      Me.panMeldungen.Size = New System.Drawing.Size(892, 22)
      Me.panMeldungen.TabIndex = 0
      '
      '_lblSkontoText
      '
      Me._lblSkontoText.AutoSize = True
      Me._lblSkontoText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me._lblSkontoText.Location = New System.Drawing.Point(3, 3)
      Me._lblSkontoText.Name = "_lblSkontoText"
      Me._lblSkontoText.Size = New System.Drawing.Size(120, 15)
      Me._lblSkontoText.TabIndex = 0
      Me._lblSkontoText.Text = "Kein Skonto gewährt"
      '
      'panFuss
      '
      Me.panFuss.BackColor = System.Drawing.Color.LightSteelBlue
      Me.panFuss.Controls.Add(Me.btnBearbeiten)
      Me.panFuss.Controls.Add(Me.btnDruckansicht)
      Me.panFuss.Controls.Add(Me.btnOK)
      Me.panFuss.Controls.Add(Me.btnAbbrechen)
      Me.panFuss.Dock = System.Windows.Forms.DockStyle.Bottom
      Me.panFuss.Location = New System.Drawing.Point(0, 712)
      Me.panFuss.Name = "panFuss"
      Me.panFuss.Size = New System.Drawing.Size(892, 29)
      Me.panFuss.TabIndex = 1
      '
      'btnBearbeiten
      '
      Me.btnBearbeiten.Anchor = System.Windows.Forms.AnchorStyles.Left
      Me.btnBearbeiten.Enabled = False
      Me.btnBearbeiten.Location = New System.Drawing.Point(127, 2)
      Me.btnBearbeiten.Name = "btnBearbeiten"
      Me.btnBearbeiten.Size = New System.Drawing.Size(92, 26)
      Me.btnBearbeiten.TabIndex = 33
      Me.btnBearbeiten.TabStop = False
      Me.btnBearbeiten.Text = "Bearbeiten"
      Me.btnBearbeiten.UseVisualStyleBackColor = True
      Me.btnBearbeiten.Visible = False
      '
      'btnDruckansicht
      '
      Me.btnDruckansicht.Anchor = System.Windows.Forms.AnchorStyles.Left
      Me.btnDruckansicht.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
      Me.btnDruckansicht.Location = New System.Drawing.Point(6, 2)
      Me.btnDruckansicht.Name = "btnDruckansicht"
      Me.btnDruckansicht.Size = New System.Drawing.Size(115, 26)
      Me.btnDruckansicht.TabIndex = 30
      Me.btnDruckansicht.TabStop = False
      Me.btnDruckansicht.Text = "Drucken / Ansicht"
      Me.btnDruckansicht.UseVisualStyleBackColor = True
      '
      'btnOK
      '
      Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.btnOK.Location = New System.Drawing.Point(812, 2)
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
      Me.btnAbbrechen.Location = New System.Drawing.Point(733, 2)
      Me.btnAbbrechen.Name = "btnAbbrechen"
      Me.btnAbbrechen.Size = New System.Drawing.Size(76, 26)
      Me.btnAbbrechen.TabIndex = 31
      Me.btnAbbrechen.TabStop = False
      Me.btnAbbrechen.Text = "Abbrechen"
      Me.btnAbbrechen.UseVisualStyleBackColor = True
      '
      'panKopf
      '
      Me.panKopf.Controls.Add(Me.scKopf__Links_Rechts)
      Me.panKopf.Dock = System.Windows.Forms.DockStyle.Top
      Me.panKopf.Location = New System.Drawing.Point(0, 0)
      Me.panKopf.Margin = New System.Windows.Forms.Padding(0)
      Me.panKopf.Name = "panKopf"
      Me.panKopf.Size = New System.Drawing.Size(892, 98)
      Me.panKopf.TabIndex = 0
      '
      'scKopf__Links_Rechts
      '
      Me.scKopf__Links_Rechts.Dock = System.Windows.Forms.DockStyle.Fill
      Me.scKopf__Links_Rechts.Location = New System.Drawing.Point(0, 0)
      Me.scKopf__Links_Rechts.Name = "scKopf__Links_Rechts"
      '
      'scKopf__Links_Rechts.Panel1
      '
      Me.scKopf__Links_Rechts.Panel1.Controls.Add(Me.panBuchungsart)
      Me.scKopf__Links_Rechts.Panel1.Controls.Add(Me.scKopf__DokNr_MatchCode)
      Me.scKopf__Links_Rechts.Panel1.Padding = New System.Windows.Forms.Padding(3)
      '
      'scKopf__Links_Rechts.Panel2
      '
      Me.scKopf__Links_Rechts.Panel2.Controls.Add(Me.gbKlassifikation)
      Me.scKopf__Links_Rechts.Panel2.Padding = New System.Windows.Forms.Padding(3)
      Me.scKopf__Links_Rechts.Size = New System.Drawing.Size(892, 98)
      Me.scKopf__Links_Rechts.SplitterDistance = 248
      Me.scKopf__Links_Rechts.TabIndex = 0
      Me.scKopf__Links_Rechts.TabStop = False
      '
      'panBuchungsart
      '
      Me.panBuchungsart.Controls.Add(Me._lblBuchungsArt)
      Me.panBuchungsart.Dock = System.Windows.Forms.DockStyle.Bottom
      Me.panBuchungsart.Location = New System.Drawing.Point(3, 64)
      Me.panBuchungsart.Name = "panBuchungsart"
      Me.panBuchungsart.Size = New System.Drawing.Size(242, 31)
      Me.panBuchungsart.TabIndex = 1
      '
      '_lblBuchungsArt
      '
      Me._lblBuchungsArt.AutoSize = True
      Me._lblBuchungsArt.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me._lblBuchungsArt.Location = New System.Drawing.Point(4, 5)
      Me._lblBuchungsArt.Name = "_lblBuchungsArt"
      Me._lblBuchungsArt.Size = New System.Drawing.Size(189, 22)
      Me._lblBuchungsArt.TabIndex = 0
      Me._lblBuchungsArt.Text = "Vorläufige Bestellung"
      '
      'scKopf__DokNr_MatchCode
      '
      Me.scKopf__DokNr_MatchCode.Dock = System.Windows.Forms.DockStyle.Top
      Me.scKopf__DokNr_MatchCode.Location = New System.Drawing.Point(3, 3)
      Me.scKopf__DokNr_MatchCode.Name = "scKopf__DokNr_MatchCode"
      '
      'scKopf__DokNr_MatchCode.Panel1
      '
      Me.scKopf__DokNr_MatchCode.Panel1.Controls.Add(Me.gbDokumentenNummer)
      Me.scKopf__DokNr_MatchCode.Panel1.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
      '
      'scKopf__DokNr_MatchCode.Panel2
      '
      Me.scKopf__DokNr_MatchCode.Panel2.Controls.Add(Me.gbMatchCode)
      Me.scKopf__DokNr_MatchCode.Size = New System.Drawing.Size(242, 58)
      Me.scKopf__DokNr_MatchCode.SplitterDistance = 114
      Me.scKopf__DokNr_MatchCode.TabIndex = 0
      Me.scKopf__DokNr_MatchCode.TabStop = False
      '
      'gbDokumentenNummer
      '
      Me.gbDokumentenNummer.Controls.Add(Me._01txbBuchungsNummer)
      Me.gbDokumentenNummer.Dock = System.Windows.Forms.DockStyle.Fill
      Me.gbDokumentenNummer.Location = New System.Drawing.Point(3, 0)
      Me.gbDokumentenNummer.Name = "gbDokumentenNummer"
      Me.gbDokumentenNummer.Size = New System.Drawing.Size(108, 58)
      Me.gbDokumentenNummer.TabIndex = 0
      Me.gbDokumentenNummer.TabStop = False
      Me.gbDokumentenNummer.Text = "Buchungs-Nummer "
      '
      '_01txbBuchungsNummer
      '
      Me._01txbBuchungsNummer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me._01txbBuchungsNummer.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me._01txbBuchungsNummer.Location = New System.Drawing.Point(6, 17)
      Me._01txbBuchungsNummer.MaxLength = 30
      Me._01txbBuchungsNummer.Name = "_01txbBuchungsNummer"
      Me._01txbBuchungsNummer.Size = New System.Drawing.Size(98, 31)
      Me._01txbBuchungsNummer.TabIndex = 1
      '
      'gbMatchCode
      '
      Me.gbMatchCode.Controls.Add(Me._01txbMatchCode)
      Me.gbMatchCode.Dock = System.Windows.Forms.DockStyle.Fill
      Me.gbMatchCode.Location = New System.Drawing.Point(0, 0)
      Me.gbMatchCode.Name = "gbMatchCode"
      Me.gbMatchCode.Size = New System.Drawing.Size(124, 58)
      Me.gbMatchCode.TabIndex = 0
      Me.gbMatchCode.TabStop = False
      Me.gbMatchCode.Text = "MatchCode"
      '
      '_01txbMatchCode
      '
      Me._01txbMatchCode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me._01txbMatchCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me._01txbMatchCode.Location = New System.Drawing.Point(6, 17)
      Me._01txbMatchCode.MaxLength = 30
      Me._01txbMatchCode.Name = "_01txbMatchCode"
      Me._01txbMatchCode.Size = New System.Drawing.Size(114, 31)
      Me._01txbMatchCode.TabIndex = 2
      '
      'gbKlassifikation
      '
      Me.gbKlassifikation.Controls.Add(Me.scKopf__Summenbild_Frei)
      Me.gbKlassifikation.Dock = System.Windows.Forms.DockStyle.Fill
      Me.gbKlassifikation.Location = New System.Drawing.Point(3, 3)
      Me.gbKlassifikation.Name = "gbKlassifikation"
      Me.gbKlassifikation.Padding = New System.Windows.Forms.Padding(2)
      Me.gbKlassifikation.Size = New System.Drawing.Size(634, 92)
      Me.gbKlassifikation.TabIndex = 0
      Me.gbKlassifikation.TabStop = False
      Me.gbKlassifikation.Text = "Klassifikation"
      '
      'scKopf__Summenbild_Frei
      '
      Me.scKopf__Summenbild_Frei.Dock = System.Windows.Forms.DockStyle.Fill
      Me.scKopf__Summenbild_Frei.Location = New System.Drawing.Point(2, 15)
      Me.scKopf__Summenbild_Frei.Margin = New System.Windows.Forms.Padding(0)
      Me.scKopf__Summenbild_Frei.Name = "scKopf__Summenbild_Frei"
      '
      'scKopf__Summenbild_Frei.Panel1
      '
      Me.scKopf__Summenbild_Frei.Panel1.Controls.Add(Me.scKopf__JaNein_Status)
      '
      'scKopf__Summenbild_Frei.Panel2
      '
      Me.scKopf__Summenbild_Frei.Panel2.Controls.Add(Me.btnSkonto)
      Me.scKopf__Summenbild_Frei.Panel2.Controls.Add(Me.cbSkonto)
      Me.scKopf__Summenbild_Frei.Panel2.Controls.Add(Me.lblZahlungsweise)
      Me.scKopf__Summenbild_Frei.Panel2.Controls.Add(Me.cbSkontoBasis)
      Me.scKopf__Summenbild_Frei.Panel2.Controls.Add(Me.lblSkontoBasis)
      Me.scKopf__Summenbild_Frei.Size = New System.Drawing.Size(630, 75)
      Me.scKopf__Summenbild_Frei.SplitterDistance = 366
      Me.scKopf__Summenbild_Frei.TabIndex = 0
      Me.scKopf__Summenbild_Frei.TabStop = False
      '
      'scKopf__JaNein_Status
      '
      Me.scKopf__JaNein_Status.Dock = System.Windows.Forms.DockStyle.Fill
      Me.scKopf__JaNein_Status.Location = New System.Drawing.Point(0, 0)
      Me.scKopf__JaNein_Status.Name = "scKopf__JaNein_Status"
      '
      'scKopf__JaNein_Status.Panel1
      '
      Me.scKopf__JaNein_Status.Panel1.Controls.Add(Me.chbPosDrucken)
      Me.scKopf__JaNein_Status.Panel1.Controls.Add(Me.chbSummenBild)
      Me.scKopf__JaNein_Status.Panel1.Controls.Add(Me.chbUmsatzsteuerBefreit)
      Me.scKopf__JaNein_Status.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.scKopf__JaNein_Status.Panel1MinSize = 150
      '
      'scKopf__JaNein_Status.Panel2
      '
      Me.scKopf__JaNein_Status.Panel2.Controls.Add(Me.cbBuchungsBasis)
      Me.scKopf__JaNein_Status.Panel2.Controls.Add(Me.lblBuchungsBasis)
      Me.scKopf__JaNein_Status.Panel2.Controls.Add(Me.cbBuchungsStatus)
      Me.scKopf__JaNein_Status.Panel2.Controls.Add(Me.lblStatus)
      Me.scKopf__JaNein_Status.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.scKopf__JaNein_Status.Panel2MinSize = 70
      Me.scKopf__JaNein_Status.Size = New System.Drawing.Size(366, 75)
      Me.scKopf__JaNein_Status.SplitterDistance = 150
      Me.scKopf__JaNein_Status.TabIndex = 0
      Me.scKopf__JaNein_Status.TabStop = False
      '
      'chbPosDrucken
      '
      Me.chbPosDrucken.AutoSize = True
      Me.chbPosDrucken.Location = New System.Drawing.Point(7, 51)
      Me.chbPosDrucken.Name = "chbPosDrucken"
      Me.chbPosDrucken.Size = New System.Drawing.Size(127, 17)
      Me.chbPosDrucken.TabIndex = 5
      Me.chbPosDrucken.Text = "Positions-Nr. drucken"
      Me.chbPosDrucken.UseVisualStyleBackColor = True
      '
      'chbSummenBild
      '
      Me.chbSummenBild.AutoSize = True
      Me.chbSummenBild.Location = New System.Drawing.Point(7, 28)
      Me.chbSummenBild.Name = "chbSummenBild"
      Me.chbSummenBild.Size = New System.Drawing.Size(128, 17)
      Me.chbSummenBild.TabIndex = 4
      Me.chbSummenBild.Text = "HG-Summen drucken"
      Me.chbSummenBild.UseVisualStyleBackColor = True
      '
      'chbUmsatzsteuerBefreit
      '
      Me.chbUmsatzsteuerBefreit.AutoSize = True
      Me.chbUmsatzsteuerBefreit.Location = New System.Drawing.Point(7, 5)
      Me.chbUmsatzsteuerBefreit.Name = "chbUmsatzsteuerBefreit"
      Me.chbUmsatzsteuerBefreit.Size = New System.Drawing.Size(86, 17)
      Me.chbUmsatzsteuerBefreit.TabIndex = 3
      Me.chbUmsatzsteuerBefreit.Text = "Mwst. befreit"
      Me.chbUmsatzsteuerBefreit.UseVisualStyleBackColor = True
      '
      'cbBuchungsBasis
      '
      Me.cbBuchungsBasis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.cbBuchungsBasis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.cbBuchungsBasis.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.cbBuchungsBasis.FormattingEnabled = True
      Me.cbBuchungsBasis.Location = New System.Drawing.Point(5, 49)
      Me.cbBuchungsBasis.Name = "cbBuchungsBasis"
      Me.cbBuchungsBasis.Size = New System.Drawing.Size(204, 22)
      Me.cbBuchungsBasis.TabIndex = 6
      '
      'lblBuchungsBasis
      '
      Me.lblBuchungsBasis.AutoSize = True
      Me.lblBuchungsBasis.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblBuchungsBasis.Location = New System.Drawing.Point(6, 35)
      Me.lblBuchungsBasis.Name = "lblBuchungsBasis"
      Me.lblBuchungsBasis.Size = New System.Drawing.Size(91, 13)
      Me.lblBuchungsBasis.TabIndex = 30
      Me.lblBuchungsBasis.Text = "Alle Buchungen in"
      '
      'cbBuchungsStatus
      '
      Me.cbBuchungsStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.cbBuchungsStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.cbBuchungsStatus.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.cbBuchungsStatus.FormattingEnabled = True
      Me.cbBuchungsStatus.Location = New System.Drawing.Point(5, 11)
      Me.cbBuchungsStatus.Name = "cbBuchungsStatus"
      Me.cbBuchungsStatus.Size = New System.Drawing.Size(204, 22)
      Me.cbBuchungsStatus.TabIndex = 5
      '
      'lblStatus
      '
      Me.lblStatus.AutoSize = True
      Me.lblStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblStatus.Location = New System.Drawing.Point(6, -2)
      Me.lblStatus.Name = "lblStatus"
      Me.lblStatus.Size = New System.Drawing.Size(38, 13)
      Me.lblStatus.TabIndex = 29
      Me.lblStatus.Text = "Status"
      '
      'btnSkonto
      '
      Me.btnSkonto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.btnSkonto.Location = New System.Drawing.Point(235, 48)
      Me.btnSkonto.Name = "btnSkonto"
      Me.btnSkonto.Size = New System.Drawing.Size(24, 24)
      Me.btnSkonto.TabIndex = 38
      Me.btnSkonto.TabStop = False
      Me.btnSkonto.Text = "..."
      Me.btnSkonto.UseVisualStyleBackColor = True
      '
      'cbSkonto
      '
      Me.cbSkonto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.cbSkonto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.cbSkonto.DropDownWidth = 450
      Me.cbSkonto.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.cbSkonto.FormattingEnabled = True
      Me.cbSkonto.Location = New System.Drawing.Point(3, 49)
      Me.cbSkonto.Name = "cbSkonto"
      Me.cbSkonto.Size = New System.Drawing.Size(229, 22)
      Me.cbSkonto.TabIndex = 8
      '
      'lblZahlungsweise
      '
      Me.lblZahlungsweise.AutoSize = True
      Me.lblZahlungsweise.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblZahlungsweise.Location = New System.Drawing.Point(4, 35)
      Me.lblZahlungsweise.Name = "lblZahlungsweise"
      Me.lblZahlungsweise.Size = New System.Drawing.Size(120, 13)
      Me.lblZahlungsweise.TabIndex = 36
      Me.lblZahlungsweise.Text = "Zahlungsweise / Skonto"
      '
      'cbSkontoBasis
      '
      Me.cbSkontoBasis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.cbSkontoBasis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.cbSkontoBasis.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.cbSkontoBasis.FormattingEnabled = True
      Me.cbSkontoBasis.Location = New System.Drawing.Point(3, 11)
      Me.cbSkontoBasis.Name = "cbSkontoBasis"
      Me.cbSkontoBasis.Size = New System.Drawing.Size(230, 22)
      Me.cbSkontoBasis.TabIndex = 7
      '
      'lblSkontoBasis
      '
      Me.lblSkontoBasis.AutoSize = True
      Me.lblSkontoBasis.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblSkontoBasis.Location = New System.Drawing.Point(4, -2)
      Me.lblSkontoBasis.Name = "lblSkontoBasis"
      Me.lblSkontoBasis.Size = New System.Drawing.Size(64, 13)
      Me.lblSkontoBasis.TabIndex = 35
      Me.lblSkontoBasis.Text = "Skontobasis"
      '
      'ttKopfText
      '
      Me.ttKopfText.AutoPopDelay = 12000
      Me.ttKopfText.InitialDelay = 300
      Me.ttKopfText.IsBalloon = True
      Me.ttKopfText.ReshowDelay = 10
      Me.ttKopfText.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
      Me.ttKopfText.ToolTipTitle = "Kopf-Text"
      '
      'ttFussText
      '
      Me.ttFussText.AutoPopDelay = 10000
      Me.ttFussText.InitialDelay = 300
      Me.ttFussText.IsBalloon = True
      Me.ttFussText.ReshowDelay = 10
      Me.ttFussText.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
      Me.ttFussText.ToolTipTitle = "Fuss-Text"
      '
      'frmBuchungenSng
      '
      Me.AcceptButton = Me.btnOK
      Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
      Me.AutoSize = True
      Me.CancelButton = Me.btnAbbrechen
      Me.ClientSize = New System.Drawing.Size(892, 766)
      Me.Controls.Add(Me.tscBasis)
      Me.Name = "frmBuchungenSng"
      Me.Text = "frmDokumenteSng"
      Me.tscBasis.BottomToolStripPanel.ResumeLayout(False)
      Me.tscBasis.BottomToolStripPanel.PerformLayout()
      Me.tscBasis.ContentPanel.ResumeLayout(False)
      Me.tscBasis.ResumeLayout(False)
      Me.tscBasis.PerformLayout()
      Me.scDaten__Links_Rechts.Panel2.ResumeLayout(False)
      CType(Me.scDaten__Links_Rechts, System.ComponentModel.ISupportInitialize).EndInit()
      Me.scDaten__Links_Rechts.ResumeLayout(False)
      Me.scDaten__Mitte_Rechts.Panel1.ResumeLayout(False)
      CType(Me.scDaten__Mitte_Rechts, System.ComponentModel.ISupportInitialize).EndInit()
      Me.scDaten__Mitte_Rechts.ResumeLayout(False)
      Me.scDaten__Adresse_Tabs.Panel1.ResumeLayout(False)
      Me.scDaten__Adresse_Tabs.Panel2.ResumeLayout(False)
      CType(Me.scDaten__Adresse_Tabs, System.ComponentModel.ISupportInitialize).EndInit()
      Me.scDaten__Adresse_Tabs.ResumeLayout(False)
      Me.gbDokument.ResumeLayout(False)
      Me.scHA__Adresse_Zusatz.Panel1.ResumeLayout(False)
      Me.scHA__Adresse_Zusatz.Panel2.ResumeLayout(False)
      CType(Me.scHA__Adresse_Zusatz, System.ComponentModel.ISupportInitialize).EndInit()
      Me.scHA__Adresse_Zusatz.ResumeLayout(False)
      Me.gbAdresse.ResumeLayout(False)
      Me.panAdresse.ResumeLayout(False)
      Me.cmstAdresse.ResumeLayout(False)
      Me.scHA__Anrede_Titel.Panel1.ResumeLayout(False)
      Me.scHA__Anrede_Titel.Panel1.PerformLayout()
      Me.scHA__Anrede_Titel.Panel2.ResumeLayout(False)
      Me.scHA__Anrede_Titel.Panel2.PerformLayout()
      CType(Me.scHA__Anrede_Titel, System.ComponentModel.ISupportInitialize).EndInit()
      Me.scHA__Anrede_Titel.ResumeLayout(False)
      Me.gbZusatz.ResumeLayout(False)
      Me.panZusatz.ResumeLayout(False)
      Me.panZusatz.PerformLayout()
      Me.tcPositionen.ResumeLayout(False)
      Me.tpPositionen.ResumeLayout(False)
      CType(Me.dgvPositionen, System.ComponentModel.ISupportInitialize).EndInit()
      Me.cmstPositionen.ResumeLayout(False)
      Me.tpDokumenttexte.ResumeLayout(False)
      Me.gbDokumenttexte.ResumeLayout(False)
      Me.scDokTexte__Kopf_Fuss.Panel1.ResumeLayout(False)
      Me.scDokTexte__Kopf_Fuss.Panel2.ResumeLayout(False)
      CType(Me.scDokTexte__Kopf_Fuss, System.ComponentModel.ISupportInitialize).EndInit()
      Me.scDokTexte__Kopf_Fuss.ResumeLayout(False)
      Me.gbKopftext.ResumeLayout(False)
      Me.gbFusstext.ResumeLayout(False)
      Me.tpProjektinfo.ResumeLayout(False)
      Me.gbProjektinfo.ResumeLayout(False)
      Me.scProjekt__Adresse_Zusatz.Panel1.ResumeLayout(False)
      Me.scProjekt__Adresse_Zusatz.Panel2.ResumeLayout(False)
      CType(Me.scProjekt__Adresse_Zusatz, System.ComponentModel.ISupportInitialize).EndInit()
      Me.scProjekt__Adresse_Zusatz.ResumeLayout(False)
      Me.scProjekt__Adresse_Beschreibung.Panel1.ResumeLayout(False)
      Me.scProjekt__Adresse_Beschreibung.Panel2.ResumeLayout(False)
      CType(Me.scProjekt__Adresse_Beschreibung, System.ComponentModel.ISupportInitialize).EndInit()
      Me.scProjekt__Adresse_Beschreibung.ResumeLayout(False)
      Me.gbProjektadresse.ResumeLayout(False)
      Me.panProjektadresse.ResumeLayout(False)
      Me.cmstProjekt.ResumeLayout(False)
      Me.panProjektLeiter.ResumeLayout(False)
      Me.gbProjektleiter.ResumeLayout(False)
      Me.panProjektleiter2.ResumeLayout(False)
      Me.panProjektleiter2.PerformLayout()
      Me.gbProjektbeschreibung.ResumeLayout(False)
      Me.gbProjektzusatz.ResumeLayout(False)
      Me.tpBemerkungen.ResumeLayout(False)
      Me.gbBemerkungen.ResumeLayout(False)
      Me.gbBemerkungen.PerformLayout()
      Me.panPreise.ResumeLayout(False)
      Me.scPreise__Links_Rechts.Panel1.ResumeLayout(False)
      Me.scPreise__Links_Rechts.Panel2.ResumeLayout(False)
      CType(Me.scPreise__Links_Rechts, System.ComponentModel.ISupportInitialize).EndInit()
      Me.scPreise__Links_Rechts.ResumeLayout(False)
      Me.scPreise__Leer_HalbeSteuer.Panel1.ResumeLayout(False)
      Me.scPreise__Leer_HalbeSteuer.Panel1.PerformLayout()
      Me.scPreise__Leer_HalbeSteuer.Panel2.ResumeLayout(False)
      CType(Me.scPreise__Leer_HalbeSteuer, System.ComponentModel.ISupportInitialize).EndInit()
      Me.scPreise__Leer_HalbeSteuer.ResumeLayout(False)
      Me.scPreise__Umsatz_HalbeSteuer.Panel1.ResumeLayout(False)
      Me.scPreise__Umsatz_HalbeSteuer.Panel1.PerformLayout()
      Me.scPreise__Umsatz_HalbeSteuer.Panel2.ResumeLayout(False)
      Me.scPreise__Umsatz_HalbeSteuer.Panel2.PerformLayout()
      CType(Me.scPreise__Umsatz_HalbeSteuer, System.ComponentModel.ISupportInitialize).EndInit()
      Me.scPreise__Umsatz_HalbeSteuer.ResumeLayout(False)
      Me.scPreise__VolleSteuer_Gesamtbetrag.Panel1.ResumeLayout(False)
      Me.scPreise__VolleSteuer_Gesamtbetrag.Panel2.ResumeLayout(False)
      CType(Me.scPreise__VolleSteuer_Gesamtbetrag, System.ComponentModel.ISupportInitialize).EndInit()
      Me.scPreise__VolleSteuer_Gesamtbetrag.ResumeLayout(False)
      Me.scPreise__VolleSteuer_SummenRabatt.Panel1.ResumeLayout(False)
      Me.scPreise__VolleSteuer_SummenRabatt.Panel1.PerformLayout()
      Me.scPreise__VolleSteuer_SummenRabatt.Panel2.ResumeLayout(False)
      Me.scPreise__VolleSteuer_SummenRabatt.Panel2.PerformLayout()
      CType(Me.scPreise__VolleSteuer_SummenRabatt, System.ComponentModel.ISupportInitialize).EndInit()
      Me.scPreise__VolleSteuer_SummenRabatt.ResumeLayout(False)
      Me.scPreise__RA_GesamtSumme.Panel1.ResumeLayout(False)
      Me.scPreise__RA_GesamtSumme.Panel2.ResumeLayout(False)
      Me.scPreise__RA_GesamtSumme.Panel2.PerformLayout()
      CType(Me.scPreise__RA_GesamtSumme, System.ComponentModel.ISupportInitialize).EndInit()
      Me.scPreise__RA_GesamtSumme.ResumeLayout(False)
      Me.panMeldungen.ResumeLayout(False)
      Me.panMeldungen.PerformLayout()
      Me.panFuss.ResumeLayout(False)
      Me.panKopf.ResumeLayout(False)
      Me.scKopf__Links_Rechts.Panel1.ResumeLayout(False)
      Me.scKopf__Links_Rechts.Panel2.ResumeLayout(False)
      CType(Me.scKopf__Links_Rechts, System.ComponentModel.ISupportInitialize).EndInit()
      Me.scKopf__Links_Rechts.ResumeLayout(False)
      Me.panBuchungsart.ResumeLayout(False)
      Me.panBuchungsart.PerformLayout()
      Me.scKopf__DokNr_MatchCode.Panel1.ResumeLayout(False)
      Me.scKopf__DokNr_MatchCode.Panel2.ResumeLayout(False)
      CType(Me.scKopf__DokNr_MatchCode, System.ComponentModel.ISupportInitialize).EndInit()
      Me.scKopf__DokNr_MatchCode.ResumeLayout(False)
      Me.gbDokumentenNummer.ResumeLayout(False)
      Me.gbDokumentenNummer.PerformLayout()
      Me.gbMatchCode.ResumeLayout(False)
      Me.gbMatchCode.PerformLayout()
      Me.gbKlassifikation.ResumeLayout(False)
      Me.scKopf__Summenbild_Frei.Panel1.ResumeLayout(False)
      Me.scKopf__Summenbild_Frei.Panel2.ResumeLayout(False)
      Me.scKopf__Summenbild_Frei.Panel2.PerformLayout()
      CType(Me.scKopf__Summenbild_Frei, System.ComponentModel.ISupportInitialize).EndInit()
      Me.scKopf__Summenbild_Frei.ResumeLayout(False)
      Me.scKopf__JaNein_Status.Panel1.ResumeLayout(False)
      Me.scKopf__JaNein_Status.Panel1.PerformLayout()
      Me.scKopf__JaNein_Status.Panel2.ResumeLayout(False)
      Me.scKopf__JaNein_Status.Panel2.PerformLayout()
      CType(Me.scKopf__JaNein_Status, System.ComponentModel.ISupportInitialize).EndInit()
      Me.scKopf__JaNein_Status.ResumeLayout(False)
      Me.ResumeLayout(False)

   End Sub
End Class
