Partial Class frmArtikelSng_20160905
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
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
        Me.scMeStaffelRechts.Panel2.Controls.Add(Me.lblPro)
        Me.scMeStaffelRechts.Panel2.Controls.Add(Me.cbAnzahlMeIdent)
        Me.scMeStaffelRechts.Panel2.Controls.Add(Me.lblAnzahl)
        Me.scMeStaffelRechts.Panel2.Controls.Add(Me.cbVolumenMeIdent)
        Me.scMeStaffelRechts.Panel2.Controls.Add(Me.lblVolumen)
        Me.scMeStaffelRechts.Panel2.Controls.Add(Me.cbGewichtMeIdent)
        Me.scMeStaffelRechts.Panel2.Controls.Add(Me.lblGewicht)
        Me.scMeStaffelRechts.Panel2.Controls.Add(Me.cbFlaecheMeIdent)
        Me.scMeStaffelRechts.Panel2.Controls.Add(Me.lblFlaeche)
        Me.scMeStaffelRechts.Panel2.Controls.Add(Me.chbEKMe)
        Me.scMeStaffelRechts.Panel2.Controls.Add(Me.chbVKMe)
        Me.scMeStaffelRechts.Size = New System.Drawing.Size(283, 149)
        Me.scMeStaffelRechts.SplitterDistance = 86
        Me.scMeStaffelRechts.TabIndex = 0
        Me.scMeStaffelRechts.TabStop = False
        '
        'lbxZu
        '
        Me.lbxZu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbxZu.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbxZu.FormattingEnabled = True
        Me.lbxZu.ItemHeight = 14
        Me.lbxZu.Location = New System.Drawing.Point(0, 0)
        Me.lbxZu.Name = "lbxZu"
        Me.lbxZu.Size = New System.Drawing.Size(86, 149)
        Me.lbxZu.Sorted = True
        Me.lbxZu.TabIndex = 25
        '
        'chbLagerMe
        '
        Me.chbLagerMe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbLagerMe.AutoSize = True
        Me.chbLagerMe.Location = New System.Drawing.Point(136, 1)
        Me.chbLagerMe.Name = "chbLagerMe"
        Me.chbLagerMe.Size = New System.Drawing.Size(58, 19)
        Me.chbLagerMe.TabIndex = 34
        Me.chbLagerMe.Text = "Lager"
        '
        '_03nbAnzahl
        '
        Me._03nbAnzahl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._03nbAnzahl.CalculateExact = False
        Me._03nbAnzahl.Decimale = 3
        Me._03nbAnzahl.ErrorColor = System.Drawing.Color.Red
        Me._03nbAnzahl.ErrorMinMaxMsg = "Werte liegen zwischen 1 und & vbcrlf & und 999,999"
        Me._03nbAnzahl.ErrorMsg = "Bitte die Schreibweise beachten"
        Me._03nbAnzahl.ErrorMsgPart = "Zurücksetzen ?"
        Me._03nbAnzahl.ErrorMsgTitle = "Fehler in NumericBox"
        Me._03nbAnzahl.ErrorNegativMsg = "Bitte beachten Sie die Schreibweise bei negativen Zahlen"
        Me._03nbAnzahl.Location = New System.Drawing.Point(53, 100)
        Me._03nbAnzahl.MaximumValue = 9999.999R
        Me._03nbAnzahl.MinimumValue = 0R
        Me._03nbAnzahl.Name = "_03nbAnzahl"
        Me._03nbAnzahl.NegativColor = System.Drawing.Color.Empty
        Me._03nbAnzahl.NegativValue = True
        Me._03nbAnzahl.NumValue = 200.001R
        Me._03nbAnzahl.Size = New System.Drawing.Size(64, 21)
        Me._03nbAnzahl.TabIndex = 32
        Me._03nbAnzahl.Text = "0,000"
        Me._03nbAnzahl.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me._03nbAnzahl.ToolTip = Nothing
        '
        '_03nbVolumen
        '
        Me._03nbVolumen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._03nbVolumen.CalculateExact = False
        Me._03nbVolumen.Decimale = 3
        Me._03nbVolumen.ErrorColor = System.Drawing.Color.Red
        Me._03nbVolumen.ErrorMinMaxMsg = "Werte liegen zwischen 1 und & vbcrlf & und 999,999"
        Me._03nbVolumen.ErrorMsg = "Bitte die Schreibweise beachten"
        Me._03nbVolumen.ErrorMsgPart = "Zurücksetzen ?"
        Me._03nbVolumen.ErrorMsgTitle = "Fehler in NumericBox"
        Me._03nbVolumen.ErrorNegativMsg = "Bitte beachten Sie die Schreibweise bei negativen Zahlen"
        Me._03nbVolumen.Location = New System.Drawing.Point(53, 75)
        Me._03nbVolumen.MaximumValue = 999.999R
        Me._03nbVolumen.MinimumValue = 0R
        Me._03nbVolumen.Name = "_03nbVolumen"
        Me._03nbVolumen.NegativColor = System.Drawing.Color.Empty
        Me._03nbVolumen.NegativValue = True
        Me._03nbVolumen.NumValue = 200.001R
        Me._03nbVolumen.Size = New System.Drawing.Size(64, 21)
        Me._03nbVolumen.TabIndex = 30
        Me._03nbVolumen.Text = "0,000"
        Me._03nbVolumen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me._03nbVolumen.ToolTip = Nothing
        '
        '_03nbGewicht
        '
        Me._03nbGewicht.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._03nbGewicht.CalculateExact = False
        Me._03nbGewicht.Decimale = 3
        Me._03nbGewicht.ErrorColor = System.Drawing.Color.Red
        Me._03nbGewicht.ErrorMinMaxMsg = "Werte liegen zwischen 1 und & vbcrlf & und 999,999"
        Me._03nbGewicht.ErrorMsg = "Bitte die Schreibweise beachten"
        Me._03nbGewicht.ErrorMsgPart = "Zurücksetzen ?"
        Me._03nbGewicht.ErrorMsgTitle = "Fehler in NumericBox"
        Me._03nbGewicht.ErrorNegativMsg = "Bitte beachten Sie die Schreibweise bei negativen Zahlen"
        Me._03nbGewicht.Location = New System.Drawing.Point(53, 50)
        Me._03nbGewicht.MaximumValue = 999.999R
        Me._03nbGewicht.MinimumValue = 0R
        Me._03nbGewicht.Name = "_03nbGewicht"
        Me._03nbGewicht.NegativColor = System.Drawing.Color.Empty
        Me._03nbGewicht.NegativValue = True
        Me._03nbGewicht.NumValue = 200.001R
        Me._03nbGewicht.Size = New System.Drawing.Size(64, 21)
        Me._03nbGewicht.TabIndex = 28
        Me._03nbGewicht.Text = " 0,000"
        Me._03nbGewicht.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me._03nbGewicht.ToolTip = Nothing
        '
        '_03nbFlaeche
        '
        Me._03nbFlaeche.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._03nbFlaeche.CalculateExact = False
        Me._03nbFlaeche.Decimale = 3
        Me._03nbFlaeche.ErrorColor = System.Drawing.Color.Red
        Me._03nbFlaeche.ErrorMinMaxMsg = "Werte liegen zwischen 0 und & vbcrlf & und 999,999"
        Me._03nbFlaeche.ErrorMsg = "Bitte die Schreibweise beachten"
        Me._03nbFlaeche.ErrorMsgPart = "Zurücksetzen ?"
        Me._03nbFlaeche.ErrorMsgTitle = "Fehler in NumericBox"
        Me._03nbFlaeche.ErrorNegativMsg = "Bitte beachten Sie die Schreibweise bei negativen Zahlen"
        Me._03nbFlaeche.Location = New System.Drawing.Point(53, 25)
        Me._03nbFlaeche.MaximumValue = 999.999R
        Me._03nbFlaeche.MinimumValue = 0R
        Me._03nbFlaeche.Name = "_03nbFlaeche"
        Me._03nbFlaeche.NegativColor = System.Drawing.Color.Empty
        Me._03nbFlaeche.NegativValue = True
        Me._03nbFlaeche.NumValue = 200.001R
        Me._03nbFlaeche.Size = New System.Drawing.Size(64, 21)
        Me._03nbFlaeche.TabIndex = 26
        Me._03nbFlaeche.Text = "0,000"
        Me._03nbFlaeche.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me._03nbFlaeche.ToolTip = Nothing
        '
        'cbAnzahlMeIdentPro
        '
        Me.cbAnzahlMeIdentPro.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbAnzahlMeIdentPro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAnzahlMeIdentPro.FormattingEnabled = True
        Me.cbAnzahlMeIdentPro.Location = New System.Drawing.Point(119, 124)
        Me.cbAnzahlMeIdentPro.Name = "cbAnzahlMeIdentPro"
        Me.cbAnzahlMeIdentPro.Size = New System.Drawing.Size(73, 23)
        Me.cbAnzahlMeIdentPro.TabIndex = 34
        '
        'lblPro
        '
        Me.lblPro.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPro.AutoSize = True
        Me.lblPro.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPro.Location = New System.Drawing.Point(88, 128)
        Me.lblPro.Name = "lblPro"
        Me.lblPro.Size = New System.Drawing.Size(25, 15)
        Me.lblPro.TabIndex = 14
        Me.lblPro.Text = "pro"
        '
        'cbAnzahlMeIdent
        '
        Me.cbAnzahlMeIdent.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbAnzahlMeIdent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.cbAnzahlMeIdent.Enabled = False
        Me.cbAnzahlMeIdent.FormattingEnabled = True
        Me.cbAnzahlMeIdent.Location = New System.Drawing.Point(119, 100)
        Me.cbAnzahlMeIdent.Name = "cbAnzahlMeIdent"
        Me.cbAnzahlMeIdent.Size = New System.Drawing.Size(73, 23)
        Me.cbAnzahlMeIdent.TabIndex = 33
        '
        'lblAnzahl
        '
        Me.lblAnzahl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAnzahl.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnzahl.Location = New System.Drawing.Point(-2, 102)
        Me.lblAnzahl.Name = "lblAnzahl"
        Me.lblAnzahl.Size = New System.Drawing.Size(55, 16)
        Me.lblAnzahl.TabIndex = 11
        Me.lblAnzahl.Text = "Anzahl"
        Me.lblAnzahl.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cbVolumenMeIdent
        '
        Me.cbVolumenMeIdent.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbVolumenMeIdent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbVolumenMeIdent.FormattingEnabled = True
        Me.cbVolumenMeIdent.Location = New System.Drawing.Point(119, 75)
        Me.cbVolumenMeIdent.Name = "cbVolumenMeIdent"
        Me.cbVolumenMeIdent.Size = New System.Drawing.Size(73, 23)
        Me.cbVolumenMeIdent.TabIndex = 31
        '
        'lblVolumen
        '
        Me.lblVolumen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVolumen.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVolumen.Location = New System.Drawing.Point(-7, 77)
        Me.lblVolumen.Name = "lblVolumen"
        Me.lblVolumen.Size = New System.Drawing.Size(61, 16)
        Me.lblVolumen.TabIndex = 8
        Me.lblVolumen.Text = "Volumen"
        Me.lblVolumen.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cbGewichtMeIdent
        '
        Me.cbGewichtMeIdent.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbGewichtMeIdent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGewichtMeIdent.FormattingEnabled = True
        Me.cbGewichtMeIdent.Location = New System.Drawing.Point(119, 50)
        Me.cbGewichtMeIdent.Name = "cbGewichtMeIdent"
        Me.cbGewichtMeIdent.Size = New System.Drawing.Size(73, 23)
        Me.cbGewichtMeIdent.TabIndex = 29
        '
        'lblGewicht
        '
        Me.lblGewicht.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGewicht.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGewicht.Location = New System.Drawing.Point(-6, 54)
        Me.lblGewicht.Name = "lblGewicht"
        Me.lblGewicht.Size = New System.Drawing.Size(60, 16)
        Me.lblGewicht.TabIndex = 5
        Me.lblGewicht.Text = "Gewicht"
        Me.lblGewicht.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cbFlaecheMeIdent
        '
        Me.cbFlaecheMeIdent.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbFlaecheMeIdent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFlaecheMeIdent.Location = New System.Drawing.Point(119, 25)
        Me.cbFlaecheMeIdent.Name = "cbFlaecheMeIdent"
        Me.cbFlaecheMeIdent.Size = New System.Drawing.Size(73, 23)
        Me.cbFlaecheMeIdent.TabIndex = 27
        '
        'lblFlaeche
        '
        Me.lblFlaeche.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFlaeche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFlaeche.Location = New System.Drawing.Point(-7, 29)
        Me.lblFlaeche.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblFlaeche.Name = "lblFlaeche"
        Me.lblFlaeche.Size = New System.Drawing.Size(61, 16)
        Me.lblFlaeche.TabIndex = 2
        Me.lblFlaeche.Text = "Fläche"
        Me.lblFlaeche.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chbEKMe
        '
        Me.chbEKMe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbEKMe.AutoSize = True
        Me.chbEKMe.Location = New System.Drawing.Point(89, 1)
        Me.chbEKMe.Name = "chbEKMe"
        Me.chbEKMe.Size = New System.Drawing.Size(42, 19)
        Me.chbEKMe.TabIndex = 24
        Me.chbEKMe.Text = "EK"
        Me.chbEKMe.UseVisualStyleBackColor = True
        '
        'chbVKMe
        '
        Me.chbVKMe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbVKMe.AutoSize = True
        Me.chbVKMe.Location = New System.Drawing.Point(42, 1)
        Me.chbVKMe.Name = "chbVKMe"
        Me.chbVKMe.Size = New System.Drawing.Size(41, 19)
        Me.chbVKMe.TabIndex = 23
        Me.chbVKMe.Text = "VK"
        Me.chbVKMe.UseVisualStyleBackColor = True
        '
        'panMeStaffelBezeichnung
        '
        Me.panMeStaffelBezeichnung.Controls.Add(Me.cbMeStaffelBezeichnung)
        Me.panMeStaffelBezeichnung.Dock = System.Windows.Forms.DockStyle.Top
        Me.panMeStaffelBezeichnung.Location = New System.Drawing.Point(3, 17)
        Me.panMeStaffelBezeichnung.Name = "panMeStaffelBezeichnung"
        Me.panMeStaffelBezeichnung.Size = New System.Drawing.Size(439, 24)
        Me.panMeStaffelBezeichnung.TabIndex = 0
        '
        'cbMeStaffelBezeichnung
        '
        Me.cbMeStaffelBezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbMeStaffelBezeichnung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.cbMeStaffelBezeichnung.Enabled = False
        Me.cbMeStaffelBezeichnung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbMeStaffelBezeichnung.FormattingEnabled = True
        Me.cbMeStaffelBezeichnung.Location = New System.Drawing.Point(3, 0)
        Me.cbMeStaffelBezeichnung.Name = "cbMeStaffelBezeichnung"
        Me.cbMeStaffelBezeichnung.Size = New System.Drawing.Size(435, 23)
        Me.cbMeStaffelBezeichnung.TabIndex = 22
        Me.cbMeStaffelBezeichnung.TabStop = False
        '
        'panArtikel
        '
        Me.panArtikel.AutoScroll = True
        Me.panArtikel.AutoScrollMinSize = New System.Drawing.Size(5, 5)
        Me.panArtikel.Controls.Add(Me.gbArtikel)
        Me.panArtikel.Dock = System.Windows.Forms.DockStyle.Top
        Me.panArtikel.Location = New System.Drawing.Point(0, 0)
        Me.panArtikel.Name = "panArtikel"
        Me.panArtikel.Size = New System.Drawing.Size(445, 158)
        Me.panArtikel.TabIndex = 1
        Me.panArtikel.TabStop = True
        '
        'gbArtikel
        '
        Me.gbArtikel.Controls.Add(Me.lblSerienbezeichnung)
        Me.gbArtikel.Controls.Add(Me.lblArtikelbesch2)
        Me.gbArtikel.Controls.Add(Me.lblArtikelbesch1)
        Me.gbArtikel.Controls.Add(Me.txbSerienbezeichnung)
        Me.gbArtikel.Controls.Add(Me.txbArtikelbezeichnung2)
        Me.gbArtikel.Controls.Add(Me.txbArtikelbezeichnung1)
        Me.gbArtikel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbArtikel.Location = New System.Drawing.Point(0, 0)
        Me.gbArtikel.Name = "gbArtikel"
        Me.gbArtikel.Padding = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.gbArtikel.Size = New System.Drawing.Size(445, 158)
        Me.gbArtikel.TabIndex = 0
        Me.gbArtikel.TabStop = False
        Me.gbArtikel.Text = "Artikel"
        '
        'lblSerienbezeichnung
        '
        Me.lblSerienbezeichnung.AutoSize = True
        Me.lblSerienbezeichnung.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSerienbezeichnung.Location = New System.Drawing.Point(5, 111)
        Me.lblSerienbezeichnung.Name = "lblSerienbezeichnung"
        Me.lblSerienbezeichnung.Size = New System.Drawing.Size(97, 13)
        Me.lblSerienbezeichnung.TabIndex = 23
        Me.lblSerienbezeichnung.Text = "Serienbezeichnung"
        '
        'lblArtikelbesch2
        '
        Me.lblArtikelbesch2.AutoSize = True
        Me.lblArtikelbesch2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArtikelbesch2.Location = New System.Drawing.Point(5, 67)
        Me.lblArtikelbesch2.Name = "lblArtikelbesch2"
        Me.lblArtikelbesch2.Size = New System.Drawing.Size(106, 13)
        Me.lblArtikelbesch2.TabIndex = 22
        Me.lblArtikelbesch2.Text = "Artikelbezeichnung 2"
        '
        'lblArtikelbesch1
        '
        Me.lblArtikelbesch1.AutoSize = True
        Me.lblArtikelbesch1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArtikelbesch1.Location = New System.Drawing.Point(5, 22)
        Me.lblArtikelbesch1.Name = "lblArtikelbesch1"
        Me.lblArtikelbesch1.Size = New System.Drawing.Size(106, 13)
        Me.lblArtikelbesch1.TabIndex = 21
        Me.lblArtikelbesch1.Text = "Artikelbezeichnung 1"
        '
        'txbSerienbezeichnung
        '
        Me.txbSerienbezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbSerienbezeichnung.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbSerienbezeichnung.Location = New System.Drawing.Point(5, 127)
        Me.txbSerienbezeichnung.MaxLength = 50
        Me.txbSerienbezeichnung.Name = "txbSerienbezeichnung"
        Me.txbSerienbezeichnung.Size = New System.Drawing.Size(434, 22)
        Me.txbSerienbezeichnung.TabIndex = 13
        '
        'txbArtikelbezeichnung2
        '
        Me.txbArtikelbezeichnung2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbArtikelbezeichnung2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbArtikelbezeichnung2.Location = New System.Drawing.Point(5, 83)
        Me.txbArtikelbezeichnung2.MaxLength = 70
        Me.txbArtikelbezeichnung2.Name = "txbArtikelbezeichnung2"
        Me.txbArtikelbezeichnung2.Size = New System.Drawing.Size(434, 22)
        Me.txbArtikelbezeichnung2.TabIndex = 12
        '
        'txbArtikelbezeichnung1
        '
        Me.txbArtikelbezeichnung1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbArtikelbezeichnung1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbArtikelbezeichnung1.Location = New System.Drawing.Point(6, 38)
        Me.txbArtikelbezeichnung1.MaxLength = 70
        Me.txbArtikelbezeichnung1.Name = "txbArtikelbezeichnung1"
        Me.txbArtikelbezeichnung1.Size = New System.Drawing.Size(434, 22)
        Me.txbArtikelbezeichnung1.TabIndex = 11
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
        Me.tcAlleZusatzdaten.Size = New System.Drawing.Size(441, 557)
        Me.tcAlleZusatzdaten.TabIndex = 0
        '
        'tpStammdaten
        '
        Me.tpStammdaten.BackColor = System.Drawing.Color.Transparent
        Me.tpStammdaten.Controls.Add(Me.tcStammdaten)
        Me.tpStammdaten.Location = New System.Drawing.Point(4, 23)
        Me.tpStammdaten.Name = "tpStammdaten"
        Me.tpStammdaten.Padding = New System.Windows.Forms.Padding(3)
        Me.tpStammdaten.Size = New System.Drawing.Size(433, 530)
        Me.tpStammdaten.TabIndex = 8
        Me.tpStammdaten.Text = "Stammdaten-Erweiterung"
        Me.tpStammdaten.UseVisualStyleBackColor = True
        '
        'tcStammdaten
        '
        Me.tcStammdaten.Controls.Add(Me.tpLager)
        Me.tcStammdaten.Controls.Add(Me.tpInterneArtikelinfo)
        Me.tcStammdaten.Controls.Add(Me.tpSteuerung)
        Me.tcStammdaten.Controls.Add(Me.tpBemerkung)
        Me.tcStammdaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcStammdaten.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcStammdaten.HotTrack = True
        Me.tcStammdaten.Location = New System.Drawing.Point(3, 3)
        Me.tcStammdaten.Multiline = True
        Me.tcStammdaten.Name = "tcStammdaten"
        Me.tcStammdaten.SelectedIndex = 0
        Me.tcStammdaten.Size = New System.Drawing.Size(427, 524)
        Me.tcStammdaten.TabIndex = 0
        '
        'tpLager
        '
        Me.tpLager.BackColor = System.Drawing.Color.Transparent
        Me.tpLager.Controls.Add(Me.scArtikelVarianten)
        Me.tpLager.Location = New System.Drawing.Point(4, 42)
        Me.tpLager.Name = "tpLager"
        Me.tpLager.Padding = New System.Windows.Forms.Padding(3)
        Me.tpLager.Size = New System.Drawing.Size(419, 478)
        Me.tpLager.TabIndex = 1
        Me.tpLager.Text = "Varianten / Lager"
        Me.tpLager.UseVisualStyleBackColor = True
        '
        'scArtikelVarianten
        '
        Me.scArtikelVarianten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scArtikelVarianten.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.scArtikelVarianten.Location = New System.Drawing.Point(3, 3)
        Me.scArtikelVarianten.Name = "scArtikelVarianten"
        Me.scArtikelVarianten.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'scArtikelVarianten.Panel1
        '
        Me.scArtikelVarianten.Panel1.Controls.Add(Me.gbArtikelVarianten)
        Me.scArtikelVarianten.Panel1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 3)
        '
        'scArtikelVarianten.Panel2
        '
        Me.scArtikelVarianten.Panel2.Controls.Add(Me.scLager)
        Me.scArtikelVarianten.Panel2.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.scArtikelVarianten.Size = New System.Drawing.Size(413, 472)
        Me.scArtikelVarianten.SplitterDistance = 251
        Me.scArtikelVarianten.TabIndex = 0
        '
        'gbArtikelVarianten
        '
        Me.gbArtikelVarianten.Controls.Add(Me.dgvArtikelVarianten)
        Me.gbArtikelVarianten.Controls.Add(Me.panUmsatzsteuer)
        Me.gbArtikelVarianten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbArtikelVarianten.Location = New System.Drawing.Point(0, 0)
        Me.gbArtikelVarianten.Margin = New System.Windows.Forms.Padding(3, 3, 3, 15)
        Me.gbArtikelVarianten.Name = "gbArtikelVarianten"
        Me.gbArtikelVarianten.Padding = New System.Windows.Forms.Padding(5)
        Me.gbArtikelVarianten.Size = New System.Drawing.Size(413, 248)
        Me.gbArtikelVarianten.TabIndex = 0
        Me.gbArtikelVarianten.TabStop = False
        Me.gbArtikelVarianten.Text = "Einkauf / Varianten"
        '
        'dgvArtikelVarianten
        '
        Me.dgvArtikelVarianten.AllowUserToAddRows = False
        Me.dgvArtikelVarianten.AllowUserToDeleteRows = False
        Me.dgvArtikelVarianten.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgvArtikelVarianten.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvArtikelVarianten.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvArtikelVarianten.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvArtikelVarianten.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvArtikelVarianten.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvArtikelVarianten.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.AV_ArtikelvariantenIdent, Me.AV_ArtikelIdent, Me.AV_LieferantenIdent, Me.AV_AdressenKK, Me.AV_QualID1, Me.AV_Mwst, Me.AV_PreisEKNetto, Me.AV_PreisEKBrutto, Me.AV_PreisVKNetto, Me.AV_PreisVKBrutto, Me.AV_MindestBestand, Me.AV_Favorit, Me.AV_Sperre, Me.KurzNameArtikel, Me.KurzNameLieferant, Me.AV_EKMe})
        Me.dgvArtikelVarianten.ContextMenuStrip = Me.cmstArtikelVarianten
        Me.dgvArtikelVarianten.Location = New System.Drawing.Point(5, 62)
        Me.dgvArtikelVarianten.MultiSelect = False
        Me.dgvArtikelVarianten.Name = "dgvArtikelVarianten"
        Me.dgvArtikelVarianten.ReadOnly = True
        Me.dgvArtikelVarianten.RowHeadersVisible = False
        Me.dgvArtikelVarianten.RowHeadersWidth = 25
        Me.dgvArtikelVarianten.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvArtikelVarianten.Size = New System.Drawing.Size(403, 181)
        Me.dgvArtikelVarianten.TabIndex = 2
        '
        'AV_ArtikelvariantenIdent
        '
        Me.AV_ArtikelvariantenIdent.DataPropertyName = "ArtikelvariantenIdent"
        Me.AV_ArtikelvariantenIdent.Frozen = True
        Me.AV_ArtikelvariantenIdent.HeaderText = "ArtikelvariantenIdent"
        Me.AV_ArtikelvariantenIdent.Name = "AV_ArtikelvariantenIdent"
        Me.AV_ArtikelvariantenIdent.ReadOnly = True
        Me.AV_ArtikelvariantenIdent.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AV_ArtikelvariantenIdent.Visible = False
        '
        'AV_ArtikelIdent
        '
        Me.AV_ArtikelIdent.DataPropertyName = "ArtikelIdent"
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AV_ArtikelIdent.DefaultCellStyle = DataGridViewCellStyle3
        Me.AV_ArtikelIdent.Frozen = True
        Me.AV_ArtikelIdent.HeaderText = "ArtikelIdent"
        Me.AV_ArtikelIdent.Name = "AV_ArtikelIdent"
        Me.AV_ArtikelIdent.ReadOnly = True
        Me.AV_ArtikelIdent.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AV_ArtikelIdent.Visible = False
        '
        'AV_LieferantenIdent
        '
        Me.AV_LieferantenIdent.DataPropertyName = "LieferantenIdent"
        Me.AV_LieferantenIdent.Frozen = True
        Me.AV_LieferantenIdent.HeaderText = "LieferantenIdent"
        Me.AV_LieferantenIdent.Name = "AV_LieferantenIdent"
        Me.AV_LieferantenIdent.ReadOnly = True
        Me.AV_LieferantenIdent.Visible = False
        '
        'AV_AdressenKK
        '
        Me.AV_AdressenKK.DataPropertyName = "AdressenKurzKennung"
        Me.AV_AdressenKK.Frozen = True
        Me.AV_AdressenKK.HeaderText = "Lief./ Hersteller"
        Me.AV_AdressenKK.Name = "AV_AdressenKK"
        Me.AV_AdressenKK.ReadOnly = True
        '
        'AV_QualID1
        '
        Me.AV_QualID1.DataPropertyName = "QualID1"
        Me.AV_QualID1.Frozen = True
        Me.AV_QualID1.HeaderText = "QualID1"
        Me.AV_QualID1.Name = "AV_QualID1"
        Me.AV_QualID1.ReadOnly = True
        '
        'AV_Mwst
        '
        Me.AV_Mwst.DataPropertyName = "Mwst"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = "0"
        Me.AV_Mwst.DefaultCellStyle = DataGridViewCellStyle4
        Me.AV_Mwst.HeaderText = "Mwst."
        Me.AV_Mwst.Name = "AV_Mwst"
        Me.AV_Mwst.ReadOnly = True
        Me.AV_Mwst.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AV_Mwst.Visible = False
        '
        'AV_PreisEKNetto
        '
        Me.AV_PreisEKNetto.DataPropertyName = "PreisEKNetto"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "F4"
        DataGridViewCellStyle5.NullValue = Nothing
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AV_PreisEKNetto.DefaultCellStyle = DataGridViewCellStyle5
        Me.AV_PreisEKNetto.HeaderText = "EK (netto)"
        Me.AV_PreisEKNetto.Name = "AV_PreisEKNetto"
        Me.AV_PreisEKNetto.ReadOnly = True
        Me.AV_PreisEKNetto.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'AV_PreisEKBrutto
        '
        Me.AV_PreisEKBrutto.DataPropertyName = "PreisEKBrutto"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "F4"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.AV_PreisEKBrutto.DefaultCellStyle = DataGridViewCellStyle6
        Me.AV_PreisEKBrutto.HeaderText = "EK (brutto)"
        Me.AV_PreisEKBrutto.Name = "AV_PreisEKBrutto"
        Me.AV_PreisEKBrutto.ReadOnly = True
        '
        'AV_PreisVKNetto
        '
        Me.AV_PreisVKNetto.DataPropertyName = "PreisVKNetto"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "F4"
        Me.AV_PreisVKNetto.DefaultCellStyle = DataGridViewCellStyle7
        Me.AV_PreisVKNetto.HeaderText = "VK (netto)"
        Me.AV_PreisVKNetto.Name = "AV_PreisVKNetto"
        Me.AV_PreisVKNetto.ReadOnly = True
        Me.AV_PreisVKNetto.Visible = False
        '
        'AV_PreisVKBrutto
        '
        Me.AV_PreisVKBrutto.DataPropertyName = "PreisVKBrutto"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "F4"
        Me.AV_PreisVKBrutto.DefaultCellStyle = DataGridViewCellStyle8
        Me.AV_PreisVKBrutto.HeaderText = "VK (brutto)"
        Me.AV_PreisVKBrutto.Name = "AV_PreisVKBrutto"
        Me.AV_PreisVKBrutto.ReadOnly = True
        Me.AV_PreisVKBrutto.Visible = False
        '
        'AV_MindestBestand
        '
        Me.AV_MindestBestand.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.AV_MindestBestand.DataPropertyName = "MindestBestand"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "F3"
        Me.AV_MindestBestand.DefaultCellStyle = DataGridViewCellStyle9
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
        'KurzNameArtikel
        '
        Me.KurzNameArtikel.DataPropertyName = "KurzNameArtikel"
        Me.KurzNameArtikel.HeaderText = "KurzNameArtikel"
        Me.KurzNameArtikel.Name = "KurzNameArtikel"
        Me.KurzNameArtikel.ReadOnly = True
        Me.KurzNameArtikel.Visible = False
        '
        'KurzNameLieferant
        '
        Me.KurzNameLieferant.DataPropertyName = "KurzNameLieferant"
        Me.KurzNameLieferant.HeaderText = "KurzNameLieferant"
        Me.KurzNameLieferant.Name = "KurzNameLieferant"
        Me.KurzNameLieferant.ReadOnly = True
        Me.KurzNameLieferant.Visible = False
        '
        'AV_EKMe
        '
        Me.AV_EKMe.DataPropertyName = "EKMe"
        Me.AV_EKMe.HeaderText = "ME"
        Me.AV_EKMe.Name = "AV_EKMe"
        Me.AV_EKMe.ReadOnly = True
        '
        'cmstArtikelVarianten
        '
        Me.cmstArtikelVarianten.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstArtikelVarianten_miNeu, Me.cmstArtikelVarianten_miBearbeiten, Me.cmstArtikelVarianten_miKopieren, Me.cmstArtikelVarianten_miLoeschen})
        Me.cmstArtikelVarianten.Name = "cmstDaten"
        Me.cmstArtikelVarianten.Size = New System.Drawing.Size(168, 92)
        '
        'cmstArtikelVarianten_miNeu
        '
        Me.cmstArtikelVarianten_miNeu.Image = My.Resources.Resources.Receipt_Add_24
        Me.cmstArtikelVarianten_miNeu.Name = "cmstArtikelVarianten_miNeu"
        Me.cmstArtikelVarianten_miNeu.ShortcutKeyDisplayString = ""
        Me.cmstArtikelVarianten_miNeu.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.cmstArtikelVarianten_miNeu.Size = New System.Drawing.Size(167, 22)
        Me.cmstArtikelVarianten_miNeu.Text = "&Neu"
        Me.cmstArtikelVarianten_miNeu.ToolTipText = "Anlegen eines neuen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Stammsatzes"
        '
        'cmstArtikelVarianten_miBearbeiten
        '
        Me.cmstArtikelVarianten_miBearbeiten.Image = My.Resources.Resources.Receipt_Write_24
        Me.cmstArtikelVarianten_miBearbeiten.Name = "cmstArtikelVarianten_miBearbeiten"
        Me.cmstArtikelVarianten_miBearbeiten.ShortcutKeyDisplayString = ""
        Me.cmstArtikelVarianten_miBearbeiten.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.cmstArtikelVarianten_miBearbeiten.Size = New System.Drawing.Size(167, 22)
        Me.cmstArtikelVarianten_miBearbeiten.Text = "&Bearbeiten"
        Me.cmstArtikelVarianten_miBearbeiten.ToolTipText = "Bearbeiten des Stammsatzes"
        '
        'cmstArtikelVarianten_miKopieren
        '
        Me.cmstArtikelVarianten_miKopieren.Image = My.Resources.Resources.Receipt_Copy_24
        Me.cmstArtikelVarianten_miKopieren.Name = "cmstArtikelVarianten_miKopieren"
        Me.cmstArtikelVarianten_miKopieren.ShortcutKeyDisplayString = ""
        Me.cmstArtikelVarianten_miKopieren.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.cmstArtikelVarianten_miKopieren.Size = New System.Drawing.Size(167, 22)
        Me.cmstArtikelVarianten_miKopieren.Text = "&Kopieren"
        Me.cmstArtikelVarianten_miKopieren.ToolTipText = "Stammsatz kopieren und " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "gleichzeitig bearbeiten"
        '
        'cmstArtikelVarianten_miLoeschen
        '
        Me.cmstArtikelVarianten_miLoeschen.Image = My.Resources.Resources.Receipt_Remove_24
        Me.cmstArtikelVarianten_miLoeschen.Name = "cmstArtikelVarianten_miLoeschen"
        Me.cmstArtikelVarianten_miLoeschen.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.cmstArtikelVarianten_miLoeschen.Size = New System.Drawing.Size(167, 22)
        Me.cmstArtikelVarianten_miLoeschen.Text = "&Löschen"
        Me.cmstArtikelVarianten_miLoeschen.ToolTipText = "Löschen eines Stammsatzes"
        '
        'panUmsatzsteuer
        '
        Me.panUmsatzsteuer.Controls.Add(Me.cbUmsatzsteuer)
        Me.panUmsatzsteuer.Controls.Add(Me.lblUmsatzsteuer)
        Me.panUmsatzsteuer.Dock = System.Windows.Forms.DockStyle.Top
        Me.panUmsatzsteuer.Location = New System.Drawing.Point(5, 20)
        Me.panUmsatzsteuer.Name = "panUmsatzsteuer"
        Me.panUmsatzsteuer.Size = New System.Drawing.Size(403, 40)
        Me.panUmsatzsteuer.TabIndex = 1
        '
        'cbUmsatzsteuer
        '
        Me.cbUmsatzsteuer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbUmsatzsteuer.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cbUmsatzsteuer.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbUmsatzsteuer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbUmsatzsteuer.DropDownWidth = 150
        Me.cbUmsatzsteuer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbUmsatzsteuer.FormattingEnabled = True
        Me.cbUmsatzsteuer.Location = New System.Drawing.Point(0, 14)
        Me.cbUmsatzsteuer.Name = "cbUmsatzsteuer"
        Me.cbUmsatzsteuer.Size = New System.Drawing.Size(403, 22)
        Me.cbUmsatzsteuer.TabIndex = 23
        '
        'lblUmsatzsteuer
        '
        Me.lblUmsatzsteuer.AutoSize = True
        Me.lblUmsatzsteuer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUmsatzsteuer.Location = New System.Drawing.Point(5, 0)
        Me.lblUmsatzsteuer.Name = "lblUmsatzsteuer"
        Me.lblUmsatzsteuer.Size = New System.Drawing.Size(98, 13)
        Me.lblUmsatzsteuer.TabIndex = 22
        Me.lblUmsatzsteuer.Text = "Umsatzsteuer in %"
        '
        'scLager
        '
        Me.scLager.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scLager.Location = New System.Drawing.Point(0, 3)
        Me.scLager.Name = "scLager"
        Me.scLager.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'scLager.Panel1
        '
        Me.scLager.Panel1.Controls.Add(Me.gbLager)
        '
        'scLager.Panel2
        '
        Me.scLager.Panel2.Controls.Add(Me.gbAusnahmen)
        Me.scLager.Panel2Collapsed = True
        Me.scLager.Size = New System.Drawing.Size(413, 214)
        Me.scLager.SplitterDistance = 137
        Me.scLager.TabIndex = 0
        '
        'gbLager
        '
        Me.gbLager.Controls.Add(Me.dgvLager)
        Me.gbLager.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbLager.Location = New System.Drawing.Point(0, 0)
        Me.gbLager.Margin = New System.Windows.Forms.Padding(3, 3, 3, 15)
        Me.gbLager.Name = "gbLager"
        Me.gbLager.Padding = New System.Windows.Forms.Padding(5)
        Me.gbLager.Size = New System.Drawing.Size(413, 214)
        Me.gbLager.TabIndex = 0
        Me.gbLager.TabStop = False
        Me.gbLager.Text = "Lager"
        '
        'dgvLager
        '
        Me.dgvLager.AllowUserToAddRows = False
        Me.dgvLager.AllowUserToDeleteRows = False
        Me.dgvLager.AllowUserToOrderColumns = True
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgvLager.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvLager.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvLager.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.dgvLager.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvLager.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LAG_LagerIdent, Me.LAG_ArtikelIdent, Me.LAG_QualID1, Me.LAG_QualID2, Me.LAG_LagerMe, Me.LAG_LID1, Me.LAG_LID2, Me.LAG_LID3, Me.LAG_LID4, Me.LAG_LID5, Me.LAG_LagerBestand, Me.LAG_AusnahmeWert, Me.LAG_AusnahmeAnzahl, Me.ArtikelvariantenIdent, Me.LieferantenIdent, Me.LAG_Sperre})
        Me.dgvLager.ContextMenuStrip = Me.cmstLager
        Me.dgvLager.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvLager.Location = New System.Drawing.Point(5, 20)
        Me.dgvLager.MultiSelect = False
        Me.dgvLager.Name = "dgvLager"
        Me.dgvLager.ReadOnly = True
        Me.dgvLager.RowHeadersVisible = False
        Me.dgvLager.RowHeadersWidth = 25
        Me.dgvLager.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvLager.Size = New System.Drawing.Size(403, 189)
        Me.dgvLager.TabIndex = 0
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
        Me.LAG_QualID1.HeaderText = "QualID1"
        Me.LAG_QualID1.Name = "LAG_QualID1"
        Me.LAG_QualID1.ReadOnly = True
        '
        'LAG_QualID2
        '
        Me.LAG_QualID2.DataPropertyName = "QualID2"
        Me.LAG_QualID2.HeaderText = "QualID2"
        Me.LAG_QualID2.Name = "LAG_QualID2"
        Me.LAG_QualID2.ReadOnly = True
        '
        'LAG_LagerMe
        '
        Me.LAG_LagerMe.DataPropertyName = "LagerMe"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.LAG_LagerMe.DefaultCellStyle = DataGridViewCellStyle12
        Me.LAG_LagerMe.HeaderText = "ME"
        Me.LAG_LagerMe.Name = "LAG_LagerMe"
        Me.LAG_LagerMe.ReadOnly = True
        '
        'LAG_LID1
        '
        Me.LAG_LID1.DataPropertyName = "LID1"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.NullValue = "(nicht belegt)"
        Me.LAG_LID1.DefaultCellStyle = DataGridViewCellStyle13
        Me.LAG_LID1.HeaderText = "LID1"
        Me.LAG_LID1.Name = "LAG_LID1"
        Me.LAG_LID1.ReadOnly = True
        Me.LAG_LID1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'LAG_LID2
        '
        Me.LAG_LID2.DataPropertyName = "LID2"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.NullValue = "(nicht belegt)"
        Me.LAG_LID2.DefaultCellStyle = DataGridViewCellStyle14
        Me.LAG_LID2.HeaderText = "LID2"
        Me.LAG_LID2.Name = "LAG_LID2"
        Me.LAG_LID2.ReadOnly = True
        Me.LAG_LID2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'LAG_LID3
        '
        Me.LAG_LID3.DataPropertyName = "LID3"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.NullValue = "(nicht belegt)"
        Me.LAG_LID3.DefaultCellStyle = DataGridViewCellStyle15
        Me.LAG_LID3.HeaderText = "LID3"
        Me.LAG_LID3.Name = "LAG_LID3"
        Me.LAG_LID3.ReadOnly = True
        Me.LAG_LID3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'LAG_LID4
        '
        Me.LAG_LID4.DataPropertyName = "LID4"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.NullValue = "(nicht belegt)"
        Me.LAG_LID4.DefaultCellStyle = DataGridViewCellStyle16
        Me.LAG_LID4.HeaderText = "LID4"
        Me.LAG_LID4.Name = "LAG_LID4"
        Me.LAG_LID4.ReadOnly = True
        Me.LAG_LID4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'LAG_LID5
        '
        Me.LAG_LID5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.LAG_LID5.DataPropertyName = "LID5"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.NullValue = "(nicht belegt)"
        Me.LAG_LID5.DefaultCellStyle = DataGridViewCellStyle17
        Me.LAG_LID5.HeaderText = "LID5"
        Me.LAG_LID5.Name = "LAG_LID5"
        Me.LAG_LID5.ReadOnly = True
        Me.LAG_LID5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'LAG_LagerBestand
        '
        Me.LAG_LagerBestand.DataPropertyName = "LagerBestand"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "N3"
        DataGridViewCellStyle18.NullValue = "0"
        Me.LAG_LagerBestand.DefaultCellStyle = DataGridViewCellStyle18
        Me.LAG_LagerBestand.HeaderText = "Lagerbestand"
        Me.LAG_LagerBestand.Name = "LAG_LagerBestand"
        Me.LAG_LagerBestand.ReadOnly = True
        Me.LAG_LagerBestand.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'LAG_AusnahmeWert
        '
        Me.LAG_AusnahmeWert.DataPropertyName = "AusnahmeWert"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "N3"
        DataGridViewCellStyle19.NullValue = "0"
        Me.LAG_AusnahmeWert.DefaultCellStyle = DataGridViewCellStyle19
        Me.LAG_AusnahmeWert.HeaderText = "Aktions-Wert"
        Me.LAG_AusnahmeWert.Name = "LAG_AusnahmeWert"
        Me.LAG_AusnahmeWert.ReadOnly = True
        Me.LAG_AusnahmeWert.Visible = False
        '
        'LAG_AusnahmeAnzahl
        '
        Me.LAG_AusnahmeAnzahl.DataPropertyName = "AusnahmeAnzahl"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.Format = "N0"
        DataGridViewCellStyle20.NullValue = "0"
        Me.LAG_AusnahmeAnzahl.DefaultCellStyle = DataGridViewCellStyle20
        Me.LAG_AusnahmeAnzahl.HeaderText = "Akt.-Anzahl"
        Me.LAG_AusnahmeAnzahl.Name = "LAG_AusnahmeAnzahl"
        Me.LAG_AusnahmeAnzahl.ReadOnly = True
        Me.LAG_AusnahmeAnzahl.Visible = False
        '
        'ArtikelvariantenIdent
        '
        Me.ArtikelvariantenIdent.DataPropertyName = "ArtikelvariantenIdent"
        Me.ArtikelvariantenIdent.HeaderText = "ArtikelvariantenIdent"
        Me.ArtikelvariantenIdent.Name = "ArtikelvariantenIdent"
        Me.ArtikelvariantenIdent.ReadOnly = True
        Me.ArtikelvariantenIdent.Visible = False
        '
        'LieferantenIdent
        '
        Me.LieferantenIdent.DataPropertyName = "LieferantenIdent"
        Me.LieferantenIdent.HeaderText = "LieferantenIdent"
        Me.LieferantenIdent.Name = "LieferantenIdent"
        Me.LieferantenIdent.ReadOnly = True
        Me.LieferantenIdent.Visible = False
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
        'cmstLager
        '
        Me.cmstLager.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstLager_miNeu, Me.cmstLager_miBearbeiten, Me.cmstLager_miKopieren, Me.cmstLager_miLoeschen})
        Me.cmstLager.Name = "cmstDaten"
        Me.cmstLager.Size = New System.Drawing.Size(168, 92)
        '
        'cmstLager_miNeu
        '
        Me.cmstLager_miNeu.Image = My.Resources.Resources.Shipping_Add_24
        Me.cmstLager_miNeu.Name = "cmstLager_miNeu"
        Me.cmstLager_miNeu.ShortcutKeyDisplayString = ""
        Me.cmstLager_miNeu.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.cmstLager_miNeu.Size = New System.Drawing.Size(167, 22)
        Me.cmstLager_miNeu.Text = "&Neu"
        Me.cmstLager_miNeu.ToolTipText = "Anlegen eines neuen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Stammsatzes"
        '
        'cmstLager_miBearbeiten
        '
        Me.cmstLager_miBearbeiten.Image = My.Resources.Resources.Shipping_Write_241
        Me.cmstLager_miBearbeiten.Name = "cmstLager_miBearbeiten"
        Me.cmstLager_miBearbeiten.ShortcutKeyDisplayString = ""
        Me.cmstLager_miBearbeiten.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.cmstLager_miBearbeiten.Size = New System.Drawing.Size(167, 22)
        Me.cmstLager_miBearbeiten.Text = "&Bearbeiten"
        Me.cmstLager_miBearbeiten.ToolTipText = "Bearbeiten des Stammsatzes"
        '
        'cmstLager_miKopieren
        '
        Me.cmstLager_miKopieren.Image = My.Resources.Resources.Shipping_Doc_24
    End Sub

End Class
