Partial Class frmArtikelVariantenSng
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.panKopf = New System.Windows.Forms.Panel()
        Me.panSteuerung = New System.Windows.Forms.Panel()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.panKundenpreise = New System.Windows.Forms.Panel()
        Me.tcKundenpreise = New System.Windows.Forms.TabControl()
        Me.tpProduktVariante = New System.Windows.Forms.TabPage()
        Me.gbProduktvariante = New System.Windows.Forms.GroupBox()
        Me.panSchalter = New System.Windows.Forms.Panel()
        Me.chbFavorit = New System.Windows.Forms.CheckBox()
        Me.chbSperre = New System.Windows.Forms.CheckBox()
        Me.panMengen = New System.Windows.Forms.Panel()
        Me.scMengeBestand__ME = New System.Windows.Forms.SplitContainer()
        Me.nbMinBestand = New NumericBox.NumericBox()
        Me.lblMindestbestand = New System.Windows.Forms.Label()
        Me.nbMaxBestMenge = New NumericBox.NumericBox()
        Me.lblMaximalBestellmenge = New System.Windows.Forms.Label()
        Me.nbMinBestMenge = New NumericBox.NumericBox()
        Me.lblMindestbestellmenge = New System.Windows.Forms.Label()
        Me.txbMEMinBestand = New System.Windows.Forms.TextBox()
        Me.lblMe_MinBestand = New System.Windows.Forms.Label()
        Me.txbMEMaxBestMenge = New System.Windows.Forms.TextBox()
        Me.lblMe_MaxBestellmenge = New System.Windows.Forms.Label()
        Me.txbMEMinBestMenge = New System.Windows.Forms.TextBox()
        Me.lblMe_MinBestMenge = New System.Windows.Forms.Label()
        Me.panArtNr_EAN = New System.Windows.Forms.Panel()
        Me.scArtNr__EAN = New System.Windows.Forms.SplitContainer()
        Me.txbArtNrLieferer = New System.Windows.Forms.TextBox()
        Me.nbLieferzeit = New NumericBox.NumericBox()
        Me.lblArtNr = New System.Windows.Forms.Label()
        Me.lblLieferzeit = New System.Windows.Forms.Label()
        Me.txbEANLieferer = New System.Windows.Forms.TextBox()
        Me.lblEAN = New System.Windows.Forms.Label()
        Me.panVKPreis = New System.Windows.Forms.Panel()
        Me.scVKNetto__Mwst = New System.Windows.Forms.SplitContainer()
        Me.nbVKPreisNetto = New NumericBox.NumericBox()
        Me.lbllblVKPreisNetto = New System.Windows.Forms.Label()
        Me.scMwst__VKBrutto = New System.Windows.Forms.SplitContainer()
        Me.nbVKMwst = New NumericBox.NumericBox()
        Me.lblVKMwst = New System.Windows.Forms.Label()
        Me.nbVKPreisBrutto = New NumericBox.NumericBox()
        Me.lblVKPreisBrutto = New System.Windows.Forms.Label()
        Me.panEKPreis = New System.Windows.Forms.Panel()
        Me.scEKNetto__Mwst = New System.Windows.Forms.SplitContainer()
        Me.nbEKPreisNetto = New NumericBox.NumericBox()
        Me.lblEKPreisNetto = New System.Windows.Forms.Label()
        Me.scMwst__EKBrutto = New System.Windows.Forms.SplitContainer()
        Me.nbEKMwst = New NumericBox.NumericBox()
        Me.lblEKMwst = New System.Windows.Forms.Label()
        Me.nbEKPreisBrutto = New NumericBox.NumericBox()
        Me.lblEKPreisBrutto = New System.Windows.Forms.Label()
        Me.panQualID_VKMe = New System.Windows.Forms.Panel()
        Me.scQualID1__VKMe = New System.Windows.Forms.SplitContainer()
        Me.txbQualID1 = New System.Windows.Forms.TextBox()
        Me.lblQualID1 = New System.Windows.Forms.Label()
        Me.txbEKMe = New System.Windows.Forms.TextBox()
        Me.lblEKMe = New System.Windows.Forms.Label()
        Me.gbReferenzen = New System.Windows.Forms.GroupBox()
        Me.cbLieferantennummer = New System.Windows.Forms.ComboBox()
        Me.cbArtikelnummer = New System.Windows.Forms.ComboBox()
        Me.lblAdressennummer = New System.Windows.Forms.Label()
        Me.lblArtikelnummer = New System.Windows.Forms.Label()
        Me.tpBemerkung = New System.Windows.Forms.TabPage()
        Me.gbBemerkung = New System.Windows.Forms.GroupBox()
        Me._10txbBemerkung = New System.Windows.Forms.TextBox()
        Me.hpNotizen = New System.Windows.Forms.HelpProvider()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.panSteuerung.SuspendLayout()
        Me.panKundenpreise.SuspendLayout()
        Me.tcKundenpreise.SuspendLayout()
        Me.tpProduktVariante.SuspendLayout()
        Me.gbProduktvariante.SuspendLayout()
        Me.panSchalter.SuspendLayout()
        Me.panMengen.SuspendLayout()
        CType(Me.scMengeBestand__ME, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scMengeBestand__ME.Panel1.SuspendLayout()
        Me.scMengeBestand__ME.Panel2.SuspendLayout()
        Me.scMengeBestand__ME.SuspendLayout()
        Me.panArtNr_EAN.SuspendLayout()
        CType(Me.scArtNr__EAN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scArtNr__EAN.Panel1.SuspendLayout()
        Me.scArtNr__EAN.Panel2.SuspendLayout()
        Me.scArtNr__EAN.SuspendLayout()
        Me.panVKPreis.SuspendLayout()
        CType(Me.scVKNetto__Mwst, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scVKNetto__Mwst.Panel1.SuspendLayout()
        Me.scVKNetto__Mwst.Panel2.SuspendLayout()
        Me.scVKNetto__Mwst.SuspendLayout()
        CType(Me.scMwst__VKBrutto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scMwst__VKBrutto.Panel1.SuspendLayout()
        Me.scMwst__VKBrutto.Panel2.SuspendLayout()
        Me.scMwst__VKBrutto.SuspendLayout()
        Me.panEKPreis.SuspendLayout()
        CType(Me.scEKNetto__Mwst, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scEKNetto__Mwst.Panel1.SuspendLayout()
        Me.scEKNetto__Mwst.Panel2.SuspendLayout()
        Me.scEKNetto__Mwst.SuspendLayout()
        CType(Me.scMwst__EKBrutto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scMwst__EKBrutto.Panel1.SuspendLayout()
        Me.scMwst__EKBrutto.Panel2.SuspendLayout()
        Me.scMwst__EKBrutto.SuspendLayout()
        Me.panQualID_VKMe.SuspendLayout()
        CType(Me.scQualID1__VKMe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scQualID1__VKMe.Panel1.SuspendLayout()
        Me.scQualID1__VKMe.Panel2.SuspendLayout()
        Me.scQualID1__VKMe.SuspendLayout()
        Me.gbReferenzen.SuspendLayout()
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
        Me.panSteuerung.Location = New System.Drawing.Point(0, 602)
        Me.panSteuerung.Name = "panSteuerung"
        Me.panSteuerung.Size = New System.Drawing.Size(377, 35)
        Me.panSteuerung.TabIndex = 3
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Location = New System.Drawing.Point(205, 7)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(80, 24)
        Me.btnAbbrechen.TabIndex = 0
        Me.btnAbbrechen.Text = "Ab&brechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(289, 7)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 24)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'panKundenpreise
        '
        Me.panKundenpreise.BackColor = System.Drawing.SystemColors.Control
        Me.panKundenpreise.Controls.Add(Me.tcKundenpreise)
        Me.panKundenpreise.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panKundenpreise.Location = New System.Drawing.Point(0, 44)
        Me.panKundenpreise.Name = "panKundenpreise"
        Me.panKundenpreise.Padding = New System.Windows.Forms.Padding(3)
        Me.panKundenpreise.Size = New System.Drawing.Size(377, 558)
        Me.panKundenpreise.TabIndex = 2
        '
        'tcKundenpreise
        '
        Me.tcKundenpreise.Controls.Add(Me.tpProduktVariante)
        Me.tcKundenpreise.Controls.Add(Me.tpBemerkung)
        Me.tcKundenpreise.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcKundenpreise.Location = New System.Drawing.Point(3, 3)
        Me.tcKundenpreise.Name = "tcKundenpreise"
        Me.tcKundenpreise.SelectedIndex = 0
        Me.tcKundenpreise.Size = New System.Drawing.Size(371, 552)
        Me.tcKundenpreise.TabIndex = 0
        '
        'tpProduktVariante
        '
        Me.tpProduktVariante.Controls.Add(Me.gbProduktvariante)
        Me.tpProduktVariante.Controls.Add(Me.gbReferenzen)
        Me.tpProduktVariante.Location = New System.Drawing.Point(4, 22)
        Me.tpProduktVariante.Name = "tpProduktVariante"
        Me.tpProduktVariante.Padding = New System.Windows.Forms.Padding(3)
        Me.tpProduktVariante.Size = New System.Drawing.Size(363, 526)
        Me.tpProduktVariante.TabIndex = 0
        Me.tpProduktVariante.Text = "Produkt-Variante"
        Me.tpProduktVariante.UseVisualStyleBackColor = True
        '
        'gbProduktvariante
        '
        Me.gbProduktvariante.Controls.Add(Me.panSchalter)
        Me.gbProduktvariante.Controls.Add(Me.panMengen)
        Me.gbProduktvariante.Controls.Add(Me.panArtNr_EAN)
        Me.gbProduktvariante.Controls.Add(Me.panVKPreis)
        Me.gbProduktvariante.Controls.Add(Me.panEKPreis)
        Me.gbProduktvariante.Controls.Add(Me.panQualID_VKMe)
        Me.gbProduktvariante.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbProduktvariante.Location = New System.Drawing.Point(3, 101)
        Me.gbProduktvariante.Name = "gbProduktvariante"
        Me.gbProduktvariante.Size = New System.Drawing.Size(357, 422)
        Me.gbProduktvariante.TabIndex = 1
        Me.gbProduktvariante.TabStop = False
        Me.gbProduktvariante.Text = "Produktvariante"
        '
        'panSchalter
        '
        Me.panSchalter.Controls.Add(Me.chbFavorit)
        Me.panSchalter.Controls.Add(Me.chbSperre)
        Me.panSchalter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panSchalter.Location = New System.Drawing.Point(3, 368)
        Me.panSchalter.Name = "panSchalter"
        Me.panSchalter.Size = New System.Drawing.Size(351, 51)
        Me.panSchalter.TabIndex = 13
        '
        'chbFavorit
        '
        Me.chbFavorit.AutoSize = True
        Me.chbFavorit.Location = New System.Drawing.Point(185, 8)
        Me.chbFavorit.Name = "chbFavorit"
        Me.chbFavorit.Padding = New System.Windows.Forms.Padding(5, 10, 0, 0)
        Me.chbFavorit.Size = New System.Drawing.Size(63, 27)
        Me.chbFavorit.TabIndex = 24
        Me.chbFavorit.Text = "Favorit"
        Me.chbFavorit.UseVisualStyleBackColor = True
        Me.chbFavorit.Visible = False
        '
        'chbSperre
        '
        Me.chbSperre.AutoSize = True
        Me.chbSperre.Location = New System.Drawing.Point(7, 8)
        Me.chbSperre.Name = "chbSperre"
        Me.chbSperre.Padding = New System.Windows.Forms.Padding(5, 10, 0, 0)
        Me.chbSperre.Size = New System.Drawing.Size(111, 27)
        Me.chbSperre.TabIndex = 23
        Me.chbSperre.Text = "Variante ge&sperrt"
        Me.chbSperre.UseVisualStyleBackColor = True
        Me.chbSperre.Visible = False
        '
        'panMengen
        '
        Me.panMengen.Controls.Add(Me.scMengeBestand__ME)
        Me.panMengen.Dock = System.Windows.Forms.DockStyle.Top
        Me.panMengen.Location = New System.Drawing.Point(3, 235)
        Me.panMengen.Name = "panMengen"
        Me.panMengen.Size = New System.Drawing.Size(351, 133)
        Me.panMengen.TabIndex = 12
        '
        'scMengeBestand__ME
        '
        Me.scMengeBestand__ME.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scMengeBestand__ME.Location = New System.Drawing.Point(0, 0)
        Me.scMengeBestand__ME.Name = "scMengeBestand__ME"
        '
        'scMengeBestand__ME.Panel1
        '
        Me.scMengeBestand__ME.Panel1.Controls.Add(Me.nbMinBestand)
        Me.scMengeBestand__ME.Panel1.Controls.Add(Me.lblMindestbestand)
        Me.scMengeBestand__ME.Panel1.Controls.Add(Me.nbMaxBestMenge)
        Me.scMengeBestand__ME.Panel1.Controls.Add(Me.lblMaximalBestellmenge)
        Me.scMengeBestand__ME.Panel1.Controls.Add(Me.nbMinBestMenge)
        Me.scMengeBestand__ME.Panel1.Controls.Add(Me.lblMindestbestellmenge)
        '
        'scMengeBestand__ME.Panel2
        '
        Me.scMengeBestand__ME.Panel2.Controls.Add(Me.txbMEMinBestand)
        Me.scMengeBestand__ME.Panel2.Controls.Add(Me.lblMe_MinBestand)
        Me.scMengeBestand__ME.Panel2.Controls.Add(Me.txbMEMaxBestMenge)
        Me.scMengeBestand__ME.Panel2.Controls.Add(Me.lblMe_MaxBestellmenge)
        Me.scMengeBestand__ME.Panel2.Controls.Add(Me.txbMEMinBestMenge)
        Me.scMengeBestand__ME.Panel2.Controls.Add(Me.lblMe_MinBestMenge)
        Me.scMengeBestand__ME.Size = New System.Drawing.Size(351, 133)
        Me.scMengeBestand__ME.SplitterDistance = 172
        Me.scMengeBestand__ME.TabIndex = 11
        Me.scMengeBestand__ME.TabStop = False
        '
        'nbMinBestand
        '
        Me.nbMinBestand.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbMinBestand.CalculateExact = False
        Me.nbMinBestand.Decimale = 3
        Me.nbMinBestand.ErrorColor = System.Drawing.Color.Empty
        Me.nbMinBestand.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbMinBestand.ErrorMsg = "Eingabe fehlerhaft!"
        Me.nbMinBestand.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbMinBestand.ErrorMsgTitle = "NumericBox"
        Me.nbMinBestand.ErrorNegativMsg = Nothing
        Me.nbMinBestand.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbMinBestand.Location = New System.Drawing.Point(2, 101)
        Me.nbMinBestand.MaximumValue = 0R
        Me.nbMinBestand.MinimumValue = 0R
        Me.nbMinBestand.Name = "nbMinBestand"
        Me.nbMinBestand.NegativColor = System.Drawing.Color.Empty
        Me.nbMinBestand.NegativValue = False
        Me.nbMinBestand.NumValue = 0R
        Me.nbMinBestand.Size = New System.Drawing.Size(168, 21)
        Me.nbMinBestand.TabIndex = 9
        Me.nbMinBestand.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbMinBestand.ToolTip = Nothing
        '
        'lblMindestbestand
        '
        Me.lblMindestbestand.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMindestbestand.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMindestbestand.Location = New System.Drawing.Point(2, 85)
        Me.lblMindestbestand.Name = "lblMindestbestand"
        Me.lblMindestbestand.Size = New System.Drawing.Size(168, 13)
        Me.lblMindestbestand.TabIndex = 8
        Me.lblMindestbestand.Text = "Min. Bestand"
        Me.lblMindestbestand.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'nbMaxBestMenge
        '
        Me.nbMaxBestMenge.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbMaxBestMenge.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.nbMaxBestMenge.CalculateExact = False
        Me.nbMaxBestMenge.Decimale = 3
        Me.nbMaxBestMenge.ErrorColor = System.Drawing.Color.Empty
        Me.nbMaxBestMenge.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbMaxBestMenge.ErrorMsg = "Eingabe fehlerhaft!"
        Me.nbMaxBestMenge.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbMaxBestMenge.ErrorMsgTitle = "NumericBox"
        Me.nbMaxBestMenge.ErrorNegativMsg = Nothing
        Me.nbMaxBestMenge.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbMaxBestMenge.Location = New System.Drawing.Point(2, 59)
        Me.nbMaxBestMenge.MaximumValue = 0R
        Me.nbMaxBestMenge.MinimumValue = 0R
        Me.nbMaxBestMenge.Name = "nbMaxBestMenge"
        Me.nbMaxBestMenge.NegativColor = System.Drawing.Color.Empty
        Me.nbMaxBestMenge.NegativValue = False
        Me.nbMaxBestMenge.NumValue = 0R
        Me.nbMaxBestMenge.Size = New System.Drawing.Size(168, 14)
        Me.nbMaxBestMenge.TabIndex = 7
        Me.nbMaxBestMenge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbMaxBestMenge.ToolTip = Nothing
        '
        'lblMaximalBestellmenge
        '
        Me.lblMaximalBestellmenge.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMaximalBestellmenge.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaximalBestellmenge.Location = New System.Drawing.Point(2, 45)
        Me.lblMaximalBestellmenge.Name = "lblMaximalBestellmenge"
        Me.lblMaximalBestellmenge.Size = New System.Drawing.Size(168, 13)
        Me.lblMaximalBestellmenge.TabIndex = 6
        Me.lblMaximalBestellmenge.Text = "Max. Bestellmenge"
        Me.lblMaximalBestellmenge.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'nbMinBestMenge
        '
        Me.nbMinBestMenge.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbMinBestMenge.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.nbMinBestMenge.CalculateExact = False
        Me.nbMinBestMenge.Decimale = 3
        Me.nbMinBestMenge.ErrorColor = System.Drawing.Color.Empty
        Me.nbMinBestMenge.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbMinBestMenge.ErrorMsg = "Eingabe fehlerhaft!"
        Me.nbMinBestMenge.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbMinBestMenge.ErrorMsgTitle = "NumericBox"
        Me.nbMinBestMenge.ErrorNegativMsg = Nothing
        Me.nbMinBestMenge.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbMinBestMenge.Location = New System.Drawing.Point(2, 18)
        Me.nbMinBestMenge.MaximumValue = 0R
        Me.nbMinBestMenge.MinimumValue = 0R
        Me.nbMinBestMenge.Name = "nbMinBestMenge"
        Me.nbMinBestMenge.NegativColor = System.Drawing.Color.Empty
        Me.nbMinBestMenge.NegativValue = False
        Me.nbMinBestMenge.NumValue = 0R
        Me.nbMinBestMenge.Size = New System.Drawing.Size(168, 14)
        Me.nbMinBestMenge.TabIndex = 5
        Me.nbMinBestMenge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbMinBestMenge.ToolTip = Nothing
        '
        'lblMindestbestellmenge
        '
        Me.lblMindestbestellmenge.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMindestbestellmenge.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMindestbestellmenge.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMindestbestellmenge.Location = New System.Drawing.Point(2, 1)
        Me.lblMindestbestellmenge.Name = "lblMindestbestellmenge"
        Me.lblMindestbestellmenge.Size = New System.Drawing.Size(168, 13)
        Me.lblMindestbestellmenge.TabIndex = 4
        Me.lblMindestbestellmenge.Text = "Min. Bestellmenge"
        Me.lblMindestbestellmenge.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txbMEMinBestand
        '
        Me.txbMEMinBestand.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbMEMinBestand.Enabled = False
        Me.txbMEMinBestand.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbMEMinBestand.Location = New System.Drawing.Point(2, 101)
        Me.txbMEMinBestand.MaxLength = 10
        Me.txbMEMinBestand.Name = "txbMEMinBestand"
        Me.txbMEMinBestand.Size = New System.Drawing.Size(170, 21)
        Me.txbMEMinBestand.TabIndex = 28
        Me.txbMEMinBestand.Text = "Quadratmeter"
        '
        'lblMe_MinBestand
        '
        Me.lblMe_MinBestand.AutoSize = True
        Me.lblMe_MinBestand.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMe_MinBestand.Location = New System.Drawing.Point(2, 85)
        Me.lblMe_MinBestand.Name = "lblMe_MinBestand"
        Me.lblMe_MinBestand.Size = New System.Drawing.Size(52, 13)
        Me.lblMe_MinBestand.TabIndex = 27
        Me.lblMe_MinBestand.Text = "Lager-ME"
        '
        'txbMEMaxBestMenge
        '
        Me.txbMEMaxBestMenge.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbMEMaxBestMenge.Enabled = False
        Me.txbMEMaxBestMenge.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbMEMaxBestMenge.Location = New System.Drawing.Point(2, 59)
        Me.txbMEMaxBestMenge.MaxLength = 10
        Me.txbMEMaxBestMenge.Name = "txbMEMaxBestMenge"
        Me.txbMEMaxBestMenge.Size = New System.Drawing.Size(170, 21)
        Me.txbMEMaxBestMenge.TabIndex = 26
        Me.txbMEMaxBestMenge.Text = "Quadratmeter"
        '
        'lblMe_MaxBestellmenge
        '
        Me.lblMe_MaxBestellmenge.AutoSize = True
        Me.lblMe_MaxBestellmenge.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMe_MaxBestellmenge.Location = New System.Drawing.Point(2, 45)
        Me.lblMe_MaxBestellmenge.Name = "lblMe_MaxBestellmenge"
        Me.lblMe_MaxBestellmenge.Size = New System.Drawing.Size(65, 13)
        Me.lblMe_MaxBestellmenge.TabIndex = 25
        Me.lblMe_MaxBestellmenge.Text = "Einkaufs-ME"
        '
        'txbMEMinBestMenge
        '
        Me.txbMEMinBestMenge.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbMEMinBestMenge.Enabled = False
        Me.txbMEMinBestMenge.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbMEMinBestMenge.Location = New System.Drawing.Point(2, 18)
        Me.txbMEMinBestMenge.MaxLength = 10
        Me.txbMEMinBestMenge.Name = "txbMEMinBestMenge"
        Me.txbMEMinBestMenge.Size = New System.Drawing.Size(170, 21)
        Me.txbMEMinBestMenge.TabIndex = 24
        Me.txbMEMinBestMenge.Text = "Quadratmeter"
        '
        'lblMe_MinBestMenge
        '
        Me.lblMe_MinBestMenge.AutoSize = True
        Me.lblMe_MinBestMenge.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMe_MinBestMenge.Location = New System.Drawing.Point(2, 1)
        Me.lblMe_MinBestMenge.Name = "lblMe_MinBestMenge"
        Me.lblMe_MinBestMenge.Size = New System.Drawing.Size(65, 13)
        Me.lblMe_MinBestMenge.TabIndex = 23
        Me.lblMe_MinBestMenge.Text = "Einkaufs-ME"
        '
        'panArtNr_EAN
        '
        Me.panArtNr_EAN.Controls.Add(Me.scArtNr__EAN)
        Me.panArtNr_EAN.Dock = System.Windows.Forms.DockStyle.Top
        Me.panArtNr_EAN.Location = New System.Drawing.Point(3, 145)
        Me.panArtNr_EAN.Name = "panArtNr_EAN"
        Me.panArtNr_EAN.Size = New System.Drawing.Size(351, 90)
        Me.panArtNr_EAN.TabIndex = 11
        '
        'scArtNr__EAN
        '
        Me.scArtNr__EAN.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scArtNr__EAN.Location = New System.Drawing.Point(0, 0)
        Me.scArtNr__EAN.Name = "scArtNr__EAN"
        '
        'scArtNr__EAN.Panel1
        '
        Me.scArtNr__EAN.Panel1.Controls.Add(Me.txbArtNrLieferer)
        Me.scArtNr__EAN.Panel1.Controls.Add(Me.nbLieferzeit)
        Me.scArtNr__EAN.Panel1.Controls.Add(Me.lblArtNr)
        Me.scArtNr__EAN.Panel1.Controls.Add(Me.lblLieferzeit)
        '
        'scArtNr__EAN.Panel2
        '
        Me.scArtNr__EAN.Panel2.Controls.Add(Me.txbEANLieferer)
        Me.scArtNr__EAN.Panel2.Controls.Add(Me.lblEAN)
        Me.scArtNr__EAN.Size = New System.Drawing.Size(351, 90)
        Me.scArtNr__EAN.SplitterDistance = 172
        Me.scArtNr__EAN.TabIndex = 10
        Me.scArtNr__EAN.TabStop = False
        '
        'txbArtNrLieferer
        '
        Me.txbArtNrLieferer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbArtNrLieferer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbArtNrLieferer.Location = New System.Drawing.Point(2, 22)
        Me.txbArtNrLieferer.MaxLength = 30
        Me.txbArtNrLieferer.Name = "txbArtNrLieferer"
        Me.txbArtNrLieferer.Size = New System.Drawing.Size(169, 21)
        Me.txbArtNrLieferer.TabIndex = 23
        '
        'nbLieferzeit
        '
        Me.nbLieferzeit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbLieferzeit.CalculateExact = False
        Me.nbLieferzeit.Decimale = 0
        Me.nbLieferzeit.ErrorColor = System.Drawing.Color.Empty
        Me.nbLieferzeit.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbLieferzeit.ErrorMsg = "Eingabe fehlerhaft"
        Me.nbLieferzeit.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbLieferzeit.ErrorMsgTitle = "NumericBox"
        Me.nbLieferzeit.ErrorNegativMsg = Nothing
        Me.nbLieferzeit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbLieferzeit.Location = New System.Drawing.Point(2, 62)
        Me.nbLieferzeit.MaximumValue = 0R
        Me.nbLieferzeit.MaxLength = 4
        Me.nbLieferzeit.MinimumValue = 0R
        Me.nbLieferzeit.Name = "nbLieferzeit"
        Me.nbLieferzeit.NegativColor = System.Drawing.Color.Empty
        Me.nbLieferzeit.NegativValue = False
        Me.nbLieferzeit.NumValue = 0R
        Me.nbLieferzeit.Size = New System.Drawing.Size(169, 21)
        Me.nbLieferzeit.TabIndex = 23
        Me.nbLieferzeit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbLieferzeit.ToolTip = Nothing
        '
        'lblArtNr
        '
        Me.lblArtNr.AutoSize = True
        Me.lblArtNr.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArtNr.Location = New System.Drawing.Point(2, 7)
        Me.lblArtNr.Name = "lblArtNr"
        Me.lblArtNr.Size = New System.Drawing.Size(123, 13)
        Me.lblArtNr.TabIndex = 22
        Me.lblArtNr.Text = "Art.-Nr. des Lieferanten"
        '
        'lblLieferzeit
        '
        Me.lblLieferzeit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLieferzeit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLieferzeit.Location = New System.Drawing.Point(3, 47)
        Me.lblLieferzeit.Name = "lblLieferzeit"
        Me.lblLieferzeit.Size = New System.Drawing.Size(167, 13)
        Me.lblLieferzeit.TabIndex = 22
        Me.lblLieferzeit.Text = "Lieferzeit in Tag(en)"
        Me.lblLieferzeit.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txbEANLieferer
        '
        Me.txbEANLieferer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbEANLieferer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbEANLieferer.Location = New System.Drawing.Point(2, 22)
        Me.txbEANLieferer.MaxLength = 13
        Me.txbEANLieferer.Name = "txbEANLieferer"
        Me.txbEANLieferer.Size = New System.Drawing.Size(170, 21)
        Me.txbEANLieferer.TabIndex = 24
        '
        'lblEAN
        '
        Me.lblEAN.AutoSize = True
        Me.lblEAN.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEAN.Location = New System.Drawing.Point(2, 7)
        Me.lblEAN.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.lblEAN.Name = "lblEAN"
        Me.lblEAN.Size = New System.Drawing.Size(70, 13)
        Me.lblEAN.TabIndex = 23
        Me.lblEAN.Text = "EAN-Nummer"
        '
        'panVKPreis
        '
        Me.panVKPreis.Controls.Add(Me.scVKNetto__Mwst)
        Me.panVKPreis.Dock = System.Windows.Forms.DockStyle.Top
        Me.panVKPreis.Location = New System.Drawing.Point(3, 102)
        Me.panVKPreis.Name = "panVKPreis"
        Me.panVKPreis.Size = New System.Drawing.Size(351, 43)
        Me.panVKPreis.TabIndex = 8
        Me.panVKPreis.Visible = False
        '
        'scVKNetto__Mwst
        '
        Me.scVKNetto__Mwst.Dock = System.Windows.Forms.DockStyle.Top
        Me.scVKNetto__Mwst.Location = New System.Drawing.Point(0, 0)
        Me.scVKNetto__Mwst.Name = "scVKNetto__Mwst"
        '
        'scVKNetto__Mwst.Panel1
        '
        Me.scVKNetto__Mwst.Panel1.Controls.Add(Me.nbVKPreisNetto)
        Me.scVKNetto__Mwst.Panel1.Controls.Add(Me.lbllblVKPreisNetto)
        '
        'scVKNetto__Mwst.Panel2
        '
        Me.scVKNetto__Mwst.Panel2.Controls.Add(Me.scMwst__VKBrutto)
        Me.scVKNetto__Mwst.Size = New System.Drawing.Size(351, 43)
        Me.scVKNetto__Mwst.SplitterDistance = 84
        Me.scVKNetto__Mwst.TabIndex = 6
        Me.scVKNetto__Mwst.TabStop = False
        Me.scVKNetto__Mwst.Visible = False
        '
        'nbVKPreisNetto
        '
        Me.nbVKPreisNetto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbVKPreisNetto.CalculateExact = False
        Me.nbVKPreisNetto.Decimale = 2
        Me.nbVKPreisNetto.ErrorColor = System.Drawing.Color.Empty
        Me.nbVKPreisNetto.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbVKPreisNetto.ErrorMsg = "Eingabe fehlerhaft!"
        Me.nbVKPreisNetto.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbVKPreisNetto.ErrorMsgTitle = "NumericBox"
        Me.nbVKPreisNetto.ErrorNegativMsg = Nothing
        Me.nbVKPreisNetto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbVKPreisNetto.Location = New System.Drawing.Point(2, 19)
        Me.nbVKPreisNetto.MaximumValue = 0R
        Me.nbVKPreisNetto.MinimumValue = 0R
        Me.nbVKPreisNetto.Name = "nbVKPreisNetto"
        Me.nbVKPreisNetto.NegativColor = System.Drawing.Color.Empty
        Me.nbVKPreisNetto.NegativValue = False
        Me.nbVKPreisNetto.NumValue = 0R
        Me.nbVKPreisNetto.Size = New System.Drawing.Size(79, 21)
        Me.nbVKPreisNetto.TabIndex = 3
        Me.nbVKPreisNetto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbVKPreisNetto.ToolTip = Nothing
        '
        'lbllblVKPreisNetto
        '
        Me.lbllblVKPreisNetto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbllblVKPreisNetto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbllblVKPreisNetto.Location = New System.Drawing.Point(4, 4)
        Me.lbllblVKPreisNetto.Name = "lbllblVKPreisNetto"
        Me.lbllblVKPreisNetto.Size = New System.Drawing.Size(77, 13)
        Me.lbllblVKPreisNetto.TabIndex = 2
        Me.lbllblVKPreisNetto.Text = "VK-Preis (netto)"
        Me.lbllblVKPreisNetto.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'scMwst__VKBrutto
        '
        Me.scMwst__VKBrutto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scMwst__VKBrutto.Location = New System.Drawing.Point(0, 0)
        Me.scMwst__VKBrutto.Name = "scMwst__VKBrutto"
        '
        'scMwst__VKBrutto.Panel1
        '
        Me.scMwst__VKBrutto.Panel1.Controls.Add(Me.nbVKMwst)
        Me.scMwst__VKBrutto.Panel1.Controls.Add(Me.lblVKMwst)
        '
        'scMwst__VKBrutto.Panel2
        '
        Me.scMwst__VKBrutto.Panel2.Controls.Add(Me.nbVKPreisBrutto)
        Me.scMwst__VKBrutto.Panel2.Controls.Add(Me.lblVKPreisBrutto)
        Me.scMwst__VKBrutto.Size = New System.Drawing.Size(263, 43)
        Me.scMwst__VKBrutto.SplitterDistance = 123
        Me.scMwst__VKBrutto.TabIndex = 0
        Me.scMwst__VKBrutto.TabStop = False
        '
        'nbVKMwst
        '
        Me.nbVKMwst.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbVKMwst.CalculateExact = False
        Me.nbVKMwst.Decimale = 1
        Me.nbVKMwst.ErrorColor = System.Drawing.Color.Empty
        Me.nbVKMwst.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbVKMwst.ErrorMsg = "Eingabe fehlerhaft!"
        Me.nbVKMwst.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbVKMwst.ErrorMsgTitle = "NumericBox"
        Me.nbVKMwst.ErrorNegativMsg = Nothing
        Me.nbVKMwst.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbVKMwst.Location = New System.Drawing.Point(2, 19)
        Me.nbVKMwst.MaximumValue = 0R
        Me.nbVKMwst.MinimumValue = 0R
        Me.nbVKMwst.Name = "nbVKMwst"
        Me.nbVKMwst.NegativColor = System.Drawing.Color.Empty
        Me.nbVKMwst.NegativValue = False
        Me.nbVKMwst.NumValue = 0R
        Me.nbVKMwst.Size = New System.Drawing.Size(119, 21)
        Me.nbVKMwst.TabIndex = 11
        Me.nbVKMwst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbVKMwst.ToolTip = Nothing
        '
        'lblVKMwst
        '
        Me.lblVKMwst.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVKMwst.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblVKMwst.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVKMwst.Location = New System.Drawing.Point(2, 2)
        Me.lblVKMwst.Name = "lblVKMwst"
        Me.lblVKMwst.Size = New System.Drawing.Size(120, 14)
        Me.lblVKMwst.TabIndex = 10
        Me.lblVKMwst.Text = "Mwst. %"
        Me.lblVKMwst.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'nbVKPreisBrutto
        '
        Me.nbVKPreisBrutto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbVKPreisBrutto.CalculateExact = False
        Me.nbVKPreisBrutto.Decimale = 2
        Me.nbVKPreisBrutto.ErrorColor = System.Drawing.Color.Empty
        Me.nbVKPreisBrutto.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbVKPreisBrutto.ErrorMsg = "Eingabe fehlerhaft"
        Me.nbVKPreisBrutto.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbVKPreisBrutto.ErrorMsgTitle = "NumericBox"
        Me.nbVKPreisBrutto.ErrorNegativMsg = Nothing
        Me.nbVKPreisBrutto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbVKPreisBrutto.Location = New System.Drawing.Point(2, 19)
        Me.nbVKPreisBrutto.MaximumValue = 0R
        Me.nbVKPreisBrutto.MinimumValue = 0R
        Me.nbVKPreisBrutto.Name = "nbVKPreisBrutto"
        Me.nbVKPreisBrutto.NegativColor = System.Drawing.Color.Empty
        Me.nbVKPreisBrutto.NegativValue = False
        Me.nbVKPreisBrutto.NumValue = 0R
        Me.nbVKPreisBrutto.Size = New System.Drawing.Size(133, 21)
        Me.nbVKPreisBrutto.TabIndex = 5
        Me.nbVKPreisBrutto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbVKPreisBrutto.ToolTip = Nothing
        '
        'lblVKPreisBrutto
        '
        Me.lblVKPreisBrutto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVKPreisBrutto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVKPreisBrutto.Location = New System.Drawing.Point(4, 3)
        Me.lblVKPreisBrutto.Name = "lblVKPreisBrutto"
        Me.lblVKPreisBrutto.Size = New System.Drawing.Size(130, 13)
        Me.lblVKPreisBrutto.TabIndex = 4
        Me.lblVKPreisBrutto.Text = "VK-Preis (brutto)"
        Me.lblVKPreisBrutto.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'panEKPreis
        '
        Me.panEKPreis.Controls.Add(Me.scEKNetto__Mwst)
        Me.panEKPreis.Dock = System.Windows.Forms.DockStyle.Top
        Me.panEKPreis.Location = New System.Drawing.Point(3, 57)
        Me.panEKPreis.Name = "panEKPreis"
        Me.panEKPreis.Size = New System.Drawing.Size(351, 45)
        Me.panEKPreis.TabIndex = 7
        '
        'scEKNetto__Mwst
        '
        Me.scEKNetto__Mwst.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scEKNetto__Mwst.Location = New System.Drawing.Point(0, 0)
        Me.scEKNetto__Mwst.Name = "scEKNetto__Mwst"
        '
        'scEKNetto__Mwst.Panel1
        '
        Me.scEKNetto__Mwst.Panel1.Controls.Add(Me.nbEKPreisNetto)
        Me.scEKNetto__Mwst.Panel1.Controls.Add(Me.lblEKPreisNetto)
        '
        'scEKNetto__Mwst.Panel2
        '
        Me.scEKNetto__Mwst.Panel2.Controls.Add(Me.scMwst__EKBrutto)
        Me.scEKNetto__Mwst.Size = New System.Drawing.Size(351, 45)
        Me.scEKNetto__Mwst.SplitterDistance = 84
        Me.scEKNetto__Mwst.TabIndex = 5
        Me.scEKNetto__Mwst.TabStop = False
        '
        'nbEKPreisNetto
        '
        Me.nbEKPreisNetto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbEKPreisNetto.CalculateExact = False
        Me.nbEKPreisNetto.Decimale = 2
        Me.nbEKPreisNetto.ErrorColor = System.Drawing.Color.Empty
        Me.nbEKPreisNetto.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbEKPreisNetto.ErrorMsg = "Eingabe fehlerhaft!"
        Me.nbEKPreisNetto.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbEKPreisNetto.ErrorMsgTitle = "NumericBox"
        Me.nbEKPreisNetto.ErrorNegativMsg = Nothing
        Me.nbEKPreisNetto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbEKPreisNetto.Location = New System.Drawing.Point(2, 19)
        Me.nbEKPreisNetto.MaximumValue = 0R
        Me.nbEKPreisNetto.MinimumValue = 0R
        Me.nbEKPreisNetto.Name = "nbEKPreisNetto"
        Me.nbEKPreisNetto.NegativColor = System.Drawing.Color.Empty
        Me.nbEKPreisNetto.NegativValue = False
        Me.nbEKPreisNetto.NumValue = 0R
        Me.nbEKPreisNetto.Size = New System.Drawing.Size(79, 21)
        Me.nbEKPreisNetto.TabIndex = 3
        Me.nbEKPreisNetto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbEKPreisNetto.ToolTip = Nothing
        '
        'lblEKPreisNetto
        '
        Me.lblEKPreisNetto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEKPreisNetto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEKPreisNetto.Location = New System.Drawing.Point(4, 4)
        Me.lblEKPreisNetto.Name = "lblEKPreisNetto"
        Me.lblEKPreisNetto.Size = New System.Drawing.Size(77, 13)
        Me.lblEKPreisNetto.TabIndex = 2
        Me.lblEKPreisNetto.Text = "EK-Preis (netto)"
        Me.lblEKPreisNetto.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'scMwst__EKBrutto
        '
        Me.scMwst__EKBrutto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scMwst__EKBrutto.Location = New System.Drawing.Point(0, 0)
        Me.scMwst__EKBrutto.Name = "scMwst__EKBrutto"
        '
        'scMwst__EKBrutto.Panel1
        '
        Me.scMwst__EKBrutto.Panel1.Controls.Add(Me.nbEKMwst)
        Me.scMwst__EKBrutto.Panel1.Controls.Add(Me.lblEKMwst)
        '
        'scMwst__EKBrutto.Panel2
        '
        Me.scMwst__EKBrutto.Panel2.Controls.Add(Me.nbEKPreisBrutto)
        Me.scMwst__EKBrutto.Panel2.Controls.Add(Me.lblEKPreisBrutto)
        Me.scMwst__EKBrutto.Size = New System.Drawing.Size(263, 45)
        Me.scMwst__EKBrutto.SplitterDistance = 123
        Me.scMwst__EKBrutto.TabIndex = 0
        Me.scMwst__EKBrutto.TabStop = False
        '
        'nbEKMwst
        '
        Me.nbEKMwst.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbEKMwst.CalculateExact = False
        Me.nbEKMwst.Decimale = 1
        Me.nbEKMwst.ErrorColor = System.Drawing.Color.Empty
        Me.nbEKMwst.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbEKMwst.ErrorMsg = "Eingabe fehlerhaft!"
        Me.nbEKMwst.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbEKMwst.ErrorMsgTitle = "NumericBox"
        Me.nbEKMwst.ErrorNegativMsg = Nothing
        Me.nbEKMwst.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbEKMwst.Location = New System.Drawing.Point(2, 19)
        Me.nbEKMwst.MaximumValue = 0R
        Me.nbEKMwst.MinimumValue = 0R
        Me.nbEKMwst.Name = "nbEKMwst"
        Me.nbEKMwst.NegativColor = System.Drawing.Color.Empty
        Me.nbEKMwst.NegativValue = False
        Me.nbEKMwst.NumValue = 0R
        Me.nbEKMwst.Size = New System.Drawing.Size(119, 21)
        Me.nbEKMwst.TabIndex = 11
        Me.nbEKMwst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbEKMwst.ToolTip = Nothing
        '
        'lblEKMwst
        '
        Me.lblEKMwst.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEKMwst.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblEKMwst.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEKMwst.Location = New System.Drawing.Point(6, 2)
        Me.lblEKMwst.Name = "lblEKMwst"
        Me.lblEKMwst.Size = New System.Drawing.Size(116, 14)
        Me.lblEKMwst.TabIndex = 10
        Me.lblEKMwst.Text = "Mwst. %"
        Me.lblEKMwst.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'nbEKPreisBrutto
        '
        Me.nbEKPreisBrutto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbEKPreisBrutto.CalculateExact = False
        Me.nbEKPreisBrutto.Decimale = 2
        Me.nbEKPreisBrutto.ErrorColor = System.Drawing.Color.Empty
        Me.nbEKPreisBrutto.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbEKPreisBrutto.ErrorMsg = "Eingabe fehlerhaft"
        Me.nbEKPreisBrutto.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbEKPreisBrutto.ErrorMsgTitle = "NumericBox"
        Me.nbEKPreisBrutto.ErrorNegativMsg = Nothing
        Me.nbEKPreisBrutto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbEKPreisBrutto.Location = New System.Drawing.Point(2, 19)
        Me.nbEKPreisBrutto.MaximumValue = 0R
        Me.nbEKPreisBrutto.MinimumValue = 0R
        Me.nbEKPreisBrutto.Name = "nbEKPreisBrutto"
        Me.nbEKPreisBrutto.NegativColor = System.Drawing.Color.Empty
        Me.nbEKPreisBrutto.NegativValue = False
        Me.nbEKPreisBrutto.NumValue = 0R
        Me.nbEKPreisBrutto.Size = New System.Drawing.Size(133, 21)
        Me.nbEKPreisBrutto.TabIndex = 5
        Me.nbEKPreisBrutto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbEKPreisBrutto.ToolTip = Nothing
        '
        'lblEKPreisBrutto
        '
        Me.lblEKPreisBrutto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEKPreisBrutto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEKPreisBrutto.Location = New System.Drawing.Point(1, 3)
        Me.lblEKPreisBrutto.Name = "lblEKPreisBrutto"
        Me.lblEKPreisBrutto.Size = New System.Drawing.Size(133, 13)
        Me.lblEKPreisBrutto.TabIndex = 4
        Me.lblEKPreisBrutto.Text = "EK-Preis (brutto)"
        Me.lblEKPreisBrutto.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'panQualID_VKMe
        '
        Me.panQualID_VKMe.Controls.Add(Me.scQualID1__VKMe)
        Me.panQualID_VKMe.Dock = System.Windows.Forms.DockStyle.Top
        Me.panQualID_VKMe.Location = New System.Drawing.Point(3, 16)
        Me.panQualID_VKMe.Name = "panQualID_VKMe"
        Me.panQualID_VKMe.Size = New System.Drawing.Size(351, 41)
        Me.panQualID_VKMe.TabIndex = 0
        '
        'scQualID1__VKMe
        '
        Me.scQualID1__VKMe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scQualID1__VKMe.Location = New System.Drawing.Point(0, 0)
        Me.scQualID1__VKMe.Name = "scQualID1__VKMe"
        '
        'scQualID1__VKMe.Panel1
        '
        Me.scQualID1__VKMe.Panel1.Controls.Add(Me.txbQualID1)
        Me.scQualID1__VKMe.Panel1.Controls.Add(Me.lblQualID1)
        '
        'scQualID1__VKMe.Panel2
        '
        Me.scQualID1__VKMe.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.scQualID1__VKMe.Panel2.Controls.Add(Me.txbEKMe)
        Me.scQualID1__VKMe.Panel2.Controls.Add(Me.lblEKMe)
        Me.scQualID1__VKMe.Size = New System.Drawing.Size(351, 41)
        Me.scQualID1__VKMe.SplitterDistance = 165
        Me.scQualID1__VKMe.TabIndex = 1
        Me.scQualID1__VKMe.TabStop = False
        '
        'txbQualID1
        '
        Me.txbQualID1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbQualID1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txbQualID1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbQualID1.Location = New System.Drawing.Point(2, 16)
        Me.txbQualID1.MaxLength = 10
        Me.txbQualID1.Name = "txbQualID1"
        Me.txbQualID1.Size = New System.Drawing.Size(163, 21)
        Me.txbQualID1.TabIndex = 20
        '
        'lblQualID1
        '
        Me.lblQualID1.AutoSize = True
        Me.lblQualID1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQualID1.Location = New System.Drawing.Point(2, 1)
        Me.lblQualID1.Name = "lblQualID1"
        Me.lblQualID1.Size = New System.Drawing.Size(46, 13)
        Me.lblQualID1.TabIndex = 19
        Me.lblQualID1.Text = "QualID&1"
        '
        'txbEKMe
        '
        Me.txbEKMe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbEKMe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txbEKMe.Enabled = False
        Me.txbEKMe.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbEKMe.Location = New System.Drawing.Point(2, 16)
        Me.txbEKMe.MaxLength = 10
        Me.txbEKMe.Name = "txbEKMe"
        Me.txbEKMe.Size = New System.Drawing.Size(179, 21)
        Me.txbEKMe.TabIndex = 22
        Me.txbEKMe.Text = "Quadratmeter"
        '
        'lblEKMe
        '
        Me.lblEKMe.AutoSize = True
        Me.lblEKMe.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEKMe.Location = New System.Drawing.Point(2, 1)
        Me.lblEKMe.Name = "lblEKMe"
        Me.lblEKMe.Size = New System.Drawing.Size(65, 13)
        Me.lblEKMe.TabIndex = 21
        Me.lblEKMe.Text = "Einkaufs-ME"
        '
        'gbReferenzen
        '
        Me.gbReferenzen.Controls.Add(Me.cbLieferantennummer)
        Me.gbReferenzen.Controls.Add(Me.cbArtikelnummer)
        Me.gbReferenzen.Controls.Add(Me.lblAdressennummer)
        Me.gbReferenzen.Controls.Add(Me.lblArtikelnummer)
        Me.gbReferenzen.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbReferenzen.Location = New System.Drawing.Point(3, 3)
        Me.gbReferenzen.Name = "gbReferenzen"
        Me.gbReferenzen.Size = New System.Drawing.Size(357, 98)
        Me.gbReferenzen.TabIndex = 0
        Me.gbReferenzen.TabStop = False
        Me.gbReferenzen.Text = "Referenzen"
        '
        'cbLieferantennummer
        '
        Me.cbLieferantennummer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbLieferantennummer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbLieferantennummer.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbLieferantennummer.FormattingEnabled = True
        Me.cbLieferantennummer.Location = New System.Drawing.Point(5, 70)
        Me.cbLieferantennummer.Name = "cbLieferantennummer"
        Me.cbLieferantennummer.Size = New System.Drawing.Size(348, 22)
        Me.cbLieferantennummer.TabIndex = 9
        '
        'cbArtikelnummer
        '
        Me.cbArtikelnummer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbArtikelnummer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.cbArtikelnummer.Enabled = False
        Me.cbArtikelnummer.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbArtikelnummer.FormattingEnabled = True
        Me.cbArtikelnummer.Location = New System.Drawing.Point(5, 30)
        Me.cbArtikelnummer.Name = "cbArtikelnummer"
        Me.cbArtikelnummer.Size = New System.Drawing.Size(348, 22)
        Me.cbArtikelnummer.TabIndex = 7
        '
        'lblAdressennummer
        '
        Me.lblAdressennummer.AutoSize = True
        Me.lblAdressennummer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblAdressennummer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdressennummer.Location = New System.Drawing.Point(6, 55)
        Me.lblAdressennummer.Name = "lblAdressennummer"
        Me.lblAdressennummer.Size = New System.Drawing.Size(152, 14)
        Me.lblAdressennummer.TabIndex = 8
        Me.lblAdressennummer.Text = "&Lieferant bzw. Lieferanten-Nr."
        '
        'lblArtikelnummer
        '
        Me.lblArtikelnummer.AutoSize = True
        Me.lblArtikelnummer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblArtikelnummer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArtikelnummer.Location = New System.Drawing.Point(6, 15)
        Me.lblArtikelnummer.Name = "lblArtikelnummer"
        Me.lblArtikelnummer.Size = New System.Drawing.Size(113, 14)
        Me.lblArtikelnummer.TabIndex = 6
        Me.lblArtikelnummer.Text = "Ar&tikel bzw. Artikel-Nr."
        '
        'tpBemerkung
        '
        Me.tpBemerkung.Controls.Add(Me.gbBemerkung)
        Me.tpBemerkung.Location = New System.Drawing.Point(4, 22)
        Me.tpBemerkung.Name = "tpBemerkung"
        Me.tpBemerkung.Padding = New System.Windows.Forms.Padding(3)
        Me.tpBemerkung.Size = New System.Drawing.Size(363, 526)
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
        Me.gbBemerkung.Size = New System.Drawing.Size(357, 520)
        Me.gbBemerkung.TabIndex = 0
        Me.gbBemerkung.TabStop = False
        Me.gbBemerkung.Text = "Bemerkun&g"
        '
        '_10txbBemerkung
        '
        Me._10txbBemerkung.Dock = System.Windows.Forms.DockStyle.Fill
        Me._10txbBemerkung.Location = New System.Drawing.Point(5, 18)
        Me._10txbBemerkung.Multiline = True
        Me._10txbBemerkung.Name = "_10txbBemerkung"
        Me._10txbBemerkung.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me._10txbBemerkung.Size = New System.Drawing.Size(347, 497)
        Me._10txbBemerkung.TabIndex = 0
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(64, 26)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox1.TabIndex = 0
        '
        'frmArtikelVariantenSng
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(377, 637)
        Me.Controls.Add(Me.panKundenpreise)
        Me.Controls.Add(Me.panSteuerung)
        Me.Controls.Add(Me.panKopf)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmArtikelVariantenSng"
        Me.Text = "Produktvarianten"
        Me.panSteuerung.ResumeLayout(False)
        Me.panKundenpreise.ResumeLayout(False)
        Me.tcKundenpreise.ResumeLayout(False)
        Me.tpProduktVariante.ResumeLayout(False)
        Me.gbProduktvariante.ResumeLayout(False)
        Me.panSchalter.ResumeLayout(False)
        Me.panSchalter.PerformLayout()
        Me.panMengen.ResumeLayout(False)
        Me.scMengeBestand__ME.Panel1.ResumeLayout(False)
        Me.scMengeBestand__ME.Panel1.PerformLayout()
        Me.scMengeBestand__ME.Panel2.ResumeLayout(False)
        Me.scMengeBestand__ME.Panel2.PerformLayout()
        CType(Me.scMengeBestand__ME, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scMengeBestand__ME.ResumeLayout(False)
        Me.panArtNr_EAN.ResumeLayout(False)
        Me.scArtNr__EAN.Panel1.ResumeLayout(False)
        Me.scArtNr__EAN.Panel1.PerformLayout()
        Me.scArtNr__EAN.Panel2.ResumeLayout(False)
        Me.scArtNr__EAN.Panel2.PerformLayout()
        CType(Me.scArtNr__EAN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scArtNr__EAN.ResumeLayout(False)
        Me.panVKPreis.ResumeLayout(False)
        Me.scVKNetto__Mwst.Panel1.ResumeLayout(False)
        Me.scVKNetto__Mwst.Panel1.PerformLayout()
        Me.scVKNetto__Mwst.Panel2.ResumeLayout(False)
        CType(Me.scVKNetto__Mwst, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scVKNetto__Mwst.ResumeLayout(False)
        Me.scMwst__VKBrutto.Panel1.ResumeLayout(False)
        Me.scMwst__VKBrutto.Panel1.PerformLayout()
        Me.scMwst__VKBrutto.Panel2.ResumeLayout(False)
        Me.scMwst__VKBrutto.Panel2.PerformLayout()
        CType(Me.scMwst__VKBrutto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scMwst__VKBrutto.ResumeLayout(False)
        Me.panEKPreis.ResumeLayout(False)
        Me.scEKNetto__Mwst.Panel1.ResumeLayout(False)
        Me.scEKNetto__Mwst.Panel1.PerformLayout()
        Me.scEKNetto__Mwst.Panel2.ResumeLayout(False)
        CType(Me.scEKNetto__Mwst, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scEKNetto__Mwst.ResumeLayout(False)
        Me.scMwst__EKBrutto.Panel1.ResumeLayout(False)
        Me.scMwst__EKBrutto.Panel1.PerformLayout()
        Me.scMwst__EKBrutto.Panel2.ResumeLayout(False)
        Me.scMwst__EKBrutto.Panel2.PerformLayout()
        CType(Me.scMwst__EKBrutto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scMwst__EKBrutto.ResumeLayout(False)
        Me.panQualID_VKMe.ResumeLayout(False)
        Me.scQualID1__VKMe.Panel1.ResumeLayout(False)
        Me.scQualID1__VKMe.Panel1.PerformLayout()
        Me.scQualID1__VKMe.Panel2.ResumeLayout(False)
        Me.scQualID1__VKMe.Panel2.PerformLayout()
        CType(Me.scQualID1__VKMe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scQualID1__VKMe.ResumeLayout(False)
        Me.gbReferenzen.ResumeLayout(False)
        Me.gbReferenzen.PerformLayout()
        Me.tpBemerkung.ResumeLayout(False)
        Me.gbBemerkung.ResumeLayout(False)
        Me.gbBemerkung.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
