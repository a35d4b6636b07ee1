Partial Class frmEinstellungen
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Me.cbRabattVerfahren.Size = New System.Drawing.Size(371, 22)
        Me.cbRabattVerfahren.TabIndex = 21
        Me.lblRabattVerfahren.AutoSize = True
        Me.lblRabattVerfahren.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRabattVerfahren.Location = New System.Drawing.Point(9, 62)
        Me.lblRabattVerfahren.Name = "lblRabattVerfahren"
        Me.lblRabattVerfahren.Size = New System.Drawing.Size(92, 13)
        Me.lblRabattVerfahren.TabIndex = 20
        Me.lblRabattVerfahren.Text = "Rabatt-Verfahren"
        '
        'scRabattBasis__RabattArt
        '
        Me.scRabattBasis__RabattArt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.scRabattBasis__RabattArt.Location = New System.Drawing.Point(5, 18)
        Me.scRabattBasis__RabattArt.Name = "scRabattBasis__RabattArt"
        Me.scRabattBasis__RabattArt.Panel1.Controls.Add(Me.cbRabattBasis)
        Me.scRabattBasis__RabattArt.Panel1.Controls.Add(Me.lblRabattBasis)
        Me.scRabattBasis__RabattArt.Panel2.Controls.Add(Me.cbRabattArt)
        Me.scRabattBasis__RabattArt.Panel2.Controls.Add(Me.lbRabattArt)
        Me.scRabattBasis__RabattArt.Size = New System.Drawing.Size(376, 42)
        Me.scRabattBasis__RabattArt.SplitterDistance = 170
        Me.scRabattBasis__RabattArt.TabIndex = 0
        Me.scRabattBasis__RabattArt.TabStop = False
        '
        'cbRabattBasis
        '
        Me.cbRabattBasis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbRabattBasis.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cbRabattBasis.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbRabattBasis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRabattBasis.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbRabattBasis.FormattingEnabled = True
        Me.cbRabattBasis.Location = New System.Drawing.Point(2, 17)
        Me.cbRabattBasis.Name = "cbRabattBasis"
        Me.cbRabattBasis.Size = New System.Drawing.Size(165, 22)
        Me.cbRabattBasis.TabIndex = 17
        '
        'lblRabattBasis
        '
        Me.lblRabattBasis.AutoSize = True
        Me.lblRabattBasis.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRabattBasis.Location = New System.Drawing.Point(2, 2)
        Me.lblRabattBasis.Name = "lblRabattBasis"
        Me.lblRabattBasis.Size = New System.Drawing.Size(68, 13)
        Me.lblRabattBasis.TabIndex = 16
        Me.lblRabattBasis.Text = "Rabatt-Basis"
        '
        'cbRabattArt
        '
        Me.cbRabattArt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbRabattArt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cbRabattArt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbRabattArt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRabattArt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbRabattArt.FormattingEnabled = True
        Me.cbRabattArt.Location = New System.Drawing.Point(2, 17)
        Me.cbRabattArt.Name = "cbRabattArt"
        Me.cbRabattArt.Size = New System.Drawing.Size(198, 22)
        Me.cbRabattArt.TabIndex = 19
        '
        'lbRabattArt
        '
        Me.lbRabattArt.AutoSize = True
        Me.lbRabattArt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRabattArt.Location = New System.Drawing.Point(2, 2)
        Me.lbRabattArt.Name = "lbRabattArt"
        Me.lbRabattArt.Size = New System.Drawing.Size(59, 13)
        Me.lbRabattArt.TabIndex = 18
        Me.lbRabattArt.Text = "Rabatt-Art"
        '
        'gbArtikelMe
        '
        Me.gbArtikelMe.Controls.Add(Me.chbStrgMeVariabel)
        Me.gbArtikelMe.Controls.Add(Me.scArtikelMeAlle)
        Me.gbArtikelMe.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbArtikelMe.Location = New System.Drawing.Point(5, 18)
        Me.gbArtikelMe.Name = "gbArtikelMe"
        Me.gbArtikelMe.Size = New System.Drawing.Size(384, 99)
        Me.gbArtikelMe.TabIndex = 9
        Me.gbArtikelMe.TabStop = False
        Me.gbArtikelMe.Text = "Mengeneinheiten"
        '
        'chbStrgMeVariabel
        '
        Me.chbStrgMeVariabel.AutoSize = True
        Me.chbStrgMeVariabel.Location = New System.Drawing.Point(7, 74)
        Me.chbStrgMeVariabel.Name = "chbStrgMeVariabel"
        Me.chbStrgMeVariabel.Size = New System.Drawing.Size(273, 17)
        Me.chbStrgMeVariabel.TabIndex = 1
        Me.chbStrgMeVariabel.Text = "Mit unterschiedlichen Me arbeiten (gilt für alle Artikel)"
        Me.chbStrgMeVariabel.UseVisualStyleBackColor = True
        '
        'scArtikelMeAlle
        '
        Me.scArtikelMeAlle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.scArtikelMeAlle.Location = New System.Drawing.Point(3, 16)
        Me.scArtikelMeAlle.Name = "scArtikelMeAlle"
        Me.scArtikelMeAlle.Panel1.Controls.Add(Me.cbVKMe)
        Me.scArtikelMeAlle.Panel1.Controls.Add(Me.lblVerkaufsMe)
        Me.scArtikelMeAlle.Panel2.Controls.Add(Me.scEKMe__LagerMe)
        Me.scArtikelMeAlle.Size = New System.Drawing.Size(377, 45)
        Me.scArtikelMeAlle.SplitterDistance = 119
        Me.scArtikelMeAlle.TabIndex = 0
        Me.scArtikelMeAlle.TabStop = False
        '
        'cbVKMe
        '
        Me.cbVKMe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbVKMe.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cbVKMe.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbVKMe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbVKMe.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbVKMe.FormattingEnabled = True
        Me.cbVKMe.Location = New System.Drawing.Point(2, 17)
        Me.cbVKMe.Name = "cbVKMe"
        Me.cbVKMe.Size = New System.Drawing.Size(114, 23)
        Me.cbVKMe.TabIndex = 15
        '
        'lblVerkaufsMe
        '
        Me.lblVerkaufsMe.AutoSize = True
        Me.lblVerkaufsMe.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVerkaufsMe.Location = New System.Drawing.Point(3, 2)
        Me.lblVerkaufsMe.Name = "lblVerkaufsMe"
        Me.lblVerkaufsMe.Size = New System.Drawing.Size(67, 13)
        Me.lblVerkaufsMe.TabIndex = 13
        Me.lblVerkaufsMe.Text = "Verkaufs-Me"
        '
        'scEKMe__LagerMe
        '
        Me.scEKMe__LagerMe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scEKMe__LagerMe.Location = New System.Drawing.Point(0, 0)
        Me.scEKMe__LagerMe.Name = "scEKMe__LagerMe"
        Me.scEKMe__LagerMe.Panel1.Controls.Add(Me.cbEKMe)
        Me.scEKMe__LagerMe.Panel1.Controls.Add(Me.lblEinkaufsMe)
        Me.scEKMe__LagerMe.Panel2.Controls.Add(Me.cbLagerMe)
        Me.scEKMe__LagerMe.Panel2.Controls.Add(Me.lblLagerMe)
        Me.scEKMe__LagerMe.Size = New System.Drawing.Size(254, 45)
        Me.scEKMe__LagerMe.SplitterDistance = 128
        Me.scEKMe__LagerMe.TabIndex = 0
        Me.scEKMe__LagerMe.TabStop = False
        '
        'cbEKMe
        '
        Me.cbEKMe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbEKMe.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cbEKMe.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbEKMe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEKMe.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbEKMe.FormattingEnabled = True
        Me.cbEKMe.Location = New System.Drawing.Point(3, 18)
        Me.cbEKMe.Name = "cbEKMe"
        Me.cbEKMe.Size = New System.Drawing.Size(122, 23)
        Me.cbEKMe.TabIndex = 21
        '
        'lblEinkaufsMe
        '
        Me.lblEinkaufsMe.AutoSize = True
        Me.lblEinkaufsMe.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEinkaufsMe.Location = New System.Drawing.Point(5, 3)
        Me.lblEinkaufsMe.Name = "lblEinkaufsMe"
        Me.lblEinkaufsMe.Size = New System.Drawing.Size(65, 13)
        Me.lblEinkaufsMe.TabIndex = 20
        Me.lblEinkaufsMe.Text = "Einkaufs-Me"
        '
        'cbLagerMe
        '
        Me.cbLagerMe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbLagerMe.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cbLagerMe.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbLagerMe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbLagerMe.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbLagerMe.FormattingEnabled = True
        Me.cbLagerMe.Location = New System.Drawing.Point(2, 18)
        Me.cbLagerMe.Name = "cbLagerMe"
        Me.cbLagerMe.Size = New System.Drawing.Size(117, 23)
        Me.cbLagerMe.TabIndex = 21
        '
        'lblLagerMe
        '
        Me.lblLagerMe.AutoSize = True
        Me.lblLagerMe.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLagerMe.Location = New System.Drawing.Point(4, 3)
        Me.lblLagerMe.Name = "lblLagerMe"
        Me.lblLagerMe.Size = New System.Drawing.Size(52, 13)
        Me.lblLagerMe.TabIndex = 20
        Me.lblLagerMe.Text = "Lager-Me"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.SplitContainer6)
        Me.GroupBox2.Controls.Add(Me.ComboBox7)
        Me.GroupBox2.Controls.Add(Me.lblArtikelFrei)
        Me.GroupBox2.Controls.Add(Me.cbArtikelFENBETO)
        Me.GroupBox2.Controls.Add(Me.lblArtikelFENBETO)
        Me.GroupBox2.Controls.Add(Me.cbArtikelWarengruppe)
        Me.GroupBox2.Controls.Add(Me.lblArtikelWarengruppe)
        Me.GroupBox2.Controls.Add(Me.cbArtikelStatus)
        Me.GroupBox2.Controls.Add(Me.lblArtikelStatus)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(5)
        Me.GroupBox2.Size = New System.Drawing.Size(451, 499)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Klassifizierung"
        '
        'SplitContainer6
        '
        Me.SplitContainer6.Dock = System.Windows.Forms.DockStyle.Top
        Me.SplitContainer6.Location = New System.Drawing.Point(5, 18)
        Me.SplitContainer6.Name = "SplitContainer6"
        Me.SplitContainer6.Panel1.Controls.Add(Me.gbArtikelInfobasis)
        Me.SplitContainer6.Panel2.Controls.Add(Me.SplitContainer7)
        Me.SplitContainer6.Size = New System.Drawing.Size(441, 71)
        Me.SplitContainer6.SplitterDistance = 107
        Me.SplitContainer6.TabIndex = 40
        Me.SplitContainer6.TabStop = False
        '
        'gbArtikelInfobasis
        '
        Me.gbArtikelInfobasis.Controls.Add(Me.rbInfobasisArtikelIntern)
        Me.gbArtikelInfobasis.Controls.Add(Me.rbInfobasisArtikelOriginal)
        Me.gbArtikelInfobasis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbArtikelInfobasis.Location = New System.Drawing.Point(0, 0)
        Me.gbArtikelInfobasis.Name = "gbArtikelInfobasis"
        Me.gbArtikelInfobasis.Size = New System.Drawing.Size(107, 71)
        Me.gbArtikelInfobasis.TabIndex = 1
        Me.gbArtikelInfobasis.TabStop = False
        Me.gbArtikelInfobasis.Text = "Infobasis"
        '
        'rbInfobasisArtikelIntern
        '
        Me.rbInfobasisArtikelIntern.AutoSize = True
        Me.rbInfobasisArtikelIntern.Location = New System.Drawing.Point(7, 45)
        Me.rbInfobasisArtikelIntern.Name = "rbInfobasisArtikelIntern"
        Me.rbInfobasisArtikelIntern.Size = New System.Drawing.Size(52, 17)
        Me.rbInfobasisArtikelIntern.TabIndex = 5
        Me.rbInfobasisArtikelIntern.TabStop = True
        Me.rbInfobasisArtikelIntern.Text = "Intern"
        Me.rbInfobasisArtikelIntern.UseVisualStyleBackColor = True
        '
        'rbInfobasisArtikelOriginal
        '
        Me.rbInfobasisArtikelOriginal.AutoSize = True
        Me.rbInfobasisArtikelOriginal.Location = New System.Drawing.Point(7, 19)
        Me.rbInfobasisArtikelOriginal.Name = "rbInfobasisArtikelOriginal"
        Me.rbInfobasisArtikelOriginal.Size = New System.Drawing.Size(60, 17)
        Me.rbInfobasisArtikelOriginal.TabIndex = 4
        Me.rbInfobasisArtikelOriginal.TabStop = True
        Me.rbInfobasisArtikelOriginal.Text = "Original"
        Me.rbInfobasisArtikelOriginal.UseVisualStyleBackColor = True
        '
        'SplitContainer7
        '
        Me.SplitContainer7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer7.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer7.Name = "SplitContainer7"
        Me.SplitContainer7.Panel1.Controls.Add(Me.gbEinheiten)
        Me.SplitContainer7.Panel2.Controls.Add(Me.rgArtikelFavorit)
        Me.SplitContainer7.Size = New System.Drawing.Size(330, 71)
        Me.SplitContainer7.SplitterDistance = 100
        Me.SplitContainer7.TabIndex = 0
        Me.SplitContainer7.TabStop = False
        '
        'gbEinheiten
        '
        Me.gbEinheiten.Controls.Add(Me.rbEinheitenArtikelStaffel)
        Me.gbEinheiten.Controls.Add(Me.rbEinheitenArtikelStandard)
        Me.gbEinheiten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbEinheiten.Location = New System.Drawing.Point(0, 0)
        Me.gbEinheiten.Name = "gbEinheiten"
        Me.gbEinheiten.Size = New System.Drawing.Size(100, 71)
        Me.gbEinheiten.TabIndex = 2
        Me.gbEinheiten.TabStop = False
        Me.gbEinheiten.Text = "Einheiten"
        '
        'rbEinheitenArtikelStaffel
        '
        Me.rbEinheitenArtikelStaffel.AutoSize = True
        Me.rbEinheitenArtikelStaffel.Location = New System.Drawing.Point(7, 45)
        Me.rbEinheitenArtikelStaffel.Name = "rbEinheitenArtikelStaffel"
        Me.rbEinheitenArtikelStaffel.Size = New System.Drawing.Size(55, 17)
        Me.rbEinheitenArtikelStaffel.TabIndex = 7
        Me.rbEinheitenArtikelStaffel.TabStop = True
        Me.rbEinheitenArtikelStaffel.Text = "Staffel"
        Me.rbEinheitenArtikelStaffel.UseVisualStyleBackColor = True
        '
        'rbEinheitenArtikelStandard
        '
        Me.rbEinheitenArtikelStandard.AutoSize = True
        Me.rbEinheitenArtikelStandard.Location = New System.Drawing.Point(7, 19)
        Me.rbEinheitenArtikelStandard.Name = "rbEinheitenArtikelStandard"
        Me.rbEinheitenArtikelStandard.Size = New System.Drawing.Size(68, 17)
        Me.rbEinheitenArtikelStandard.TabIndex = 6
        Me.rbEinheitenArtikelStandard.TabStop = True
        Me.rbEinheitenArtikelStandard.Text = "Standard"
        Me.rbEinheitenArtikelStandard.UseVisualStyleBackColor = True
        '
        'rgArtikelFavorit
        '
        Me.rgArtikelFavorit.Controls.Add(Me.Label4)
        Me.rgArtikelFavorit.Controls.Add(Me.Label5)
        Me.rgArtikelFavorit.Controls.Add(Me.rbFavoritArtikelPrivat)
        Me.rgArtikelFavorit.Controls.Add(Me.rbFavoritArtikelAllgemein)
        Me.rgArtikelFavorit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rgArtikelFavorit.Location = New System.Drawing.Point(0, 0)
        Me.rgArtikelFavorit.Name = "rgArtikelFavorit"
        Me.rgArtikelFavorit.Size = New System.Drawing.Size(226, 71)
        Me.rgArtikelFavorit.TabIndex = 3
        Me.rgArtikelFavorit.TabStop = False
        Me.rgArtikelFavorit.Text = "&Favorit"
        Me.rgArtikelFavorit.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(89, 46)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "maximal:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(89, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "maximal:"
        '
        'rbFavoritArtikelPrivat
        '
        Me.rbFavoritArtikelPrivat.AutoSize = True
        Me.rbFavoritArtikelPrivat.Enabled = False
        Me.rbFavoritArtikelPrivat.Location = New System.Drawing.Point(7, 45)
        Me.rbFavoritArtikelPrivat.Name = "rbFavoritArtikelPrivat"
        Me.rbFavoritArtikelPrivat.Size = New System.Drawing.Size(52, 17)
        Me.rbFavoritArtikelPrivat.TabIndex = 9
        Me.rbFavoritArtikelPrivat.TabStop = True
        Me.rbFavoritArtikelPrivat.Text = "Privat"
        Me.rbFavoritArtikelPrivat.UseVisualStyleBackColor = True
        '
        'rbFavoritArtikelAllgemein
        '
        Me.rbFavoritArtikelAllgemein.AutoSize = True
        Me.rbFavoritArtikelAllgemein.Enabled = False
        Me.rbFavoritArtikelAllgemein.Location = New System.Drawing.Point(7, 19)
        Me.rbFavoritArtikelAllgemein.Name = "rbFavoritArtikelAllgemein"
        Me.rbFavoritArtikelAllgemein.Size = New System.Drawing.Size(70, 17)
        Me.rbFavoritArtikelAllgemein.TabIndex = 8
        Me.rbFavoritArtikelAllgemein.TabStop = True
        Me.rbFavoritArtikelAllgemein.Text = "Allgemein"
        Me.rbFavoritArtikelAllgemein.UseVisualStyleBackColor = True
        '
        'ComboBox7
        '
        Me.ComboBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox7.Enabled = False
        Me.ComboBox7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Location = New System.Drawing.Point(9, 243)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(437, 24)
        Me.ComboBox7.TabIndex = 13
        Me.ComboBox7.TabStop = False
        Me.ComboBox7.Visible = False
        '
        'lblArtikelFrei
        '
        Me.lblArtikelFrei.AutoSize = True
        Me.lblArtikelFrei.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArtikelFrei.Location = New System.Drawing.Point(8, 228)
        Me.lblArtikelFrei.Name = "lblArtikelFrei"
        Me.lblArtikelFrei.Size = New System.Drawing.Size(144, 13)
        Me.lblArtikelFrei.TabIndex = 37
        Me.lblArtikelFrei.Text = "Zur Zeit nicht in Verwendung"
        Me.lblArtikelFrei.Visible = False
        '
        'cbArtikelFENBETO
        '
        Me.cbArtikelFENBETO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbArtikelFENBETO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbArtikelFENBETO.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbArtikelFENBETO.FormattingEnabled = True
        Me.cbArtikelFENBETO.Location = New System.Drawing.Point(9, 199)
        Me.cbArtikelFENBETO.Name = "cbArtikelFENBETO"
        Me.cbArtikelFENBETO.Size = New System.Drawing.Size(437, 24)
        Me.cbArtikelFENBETO.TabIndex = 12
        '
        'lblArtikelFENBETO
        '
        Me.lblArtikelFENBETO.AutoSize = True
        Me.lblArtikelFENBETO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArtikelFENBETO.Location = New System.Drawing.Point(8, 184)
        Me.lblArtikelFENBETO.Name = "lblArtikelFENBETO"
        Me.lblArtikelFENBETO.Size = New System.Drawing.Size(101, 13)
        Me.lblArtikelFENBETO.TabIndex = 34
        Me.lblArtikelFENBETO.Text = "Sachmerkmal-Leiste"
        '
        'cbArtikelWarengruppe
        '
        Me.cbArtikelWarengruppe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbArtikelWarengruppe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbArtikelWarengruppe.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbArtikelWarengruppe.FormattingEnabled = True
        Me.cbArtikelWarengruppe.Location = New System.Drawing.Point(9, 157)
        Me.cbArtikelWarengruppe.Name = "cbArtikelWarengruppe"
        Me.cbArtikelWarengruppe.Size = New System.Drawing.Size(437, 24)
        Me.cbArtikelWarengruppe.TabIndex = 11
        '
        'lblArtikelWarengruppe
        '
        Me.lblArtikelWarengruppe.AutoSize = True
        Me.lblArtikelWarengruppe.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArtikelWarengruppe.Location = New System.Drawing.Point(8, 142)
        Me.lblArtikelWarengruppe.Name = "lblArtikelWarengruppe"
        Me.lblArtikelWarengruppe.Size = New System.Drawing.Size(73, 13)
        Me.lblArtikelWarengruppe.TabIndex = 31
        Me.lblArtikelWarengruppe.Text = "Warengruppe"
        '
        'cbArtikelStatus
        '
        Me.cbArtikelStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbArtikelStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbArtikelStatus.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbArtikelStatus.FormattingEnabled = True
        Me.cbArtikelStatus.Location = New System.Drawing.Point(9, 113)
        Me.cbArtikelStatus.Name = "cbArtikelStatus"
        Me.cbArtikelStatus.Size = New System.Drawing.Size(437, 24)
        Me.cbArtikelStatus.TabIndex = 10
        '
        'lblArtikelStatus
        '
        Me.lblArtikelStatus.AutoSize = True
        Me.lblArtikelStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArtikelStatus.Location = New System.Drawing.Point(9, 98)
        Me.lblArtikelStatus.Name = "lblArtikelStatus"
        Me.lblArtikelStatus.Size = New System.Drawing.Size(38, 13)
        Me.lblArtikelStatus.TabIndex = 28
        Me.lblArtikelStatus.Text = "Status"
        '
        'panArtikelStandardwerte
        '
        Me.panArtikelStandardwerte.Dock = System.Windows.Forms.DockStyle.Top
        Me.panArtikelStandardwerte.Location = New System.Drawing.Point(3, 3)
        Me.panArtikelStandardwerte.Name = "panArtikelStandardwerte"
        Me.panArtikelStandardwerte.Size = New System.Drawing.Size(849, 25)
        Me.panArtikelStandardwerte.TabIndex = 0
        '
        'tpArtikelSteuerung
        '
        Me.tpArtikelSteuerung.Controls.Add(Me.panArtikelSteuerunganel3)
        Me.tpArtikelSteuerung.Controls.Add(Me.scArtikelSteuerung)
        Me.tpArtikelSteuerung.Location = New System.Drawing.Point(4, 22)
        Me.tpArtikelSteuerung.Name = "tpArtikelSteuerung"
        Me.tpArtikelSteuerung.Padding = New System.Windows.Forms.Padding(3)
        Me.tpArtikelSteuerung.Size = New System.Drawing.Size(855, 530)
        Me.tpArtikelSteuerung.TabIndex = 1
        Me.tpArtikelSteuerung.Text = "Steuerung"
        Me.tpArtikelSteuerung.UseVisualStyleBackColor = True
        '
        'panArtikelSteuerunganel3
        '
        Me.panArtikelSteuerunganel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.panArtikelSteuerunganel3.Location = New System.Drawing.Point(3, 3)
        Me.panArtikelSteuerunganel3.Name = "panArtikelSteuerunganel3"
        Me.panArtikelSteuerunganel3.Size = New System.Drawing.Size(849, 29)
        Me.panArtikelSteuerunganel3.TabIndex = 1
        '
        'scArtikelSteuerung
        '
        Me.scArtikelSteuerung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.scArtikelSteuerung.Location = New System.Drawing.Point(3, 36)
        Me.scArtikelSteuerung.Name = "scArtikelSteuerung"
        Me.scArtikelSteuerung.Panel1.Controls.Add(Me.gbArtikelSteuerung)
        Me.scArtikelSteuerung.Panel1.Margin = New System.Windows.Forms.Padding(3)
        Me.scArtikelSteuerung.Size = New System.Drawing.Size(849, 428)
        Me.scArtikelSteuerung.SplitterDistance = 343
        Me.scArtikelSteuerung.TabIndex = 0
        Me.scArtikelSteuerung.TabStop = False
        '
        'gbArtikelSteuerung
        '
        Me.gbArtikelSteuerung.Controls.Add(Me.chbRabatttierbar)
        Me.gbArtikelSteuerung.Controls.Add(Me.chbSkontierbar)
        Me.gbArtikelSteuerung.Controls.Add(Me.chbProvisionierbar)
        Me.gbArtikelSteuerung.Controls.Add(Me.chbLagerhaltig)
        Me.gbArtikelSteuerung.Controls.Add(Me.chbBuchungUnterbestand)
        Me.gbArtikelSteuerung.Controls.Add(Me.chbAutoBestandsanpassung)
        Me.gbArtikelSteuerung.Controls.Add(Me.chbAutoBestellung)
        Me.gbArtikelSteuerung.Location = New System.Drawing.Point(0, 3)
        Me.gbArtikelSteuerung.Name = "gbArtikelSteuerung"
        Me.gbArtikelSteuerung.Size = New System.Drawing.Size(340, 458)
        Me.gbArtikelSteuerung.TabIndex = 0
        Me.gbArtikelSteuerung.TabStop = False
        Me.gbArtikelSteuerung.Text = "Steuerung"
        '
        'chbRabatttierbar
        '
        Me.chbRabatttierbar.AutoSize = True
        Me.chbRabatttierbar.Location = New System.Drawing.Point(13, 286)
        Me.chbRabatttierbar.Name = "chbRabatttierbar"
        Me.chbRabatttierbar.Size = New System.Drawing.Size(84, 17)
        Me.chbRabatttierbar.TabIndex = 6
        Me.chbRabatttierbar.Text = "Rabattierbar"
        Me.chbRabatttierbar.UseVisualStyleBackColor = True
        '
        'chbSkontierbar
        '
        Me.chbSkontierbar.AutoSize = True
        Me.chbSkontierbar.Location = New System.Drawing.Point(13, 253)
        Me.chbSkontierbar.Name = "chbSkontierbar"
        Me.chbSkontierbar.Size = New System.Drawing.Size(80, 17)
        Me.chbSkontierbar.TabIndex = 5
        Me.chbSkontierbar.Text = "Skontierbar"
        Me.chbSkontierbar.UseVisualStyleBackColor = True
        '
        'chbProvisionierbar
        '
        Me.chbProvisionierbar.AutoSize = True
        Me.chbProvisionierbar.Location = New System.Drawing.Point(13, 222)
        Me.chbProvisionierbar.Name = "chbProvisionierbar"
        Me.chbProvisionierbar.Size = New System.Drawing.Size(95, 17)
        Me.chbProvisionierbar.TabIndex = 4
        Me.chbProvisionierbar.Text = "Provisionierbar"
        Me.chbProvisionierbar.UseVisualStyleBackColor = True
        Me.chbProvisionierbar.Visible = False
        '
        'chbLagerhaltig
        '
        Me.chbLagerhaltig.AutoSize = True
        Me.chbLagerhaltig.Location = New System.Drawing.Point(13, 164)
        Me.chbLagerhaltig.Name = "chbLagerhaltig"
        Me.chbLagerhaltig.Size = New System.Drawing.Size(78, 17)
        Me.chbLagerhaltig.TabIndex = 3
        Me.chbLagerhaltig.Text = "Lagerhaltig"
        Me.chbLagerhaltig.UseVisualStyleBackColor = True
        '
        'chbBuchungUnterbestand
        '
        Me.chbBuchungUnterbestand.AutoSize = True
        Me.chbBuchungUnterbestand.Location = New System.Drawing.Point(30, 101)
        Me.chbBuchungUnterbestand.Name = "chbBuchungUnterbestand"
        Me.chbBuchungUnterbestand.Size = New System.Drawing.Size(159, 17)
        Me.chbBuchungUnterbestand.TabIndex = 2
        Me.chbBuchungUnterbestand.Text = "Buchung trotz Unterbestand"
        Me.chbBuchungUnterbestand.UseVisualStyleBackColor = True
        '
        'chbAutoBestandsanpassung
        '
        Me.chbAutoBestandsanpassung.AutoSize = True
        Me.chbAutoBestandsanpassung.Location = New System.Drawing.Point(13, 68)
        Me.chbAutoBestandsanpassung.Name = "chbAutoBestandsanpassung"
        Me.chbAutoBestandsanpassung.Size = New System.Drawing.Size(189, 17)
        Me.chbAutoBestandsanpassung.TabIndex = 1
        Me.chbAutoBestandsanpassung.Text = "Automatische Bestandsanpassung"
        Me.chbAutoBestandsanpassung.UseVisualStyleBackColor = True
        '
        'chbAutoBestellung
        '
        Me.chbAutoBestellung.AutoSize = True
        Me.chbAutoBestellung.Location = New System.Drawing.Point(13, 35)
        Me.chbAutoBestellung.Name = "chbAutoBestellung"
        Me.chbAutoBestellung.Size = New System.Drawing.Size(142, 17)
        Me.chbAutoBestellung.TabIndex = 0
        Me.chbAutoBestellung.Text = "Automatische Bestellung"
        Me.chbAutoBestellung.UseVisualStyleBackColor = True
        Me.chbAutoBestellung.Visible = False
        '
        'tpAdressen
        '
        Me.tpAdressen.Controls.Add(Me.tcAdressen)
        Me.tpAdressen.Location = New System.Drawing.Point(4, 22)
        Me.tpAdressen.Name = "tpAdressen"
        Me.tpAdressen.Padding = New System.Windows.Forms.Padding(3)
        Me.tpAdressen.Size = New System.Drawing.Size(869, 562)
        Me.tpAdressen.TabIndex = 0
        Me.tpAdressen.Text = "Adressen"
        Me.tpAdressen.UseVisualStyleBackColor = True
        '
        'tcAdressen
        '
        Me.tcAdressen.Controls.Add(Me.tpAdressenDefault)
        Me.tcAdressen.Controls.Add(Me.tpAdressenSteuerung)
        Me.tcAdressen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcAdressen.Location = New System.Drawing.Point(3, 3)
        Me.tcAdressen.Name = "tcAdressen"
        Me.tcAdressen.SelectedIndex = 0
        Me.tcAdressen.Size = New System.Drawing.Size(863, 556)
        Me.tcAdressen.TabIndex = 0
        '
        'tpAdressenDefault
        '
        Me.tpAdressenDefault.Controls.Add(Me.scDefaultAdressen)
        Me.tpAdressenDefault.Controls.Add(Me.panKopfDefaultAdressen)
        Me.tpAdressenDefault.Location = New System.Drawing.Point(4, 22)
        Me.tpAdressenDefault.Name = "tpAdressenDefault"
        Me.tpAdressenDefault.Padding = New System.Windows.Forms.Padding(3)
        Me.tpAdressenDefault.Size = New System.Drawing.Size(855, 530)
        Me.tpAdressenDefault.TabIndex = 0
        Me.tpAdressenDefault.Text = "Basisdaten"
        Me.tpAdressenDefault.UseVisualStyleBackColor = True
        '
        'scDefaultAdressen
        '
        Me.scDefaultAdressen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scDefaultAdressen.Location = New System.Drawing.Point(3, 28)
        Me.scDefaultAdressen.Name = "scDefaultAdressen"
        Me.scDefaultAdressen.Panel1.Controls.Add(Me.gbDefaultAdressen)
        Me.scDefaultAdressen.Panel2.Controls.Add(Me.gbBrief)
        Me.scDefaultAdressen.Panel2.Controls.Add(Me.gbKlassifizierung)
        Me.scDefaultAdressen.Size = New System.Drawing.Size(849, 499)
        Me.scDefaultAdressen.SplitterDistance = 378
        Me.scDefaultAdressen.TabIndex = 1
        Me.scDefaultAdressen.TabStop = False
        '
        'gbDefaultAdressen
        '
        Me.gbDefaultAdressen.Controls.Add(Me.cbPFPostleitzahl)
        Me.gbDefaultAdressen.Controls.Add(Me.lblPFPostleitzahl)
        Me.gbDefaultAdressen.Controls.Add(Me.cbLand)
        Me.gbDefaultAdressen.Controls.Add(Me.lblLand)
        Me.gbDefaultAdressen.Controls.Add(Me.cbOrt)
        Me.gbDefaultAdressen.Controls.Add(Me.lblOrt)
        Me.gbDefaultAdressen.Controls.Add(Me.cbPostleitzahl)
        Me.gbDefaultAdressen.Controls.Add(Me.lblPlz)
        Me.gbDefaultAdressen.Controls.Add(Me.cbTitel)
        Me.gbDefaultAdressen.Controls.Add(Me.lblTitel)
        Me.gbDefaultAdressen.Controls.Add(Me.cbAnrede)
        Me.gbDefaultAdressen.Controls.Add(Me.lblAnrede)
        Me.gbDefaultAdressen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbDefaultAdressen.Location = New System.Drawing.Point(0, 0)
        Me.gbDefaultAdressen.Margin = New System.Windows.Forms.Padding(5)
        Me.gbDefaultAdressen.Name = "gbDefaultAdressen"
        Me.gbDefaultAdressen.Size = New System.Drawing.Size(378, 499)
        Me.gbDefaultAdressen.TabIndex = 0
        Me.gbDefaultAdressen.TabStop = False
        Me.gbDefaultAdressen.Text = "Grunddaten"
        '
        'cbPFPostleitzahl
        '
        Me.cbPFPostleitzahl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbPFPostleitzahl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPFPostleitzahl.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbPFPostleitzahl.FormattingEnabled = True
        Me.cbPFPostleitzahl.Location = New System.Drawing.Point(7, 268)
        Me.cbPFPostleitzahl.Name = "cbPFPostleitzahl"
        Me.cbPFPostleitzahl.Size = New System.Drawing.Size(363, 24)
        Me.cbPFPostleitzahl.TabIndex = 26
        '
        'lblPFPostleitzahl
        '
        Me.lblPFPostleitzahl.AutoSize = True
        Me.lblPFPostleitzahl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPFPostleitzahl.Location = New System.Drawing.Point(7, 253)
        Me.lblPFPostleitzahl.Name = "lblPFPostleitzahl"
        Me.lblPFPostleitzahl.Size = New System.Drawing.Size(107, 13)
        Me.lblPFPostleitzahl.TabIndex = 25
        Me.lblPFPostleitzahl.Text = "Postfach-Postleitzahl"
        '
        'cbLand
        '
        Me.cbLand.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbLand.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.cbLand.Enabled = False
        Me.cbLand.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbLand.FormattingEnabled = True
        Me.cbLand.Location = New System.Drawing.Point(7, 222)
        Me.cbLand.Name = "cbLand"
        Me.cbLand.Size = New System.Drawing.Size(363, 24)
        Me.cbLand.TabIndex = 23
        Me.cbLand.TabStop = False
        '
        'lblLand
        '
        Me.lblLand.AutoSize = True
        Me.lblLand.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLand.Location = New System.Drawing.Point(7, 205)
        Me.lblLand.Name = "lblLand"
        Me.lblLand.Size = New System.Drawing.Size(30, 13)
        Me.lblLand.TabIndex = 22
        Me.lblLand.Text = "Land"
        '
        'cbOrt
        '
        Me.cbOrt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbOrt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cbOrt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbOrt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOrt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbOrt.FormattingEnabled = True
        Me.cbOrt.Location = New System.Drawing.Point(7, 176)
        Me.cbOrt.Name = "cbOrt"
        Me.cbOrt.Size = New System.Drawing.Size(363, 24)
        Me.cbOrt.TabIndex = 13
        '
        'lblOrt
        '
        Me.lblOrt.AutoSize = True
        Me.lblOrt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrt.Location = New System.Drawing.Point(7, 161)
        Me.lblOrt.Name = "lblOrt"
        Me.lblOrt.Size = New System.Drawing.Size(23, 13)
        Me.lblOrt.TabIndex = 12
        Me.lblOrt.Text = "Ort"
        '
        'cbPostleitzahl
        '
        Me.cbPostleitzahl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbPostleitzahl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.cbPostleitzahl.DropDownWidth = 150
        Me.cbPostleitzahl.Enabled = False
        Me.cbPostleitzahl.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbPostleitzahl.FormattingEnabled = True
        Me.cbPostleitzahl.Location = New System.Drawing.Point(7, 132)
        Me.cbPostleitzahl.Name = "cbPostleitzahl"
        Me.cbPostleitzahl.Size = New System.Drawing.Size(365, 24)
        Me.cbPostleitzahl.TabIndex = 10
        Me.cbPostleitzahl.TabStop = False
        '
        'lblPlz
        '
        Me.lblPlz.AutoSize = True
        Me.lblPlz.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlz.Location = New System.Drawing.Point(7, 117)
        Me.lblPlz.Name = "lblPlz"
        Me.lblPlz.Size = New System.Drawing.Size(61, 13)
        Me.lblPlz.TabIndex = 9
        Me.lblPlz.Text = "Postleitzahl"
        '
        'cbTitel
        '
        Me.cbTitel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbTitel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTitel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbTitel.FormattingEnabled = True
        Me.cbTitel.Location = New System.Drawing.Point(7, 89)
        Me.cbTitel.Name = "cbTitel"
        Me.cbTitel.Size = New System.Drawing.Size(365, 24)
        Me.cbTitel.TabIndex = 7
        '
        'lblTitel
        '
        Me.lblTitel.AutoSize = True
        Me.lblTitel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitel.Location = New System.Drawing.Point(7, 74)
        Me.lblTitel.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.lblTitel.Name = "lblTitel"
        Me.lblTitel.Size = New System.Drawing.Size(27, 13)
        Me.lblTitel.TabIndex = 6
        Me.lblTitel.Text = "Titel"
        '
        'cbAnrede
        '
        Me.cbAnrede.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbAnrede.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cbAnrede.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAnrede.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAnrede.FormattingEnabled = True
        Me.cbAnrede.Location = New System.Drawing.Point(7, 46)
        Me.cbAnrede.Name = "cbAnrede"
        Me.cbAnrede.Size = New System.Drawing.Size(365, 24)
        Me.cbAnrede.TabIndex = 4
        '
        'lblAnrede
        '
        Me.lblAnrede.AutoSize = True
        Me.lblAnrede.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnrede.Location = New System.Drawing.Point(7, 31)
        Me.lblAnrede.Name = "lblAnrede"
        Me.lblAnrede.Size = New System.Drawing.Size(42, 13)
        Me.lblAnrede.TabIndex = 3
        Me.lblAnrede.Text = "Anrede"
        '
        'gbBrief
        '
        Me.gbBrief.Controls.Add(Me.cbBriefgruss)
        Me.gbBrief.Controls.Add(Me.lblBriefgruss)
        Me.gbBrief.Controls.Add(Me.cbBriefanrede)
        Me.gbBrief.Controls.Add(Me.lblBriefanrede)
        Me.gbBrief.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbBrief.Location = New System.Drawing.Point(0, 273)
        Me.gbBrief.Margin = New System.Windows.Forms.Padding(5)
        Me.gbBrief.Name = "gbBrief"
        Me.gbBrief.Size = New System.Drawing.Size(467, 114)
        Me.gbBrief.TabIndex = 1
        Me.gbBrief.TabStop = False
        Me.gbBrief.Text = "Brief"
        '
        'cbBriefgruss
        '
        Me.cbBriefgruss.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbBriefgruss.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBriefgruss.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbBriefgruss.FormattingEnabled = True
        Me.cbBriefgruss.Location = New System.Drawing.Point(6, 74)
        Me.cbBriefgruss.Name = "cbBriefgruss"
        Me.cbBriefgruss.Size = New System.Drawing.Size(455, 24)
        Me.cbBriefgruss.TabIndex = 44
        '
        'lblBriefgruss
        '
        Me.lblBriefgruss.AutoSize = True
        Me.lblBriefgruss.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBriefgruss.Location = New System.Drawing.Point(6, 59)
        Me.lblBriefgruss.Name = "lblBriefgruss"
        Me.lblBriefgruss.Size = New System.Drawing.Size(55, 13)
        Me.lblBriefgruss.TabIndex = 43
        Me.lblBriefgruss.Text = "Briefgruss"
        '
        'cbBriefanrede
        '
        Me.cbBriefanrede.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbBriefanrede.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBriefanrede.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbBriefanrede.FormattingEnabled = True
        Me.cbBriefanrede.Location = New System.Drawing.Point(6, 33)
        Me.cbBriefanrede.Name = "cbBriefanrede"
        Me.cbBriefanrede.Size = New System.Drawing.Size(455, 24)
        Me.cbBriefanrede.TabIndex = 41
        '
        'lblBriefanrede
        '
        Me.lblBriefanrede.AutoSize = True
        Me.lblBriefanrede.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBriefanrede.Location = New System.Drawing.Point(6, 18)
        Me.lblBriefanrede.Name = "lblBriefanrede"
        Me.lblBriefanrede.Size = New System.Drawing.Size(63, 13)
        Me.lblBriefanrede.TabIndex = 40
        Me.lblBriefanrede.Text = "Briefanrede"
        '
        'gbKlassifizierung
        '
        Me.gbKlassifizierung.Controls.Add(Me.scTyp__Format)
        Me.gbKlassifizierung.Controls.Add(Me.cbFrei)
        Me.gbKlassifizierung.Controls.Add(Me.lblAdressenFrei)
        Me.gbKlassifizierung.Controls.Add(Me.cbFENBETO)
        Me.gbKlassifizierung.Controls.Add(Me.lblAdressenFENBETO)
        Me.gbKlassifizierung.Controls.Add(Me.cbAdressGruppe)
        Me.gbKlassifizierung.Controls.Add(Me.lblAdressenGruppe)
        Me.gbKlassifizierung.Controls.Add(Me.cbAdressStatus)
        Me.gbKlassifizierung.Controls.Add(Me.lblAdressenStatus)
        Me.gbKlassifizierung.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbKlassifizierung.Location = New System.Drawing.Point(0, 0)
        Me.gbKlassifizierung.Margin = New System.Windows.Forms.Padding(5)
        Me.gbKlassifizierung.Name = "gbKlassifizierung"
        Me.gbKlassifizierung.Size = New System.Drawing.Size(467, 273)
        Me.gbKlassifizierung.TabIndex = 0
        Me.gbKlassifizierung.TabStop = False
        Me.gbKlassifizierung.Text = "Klassifizierung"
        '
        'scTyp__Format
        '
        Me.scTyp__Format.Dock = System.Windows.Forms.DockStyle.Top
        Me.scTyp__Format.Location = New System.Drawing.Point(3, 16)
        Me.scTyp__Format.Name = "scTyp__Format"
        Me.scTyp__Format.Panel1.Controls.Add(Me.gbAdressenTyp)
        Me.scTyp__Format.Panel2.Controls.Add(Me.gbArtikelFavorit)
        Me.scTyp__Format.Size = New System.Drawing.Size(461, 68)
        Me.scTyp__Format.SplitterDistance = 112
        Me.scTyp__Format.TabIndex = 40
        Me.scTyp__Format.TabStop = False
        '
        'gbAdressenTyp
        '
        Me.gbAdressenTyp.Controls.Add(Me.rbTypAdressenFirma)
        Me.gbAdressenTyp.Controls.Add(Me.rbTypAdressenPrivat)
        Me.gbAdressenTyp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbAdressenTyp.Location = New System.Drawing.Point(0, 0)
        Me.gbAdressenTyp.Name = "gbAdressenTyp"
        Me.gbAdressenTyp.Size = New System.Drawing.Size(112, 68)
        Me.gbAdressenTyp.TabIndex = 43
        Me.gbAdressenTyp.TabStop = False
        Me.gbAdressenTyp.Text = "&Typ"
        '
        'rbTypAdressenFirma
        '
        Me.rbTypAdressenFirma.AutoSize = True
        Me.rbTypAdressenFirma.Location = New System.Drawing.Point(7, 41)
        Me.rbTypAdressenFirma.Name = "rbTypAdressenFirma"
        Me.rbTypAdressenFirma.Size = New System.Drawing.Size(50, 17)
        Me.rbTypAdressenFirma.TabIndex = 4
        Me.rbTypAdressenFirma.Text = "Firma"
        Me.rbTypAdressenFirma.UseVisualStyleBackColor = True
        '
        'rbTypAdressenPrivat
        '
        Me.rbTypAdressenPrivat.AutoSize = True
        Me.rbTypAdressenPrivat.Location = New System.Drawing.Point(7, 19)
        Me.rbTypAdressenPrivat.Name = "rbTypAdressenPrivat"
        Me.rbTypAdressenPrivat.Size = New System.Drawing.Size(52, 17)
        Me.rbTypAdressenPrivat.TabIndex = 3
        Me.rbTypAdressenPrivat.Text = "Privat"
        Me.rbTypAdressenPrivat.UseVisualStyleBackColor = True
        '
        'gbArtikelFavorit
        '
        Me.gbArtikelFavorit.Controls.Add(Me.lblPrivat_Max)
        Me.gbArtikelFavorit.Controls.Add(Me.lblAllgemein_Max)
        Me.gbArtikelFavorit.Controls.Add(Me.rbFavoritAdressenPrivat)
        Me.gbArtikelFavorit.Controls.Add(Me.rbFavoritAdressenAllgemein)
        Me.gbArtikelFavorit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbArtikelFavorit.Location = New System.Drawing.Point(0, 0)
        Me.gbArtikelFavorit.Name = "gbArtikelFavorit"
        Me.gbArtikelFavorit.Size = New System.Drawing.Size(345, 68)
        Me.gbArtikelFavorit.TabIndex = 44
        Me.gbArtikelFavorit.TabStop = False
        Me.gbArtikelFavorit.Text = "&Favorit"
        Me.gbArtikelFavorit.Visible = False
        '
        'lblPrivat_Max
        '
        Me.lblPrivat_Max.AutoSize = True
        Me.lblPrivat_Max.Location = New System.Drawing.Point(104, 44)
        Me.lblPrivat_Max.Name = "lblPrivat_Max"
        Me.lblPrivat_Max.Size = New System.Drawing.Size(47, 13)
        Me.lblPrivat_Max.TabIndex = 8
        Me.lblPrivat_Max.Text = "maximal:"
        Me.lblAllgemein_Max.AutoSize = True
    End Sub

End Class
