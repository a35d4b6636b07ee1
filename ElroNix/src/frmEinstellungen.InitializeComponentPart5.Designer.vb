Partial Class frmEinstellungen
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Me.scFormatierungPreise.Panel1.Controls.Add(Me.nupPreisNetto)
        Me.scFormatierungPreise.Panel1.Controls.Add(Me.lblPreisNetto)
        Me.scFormatierungPreise.Panel1.Controls.Add(Me.lblDezimalstellen)
        Me.scFormatierungPreise.Panel2.Controls.Add(Me.nbSumPreisBrutto)
        Me.scFormatierungPreise.Panel2.Controls.Add(Me.Label1)
        Me.scFormatierungPreise.Panel2.Controls.Add(Me.nbSumPreisNetto)
        Me.scFormatierungPreise.Panel2.Controls.Add(Me.Label6)
        Me.scFormatierungPreise.Panel2.Controls.Add(Me.nbPreisBrutto)
        Me.scFormatierungPreise.Panel2.Controls.Add(Me.lblVorschauPreisBrutto)
        Me.scFormatierungPreise.Panel2.Controls.Add(Me.nbPreisNetto)
        Me.scFormatierungPreise.Panel2.Controls.Add(Me.lblVorschauPreisNetto)
        Me.scFormatierungPreise.Size = New System.Drawing.Size(272, 223)
        Me.scFormatierungPreise.SplitterDistance = 160
        Me.scFormatierungPreise.TabIndex = 0
        Me.scFormatierungPreise.TabStop = False
        '
        'nupSumPreisBrutto
        '
        Me.nupSumPreisBrutto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nupSumPreisBrutto.Location = New System.Drawing.Point(19, 196)
        Me.nupSumPreisBrutto.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nupSumPreisBrutto.Name = "nupSumPreisBrutto"
        Me.nupSumPreisBrutto.Size = New System.Drawing.Size(137, 20)
        Me.nupSumPreisBrutto.TabIndex = 36
        '
        'lblSumPreisBrutto
        '
        Me.lblSumPreisBrutto.AutoSize = True
        Me.lblSumPreisBrutto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSumPreisBrutto.Location = New System.Drawing.Point(17, 180)
        Me.lblSumPreisBrutto.Name = "lblSumPreisBrutto"
        Me.lblSumPreisBrutto.Size = New System.Drawing.Size(85, 13)
        Me.lblSumPreisBrutto.TabIndex = 35
        Me.lblSumPreisBrutto.Text = "Summe in Brutto"
        '
        'nupSumPreisNetto
        '
        Me.nupSumPreisNetto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nupSumPreisNetto.Location = New System.Drawing.Point(19, 153)
        Me.nupSumPreisNetto.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nupSumPreisNetto.Name = "nupSumPreisNetto"
        Me.nupSumPreisNetto.Size = New System.Drawing.Size(137, 20)
        Me.nupSumPreisNetto.TabIndex = 34
        '
        'lblSumPreisNetto
        '
        Me.lblSumPreisNetto.AutoSize = True
        Me.lblSumPreisNetto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSumPreisNetto.Location = New System.Drawing.Point(18, 137)
        Me.lblSumPreisNetto.Name = "lblSumPreisNetto"
        Me.lblSumPreisNetto.Size = New System.Drawing.Size(82, 13)
        Me.lblSumPreisNetto.TabIndex = 33
        Me.lblSumPreisNetto.Text = "Summe in Netto"
        '
        'nupPreisBrutto
        '
        Me.nupPreisBrutto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nupPreisBrutto.Location = New System.Drawing.Point(19, 96)
        Me.nupPreisBrutto.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nupPreisBrutto.Name = "nupPreisBrutto"
        Me.nupPreisBrutto.Size = New System.Drawing.Size(137, 20)
        Me.nupPreisBrutto.TabIndex = 32
        '
        'lblPreisBrutto
        '
        Me.lblPreisBrutto.AutoSize = True
        Me.lblPreisBrutto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPreisBrutto.Location = New System.Drawing.Point(18, 80)
        Me.lblPreisBrutto.Name = "lblPreisBrutto"
        Me.lblPreisBrutto.Size = New System.Drawing.Size(74, 13)
        Me.lblPreisBrutto.TabIndex = 31
        Me.lblPreisBrutto.Text = "Preis in Brutto"
        '
        'nupPreisNetto
        '
        Me.nupPreisNetto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nupPreisNetto.Location = New System.Drawing.Point(19, 53)
        Me.nupPreisNetto.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nupPreisNetto.Name = "nupPreisNetto"
        Me.nupPreisNetto.Size = New System.Drawing.Size(137, 20)
        Me.nupPreisNetto.TabIndex = 30
        '
        'lblPreisNetto
        '
        Me.lblPreisNetto.AutoSize = True
        Me.lblPreisNetto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPreisNetto.Location = New System.Drawing.Point(19, 37)
        Me.lblPreisNetto.Name = "lblPreisNetto"
        Me.lblPreisNetto.Size = New System.Drawing.Size(71, 13)
        Me.lblPreisNetto.TabIndex = 29
        Me.lblPreisNetto.Text = "Preis in Netto"
        '
        'lblDezimalstellen
        '
        Me.lblDezimalstellen.AutoSize = True
        Me.lblDezimalstellen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDezimalstellen.Location = New System.Drawing.Point(4, 11)
        Me.lblDezimalstellen.Name = "lblDezimalstellen"
        Me.lblDezimalstellen.Size = New System.Drawing.Size(96, 16)
        Me.lblDezimalstellen.TabIndex = 28
        Me.lblDezimalstellen.Text = "Dezimalstellen"
        '
        'nbSumPreisBrutto
        '
        Me.nbSumPreisBrutto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbSumPreisBrutto.CalculateExact = False
        Me.nbSumPreisBrutto.Decimale = 4
        Me.nbSumPreisBrutto.ErrorColor = System.Drawing.Color.Empty
        Me.nbSumPreisBrutto.ErrorMinMaxMsg = Nothing
        Me.nbSumPreisBrutto.ErrorMsg = Nothing
        Me.nbSumPreisBrutto.ErrorMsgPart = Nothing
        Me.nbSumPreisBrutto.ErrorMsgTitle = Nothing
        Me.nbSumPreisBrutto.ErrorNegativMsg = Nothing
        Me.nbSumPreisBrutto.Location = New System.Drawing.Point(3, 196)
        Me.nbSumPreisBrutto.MaximumValue = 0R
        Me.nbSumPreisBrutto.MinimumValue = 0R
        Me.nbSumPreisBrutto.Name = "nbSumPreisBrutto"
        Me.nbSumPreisBrutto.NegativColor = System.Drawing.Color.Empty
        Me.nbSumPreisBrutto.NegativValue = False
        Me.nbSumPreisBrutto.NumValue = 0R
        Me.nbSumPreisBrutto.Size = New System.Drawing.Size(102, 20)
        Me.nbSumPreisBrutto.TabIndex = 49
        Me.nbSumPreisBrutto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbSumPreisBrutto.ToolTip = Nothing
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(2, 180)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "Testen ?"
        '
        'nbSumPreisNetto
        '
        Me.nbSumPreisNetto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbSumPreisNetto.CalculateExact = False
        Me.nbSumPreisNetto.Decimale = 4
        Me.nbSumPreisNetto.ErrorColor = System.Drawing.Color.Empty
        Me.nbSumPreisNetto.ErrorMinMaxMsg = Nothing
        Me.nbSumPreisNetto.ErrorMsg = Nothing
        Me.nbSumPreisNetto.ErrorMsgPart = Nothing
        Me.nbSumPreisNetto.ErrorMsgTitle = Nothing
        Me.nbSumPreisNetto.ErrorNegativMsg = Nothing
        Me.nbSumPreisNetto.Location = New System.Drawing.Point(3, 153)
        Me.nbSumPreisNetto.MaximumValue = 0R
        Me.nbSumPreisNetto.MinimumValue = 0R
        Me.nbSumPreisNetto.Name = "nbSumPreisNetto"
        Me.nbSumPreisNetto.NegativColor = System.Drawing.Color.Empty
        Me.nbSumPreisNetto.NegativValue = False
        Me.nbSumPreisNetto.NumValue = 0R
        Me.nbSumPreisNetto.Size = New System.Drawing.Size(102, 20)
        Me.nbSumPreisNetto.TabIndex = 48
        Me.nbSumPreisNetto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbSumPreisNetto.ToolTip = Nothing
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(1, 137)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 13)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "Testen ?"
        '
        'nbPreisBrutto
        '
        Me.nbPreisBrutto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbPreisBrutto.CalculateExact = False
        Me.nbPreisBrutto.Decimale = 4
        Me.nbPreisBrutto.ErrorColor = System.Drawing.Color.Empty
        Me.nbPreisBrutto.ErrorMinMaxMsg = Nothing
        Me.nbPreisBrutto.ErrorMsg = Nothing
        Me.nbPreisBrutto.ErrorMsgPart = Nothing
        Me.nbPreisBrutto.ErrorMsgTitle = Nothing
        Me.nbPreisBrutto.ErrorNegativMsg = Nothing
        Me.nbPreisBrutto.Location = New System.Drawing.Point(3, 96)
        Me.nbPreisBrutto.MaximumValue = 0R
        Me.nbPreisBrutto.MinimumValue = 0R
        Me.nbPreisBrutto.Name = "nbPreisBrutto"
        Me.nbPreisBrutto.NegativColor = System.Drawing.Color.Empty
        Me.nbPreisBrutto.NegativValue = False
        Me.nbPreisBrutto.NumValue = 0R
        Me.nbPreisBrutto.Size = New System.Drawing.Size(102, 20)
        Me.nbPreisBrutto.TabIndex = 47
        Me.nbPreisBrutto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbPreisBrutto.ToolTip = Nothing
        '
        'lblVorschauPreisBrutto
        '
        Me.lblVorschauPreisBrutto.AutoSize = True
        Me.lblVorschauPreisBrutto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVorschauPreisBrutto.Location = New System.Drawing.Point(4, 80)
        Me.lblVorschauPreisBrutto.Name = "lblVorschauPreisBrutto"
        Me.lblVorschauPreisBrutto.Size = New System.Drawing.Size(48, 13)
        Me.lblVorschauPreisBrutto.TabIndex = 27
        Me.lblVorschauPreisBrutto.Text = "Testen ?"
        '
        'nbPreisNetto
        '
        Me.nbPreisNetto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbPreisNetto.CalculateExact = False
        Me.nbPreisNetto.Decimale = 4
        Me.nbPreisNetto.ErrorColor = System.Drawing.Color.Empty
        Me.nbPreisNetto.ErrorMinMaxMsg = Nothing
        Me.nbPreisNetto.ErrorMsg = Nothing
        Me.nbPreisNetto.ErrorMsgPart = Nothing
        Me.nbPreisNetto.ErrorMsgTitle = Nothing
        Me.nbPreisNetto.ErrorNegativMsg = Nothing
        Me.nbPreisNetto.Location = New System.Drawing.Point(3, 53)
        Me.nbPreisNetto.MaximumValue = 0R
        Me.nbPreisNetto.MinimumValue = 0R
        Me.nbPreisNetto.Name = "nbPreisNetto"
        Me.nbPreisNetto.NegativColor = System.Drawing.Color.Empty
        Me.nbPreisNetto.NegativValue = False
        Me.nbPreisNetto.NumValue = 0R
        Me.nbPreisNetto.Size = New System.Drawing.Size(102, 20)
        Me.nbPreisNetto.TabIndex = 46
        Me.nbPreisNetto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbPreisNetto.ToolTip = Nothing
        '
        'lblVorschauPreisNetto
        '
        Me.lblVorschauPreisNetto.AutoSize = True
        Me.lblVorschauPreisNetto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVorschauPreisNetto.Location = New System.Drawing.Point(3, 37)
        Me.lblVorschauPreisNetto.Name = "lblVorschauPreisNetto"
        Me.lblVorschauPreisNetto.Size = New System.Drawing.Size(48, 13)
        Me.lblVorschauPreisNetto.TabIndex = 25
        Me.lblVorschauPreisNetto.Text = "Testen ?"
        '
        'txbPreisOhneMengeText
        '
        Me.txbPreisOhneMengeText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbPreisOhneMengeText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbPreisOhneMengeText.Location = New System.Drawing.Point(16, 297)
        Me.txbPreisOhneMengeText.MaxLength = 15
        Me.txbPreisOhneMengeText.Name = "txbPreisOhneMengeText"
        Me.txbPreisOhneMengeText.Size = New System.Drawing.Size(254, 22)
        Me.txbPreisOhneMengeText.TabIndex = 50
        '
        'lblOhnePreis
        '
        Me.lblOhnePreis.AutoSize = True
        Me.lblOhnePreis.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOhnePreis.Location = New System.Drawing.Point(17, 281)
        Me.lblOhnePreis.Name = "lblOhnePreis"
        Me.lblOhnePreis.Size = New System.Drawing.Size(45, 13)
        Me.lblOhnePreis.TabIndex = 33
        Me.lblOhnePreis.Text = "Freitext"
        '
        'scRabatte__Format
        '
        Me.scRabatte__Format.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scRabatte__Format.Location = New System.Drawing.Point(0, 0)
        Me.scRabatte__Format.Name = "scRabatte__Format"
        '
        'scRabatte__Format.Panel1
        '
        Me.scRabatte__Format.Panel1.Controls.Add(Me.gbSteuerungRabatte)
        Me.scRabatte__Format.Panel1.Padding = New System.Windows.Forms.Padding(3)
        '
        'scRabatte__Format.Panel2
        '
        Me.scRabatte__Format.Panel2.Controls.Add(Me.gbSteuerungSkonto)
        Me.scRabatte__Format.Panel2.Controls.Add(Me.gbSteuerungAllgemeines)
        Me.scRabatte__Format.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.scRabatte__Format.Size = New System.Drawing.Size(567, 505)
        Me.scRabatte__Format.SplitterDistance = 301
        Me.scRabatte__Format.TabIndex = 0
        Me.scRabatte__Format.TabStop = False
        '
        'gbSteuerungRabatte
        '
        Me.gbSteuerungRabatte.Controls.Add(Me.lblRabattOhneAngabe)
        Me.gbSteuerungRabatte.Controls.Add(Me.scFormatierungRabatte)
        Me.gbSteuerungRabatte.Controls.Add(Me.txbRabattOhneMengeText)
        Me.gbSteuerungRabatte.Controls.Add(Me.Label2)
        Me.gbSteuerungRabatte.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbSteuerungRabatte.Location = New System.Drawing.Point(3, 3)
        Me.gbSteuerungRabatte.Name = "gbSteuerungRabatte"
        Me.gbSteuerungRabatte.Size = New System.Drawing.Size(295, 499)
        Me.gbSteuerungRabatte.TabIndex = 1
        Me.gbSteuerungRabatte.TabStop = False
        Me.gbSteuerungRabatte.Text = "Formatierung Rabatte"
        '
        'lblRabattOhneAngabe
        '
        Me.lblRabattOhneAngabe.AutoSize = True
        Me.lblRabattOhneAngabe.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRabattOhneAngabe.Location = New System.Drawing.Point(4, 251)
        Me.lblRabattOhneAngabe.Name = "lblRabattOhneAngabe"
        Me.lblRabattOhneAngabe.Size = New System.Drawing.Size(208, 30)
        Me.lblRabattOhneAngabe.TabIndex = 38
        Me.lblRabattOhneAngabe.Text = "Ohne Mengenangabe, bei unendlich" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " "
        '
        'scFormatierungRabatte
        '
        Me.scFormatierungRabatte.Dock = System.Windows.Forms.DockStyle.Top
        Me.scFormatierungRabatte.Location = New System.Drawing.Point(3, 16)
        Me.scFormatierungRabatte.Name = "scFormatierungRabatte"
        '
        'scFormatierungRabatte.Panel1
        '
        Me.scFormatierungRabatte.Panel1.Controls.Add(Me.nupRabattEuro)
        Me.scFormatierungRabatte.Panel1.Controls.Add(Me.lblRabattEuro)
        Me.scFormatierungRabatte.Panel1.Controls.Add(Me.nupRabattProzent)
        Me.scFormatierungRabatte.Panel1.Controls.Add(Me.lblRabattProzent)
        Me.scFormatierungRabatte.Panel1.Controls.Add(Me.Label3)
        '
        'scFormatierungRabatte.Panel2
        '
        Me.scFormatierungRabatte.Panel2.Controls.Add(Me.nbRabattEuro)
        Me.scFormatierungRabatte.Panel2.Controls.Add(Me.lblVorschauRabattEuro)
        Me.scFormatierungRabatte.Panel2.Controls.Add(Me.nbRabattProzent)
        Me.scFormatierungRabatte.Panel2.Controls.Add(Me.lblVorschauRabattProzent)
        Me.scFormatierungRabatte.Size = New System.Drawing.Size(289, 135)
        Me.scFormatierungRabatte.SplitterDistance = 170
        Me.scFormatierungRabatte.TabIndex = 0
        Me.scFormatierungRabatte.TabStop = False
        '
        'nupRabattEuro
        '
        Me.nupRabattEuro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nupRabattEuro.Location = New System.Drawing.Point(18, 97)
        Me.nupRabattEuro.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nupRabattEuro.Name = "nupRabattEuro"
        Me.nupRabattEuro.Size = New System.Drawing.Size(149, 20)
        Me.nupRabattEuro.TabIndex = 32
        '
        'lblRabattEuro
        '
        Me.lblRabattEuro.AutoSize = True
        Me.lblRabattEuro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRabattEuro.Location = New System.Drawing.Point(18, 81)
        Me.lblRabattEuro.Name = "lblRabattEuro"
        Me.lblRabattEuro.Size = New System.Drawing.Size(76, 13)
        Me.lblRabattEuro.TabIndex = 31
        Me.lblRabattEuro.Text = "Rabatt in €uro"
        '
        'nupRabattProzent
        '
        Me.nupRabattProzent.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nupRabattProzent.Location = New System.Drawing.Point(19, 53)
        Me.nupRabattProzent.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nupRabattProzent.Name = "nupRabattProzent"
        Me.nupRabattProzent.Size = New System.Drawing.Size(147, 20)
        Me.nupRabattProzent.TabIndex = 30
        '
        'lblRabattProzent
        '
        Me.lblRabattProzent.AutoSize = True
        Me.lblRabattProzent.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRabattProzent.Location = New System.Drawing.Point(19, 37)
        Me.lblRabattProzent.Name = "lblRabattProzent"
        Me.lblRabattProzent.Size = New System.Drawing.Size(65, 13)
        Me.lblRabattProzent.TabIndex = 29
        Me.lblRabattProzent.Text = "Rabatt in %"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(4, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 16)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "Dezimalstellen"
        '
        'nbRabattEuro
        '
        Me.nbRabattEuro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbRabattEuro.CalculateExact = False
        Me.nbRabattEuro.Decimale = 4
        Me.nbRabattEuro.ErrorColor = System.Drawing.Color.Empty
        Me.nbRabattEuro.ErrorMinMaxMsg = Nothing
        Me.nbRabattEuro.ErrorMsg = Nothing
        Me.nbRabattEuro.ErrorMsgPart = Nothing
        Me.nbRabattEuro.ErrorMsgTitle = Nothing
        Me.nbRabattEuro.ErrorNegativMsg = Nothing
        Me.nbRabattEuro.Location = New System.Drawing.Point(3, 98)
        Me.nbRabattEuro.MaximumValue = 0R
        Me.nbRabattEuro.MinimumValue = 0R
        Me.nbRabattEuro.Name = "nbRabattEuro"
        Me.nbRabattEuro.NegativColor = System.Drawing.Color.Empty
        Me.nbRabattEuro.NegativValue = False
        Me.nbRabattEuro.NumValue = 0R
        Me.nbRabattEuro.Size = New System.Drawing.Size(109, 20)
        Me.nbRabattEuro.TabIndex = 47
        Me.nbRabattEuro.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbRabattEuro.ToolTip = Nothing
        '
        'lblVorschauRabattEuro
        '
        Me.lblVorschauRabattEuro.AutoSize = True
        Me.lblVorschauRabattEuro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVorschauRabattEuro.Location = New System.Drawing.Point(4, 82)
        Me.lblVorschauRabattEuro.Name = "lblVorschauRabattEuro"
        Me.lblVorschauRabattEuro.Size = New System.Drawing.Size(48, 13)
        Me.lblVorschauRabattEuro.TabIndex = 27
        Me.lblVorschauRabattEuro.Text = "Testen ?"
        '
        'nbRabattProzent
        '
        Me.nbRabattProzent.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbRabattProzent.CalculateExact = False
        Me.nbRabattProzent.Decimale = 4
        Me.nbRabattProzent.ErrorColor = System.Drawing.Color.Empty
        Me.nbRabattProzent.ErrorMinMaxMsg = Nothing
        Me.nbRabattProzent.ErrorMsg = Nothing
        Me.nbRabattProzent.ErrorMsgPart = Nothing
        Me.nbRabattProzent.ErrorMsgTitle = Nothing
        Me.nbRabattProzent.ErrorNegativMsg = Nothing
        Me.nbRabattProzent.Location = New System.Drawing.Point(3, 53)
        Me.nbRabattProzent.MaximumValue = 0R
        Me.nbRabattProzent.MinimumValue = 0R
        Me.nbRabattProzent.Name = "nbRabattProzent"
        Me.nbRabattProzent.NegativColor = System.Drawing.Color.Empty
        Me.nbRabattProzent.NegativValue = False
        Me.nbRabattProzent.NumValue = 0R
        Me.nbRabattProzent.Size = New System.Drawing.Size(109, 20)
        Me.nbRabattProzent.TabIndex = 46
        Me.nbRabattProzent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbRabattProzent.ToolTip = Nothing
        '
        'lblVorschauRabattProzent
        '
        Me.lblVorschauRabattProzent.AutoSize = True
        Me.lblVorschauRabattProzent.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVorschauRabattProzent.Location = New System.Drawing.Point(3, 37)
        Me.lblVorschauRabattProzent.Name = "lblVorschauRabattProzent"
        Me.lblVorschauRabattProzent.Size = New System.Drawing.Size(48, 13)
        Me.lblVorschauRabattProzent.TabIndex = 25
        Me.lblVorschauRabattProzent.Text = "Testen ?"
        '
        'txbRabattOhneMengeText
        '
        Me.txbRabattOhneMengeText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbRabattOhneMengeText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbRabattOhneMengeText.Location = New System.Drawing.Point(16, 297)
        Me.txbRabattOhneMengeText.MaxLength = 15
        Me.txbRabattOhneMengeText.Name = "txbRabattOhneMengeText"
        Me.txbRabattOhneMengeText.Size = New System.Drawing.Size(272, 22)
        Me.txbRabattOhneMengeText.TabIndex = 40
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(17, 281)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 13)
        Me.Label2.TabIndex = 36
        Me.Label2.Text = "Freitext"
        '
        'gbSteuerungSkonto
        '
        Me.gbSteuerungSkonto.Controls.Add(Me.scFormatierungSkonto)
        Me.gbSteuerungSkonto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbSteuerungSkonto.Location = New System.Drawing.Point(3, 169)
        Me.gbSteuerungSkonto.Name = "gbSteuerungSkonto"
        Me.gbSteuerungSkonto.Size = New System.Drawing.Size(256, 333)
        Me.gbSteuerungSkonto.TabIndex = 1
        Me.gbSteuerungSkonto.TabStop = False
        Me.gbSteuerungSkonto.Text = "Formatierung Skonto"
        '
        'scFormatierungSkonto
        '
        Me.scFormatierungSkonto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scFormatierungSkonto.Location = New System.Drawing.Point(3, 16)
        Me.scFormatierungSkonto.Name = "scFormatierungSkonto"
        '
        'scFormatierungSkonto.Panel1
        '
        Me.scFormatierungSkonto.Panel1.Controls.Add(Me.nupSkontoProzent)
        Me.scFormatierungSkonto.Panel1.Controls.Add(Me.lblSkontoProzent)
        Me.scFormatierungSkonto.Panel1.Controls.Add(Me.Label10)
        '
        'scFormatierungSkonto.Panel2
        '
        Me.scFormatierungSkonto.Panel2.Controls.Add(Me.nbSkontoProzent)
        Me.scFormatierungSkonto.Panel2.Controls.Add(Me.lblVorschauSkontoProzent)
        Me.scFormatierungSkonto.Size = New System.Drawing.Size(250, 314)
        Me.scFormatierungSkonto.SplitterDistance = 147
        Me.scFormatierungSkonto.TabIndex = 2
        Me.scFormatierungSkonto.TabStop = False
        '
        'nupSkontoProzent
        '
        Me.nupSkontoProzent.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nupSkontoProzent.Location = New System.Drawing.Point(19, 53)
        Me.nupSkontoProzent.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nupSkontoProzent.Name = "nupSkontoProzent"
        Me.nupSkontoProzent.Size = New System.Drawing.Size(124, 20)
        Me.nupSkontoProzent.TabIndex = 30
        '
        'lblSkontoProzent
        '
        Me.lblSkontoProzent.AutoSize = True
        Me.lblSkontoProzent.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSkontoProzent.Location = New System.Drawing.Point(19, 37)
        Me.lblSkontoProzent.Name = "lblSkontoProzent"
        Me.lblSkontoProzent.Size = New System.Drawing.Size(65, 13)
        Me.lblSkontoProzent.TabIndex = 29
        Me.lblSkontoProzent.Text = "Skonto in %"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(4, 11)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 16)
        Me.Label10.TabIndex = 28
        Me.Label10.Text = "Dezimalstellen"
        '
        'nbSkontoProzent
        '
        Me.nbSkontoProzent.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbSkontoProzent.CalculateExact = False
        Me.nbSkontoProzent.Decimale = 4
        Me.nbSkontoProzent.ErrorColor = System.Drawing.Color.Empty
        Me.nbSkontoProzent.ErrorMinMaxMsg = Nothing
        Me.nbSkontoProzent.ErrorMsg = Nothing
        Me.nbSkontoProzent.ErrorMsgPart = Nothing
        Me.nbSkontoProzent.ErrorMsgTitle = Nothing
        Me.nbSkontoProzent.ErrorNegativMsg = Nothing
        Me.nbSkontoProzent.Location = New System.Drawing.Point(3, 53)
        Me.nbSkontoProzent.MaximumValue = 0R
        Me.nbSkontoProzent.MinimumValue = 0R
        Me.nbSkontoProzent.Name = "nbSkontoProzent"
        Me.nbSkontoProzent.NegativColor = System.Drawing.Color.Empty
        Me.nbSkontoProzent.NegativValue = False
        Me.nbSkontoProzent.NumValue = 0R
        Me.nbSkontoProzent.Size = New System.Drawing.Size(93, 20)
        Me.nbSkontoProzent.TabIndex = 46
        Me.nbSkontoProzent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbSkontoProzent.ToolTip = Nothing
        '
        'lblVorschauSkontoProzent
        '
        Me.lblVorschauSkontoProzent.AutoSize = True
        Me.lblVorschauSkontoProzent.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVorschauSkontoProzent.Location = New System.Drawing.Point(3, 37)
        Me.lblVorschauSkontoProzent.Name = "lblVorschauSkontoProzent"
        Me.lblVorschauSkontoProzent.Size = New System.Drawing.Size(48, 13)
        Me.lblVorschauSkontoProzent.TabIndex = 25
        Me.lblVorschauSkontoProzent.Text = "Testen ?"
        '
        'gbSteuerungAllgemeines
        '
        Me.gbSteuerungAllgemeines.Controls.Add(Me.scFormatierungAllgemeines)
        Me.gbSteuerungAllgemeines.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbSteuerungAllgemeines.Location = New System.Drawing.Point(3, 3)
        Me.gbSteuerungAllgemeines.Name = "gbSteuerungAllgemeines"
        Me.gbSteuerungAllgemeines.Size = New System.Drawing.Size(256, 166)
        Me.gbSteuerungAllgemeines.TabIndex = 0
        Me.gbSteuerungAllgemeines.TabStop = False
        Me.gbSteuerungAllgemeines.Text = "Formatierung Allgemeines"
        '
        'scFormatierungAllgemeines
        '
        Me.scFormatierungAllgemeines.Dock = System.Windows.Forms.DockStyle.Top
        Me.scFormatierungAllgemeines.Location = New System.Drawing.Point(3, 16)
        Me.scFormatierungAllgemeines.Name = "scFormatierungAllgemeines"
        '
        'scFormatierungAllgemeines.Panel1
        '
        Me.scFormatierungAllgemeines.Panel1.Controls.Add(Me.nupMenge)
        Me.scFormatierungAllgemeines.Panel1.Controls.Add(Me.lblMenge)
        Me.scFormatierungAllgemeines.Panel1.Controls.Add(Me.nupUStProzent)
        Me.scFormatierungAllgemeines.Panel1.Controls.Add(Me.lblUStProzent)
        Me.scFormatierungAllgemeines.Panel1.Controls.Add(Me.Label9)
        '
        'scFormatierungAllgemeines.Panel2
        '
        Me.scFormatierungAllgemeines.Panel2.Controls.Add(Me.nbMenge)
        Me.scFormatierungAllgemeines.Panel2.Controls.Add(Me.lblVorschauMenge)
        Me.scFormatierungAllgemeines.Panel2.Controls.Add(Me.nbUStProzent)
        Me.scFormatierungAllgemeines.Panel2.Controls.Add(Me.lblVorschauUStProzent)
        Me.scFormatierungAllgemeines.Size = New System.Drawing.Size(250, 135)
        Me.scFormatierungAllgemeines.SplitterDistance = 147
        Me.scFormatierungAllgemeines.TabIndex = 1
        Me.scFormatierungAllgemeines.TabStop = False
        '
        'nupMenge
        '
        Me.nupMenge.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nupMenge.Location = New System.Drawing.Point(18, 97)
        Me.nupMenge.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nupMenge.Name = "nupMenge"
        Me.nupMenge.Size = New System.Drawing.Size(126, 20)
        Me.nupMenge.TabIndex = 32
        '
        'lblMenge
        '
        Me.lblMenge.AutoSize = True
        Me.lblMenge.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMenge.Location = New System.Drawing.Point(18, 81)
        Me.lblMenge.Name = "lblMenge"
        Me.lblMenge.Size = New System.Drawing.Size(88, 13)
        Me.lblMenge.TabIndex = 31
        Me.lblMenge.Text = "Bestand / Menge"
        '
        'nupUStProzent
        '
        Me.nupUStProzent.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nupUStProzent.Location = New System.Drawing.Point(19, 53)
        Me.nupUStProzent.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nupUStProzent.Name = "nupUStProzent"
        Me.nupUStProzent.Size = New System.Drawing.Size(124, 20)
        Me.nupUStProzent.TabIndex = 30
        '
        'lblUStProzent
        '
        Me.lblUStProzent.AutoSize = True
        Me.lblUStProzent.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUStProzent.Location = New System.Drawing.Point(19, 37)
        Me.lblUStProzent.Name = "lblUStProzent"
        Me.lblUStProzent.Size = New System.Drawing.Size(98, 13)
        Me.lblUStProzent.TabIndex = 29
        Me.lblUStProzent.Text = "Umsatzsteuer in %"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(4, 11)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(96, 16)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = "Dezimalstellen"
        '
        'nbMenge
        '
        Me.nbMenge.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbMenge.CalculateExact = False
        Me.nbMenge.Decimale = 4
        Me.nbMenge.ErrorColor = System.Drawing.Color.Empty
        Me.nbMenge.ErrorMinMaxMsg = Nothing
        Me.nbMenge.ErrorMsg = Nothing
        Me.nbMenge.ErrorMsgPart = Nothing
        Me.nbMenge.ErrorMsgTitle = Nothing
        Me.nbMenge.ErrorNegativMsg = Nothing
        Me.nbMenge.Location = New System.Drawing.Point(3, 98)
        Me.nbMenge.MaximumValue = 0R
        Me.nbMenge.MinimumValue = 0R
        Me.nbMenge.Name = "nbMenge"
        Me.nbMenge.NegativColor = System.Drawing.Color.Empty
        Me.nbMenge.NegativValue = False
        Me.nbMenge.NumValue = 0R
        Me.nbMenge.Size = New System.Drawing.Size(93, 20)
        Me.nbMenge.TabIndex = 47
        Me.nbMenge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbMenge.ToolTip = Nothing
        '
        'lblVorschauMenge
        '
        Me.lblVorschauMenge.AutoSize = True
        Me.lblVorschauMenge.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVorschauMenge.Location = New System.Drawing.Point(4, 82)
        Me.lblVorschauMenge.Name = "lblVorschauMenge"
        Me.lblVorschauMenge.Size = New System.Drawing.Size(48, 13)
        Me.lblVorschauMenge.TabIndex = 27
        Me.lblVorschauMenge.Text = "Testen ?"
        '
        'nbUStProzent
        '
        Me.nbUStProzent.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbUStProzent.CalculateExact = False
        Me.nbUStProzent.Decimale = 4
        Me.nbUStProzent.ErrorColor = System.Drawing.Color.Empty
        Me.nbUStProzent.ErrorMinMaxMsg = Nothing
        Me.nbUStProzent.ErrorMsg = Nothing
        Me.nbUStProzent.ErrorMsgPart = Nothing
        Me.nbUStProzent.ErrorMsgTitle = Nothing
        Me.nbUStProzent.ErrorNegativMsg = Nothing
        Me.nbUStProzent.Location = New System.Drawing.Point(3, 53)
        Me.nbUStProzent.MaximumValue = 0R
        Me.nbUStProzent.MinimumValue = 0R
        Me.nbUStProzent.Name = "nbUStProzent"
        Me.nbUStProzent.NegativColor = System.Drawing.Color.Empty
        Me.nbUStProzent.NegativValue = False
        Me.nbUStProzent.NumValue = 0R
        Me.nbUStProzent.Size = New System.Drawing.Size(93, 20)
        Me.nbUStProzent.TabIndex = 46
        Me.nbUStProzent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbUStProzent.ToolTip = Nothing
        '
        'lblVorschauUStProzent
        '
        Me.lblVorschauUStProzent.AutoSize = True
        Me.lblVorschauUStProzent.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVorschauUStProzent.Location = New System.Drawing.Point(3, 37)
        Me.lblVorschauUStProzent.Name = "lblVorschauUStProzent"
        Me.lblVorschauUStProzent.Size = New System.Drawing.Size(48, 13)
        Me.lblVorschauUStProzent.TabIndex = 25
        Me.lblVorschauUStProzent.Text = "Testen ?"
        '
        'panPreiseRabatte
        '
        Me.panPreiseRabatte.Dock = System.Windows.Forms.DockStyle.Top
        Me.panPreiseRabatte.Location = New System.Drawing.Point(0, 0)
        Me.panPreiseRabatte.Name = "panPreiseRabatte"
        Me.panPreiseRabatte.Size = New System.Drawing.Size(855, 25)
        Me.panPreiseRabatte.TabIndex = 0
        '
        'tpDruckausgabe
        '
        Me.tpDruckausgabe.Controls.Add(Me.scDruckausgabe__Nichts)
        Me.tpDruckausgabe.Controls.Add(Me.panDruckausgabeKopf)
        Me.tpDruckausgabe.Location = New System.Drawing.Point(4, 22)
        Me.tpDruckausgabe.Name = "tpDruckausgabe"
        Me.tpDruckausgabe.Size = New System.Drawing.Size(855, 530)
        Me.tpDruckausgabe.TabIndex = 5
        Me.tpDruckausgabe.Text = "Druck-Steuerung / Vorschau"
        Me.tpDruckausgabe.UseVisualStyleBackColor = True
        '
        'scDruckausgabe__Nichts
        '
        Me.scDruckausgabe__Nichts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scDruckausgabe__Nichts.Location = New System.Drawing.Point(0, 25)
        Me.scDruckausgabe__Nichts.Name = "scDruckausgabe__Nichts"
        '
        'scDruckausgabe__Nichts.Panel1
        '
        Me.scDruckausgabe__Nichts.Panel1.Controls.Add(Me.gbDruckausgabe)
        Me.scDruckausgabe__Nichts.Size = New System.Drawing.Size(855, 505)
        Me.scDruckausgabe__Nichts.SplitterDistance = 227
        Me.scDruckausgabe__Nichts.TabIndex = 1
        '
        'gbDruckausgabe
        '
        Me.gbDruckausgabe.Controls.Add(Me.gbAusgabe)
        Me.gbDruckausgabe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbDruckausgabe.Location = New System.Drawing.Point(0, 0)
        Me.gbDruckausgabe.Name = "gbDruckausgabe"
        Me.gbDruckausgabe.Size = New System.Drawing.Size(227, 505)
        Me.gbDruckausgabe.TabIndex = 0
        Me.gbDruckausgabe.TabStop = False
        Me.gbDruckausgabe.Text = "Druckausgabe"
        '
        'gbAusgabe
        '
        Me.gbAusgabe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbAusgabe.Controls.Add(Me.rbVorschauNein)
        Me.gbAusgabe.Controls.Add(Me.rbVorschauJa)
        Me.gbAusgabe.Location = New System.Drawing.Point(6, 19)
        Me.gbAusgabe.Name = "gbAusgabe"
        Me.gbAusgabe.Size = New System.Drawing.Size(215, 66)
        Me.gbAusgabe.TabIndex = 15
        Me.gbAusgabe.TabStop = False
        Me.gbAusgabe.Text = "Standard-Ausgabe auf"
        '
        'rbVorschauNein
        '
        Me.rbVorschauNein.AutoSize = True
        Me.rbVorschauNein.Location = New System.Drawing.Point(27, 42)
        Me.rbVorschauNein.Name = "rbVorschauNein"
        Me.rbVorschauNein.Size = New System.Drawing.Size(139, 17)
        Me.rbVorschauNein.TabIndex = 1
        Me.rbVorschauNein.Text = "Auswahl / Einstellungen"
        Me.rbVorschauNein.UseVisualStyleBackColor = True
        '
        'rbVorschauJa
        '
        Me.rbVorschauJa.AutoSize = True
        Me.rbVorschauJa.Checked = True
        Me.rbVorschauJa.Location = New System.Drawing.Point(27, 19)
        Me.rbVorschauJa.Name = "rbVorschauJa"
        Me.rbVorschauJa.Size = New System.Drawing.Size(70, 17)
        Me.rbVorschauJa.TabIndex = 0
        Me.rbVorschauJa.TabStop = True
        Me.rbVorschauJa.Text = "Vorschau"
        Me.rbVorschauJa.UseVisualStyleBackColor = True
        '
        'panDruckausgabeKopf
        '
        Me.panDruckausgabeKopf.Dock = System.Windows.Forms.DockStyle.Top
        Me.panDruckausgabeKopf.Location = New System.Drawing.Point(0, 0)
        Me.panDruckausgabeKopf.Name = "panDruckausgabeKopf"
        Me.panDruckausgabeKopf.Size = New System.Drawing.Size(855, 25)
        Me.panDruckausgabeKopf.TabIndex = 0
        '
        'tpArtikel
        '
        Me.tpArtikel.Controls.Add(Me.tcArtikel)
        Me.tpArtikel.Location = New System.Drawing.Point(4, 22)
        Me.tpArtikel.Name = "tpArtikel"
        Me.tpArtikel.Padding = New System.Windows.Forms.Padding(3)
        Me.tpArtikel.Size = New System.Drawing.Size(869, 562)
        Me.tpArtikel.TabIndex = 1
        Me.tpArtikel.Text = "Artikel"
        Me.tpArtikel.UseVisualStyleBackColor = True
        '
        'tcArtikel
        '
        Me.tcArtikel.Controls.Add(Me.tpDefaultStamm)
        Me.tcArtikel.Controls.Add(Me.tpArtikelSteuerung)
        Me.tcArtikel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcArtikel.Location = New System.Drawing.Point(3, 3)
        Me.tcArtikel.Name = "tcArtikel"
        Me.tcArtikel.SelectedIndex = 0
        Me.tcArtikel.Size = New System.Drawing.Size(863, 556)
        Me.tcArtikel.TabIndex = 0
        '
        'tpDefaultStamm
        '
        Me.tpDefaultStamm.Controls.Add(Me.scDefaultArtikel)
        Me.tpDefaultStamm.Controls.Add(Me.panArtikelStandardwerte)
        Me.tpDefaultStamm.Location = New System.Drawing.Point(4, 22)
        Me.tpDefaultStamm.Name = "tpDefaultStamm"
        Me.tpDefaultStamm.Padding = New System.Windows.Forms.Padding(3)
        Me.tpDefaultStamm.Size = New System.Drawing.Size(855, 530)
        Me.tpDefaultStamm.TabIndex = 0
        Me.tpDefaultStamm.Text = "Basisdaten"
        Me.tpDefaultStamm.UseVisualStyleBackColor = True
        '
        'scDefaultArtikel
        '
        Me.scDefaultArtikel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scDefaultArtikel.Location = New System.Drawing.Point(3, 28)
        Me.scDefaultArtikel.Name = "scDefaultArtikel"
        '
        'scDefaultArtikel.Panel1
        '
        Me.scDefaultArtikel.Panel1.Controls.Add(Me.gbDefaultArtikel)
        Me.scDefaultArtikel.Panel1.Margin = New System.Windows.Forms.Padding(3)
        '
        'scDefaultArtikel.Panel2
        '
        Me.scDefaultArtikel.Panel2.Controls.Add(Me.GroupBox2)
        Me.scDefaultArtikel.Panel2.Margin = New System.Windows.Forms.Padding(3)
        Me.scDefaultArtikel.Size = New System.Drawing.Size(849, 499)
        Me.scDefaultArtikel.SplitterDistance = 394
        Me.scDefaultArtikel.TabIndex = 1
        Me.scDefaultArtikel.TabStop = False
        '
        'gbDefaultArtikel
        '
        Me.gbDefaultArtikel.Controls.Add(Me.gbUmsatzsteuerNummer)
        Me.gbDefaultArtikel.Controls.Add(Me.gbRabattsteuerung)
        Me.gbDefaultArtikel.Controls.Add(Me.gbArtikelMe)
        Me.gbDefaultArtikel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbDefaultArtikel.Location = New System.Drawing.Point(0, 0)
        Me.gbDefaultArtikel.Margin = New System.Windows.Forms.Padding(5)
        Me.gbDefaultArtikel.Name = "gbDefaultArtikel"
        Me.gbDefaultArtikel.Padding = New System.Windows.Forms.Padding(5)
        Me.gbDefaultArtikel.Size = New System.Drawing.Size(394, 499)
        Me.gbDefaultArtikel.TabIndex = 1
        Me.gbDefaultArtikel.TabStop = False
        Me.gbDefaultArtikel.Text = "Grunddaten"
        '
        'gbUmsatzsteuerNummer
        '
        Me.gbUmsatzsteuerNummer.Controls.Add(Me.cbUmsatzsteuerNummer)
        Me.gbUmsatzsteuerNummer.Controls.Add(Me.lblUmsatzsteuerNummer)
        Me.gbUmsatzsteuerNummer.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbUmsatzsteuerNummer.Location = New System.Drawing.Point(5, 221)
        Me.gbUmsatzsteuerNummer.Name = "gbUmsatzsteuerNummer"
        Me.gbUmsatzsteuerNummer.Size = New System.Drawing.Size(384, 67)
        Me.gbUmsatzsteuerNummer.TabIndex = 11
        Me.gbUmsatzsteuerNummer.TabStop = False
        Me.gbUmsatzsteuerNummer.Text = "Umsatzsteuer"
        '
        'cbUmsatzsteuerNummer
        '
        Me.cbUmsatzsteuerNummer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbUmsatzsteuerNummer.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cbUmsatzsteuerNummer.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbUmsatzsteuerNummer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbUmsatzsteuerNummer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbUmsatzsteuerNummer.FormattingEnabled = True
        Me.cbUmsatzsteuerNummer.Location = New System.Drawing.Point(6, 35)
        Me.cbUmsatzsteuerNummer.Name = "cbUmsatzsteuerNummer"
        Me.cbUmsatzsteuerNummer.Size = New System.Drawing.Size(371, 22)
        Me.cbUmsatzsteuerNummer.TabIndex = 23
        '
        'lblUmsatzsteuerNummer
        '
        Me.lblUmsatzsteuerNummer.AutoSize = True
        Me.lblUmsatzsteuerNummer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUmsatzsteuerNummer.Location = New System.Drawing.Point(8, 20)
        Me.lblUmsatzsteuerNummer.Name = "lblUmsatzsteuerNummer"
        Me.lblUmsatzsteuerNummer.Size = New System.Drawing.Size(98, 13)
        Me.lblUmsatzsteuerNummer.TabIndex = 22
        Me.lblUmsatzsteuerNummer.Text = "Umsatzsteuer in %"
        '
        'gbRabattsteuerung
        '
        Me.gbRabattsteuerung.Controls.Add(Me.cbRabattVerfahren)
        Me.gbRabattsteuerung.Controls.Add(Me.lblRabattVerfahren)
        Me.gbRabattsteuerung.Controls.Add(Me.scRabattBasis__RabattArt)
        Me.gbRabattsteuerung.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbRabattsteuerung.Location = New System.Drawing.Point(5, 117)
        Me.gbRabattsteuerung.Name = "gbRabattsteuerung"
        Me.gbRabattsteuerung.Size = New System.Drawing.Size(384, 104)
        Me.gbRabattsteuerung.TabIndex = 10
        Me.gbRabattsteuerung.TabStop = False
        Me.gbRabattsteuerung.Text = "Steuerung der Rabatte"
        '
        'cbRabattVerfahren
        '
        Me.cbRabattVerfahren.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbRabattVerfahren.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cbRabattVerfahren.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbRabattVerfahren.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRabattVerfahren.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbRabattVerfahren.FormattingEnabled = True
        Me.cbRabattVerfahren.Location = New System.Drawing.Point(7, 77)
        Me.cbRabattVerfahren.Name = "cbRabattVerfahren"
    End Sub

End Class
