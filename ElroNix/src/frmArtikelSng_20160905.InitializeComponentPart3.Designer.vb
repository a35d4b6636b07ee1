Partial Public Class frmArtikelSng_20160905
    Inherits System.Windows.Forms.Form

#Region "Designer"
    <DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'cmstLager_miKopieren
        '
        Me.cmstLager_miKopieren.Name = "cmstLager_miKopieren"
        Me.cmstLager_miKopieren.ShortcutKeyDisplayString = ""
        Me.cmstLager_miKopieren.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.cmstLager_miKopieren.Size = New System.Drawing.Size(167, 22)
        Me.cmstLager_miKopieren.Text = "&Kopieren"
        Me.cmstLager_miKopieren.ToolTipText = "Stammsatz kopieren und " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "gleichzeitig bearbeiten"
        '
        'cmstLager_miLoeschen
        '
        Me.cmstLager_miLoeschen.Image = My.Resources.Resources.Shipping_Remove_24
        Me.cmstLager_miLoeschen.Name = "cmstLager_miLoeschen"
        Me.cmstLager_miLoeschen.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.cmstLager_miLoeschen.Size = New System.Drawing.Size(167, 22)
        Me.cmstLager_miLoeschen.Text = "&Löschen"
        Me.cmstLager_miLoeschen.ToolTipText = "Löschen eines Stammsatzes"
        '
        'gbAusnahmen
        '
        Me.gbAusnahmen.Controls.Add(Me.dgvLagerAusnahmen)
        Me.gbAusnahmen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbAusnahmen.Location = New System.Drawing.Point(0, 0)
        Me.gbAusnahmen.Name = "gbAusnahmen"
        Me.gbAusnahmen.Padding = New System.Windows.Forms.Padding(5)
        Me.gbAusnahmen.Size = New System.Drawing.Size(150, 46)
        Me.gbAusnahmen.TabIndex = 0
        Me.gbAusnahmen.TabStop = False
        Me.gbAusnahmen.Text = "Ausnahmen"
        '
        'dgvLagerAusnahmen
        '
        Me.dgvLagerAusnahmen.AllowUserToAddRows = False
        Me.dgvLagerAusnahmen.AllowUserToDeleteRows = False
        Me.dgvLagerAusnahmen.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgvLagerAusnahmen.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvLagerAusnahmen.BackgroundColor = System.Drawing.Color.White
        Me.dgvLagerAusnahmen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvLagerAusnahmen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.AUS_LagerAusnahmeIdent, Me.AUS_LagerIdent, Me.AUS_Gruppe, Me.AUS_BuchungsIdent, Me.AUS_Datum1, Me.AUS_Datum2, Me.AUS_LagerWert})
        Me.dgvLagerAusnahmen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvLagerAusnahmen.Location = New System.Drawing.Point(5, 20)
        Me.dgvLagerAusnahmen.Name = "dgvLagerAusnahmen"
        Me.dgvLagerAusnahmen.ReadOnly = True
        Me.dgvLagerAusnahmen.RowHeadersVisible = False
        Me.dgvLagerAusnahmen.RowHeadersWidth = 25
        Me.dgvLagerAusnahmen.Size = New System.Drawing.Size(140, 21)
        Me.dgvLagerAusnahmen.TabIndex = 0
        '
        'AUS_LagerAusnahmeIdent
        '
        Me.AUS_LagerAusnahmeIdent.DataPropertyName = "LagerAusnahmeIdent"
        Me.AUS_LagerAusnahmeIdent.Frozen = True
        Me.AUS_LagerAusnahmeIdent.HeaderText = "LagerAusnahmeIdent"
        Me.AUS_LagerAusnahmeIdent.Name = "AUS_LagerAusnahmeIdent"
        Me.AUS_LagerAusnahmeIdent.ReadOnly = True
        Me.AUS_LagerAusnahmeIdent.Visible = False
        '
        'AUS_LagerIdent
        '
        Me.AUS_LagerIdent.DataPropertyName = "LagerIdent"
        Me.AUS_LagerIdent.Frozen = True
        Me.AUS_LagerIdent.HeaderText = "LagerIdent"
        Me.AUS_LagerIdent.Name = "AUS_LagerIdent"
        Me.AUS_LagerIdent.ReadOnly = True
        Me.AUS_LagerIdent.Visible = False
        '
        'AUS_Gruppe
        '
        Me.AUS_Gruppe.DataPropertyName = "Gruppe"
        Me.AUS_Gruppe.Frozen = True
        Me.AUS_Gruppe.HeaderText = "Aktion"
        Me.AUS_Gruppe.Name = "AUS_Gruppe"
        Me.AUS_Gruppe.ReadOnly = True
        '
        'AUS_BuchungsIdent
        '
        Me.AUS_BuchungsIdent.DataPropertyName = "BuchungsIdent"
        Me.AUS_BuchungsIdent.HeaderText = "Buch.-Nr."
        Me.AUS_BuchungsIdent.Name = "AUS_BuchungsIdent"
        Me.AUS_BuchungsIdent.ReadOnly = True
        '
        'AUS_Datum1
        '
        Me.AUS_Datum1.DataPropertyName = "Datum1"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.AUS_Datum1.DefaultCellStyle = DataGridViewCellStyle2
        Me.AUS_Datum1.HeaderText = "Von / best. am."
        Me.AUS_Datum1.Name = "AUS_Datum1"
        Me.AUS_Datum1.ReadOnly = True
        '
        'AUS_Datum2
        '
        Me.AUS_Datum2.DataPropertyName = "Datum2"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.AUS_Datum2.DefaultCellStyle = DataGridViewCellStyle3
        Me.AUS_Datum2.HeaderText = "Bis / vorauss. Liefg."
        Me.AUS_Datum2.Name = "AUS_Datum2"
        Me.AUS_Datum2.ReadOnly = True
        '
        'AUS_LagerWert
        '
        Me.AUS_LagerWert.DataPropertyName = "LagerWert"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.AUS_LagerWert.DefaultCellStyle = DataGridViewCellStyle4
        Me.AUS_LagerWert.HeaderText = "Buch.-Wert"
        Me.AUS_LagerWert.Name = "AUS_LagerWert"
        Me.AUS_LagerWert.ReadOnly = True
        '
        'tpInterneArtikelinfo
        '
        Me.tpInterneArtikelinfo.BackColor = System.Drawing.Color.Transparent
        Me.tpInterneArtikelinfo.Controls.Add(Me.gbInterneArtikelinfo)
        Me.tpInterneArtikelinfo.Location = New System.Drawing.Point(4, 23)
        Me.tpInterneArtikelinfo.Name = "tpInterneArtikelinfo"
        Me.tpInterneArtikelinfo.Padding = New System.Windows.Forms.Padding(3)
        Me.tpInterneArtikelinfo.Size = New System.Drawing.Size(419, 497)
        Me.tpInterneArtikelinfo.TabIndex = 0
        Me.tpInterneArtikelinfo.Text = "Interne Artikelinfo"
        Me.tpInterneArtikelinfo.UseVisualStyleBackColor = True
        '
        'gbInterneArtikelinfo
        '
        Me.gbInterneArtikelinfo.Controls.Add(Me.lblArtikelbeschreibung2)
        Me.gbInterneArtikelinfo.Controls.Add(Me.lblInterneArtikelbeschreibung1)
        Me.gbInterneArtikelinfo.Controls.Add(Me.gbInterneBeschreibung)
        Me.gbInterneArtikelinfo.Controls.Add(Me.txbInterneArtikelbezeichnung2)
        Me.gbInterneArtikelinfo.Controls.Add(Me.txbInterneArtikelbezeichnung1)
        Me.gbInterneArtikelinfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbInterneArtikelinfo.Location = New System.Drawing.Point(3, 3)
        Me.gbInterneArtikelinfo.Name = "gbInterneArtikelinfo"
        Me.gbInterneArtikelinfo.Padding = New System.Windows.Forms.Padding(5)
        Me.gbInterneArtikelinfo.Size = New System.Drawing.Size(413, 491)
        Me.gbInterneArtikelinfo.TabIndex = 0
        Me.gbInterneArtikelinfo.TabStop = False
        Me.gbInterneArtikelinfo.Text = "Interne Artikelinfo  (interner Gebrauch)"
        '
        'lblArtikelbeschreibung2
        '
        Me.lblArtikelbeschreibung2.AutoSize = True
        Me.lblArtikelbeschreibung2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArtikelbeschreibung2.Location = New System.Drawing.Point(6, 63)
        Me.lblArtikelbeschreibung2.Name = "lblArtikelbeschreibung2"
        Me.lblArtikelbeschreibung2.Size = New System.Drawing.Size(106, 13)
        Me.lblArtikelbeschreibung2.TabIndex = 25
        Me.lblArtikelbeschreibung2.Text = "Artikelbezeichnung 2"
        '
        'lblInterneArtikelbeschreibung1
        '
        Me.lblInterneArtikelbeschreibung1.AutoSize = True
        Me.lblInterneArtikelbeschreibung1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInterneArtikelbeschreibung1.Location = New System.Drawing.Point(6, 18)
        Me.lblInterneArtikelbeschreibung1.Name = "lblInterneArtikelbeschreibung1"
        Me.lblInterneArtikelbeschreibung1.Size = New System.Drawing.Size(106, 13)
        Me.lblInterneArtikelbeschreibung1.TabIndex = 24
        Me.lblInterneArtikelbeschreibung1.Text = "Artikelbezeichnung 1"
        '
        'gbInterneBeschreibung
        '
        Me.gbInterneBeschreibung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gbInterneBeschreibung.Controls.Add(Me.chbDruckenIntern)
        Me.gbInterneBeschreibung.Controls.Add(Me.rtbInterneArtBeschreibung)
        Me.gbInterneBeschreibung.Location = New System.Drawing.Point(8, 107)
        Me.gbInterneBeschreibung.Name = "gbInterneBeschreibung"
        Me.gbInterneBeschreibung.Padding = New System.Windows.Forms.Padding(5)
        Me.gbInterneBeschreibung.Size = New System.Drawing.Size(399, 118)
        Me.gbInterneBeschreibung.TabIndex = 26
        Me.gbInterneBeschreibung.TabStop = False
        Me.gbInterneBeschreibung.Text = "Artikel-Beschreibung (Interner Gebrauch)"
        '
        'chbDruckenIntern
        '
        Me.chbDruckenIntern.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbDruckenIntern.AutoSize = True
        Me.chbDruckenIntern.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chbDruckenIntern.Location = New System.Drawing.Point(338, 25)
        Me.chbDruckenIntern.Name = "chbDruckenIntern"
        Me.chbDruckenIntern.Size = New System.Drawing.Size(56, 32)
        Me.chbDruckenIntern.TabIndex = 2
        Me.chbDruckenIntern.Text = "Drucken"
        Me.chbDruckenIntern.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chbDruckenIntern.UseVisualStyleBackColor = True
        '
        'rtbInterneArtBeschreibung
        '
        Me.rtbInterneArtBeschreibung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rtbInterneArtBeschreibung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rtbInterneArtBeschreibung.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbInterneArtBeschreibung.Location = New System.Drawing.Point(4, 21)
        Me.rtbInterneArtBeschreibung.Name = "rtbInterneArtBeschreibung"
        Me.rtbInterneArtBeschreibung.Size = New System.Drawing.Size(332, 91)
        Me.rtbInterneArtBeschreibung.TabIndex = 0
        Me.rtbInterneArtBeschreibung.Text = ""
        '
        'txbInterneArtikelbezeichnung2
        '
        Me.txbInterneArtikelbezeichnung2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbInterneArtikelbezeichnung2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbInterneArtikelbezeichnung2.Location = New System.Drawing.Point(7, 79)
        Me.txbInterneArtikelbezeichnung2.MaxLength = 50
        Me.txbInterneArtikelbezeichnung2.Name = "txbInterneArtikelbezeichnung2"
        Me.txbInterneArtikelbezeichnung2.Size = New System.Drawing.Size(399, 22)
        Me.txbInterneArtikelbezeichnung2.TabIndex = 24
        '
        'txbInterneArtikelbezeichnung1
        '
        Me.txbInterneArtikelbezeichnung1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbInterneArtikelbezeichnung1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbInterneArtikelbezeichnung1.Location = New System.Drawing.Point(7, 34)
        Me.txbInterneArtikelbezeichnung1.MaxLength = 50
        Me.txbInterneArtikelbezeichnung1.Name = "txbInterneArtikelbezeichnung1"
        Me.txbInterneArtikelbezeichnung1.Size = New System.Drawing.Size(399, 22)
        Me.txbInterneArtikelbezeichnung1.TabIndex = 22
        '
        'tpSteuerung
        '
        Me.tpSteuerung.BackColor = System.Drawing.Color.Transparent
        Me.tpSteuerung.Controls.Add(Me.gbSteuerung1)
        Me.tpSteuerung.Location = New System.Drawing.Point(4, 23)
        Me.tpSteuerung.Name = "tpSteuerung"
        Me.tpSteuerung.Padding = New System.Windows.Forms.Padding(3)
        Me.tpSteuerung.Size = New System.Drawing.Size(419, 497)
        Me.tpSteuerung.TabIndex = 2
        Me.tpSteuerung.Text = "Preisgestaltung - Lager - Buchung"
        Me.tpSteuerung.UseVisualStyleBackColor = True
        '
        'gbSteuerung1
        '
        Me.gbSteuerung1.Controls.Add(Me.gbStrgBuchungen)
        Me.gbSteuerung1.Controls.Add(Me.gbStrgLager)
        Me.gbSteuerung1.Controls.Add(Me.gbStrgPreisgestaltung)
        Me.gbSteuerung1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbSteuerung1.Location = New System.Drawing.Point(3, 3)
        Me.gbSteuerung1.Name = "gbSteuerung1"
        Me.gbSteuerung1.Padding = New System.Windows.Forms.Padding(5)
        Me.gbSteuerung1.Size = New System.Drawing.Size(413, 491)
        Me.gbSteuerung1.TabIndex = 0
        Me.gbSteuerung1.TabStop = False
        Me.gbSteuerung1.Text = "Steuerung"
        '
        'gbStrgBuchungen
        '
        Me.gbStrgBuchungen.Controls.Add(Me.chbBuchungUnterbestand)
        Me.gbStrgBuchungen.Controls.Add(Me.chbAutoBestandsanpassung)
        Me.gbStrgBuchungen.Controls.Add(Me.chbAutoBestellung)
        Me.gbStrgBuchungen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbStrgBuchungen.Location = New System.Drawing.Point(5, 221)
        Me.gbStrgBuchungen.Name = "gbStrgBuchungen"
        Me.gbStrgBuchungen.Size = New System.Drawing.Size(403, 265)
        Me.gbStrgBuchungen.TabIndex = 2
        Me.gbStrgBuchungen.TabStop = False
        Me.gbStrgBuchungen.Text = "Buchungen"
        '
        'chbBuchungUnterbestand
        '
        Me.chbBuchungUnterbestand.AutoSize = True
        Me.chbBuchungUnterbestand.Location = New System.Drawing.Point(30, 95)
        Me.chbBuchungUnterbestand.Name = "chbBuchungUnterbestand"
        Me.chbBuchungUnterbestand.Size = New System.Drawing.Size(173, 18)
        Me.chbBuchungUnterbestand.TabIndex = 5
        Me.chbBuchungUnterbestand.Text = "Buchung bei Unterbestand"
        Me.chbBuchungUnterbestand.UseVisualStyleBackColor = True
        '
        'chbAutoBestandsanpassung
        '
        Me.chbAutoBestandsanpassung.AutoSize = True
        Me.chbAutoBestandsanpassung.Location = New System.Drawing.Point(13, 60)
        Me.chbAutoBestandsanpassung.Name = "chbAutoBestandsanpassung"
        Me.chbAutoBestandsanpassung.Size = New System.Drawing.Size(211, 18)
        Me.chbAutoBestandsanpassung.TabIndex = 4
        Me.chbAutoBestandsanpassung.Text = "Automatische Bestandsanpassung"
        Me.chbAutoBestandsanpassung.UseVisualStyleBackColor = True
        '
        'chbAutoBestellung
        '
        Me.chbAutoBestellung.AutoSize = True
        Me.chbAutoBestellung.Location = New System.Drawing.Point(13, 28)
        Me.chbAutoBestellung.Name = "chbAutoBestellung"
        Me.chbAutoBestellung.Size = New System.Drawing.Size(161, 18)
        Me.chbAutoBestellung.TabIndex = 3
        Me.chbAutoBestellung.Text = "Automatische Bestellung"
        Me.chbAutoBestellung.UseVisualStyleBackColor = True
        Me.chbAutoBestellung.Visible = False
        '
        'gbStrgLager
        '
        Me.gbStrgLager.Controls.Add(Me.chbLagerhaltig)
        Me.gbStrgLager.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbStrgLager.Location = New System.Drawing.Point(5, 150)
        Me.gbStrgLager.Name = "gbStrgLager"
        Me.gbStrgLager.Size = New System.Drawing.Size(403, 71)
        Me.gbStrgLager.TabIndex = 1
        Me.gbStrgLager.TabStop = False
        Me.gbStrgLager.Text = "Lager"
        '
        'chbLagerhaltig
        '
        Me.chbLagerhaltig.AutoSize = True
        Me.chbLagerhaltig.Location = New System.Drawing.Point(13, 28)
        Me.chbLagerhaltig.Name = "chbLagerhaltig"
        Me.chbLagerhaltig.Size = New System.Drawing.Size(85, 18)
        Me.chbLagerhaltig.TabIndex = 4
        Me.chbLagerhaltig.Text = "Lagerhaltig"
        Me.chbLagerhaltig.UseVisualStyleBackColor = True
        '
        'gbStrgPreisgestaltung
        '
        Me.gbStrgPreisgestaltung.Controls.Add(Me.scStrgRabatt__Skonto)
        Me.gbStrgPreisgestaltung.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbStrgPreisgestaltung.Location = New System.Drawing.Point(5, 20)
        Me.gbStrgPreisgestaltung.Name = "gbStrgPreisgestaltung"
        Me.gbStrgPreisgestaltung.Size = New System.Drawing.Size(403, 130)
        Me.gbStrgPreisgestaltung.TabIndex = 0
        Me.gbStrgPreisgestaltung.TabStop = False
        Me.gbStrgPreisgestaltung.Text = "Preisgestaltung"
        '
        'scStrgRabatt__Skonto
        '
        Me.scStrgRabatt__Skonto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scStrgRabatt__Skonto.Location = New System.Drawing.Point(3, 18)
        Me.scStrgRabatt__Skonto.Name = "scStrgRabatt__Skonto"
        '
        'scStrgRabatt__Skonto.Panel1
        '
        Me.scStrgRabatt__Skonto.Panel1.Controls.Add(Me.dtpRabattBis)
        Me.scStrgRabatt__Skonto.Panel1.Controls.Add(Me.dtpRabattVon)
        Me.scStrgRabatt__Skonto.Panel1.Controls.Add(Me.dtxbRabattBis)
        Me.scStrgRabatt__Skonto.Panel1.Controls.Add(Me.lblRabattBis)
        Me.scStrgRabatt__Skonto.Panel1.Controls.Add(Me.dtxbRabattVon)
        Me.scStrgRabatt__Skonto.Panel1.Controls.Add(Me.lblRabattVon)
        Me.scStrgRabatt__Skonto.Panel1.Controls.Add(Me.chbRabatt)
        '
        'scStrgRabatt__Skonto.Panel2
        '
        Me.scStrgRabatt__Skonto.Panel2.Controls.Add(Me.scStrgSkonto__Provision)
        Me.scStrgRabatt__Skonto.Size = New System.Drawing.Size(397, 109)
        Me.scStrgRabatt__Skonto.SplitterDistance = 187
        Me.scStrgRabatt__Skonto.TabIndex = 0
        Me.scStrgRabatt__Skonto.TabStop = False
        '
        'dtpRabattBis
        '
        Me.dtpRabattBis.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtpRabattBis.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpRabattBis.Location = New System.Drawing.Point(168, 84)
        Me.dtpRabattBis.Name = "dtpRabattBis"
        Me.dtpRabattBis.Size = New System.Drawing.Size(18, 22)
        Me.dtpRabattBis.TabIndex = 11
        Me.dtpRabattBis.TabStop = False
        '
        'dtpRabattVon
        '
        Me.dtpRabattVon.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtpRabattVon.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpRabattVon.Location = New System.Drawing.Point(168, 44)
        Me.dtpRabattVon.Name = "dtpRabattVon"
        Me.dtpRabattVon.Size = New System.Drawing.Size(18, 22)
        Me.dtpRabattVon.TabIndex = 10
        Me.dtpRabattVon.TabStop = False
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
        'chbRabatt
        '
        Me.chbRabatt.AutoSize = True
        Me.chbRabatt.Location = New System.Drawing.Point(10, 6)
        Me.chbRabatt.Name = "chbRabatt"
        Me.chbRabatt.Size = New System.Drawing.Size(62, 18)
        Me.chbRabatt.TabIndex = 5
        Me.chbRabatt.Text = "Rabatt"
        Me.chbRabatt.UseVisualStyleBackColor = True
        '
        'scStrgSkonto__Provision
        '
        Me.scStrgSkonto__Provision.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scStrgSkonto__Provision.Location = New System.Drawing.Point(0, 0)
        Me.scStrgSkonto__Provision.Name = "scStrgSkonto__Provision"
        '
        'scStrgSkonto__Provision.Panel1
        '
        Me.scStrgSkonto__Provision.Panel1.Controls.Add(Me.dtpSkontoBis)
        Me.scStrgSkonto__Provision.Panel1.Controls.Add(Me.dtpSkontoVon)
        Me.scStrgSkonto__Provision.Panel1.Controls.Add(Me.dtxbSkontoBis)
        Me.scStrgSkonto__Provision.Panel1.Controls.Add(Me.Label3)
        Me.scStrgSkonto__Provision.Panel1.Controls.Add(Me.dtxbSkontoVon)
        Me.scStrgSkonto__Provision.Panel1.Controls.Add(Me.Label4)
        Me.scStrgSkonto__Provision.Panel1.Controls.Add(Me.chbSkonto)
        '
        'scStrgSkonto__Provision.Panel2
        '
        Me.scStrgSkonto__Provision.Panel2.Controls.Add(Me.dtpProvisionBis)
        Me.scStrgSkonto__Provision.Panel2.Controls.Add(Me.dtpProvisionVon)
        Me.scStrgSkonto__Provision.Panel2.Controls.Add(Me.dtxbProvisionBis)
        Me.scStrgSkonto__Provision.Panel2.Controls.Add(Me.Label5)
        Me.scStrgSkonto__Provision.Panel2.Controls.Add(Me.dtxbProvisionVon)
        Me.scStrgSkonto__Provision.Panel2.Controls.Add(Me.Label6)
        Me.scStrgSkonto__Provision.Panel2.Controls.Add(Me.chbProvision)
        Me.scStrgSkonto__Provision.Panel2Collapsed = True
        Me.scStrgSkonto__Provision.Size = New System.Drawing.Size(206, 109)
        Me.scStrgSkonto__Provision.SplitterDistance = 120
        Me.scStrgSkonto__Provision.TabIndex = 0
        Me.scStrgSkonto__Provision.TabStop = False
        '
        'dtpSkontoBis
        '
        Me.dtpSkontoBis.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtpSkontoBis.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpSkontoBis.Location = New System.Drawing.Point(187, 84)
        Me.dtpSkontoBis.Name = "dtpSkontoBis"
        Me.dtpSkontoBis.Size = New System.Drawing.Size(18, 22)
        Me.dtpSkontoBis.TabIndex = 18
        Me.dtpSkontoBis.TabStop = False
        '
        'dtpSkontoVon
        '
        Me.dtpSkontoVon.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtpSkontoVon.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpSkontoVon.Location = New System.Drawing.Point(187, 44)
        Me.dtpSkontoVon.Name = "dtpSkontoVon"
        Me.dtpSkontoVon.Size = New System.Drawing.Size(18, 22)
        Me.dtpSkontoVon.TabIndex = 17
        Me.dtpSkontoVon.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(4, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Gültig bis"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(5, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Gültig v&on"
        '
        'chbSkonto
        '
        Me.chbSkonto.AutoSize = True
        Me.chbSkonto.Location = New System.Drawing.Point(6, 6)
        Me.chbSkonto.Name = "chbSkonto"
        Me.chbSkonto.Size = New System.Drawing.Size(65, 18)
        Me.chbSkonto.TabIndex = 12
        Me.chbSkonto.Text = "Skonto"
        Me.chbSkonto.UseVisualStyleBackColor = True
        '
        'dtpProvisionBis
        '
        Me.dtpProvisionBis.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtpProvisionBis.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpProvisionBis.Location = New System.Drawing.Point(116, 85)
        Me.dtpProvisionBis.Name = "dtpProvisionBis"
        Me.dtpProvisionBis.Size = New System.Drawing.Size(18, 22)
        Me.dtpProvisionBis.TabIndex = 18
        Me.dtpProvisionBis.TabStop = False
        '
        'dtpProvisionVon
        '
        Me.dtpProvisionVon.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtpProvisionVon.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpProvisionVon.Location = New System.Drawing.Point(116, 45)
        Me.dtpProvisionVon.Name = "dtpProvisionVon"
        Me.dtpProvisionVon.Size = New System.Drawing.Size(18, 22)
        Me.dtpProvisionVon.TabIndex = 17
        Me.dtpProvisionVon.TabStop = False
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
        'tpBemerkung
        '
        Me.tpBemerkung.BackColor = System.Drawing.Color.Transparent
        Me.tpBemerkung.Controls.Add(Me.gbBemerkungTab)
        Me.tpBemerkung.Location = New System.Drawing.Point(4, 42)
        Me.tpBemerkung.Name = "tpBemerkung"
        Me.tpBemerkung.Padding = New System.Windows.Forms.Padding(3)
        Me.tpBemerkung.Size = New System.Drawing.Size(419, 478)
        Me.tpBemerkung.TabIndex = 5
        Me.tpBemerkung.Text = "Bemerkungen"
        Me.tpBemerkung.UseVisualStyleBackColor = True
        '
        'gbBemerkungTab
        '
        Me.gbBemerkungTab.Controls.Add(Me._10txbBemerkung)
        Me.gbBemerkungTab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbBemerkungTab.Location = New System.Drawing.Point(3, 3)
        Me.gbBemerkungTab.Name = "gbBemerkungTab"
        Me.gbBemerkungTab.Padding = New System.Windows.Forms.Padding(5)
        Me.gbBemerkungTab.Size = New System.Drawing.Size(413, 472)
        Me.gbBemerkungTab.TabIndex = 0
        Me.gbBemerkungTab.TabStop = False
        Me.gbBemerkungTab.Text = "Bemerkungen"
        '
        '_10txbBemerkung
        '
        Me._10txbBemerkung.Dock = System.Windows.Forms.DockStyle.Fill
        Me._10txbBemerkung.Location = New System.Drawing.Point(5, 20)
        Me._10txbBemerkung.Multiline = True
        Me._10txbBemerkung.Name = "_10txbBemerkung"
        Me._10txbBemerkung.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me._10txbBemerkung.Size = New System.Drawing.Size(403, 447)
        Me._10txbBemerkung.TabIndex = 0
        '
        'tpZusatzinfos
        '
        Me.tpZusatzinfos.BackColor = System.Drawing.Color.Transparent
        Me.tpZusatzinfos.Controls.Add(Me.tcZusatzinfos)
        Me.tpZusatzinfos.ForeColor = System.Drawing.Color.Blue
        Me.tpZusatzinfos.Location = New System.Drawing.Point(4, 23)
        Me.tpZusatzinfos.Name = "tpZusatzinfos"
        Me.tpZusatzinfos.Padding = New System.Windows.Forms.Padding(3)
        Me.tpZusatzinfos.Size = New System.Drawing.Size(433, 530)
        Me.tpZusatzinfos.TabIndex = 7
        Me.tpZusatzinfos.Text = "Zusatzinfos"
        Me.tpZusatzinfos.UseVisualStyleBackColor = True
        '
        'tcZusatzinfos
        '
        Me.tcZusatzinfos.Controls.Add(Me.tpNotizen)
        Me.tcZusatzinfos.Controls.Add(Me.tpArtikelPreiseStd)
        Me.tcZusatzinfos.Controls.Add(Me.tpArtikelrabatte)
        Me.tcZusatzinfos.Controls.Add(Me.tpKundenpreise)
        Me.tcZusatzinfos.Controls.Add(Me.tpSonderpreise)
        Me.tcZusatzinfos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcZusatzinfos.HotTrack = True
        Me.tcZusatzinfos.Location = New System.Drawing.Point(3, 3)
        Me.tcZusatzinfos.Name = "tcZusatzinfos"
        Me.tcZusatzinfos.SelectedIndex = 0
        Me.tcZusatzinfos.Size = New System.Drawing.Size(427, 524)
        Me.tcZusatzinfos.TabIndex = 0
        '
        'tpNotizen
        '
        Me.tpNotizen.BackColor = System.Drawing.Color.Transparent
        Me.tpNotizen.Controls.Add(Me.gbNotizenArtikel)
        Me.tpNotizen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tpNotizen.Location = New System.Drawing.Point(4, 23)
        Me.tpNotizen.Name = "tpNotizen"
        Me.tpNotizen.Padding = New System.Windows.Forms.Padding(3)
        Me.tpNotizen.Size = New System.Drawing.Size(419, 497)
        Me.tpNotizen.TabIndex = 0
        Me.tpNotizen.Text = "Notizen"
        Me.tpNotizen.UseVisualStyleBackColor = True
        '
        'gbNotizenArtikel
        '
        Me.gbNotizenArtikel.Controls.Add(Me.dgvNotizen)
        Me.gbNotizenArtikel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbNotizenArtikel.Location = New System.Drawing.Point(3, 3)
        Me.gbNotizenArtikel.Name = "gbNotizenArtikel"
        Me.gbNotizenArtikel.Padding = New System.Windows.Forms.Padding(5)
        Me.gbNotizenArtikel.Size = New System.Drawing.Size(413, 491)
        Me.gbNotizenArtikel.TabIndex = 0
        Me.gbNotizenArtikel.TabStop = False
        Me.gbNotizenArtikel.Text = "Notizen"
        '
        'dgvNotizen
        '
        Me.dgvNotizen.AllowUserToAddRows = False
        Me.dgvNotizen.AllowUserToDeleteRows = False
        Me.dgvNotizen.AllowUserToOrderColumns = True
        Me.dgvNotizen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvNotizen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NotizenIdent, Me.AllgemeinIdent, Me.AdressenNummer, Me.NOTArtikelNummer, Me.LieferantenNummer, Me.Kurznotiz, Me.DatenAnlageAm, Me.DatenAnlageVon})
        Me.dgvNotizen.ContextMenuStrip = Me.cmstNotizen
        Me.dgvNotizen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvNotizen.Location = New System.Drawing.Point(5, 20)
        Me.dgvNotizen.Name = "dgvNotizen"
        Me.dgvNotizen.ReadOnly = True
        Me.dgvNotizen.RowHeadersVisible = False
        Me.dgvNotizen.Size = New System.Drawing.Size(403, 466)
        Me.dgvNotizen.TabIndex = 3
        '
        'NotizenIdent
        '
        Me.NotizenIdent.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NotizenIdent.DataPropertyName = "NotizenIdent"
        Me.NotizenIdent.HeaderText = "NotizenIdent"
        Me.NotizenIdent.Name = "NotizenIdent"
        Me.NotizenIdent.ReadOnly = True
        Me.NotizenIdent.Visible = False
        '
        'AllgemeinIdent
        '
        Me.AllgemeinIdent.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.AllgemeinIdent.DataPropertyName = "AllgemeinIdent"
        Me.AllgemeinIdent.HeaderText = "AllgemeinIdent"
        Me.AllgemeinIdent.Name = "AllgemeinIdent"
        Me.AllgemeinIdent.ReadOnly = True
        Me.AllgemeinIdent.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AllgemeinIdent.Visible = False
        '
        'AdressenNummer
        '
        Me.AdressenNummer.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.AdressenNummer.DataPropertyName = "AdressenNummer"
        Me.AdressenNummer.HeaderText = "Kunden-Nr."
        Me.AdressenNummer.Name = "AdressenNummer"
        Me.AdressenNummer.ReadOnly = True
        '
        'NOTArtikelNummer
        '
        Me.NOTArtikelNummer.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NOTArtikelNummer.DataPropertyName = "ArtikelNummer"
        Me.NOTArtikelNummer.HeaderText = "Artikel-Nr."
        Me.NOTArtikelNummer.Name = "NOTArtikelNummer"
        Me.NOTArtikelNummer.ReadOnly = True
        Me.NOTArtikelNummer.Visible = False
        '
        'LieferantenNummer
        '
        Me.LieferantenNummer.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.LieferantenNummer.DataPropertyName = "LieferantenNummer"
        Me.LieferantenNummer.HeaderText = "Lieferanten-Nr."
        Me.LieferantenNummer.Name = "LieferantenNummer"
        Me.LieferantenNummer.ReadOnly = True
        '
        'Kurznotiz
        '
        Me.Kurznotiz.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Kurznotiz.DataPropertyName = "Kurznotiz"
        Me.Kurznotiz.HeaderText = "Kurznotiz"
        Me.Kurznotiz.Name = "Kurznotiz"
        Me.Kurznotiz.ReadOnly = True
        Me.Kurznotiz.Width = 5
        '
        'DatenAnlageAm
        '
        Me.DatenAnlageAm.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DatenAnlageAm.DataPropertyName = "DatenAnlageAm"
        Me.DatenAnlageAm.HeaderText = "Erstellt am"
        Me.DatenAnlageAm.Name = "DatenAnlageAm"
        Me.DatenAnlageAm.ReadOnly = True
        '
        'DatenAnlageVon
        '
        Me.DatenAnlageVon.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DatenAnlageVon.DataPropertyName = "DatenAnlageVon"
        Me.DatenAnlageVon.HeaderText = "Erstellt von"
        Me.DatenAnlageVon.Name = "DatenAnlageVon"
        Me.DatenAnlageVon.ReadOnly = True
        '
        'cmstNotizen
        '
        Me.cmstNotizen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstNotizen_miNeu, Me.cmstNotizen_miBearbeiten, Me.cmstNotizen_miKopieren, Me.cmstNotizen_miLoeschen, Me.cmstNotizen_sep1, Me.cmstNotizen_miMenuleiste})
        Me.cmstNotizen.Name = "cmstDaten"
        Me.cmstNotizen.Size = New System.Drawing.Size(168, 120)
        '
        'cmstNotizen_miNeu
        '
        Me.cmstNotizen_miNeu.Image = My.Resources.Resources.Clipboard_Add_24
        Me.cmstNotizen_miNeu.Name = "cmstNotizen_miNeu"
        Me.cmstNotizen_miNeu.ShortcutKeyDisplayString = ""
        Me.cmstNotizen_miNeu.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.cmstNotizen_miNeu.Size = New System.Drawing.Size(167, 22)
        Me.cmstNotizen_miNeu.Text = "&Neu"
        Me.cmstNotizen_miNeu.ToolTipText = "Anlegen eines neuen " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Stammsatzes"
        '
        'cmstNotizen_miBearbeiten
        '
        Me.cmstNotizen_miBearbeiten.Image = My.Resources.Resources.Clipboard_Write_24
        Me.cmstNotizen_miBearbeiten.Name = "cmstNotizen_miBearbeiten"
        Me.cmstNotizen_miBearbeiten.ShortcutKeyDisplayString = ""
        Me.cmstNotizen_miBearbeiten.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.cmstNotizen_miBearbeiten.Size = New System.Drawing.Size(167, 22)
        Me.cmstNotizen_miBearbeiten.Text = "&Bearbeiten"
        Me.cmstNotizen_miBearbeiten.ToolTipText = "Bearbeiten des Stammsatzes"
        '
        'cmstNotizen_miKopieren
        '
        Me.cmstNotizen_miKopieren.Image = My.Resources.Resources.Clipboard_Copy_24
        Me.cmstNotizen_miKopieren.Name = "cmstNotizen_miKopieren"
        Me.cmstNotizen_miKopieren.ShortcutKeyDisplayString = ""
        Me.cmstNotizen_miKopieren.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.cmstNotizen_miKopieren.Size = New System.Drawing.Size(167, 22)
        Me.cmstNotizen_miKopieren.Text = "&Kopieren"
        Me.cmstNotizen_miKopieren.ToolTipText = "Stammsatz kopieren und " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "gleichzeitig bearbeiten"
        '
        'cmstNotizen_miLoeschen
        '
        Me.cmstNotizen_miLoeschen.Image = My.Resources.Resources.Clipboard_Remove_24
        Me.cmstNotizen_miLoeschen.Name = "cmstNotizen_miLoeschen"
        Me.cmstNotizen_miLoeschen.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.cmstNotizen_miLoeschen.Size = New System.Drawing.Size(167, 22)
        Me.cmstNotizen_miLoeschen.Text = "&Löschen"
        Me.cmstNotizen_miLoeschen.ToolTipText = "Löschen eines Stammsatzes"
        '
        'cmstNotizen_sep1
        '
        Me.cmstNotizen_sep1.Name = "cmstNotizen_sep1"
        Me.cmstNotizen_sep1.Size = New System.Drawing.Size(164, 6)
        Me.cmstNotizen_sep1.Visible = False
        '
        'cmstNotizen_miMenuleiste
        '
        Me.cmstNotizen_miMenuleiste.Name = "cmstNotizen_miMenuleiste"
        Me.cmstNotizen_miMenuleiste.Size = New System.Drawing.Size(167, 22)
        Me.cmstNotizen_miMenuleiste.Text = "Menuleiste"
        Me.cmstNotizen_miMenuleiste.ToolTipText = "Anpassung der Übersicht"
        Me.cmstNotizen_miMenuleiste.Visible = False
        '
        'tpArtikelPreiseStd
        '
        Me.tpArtikelPreiseStd.Controls.Add(Me.gbArtikelPreiseStd)
        Me.tpArtikelPreiseStd.Location = New System.Drawing.Point(4, 23)
        Me.tpArtikelPreiseStd.Name = "tpArtikelPreiseStd"
        Me.tpArtikelPreiseStd.Padding = New System.Windows.Forms.Padding(3)
        Me.tpArtikelPreiseStd.Size = New System.Drawing.Size(419, 497)
        Me.tpArtikelPreiseStd.TabIndex = 7
        Me.tpArtikelPreiseStd.Text = "Artikelpreise Standard"
        Me.tpArtikelPreiseStd.UseVisualStyleBackColor = True
        '
        'gbArtikelPreiseStd
        '
        Me.gbArtikelPreiseStd.Controls.Add(Me.dgvArtikelPreiseStd)
        Me.gbArtikelPreiseStd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbArtikelPreiseStd.Location = New System.Drawing.Point(3, 3)
        Me.gbArtikelPreiseStd.Name = "gbArtikelPreiseStd"
        Me.gbArtikelPreiseStd.Padding = New System.Windows.Forms.Padding(5)
        Me.gbArtikelPreiseStd.Size = New System.Drawing.Size(413, 492)
        Me.gbArtikelPreiseStd.TabIndex = 0
        Me.gbArtikelPreiseStd.TabStop = False
        Me.gbArtikelPreiseStd.Text = "Artikelpreise Standard"
        '
        'dgvArtikelPreiseStd
        '
        Me.dgvArtikelPreiseStd.AllowUserToAddRows = False
        Me.dgvArtikelPreiseStd.AllowUserToDeleteRows = False
        Me.dgvArtikelPreiseStd.AllowUserToOrderColumns = True
        Me.dgvArtikelPreiseStd.AllowUserToResizeRows = False
        Me.dgvArtikelPreiseStd.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvArtikelPreiseStd.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvArtikelPreiseStd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvArtikelPreiseStd.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.APS_ArtikelPreisStdIdent, Me.APS_ArtikelIdent, Me.APS_ArtikelvariantenIdent, Me.APS_QualID1, Me.APS_ME, Me.APS_VKPreisNetto, Me.APS_GueltigVon, Me.APS_GueltigBis, Me.APS_Sperre, Me.APS_Aktiv})
        Me.dgvArtikelPreiseStd.ContextMenuStrip = Me.cmstArtikelPreiseStd
        Me.dgvArtikelPreiseStd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvArtikelPreiseStd.Location = New System.Drawing.Point(5, 20)
        Me.dgvArtikelPreiseStd.Name = "dgvArtikelPreiseStd"
        Me.dgvArtikelPreiseStd.ReadOnly = True
        Me.dgvArtikelPreiseStd.RowHeadersVisible = False
        Me.dgvArtikelPreiseStd.Size = New System.Drawing.Size(403, 467)
        Me.dgvArtikelPreiseStd.TabIndex = 2
        '
        'APS_ArtikelPreisStdIdent
        '
        Me.APS_ArtikelPreisStdIdent.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.APS_ArtikelPreisStdIdent.DataPropertyName = "ArtikelPreisStdIdent"
        Me.APS_ArtikelPreisStdIdent.HeaderText = "ArtikelPreisStdIdent"
        Me.APS_ArtikelPreisStdIdent.Name = "APS_ArtikelPreisStdIdent"
        Me.APS_ArtikelPreisStdIdent.ReadOnly = True
        Me.APS_ArtikelPreisStdIdent.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.APS_ArtikelPreisStdIdent.Visible = False
        '
        'APS_ArtikelIdent
        '
        Me.APS_ArtikelIdent.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.APS_ArtikelIdent.DataPropertyName = "ArtikelIdent"
        Me.APS_ArtikelIdent.HeaderText = "ArtikelIdent"
        Me.APS_ArtikelIdent.Name = "APS_ArtikelIdent"
        Me.APS_ArtikelIdent.ReadOnly = True
        Me.APS_ArtikelIdent.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.APS_ArtikelIdent.Visible = False
        '
        'APS_ArtikelvariantenIdent
        '
        Me.APS_ArtikelvariantenIdent.DataPropertyName = "ArtikelvariantenIdent"
        Me.APS_ArtikelvariantenIdent.HeaderText = "ArtikelvariantenIdent"
        Me.APS_ArtikelvariantenIdent.Name = "APS_ArtikelvariantenIdent"
        Me.APS_ArtikelvariantenIdent.ReadOnly = True
        Me.APS_ArtikelvariantenIdent.Visible = False
        '
        'APS_QualID1
        '
        Me.APS_QualID1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.APS_QualID1.DataPropertyName = "QualID1"
        Me.APS_QualID1.HeaderText = "QualID1"
        Me.APS_QualID1.Name = "APS_QualID1"
        Me.APS_QualID1.ReadOnly = True
        Me.APS_QualID1.Width = 46
        '
        'APS_ME
        '
        Me.APS_ME.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.APS_ME.DataPropertyName = "ME"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.APS_ME.DefaultCellStyle = DataGridViewCellStyle6
        Me.APS_ME.HeaderText = "ME"
        Me.APS_ME.Name = "APS_ME"
        Me.APS_ME.ReadOnly = True
        Me.APS_ME.Width = 35
        '
        'APS_VKPreisNetto
        '
        Me.APS_VKPreisNetto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.APS_VKPreisNetto.DataPropertyName = "VKPreisNetto"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "C4"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.APS_VKPreisNetto.DefaultCellStyle = DataGridViewCellStyle7
        Me.APS_VKPreisNetto.HeaderText = "Preis (netto)"
        Me.APS_VKPreisNetto.Name = "APS_VKPreisNetto"
        Me.APS_VKPreisNetto.ReadOnly = True
        Me.APS_VKPreisNetto.Width = 90
        '
        'APS_GueltigVon
        '
        Me.APS_GueltigVon.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.APS_GueltigVon.DataPropertyName = "GueltigVon"
        DataGridViewCellStyle8.Format = "d"
        Me.APS_GueltigVon.DefaultCellStyle = DataGridViewCellStyle8
        Me.APS_GueltigVon.HeaderText = "Gültig von"
        Me.APS_GueltigVon.Name = "APS_GueltigVon"
        Me.APS_GueltigVon.ReadOnly = True
        Me.APS_GueltigVon.Width = 70
        '
        'APS_GueltigBis
        '
        Me.APS_GueltigBis.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.APS_GueltigBis.DataPropertyName = "GueltigBis"
        DataGridViewCellStyle9.Format = "d"
        Me.APS_GueltigBis.DefaultCellStyle = DataGridViewCellStyle9
        Me.APS_GueltigBis.HeaderText = "Gültig Bis"
        Me.APS_GueltigBis.Name = "APS_GueltigBis"
        Me.APS_GueltigBis.ReadOnly = True
        Me.APS_GueltigBis.Width = 65
        '
        'APS_Sperre
        '
        Me.APS_Sperre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.APS_Sperre.DataPropertyName = "Sperre"
        Me.APS_Sperre.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.APS_Sperre.HeaderText = "Sperre"
        Me.APS_Sperre.Name = "APS_Sperre"
        Me.APS_Sperre.ReadOnly = True
        Me.APS_Sperre.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.APS_Sperre.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.APS_Sperre.Width = 50
        '
        'APS_Aktiv
        '
        Me.APS_Aktiv.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.APS_Aktiv.DataPropertyName = "Aktiv"
        Me.APS_Aktiv.HeaderText = "Aktiv"
        Me.APS_Aktiv.Name = "APS_Aktiv"
        Me.APS_Aktiv.ReadOnly = True
        Me.APS_Aktiv.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.APS_Aktiv.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.APS_Aktiv.Width = 40
        '
        'cmstArtikelPreiseStd
        '
        Me.cmstArtikelPreiseStd.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstArtikelPreiseStd_miNeu, Me.cmstArtikelPreiseStd_miBearbeiten, Me.cmstArtikelPreiseStd_miKopieren, Me.cmstArtikelPreiseStd_miLoeschen, Me.cmstArtikelPreiseStd_Sep1, Me.cmstArtikelPreiseStd_miAnzeigeArt})
        Me.cmstArtikelPreiseStd.Name = "cmstDaten"
        Me.cmstArtikelPreiseStd.Size = New System.Drawing.Size(168, 120)
        '
        'cmstArtikelPreiseStd_miNeu
        '
        Me.cmstArtikelPreiseStd_miNeu.Image = My.Resources.Resources.Money2_Add_24
        Me.cmstArtikelPreiseStd_miNeu.Name = "cmstArtikelPreiseStd_miNeu"
        Me.cmstArtikelPreiseStd_miNeu.ShortcutKeyDisplayString = ""
        Me.cmstArtikelPreiseStd_miNeu.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.cmstArtikelPreiseStd_miNeu.Size = New System.Drawing.Size(167, 22)
        Me.cmstArtikelPreiseStd_miNeu.Text = "&Neu"
        Me.cmstArtikelPreiseStd_miNeu.ToolTipText = "Anlegen eines neuen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Stammsatzes"
        '
        'cmstArtikelPreiseStd_miBearbeiten
        '
        Me.cmstArtikelPreiseStd_miBearbeiten.Image = My.Resources.Resources.Money2_Write_24
        Me.cmstArtikelPreiseStd_miBearbeiten.Name = "cmstArtikelPreiseStd_miBearbeiten"
        Me.cmstArtikelPreiseStd_miBearbeiten.ShortcutKeyDisplayString = ""
        Me.cmstArtikelPreiseStd_miBearbeiten.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.cmstArtikelPreiseStd_miBearbeiten.Size = New System.Drawing.Size(167, 22)
        Me.cmstArtikelPreiseStd_miBearbeiten.Text = "&Bearbeiten"
        Me.cmstArtikelPreiseStd_miBearbeiten.ToolTipText = "Bearbeiten des Stammsatzes"
        '
        'cmstArtikelPreiseStd_miKopieren
        '
        Me.cmstArtikelPreiseStd_miKopieren.Image = My.Resources.Resources.Money2_Copy_24
        Me.cmstArtikelPreiseStd_miKopieren.Name = "cmstArtikelPreiseStd_miKopieren"
        Me.cmstArtikelPreiseStd_miKopieren.ShortcutKeyDisplayString = ""
        Me.cmstArtikelPreiseStd_miKopieren.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.cmstArtikelPreiseStd_miKopieren.Size = New System.Drawing.Size(167, 22)
        Me.cmstArtikelPreiseStd_miKopieren.Text = "&Kopieren"
        Me.cmstArtikelPreiseStd_miKopieren.ToolTipText = "Stammsatz kopieren und " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "gleichzeitig bearbeiten"
        '
        'cmstArtikelPreiseStd_miLoeschen
        '
        Me.cmstArtikelPreiseStd_miLoeschen.Image = My.Resources.Resources.Money2_Remove_24
        Me.cmstArtikelPreiseStd_miLoeschen.Name = "cmstArtikelPreiseStd_miLoeschen"
        Me.cmstArtikelPreiseStd_miLoeschen.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.cmstArtikelPreiseStd_miLoeschen.Size = New System.Drawing.Size(167, 22)
        Me.cmstArtikelPreiseStd_miLoeschen.Text = "&Löschen"
        Me.cmstArtikelPreiseStd_miLoeschen.ToolTipText = "Löschen eines Stammsatzes"
        '
        'cmstArtikelPreiseStd_Sep1
        '
        Me.cmstArtikelPreiseStd_Sep1.Name = "cmstArtikelPreiseStd_Sep1"
        Me.cmstArtikelPreiseStd_Sep1.Size = New System.Drawing.Size(164, 6)
        '
        'cmstArtikelPreiseStd_miAnzeigeArt
        '
        Me.cmstArtikelPreiseStd_miAnzeigeArt.Name = "cmstArtikelPreiseStd_miAnzeigeArt"
        Me.cmstArtikelPreiseStd_miAnzeigeArt.Size = New System.Drawing.Size(167, 22)
        Me.cmstArtikelPreiseStd_miAnzeigeArt.Text = "Anzeige ändern"
        '
        'tpArtikelrabatte
        '
        Me.tpArtikelrabatte.Controls.Add(Me.gbArtikelrabatte)
        Me.tpArtikelrabatte.Location = New System.Drawing.Point(4, 23)
        Me.tpArtikelrabatte.Name = "tpArtikelrabatte"
        Me.tpArtikelrabatte.Padding = New System.Windows.Forms.Padding(3)
        Me.tpArtikelrabatte.Size = New System.Drawing.Size(419, 497)
        Me.tpArtikelrabatte.TabIndex = 9
        Me.tpArtikelrabatte.Text = "Artikelrabatte"
        Me.tpArtikelrabatte.UseVisualStyleBackColor = True
        '
        'gbArtikelrabatte
        '
        Me.gbArtikelrabatte.Controls.Add(Me.gbRabatte)
        Me.gbArtikelrabatte.Controls.Add(Me.gbRabattsteuerung)
        Me.gbArtikelrabatte.Dock = System.Windows.Forms.DockStyle.Fill
    End Sub
#End Region

End Class
