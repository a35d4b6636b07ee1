Partial Class frmArtikelSng_20160905
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmArtikelSng_20160905))
        '
        'panFuss
        '
        Me.panFuss.TabIndex = 2
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(817, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(76, 26)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.panKopfdaten.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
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
        '
        'scKopfdaten.Panel1
        '
        Me.scKopfdaten.Panel1.Controls.Add(Me.scArtikelnrMatchcode)
        '
        'scKopfdaten.Panel2
        '
        Me.scKopfdaten.Panel2.Controls.Add(Me.scKlassifizierungSteuerung)
        Me.scKopfdaten.Size = New System.Drawing.Size(892, 93)
        Me.scKopfdaten.SplitterDistance = 388
        Me.scKopfdaten.TabIndex = 0
        Me.scKopfdaten.TabStop = False
        '
        'scArtikelnrMatchcode
        '
        Me.scArtikelnrMatchcode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scArtikelnrMatchcode.Location = New System.Drawing.Point(0, 0)
        Me.scArtikelnrMatchcode.Name = "scArtikelnrMatchcode"
        '
        'scArtikelnrMatchcode.Panel1
        '
        Me.scArtikelnrMatchcode.Panel1.Controls.Add(Me.gbAdressennummer)
        '
        'scArtikelnrMatchcode.Panel2
        '
        Me.scArtikelnrMatchcode.Panel2.Controls.Add(Me.gbMatchcode)
        Me.scArtikelnrMatchcode.Size = New System.Drawing.Size(388, 93)
        Me.scArtikelnrMatchcode.SplitterDistance = 179
        Me.scArtikelnrMatchcode.TabIndex = 0
        Me.scArtikelnrMatchcode.TabStop = False
        '
        'gbAdressennummer
        '
        Me.gbAdressennummer.BackColor = System.Drawing.Color.Transparent
        Me.gbAdressennummer.Controls.Add(Me.btnArtikelnummer)
        Me.gbAdressennummer.Controls.Add(Me._01txbArtikelnummer)
        Me.gbAdressennummer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbAdressennummer.Location = New System.Drawing.Point(0, 0)
        Me.gbAdressennummer.Name = "gbAdressennummer"
        Me.gbAdressennummer.Size = New System.Drawing.Size(179, 93)
        Me.gbAdressennummer.TabIndex = 0
        Me.gbAdressennummer.TabStop = False
        Me.gbAdressennummer.Text = "&Artikelnummer"
        '
        'btnArtikelnummer
        '
        Me.btnArtikelnummer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnArtikelnummer.Enabled = False
        Me.btnArtikelnummer.Location = New System.Drawing.Point(5, 63)
        Me.btnArtikelnummer.Name = "btnArtikelnummer"
        Me.btnArtikelnummer.Size = New System.Drawing.Size(171, 23)
        Me.btnArtikelnummer.TabIndex = 0
        Me.btnArtikelnummer.TabStop = False
        Me.btnArtikelnummer.UseVisualStyleBackColor = True
        '
        '_01txbArtikelnummer
        '
        Me._01txbArtikelnummer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._01txbArtikelnummer.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._01txbArtikelnummer.Location = New System.Drawing.Point(6, 20)
        Me._01txbArtikelnummer.MaxLength = 30
        Me._01txbArtikelnummer.Name = "_01txbArtikelnummer"
        Me._01txbArtikelnummer.Size = New System.Drawing.Size(169, 31)
        Me._01txbArtikelnummer.TabIndex = 0
        Me._01txbArtikelnummer.WordWrap = False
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
        Me.btnMatchcode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMatchcode.Enabled = False
        Me.btnMatchcode.Location = New System.Drawing.Point(5, 63)
        Me.btnMatchcode.Name = "btnMatchcode"
        Me.btnMatchcode.Size = New System.Drawing.Size(197, 23)
        Me.btnMatchcode.TabIndex = 2
        Me.btnMatchcode.TabStop = False
        Me.btnMatchcode.UseVisualStyleBackColor = True
        '
        '_01txbMatchcode
        '
        Me._01txbMatchcode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._01txbMatchcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._01txbMatchcode.Location = New System.Drawing.Point(6, 20)
        Me._01txbMatchcode.MaxLength = 30
        Me._01txbMatchcode.Name = "_01txbMatchcode"
        Me._01txbMatchcode.Size = New System.Drawing.Size(195, 31)
        Me._01txbMatchcode.TabIndex = 1
        '
        'scKlassifizierungSteuerung
        '
        Me.scKlassifizierungSteuerung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scKlassifizierungSteuerung.Location = New System.Drawing.Point(0, 0)
        Me.scKlassifizierungSteuerung.Name = "scKlassifizierungSteuerung"
        '
        'scKlassifizierungSteuerung.Panel1
        '
        Me.scKlassifizierungSteuerung.Panel1.Controls.Add(Me.gbKlassifizierung)
        '
        'scKlassifizierungSteuerung.Panel2
        '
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
        '
        'scKlassifizierung.Panel1
        '
        Me.scKlassifizierung.Panel1.Controls.Add(Me.gbMeStaffelAktiv)
        Me.scKlassifizierung.Panel1.Controls.Add(Me.gbDatenbasis)
        Me.scKlassifizierung.Panel1MinSize = 158
        '
        'scKlassifizierung.Panel2
        '
        Me.scKlassifizierung.Panel2.Controls.Add(Me.scKlassGruppenFelder)
        Me.scKlassifizierung.Size = New System.Drawing.Size(494, 74)
        Me.scKlassifizierung.SplitterDistance = 166
        Me.scKlassifizierung.TabIndex = 0
        Me.scKlassifizierung.TabStop = False
        '
        'gbMeStaffelAktiv
        '
        Me.gbMeStaffelAktiv.Controls.Add(Me.rbMeStaffelAktiv_Staffel)
        Me.gbMeStaffelAktiv.Controls.Add(Me.rbMeStaffelAktiv_Standard)
        Me.gbMeStaffelAktiv.Location = New System.Drawing.Point(75, 0)
        Me.gbMeStaffelAktiv.Name = "gbMeStaffelAktiv"
        Me.gbMeStaffelAktiv.Size = New System.Drawing.Size(81, 70)
        Me.gbMeStaffelAktiv.TabIndex = 3
        Me.gbMeStaffelAktiv.TabStop = False
        Me.gbMeStaffelAktiv.Text = "&Einheiten"
        '
        'rbMeStaffelAktiv_Staffel
        '
        Me.rbMeStaffelAktiv_Staffel.AutoSize = True
        Me.rbMeStaffelAktiv_Staffel.Location = New System.Drawing.Point(8, 44)
        Me.rbMeStaffelAktiv_Staffel.Name = "rbMeStaffelAktiv_Staffel"
        Me.rbMeStaffelAktiv_Staffel.Size = New System.Drawing.Size(55, 17)
        Me.rbMeStaffelAktiv_Staffel.TabIndex = 6
        Me.rbMeStaffelAktiv_Staffel.Text = "Staffel"
        Me.rbMeStaffelAktiv_Staffel.UseVisualStyleBackColor = True
        '
        'rbMeStaffelAktiv_Standard
        '
        Me.rbMeStaffelAktiv_Standard.AutoSize = True
        Me.rbMeStaffelAktiv_Standard.Checked = True
        Me.rbMeStaffelAktiv_Standard.Location = New System.Drawing.Point(8, 20)
        Me.rbMeStaffelAktiv_Standard.Name = "rbMeStaffelAktiv_Standard"
        Me.rbMeStaffelAktiv_Standard.Size = New System.Drawing.Size(68, 17)
        Me.rbMeStaffelAktiv_Standard.TabIndex = 5
        Me.rbMeStaffelAktiv_Standard.TabStop = True
        Me.rbMeStaffelAktiv_Standard.Text = "Standard"
        Me.rbMeStaffelAktiv_Standard.UseVisualStyleBackColor = True
        '
        'gbDatenbasis
        '
        Me.gbDatenbasis.Controls.Add(Me.rbIntern)
        Me.gbDatenbasis.Controls.Add(Me.rbOriginal)
        Me.gbDatenbasis.Location = New System.Drawing.Point(3, 0)
        Me.gbDatenbasis.Name = "gbDatenbasis"
        Me.gbDatenbasis.Size = New System.Drawing.Size(70, 70)
        Me.gbDatenbasis.TabIndex = 2
        Me.gbDatenbasis.TabStop = False
        Me.gbDatenbasis.Text = "&Infobasis"
        '
        'rbIntern
        '
        Me.rbIntern.AutoSize = True
        Me.rbIntern.Location = New System.Drawing.Point(7, 44)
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
        Me.rbOriginal.Location = New System.Drawing.Point(6, 20)
        Me.rbOriginal.Name = "rbOriginal"
        Me.rbOriginal.Size = New System.Drawing.Size(60, 17)
        Me.rbOriginal.TabIndex = 3
        Me.rbOriginal.TabStop = True
        Me.rbOriginal.Text = "Original"
        Me.rbOriginal.UseVisualStyleBackColor = True
        '
        'scKlassGruppenFelder
        '
        Me.scKlassGruppenFelder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scKlassGruppenFelder.Location = New System.Drawing.Point(0, 0)
        Me.scKlassGruppenFelder.Name = "scKlassGruppenFelder"
        '
        'scKlassGruppenFelder.Panel1
        '
        Me.scKlassGruppenFelder.Panel1.Controls.Add(Me.btnGruppe)
        Me.scKlassGruppenFelder.Panel1.Controls.Add(Me.btnStatus)
        Me.scKlassGruppenFelder.Panel1.Controls.Add(Me.cbWarenGruppe)
        Me.scKlassGruppenFelder.Panel1.Controls.Add(Me.lblGruppe)
        Me.scKlassGruppenFelder.Panel1.Controls.Add(Me.cbArtikelStatus)
        Me.scKlassGruppenFelder.Panel1.Controls.Add(Me.lblStatus)
        '
        'scKlassGruppenFelder.Panel2
        '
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
        'btnGruppe
        '
        Me.btnGruppe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGruppe.Location = New System.Drawing.Point(131, 50)
        Me.btnGruppe.Name = "btnGruppe"
        Me.btnGruppe.Size = New System.Drawing.Size(24, 24)
        Me.btnGruppe.TabIndex = 14
        Me.btnGruppe.TabStop = False
        Me.btnGruppe.Text = "..."
        Me.btnGruppe.UseVisualStyleBackColor = True
        '
        'btnStatus
        '
        Me.btnStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStatus.Location = New System.Drawing.Point(131, 12)
        Me.btnStatus.Name = "btnStatus"
        Me.btnStatus.Size = New System.Drawing.Size(24, 24)
        Me.btnStatus.TabIndex = 13
        Me.btnStatus.TabStop = False
        Me.btnStatus.Text = "..."
        Me.btnStatus.UseVisualStyleBackColor = True
        '
        'cbWarenGruppe
        '
        Me.cbWarenGruppe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbWarenGruppe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbWarenGruppe.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbWarenGruppe.FormattingEnabled = True
        Me.cbWarenGruppe.Location = New System.Drawing.Point(3, 51)
        Me.cbWarenGruppe.Name = "cbWarenGruppe"
        Me.cbWarenGruppe.Size = New System.Drawing.Size(125, 22)
        Me.cbWarenGruppe.TabIndex = 8
        '
        'lblGruppe
        '
        Me.lblGruppe.AutoSize = True
        Me.lblGruppe.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGruppe.Location = New System.Drawing.Point(4, 35)
        Me.lblGruppe.Name = "lblGruppe"
        Me.lblGruppe.Size = New System.Drawing.Size(78, 13)
        Me.lblGruppe.TabIndex = 12
        Me.lblGruppe.Text = "&Waren-Gruppe"
        '
        'cbArtikelStatus
        '
        Me.cbArtikelStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbArtikelStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbArtikelStatus.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbArtikelStatus.FormattingEnabled = True
        Me.cbArtikelStatus.Location = New System.Drawing.Point(3, 12)
        Me.cbArtikelStatus.Name = "cbArtikelStatus"
        Me.cbArtikelStatus.Size = New System.Drawing.Size(125, 22)
        Me.cbArtikelStatus.TabIndex = 7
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
        Me.btnFrei.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.btnFENBETO.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.cbFrei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.cbFENBETO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbFENBETO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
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
        Me.lblSachmermalleiste.Size = New System.Drawing.Size(101, 13)
        Me.lblSachmermalleiste.TabIndex = 15
        Me.lblSachmermalleiste.Text = "&Sachmerkmal-Leiste"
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
        Me.panKopf.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.panKopf.Dock = System.Windows.Forms.DockStyle.Top
        Me.panKopf.Location = New System.Drawing.Point(0, 0)
        Me.panKopf.Name = "panKopf"
        Me.panKopf.Size = New System.Drawing.Size(896, 27)
        Me.panKopf.TabIndex = 0
        Me.panKopf.Visible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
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
        'ToolStrip2
        '
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1})
        Me.ToolStrip2.Location = New System.Drawing.Point(3, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(111, 25)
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
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(35, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Visible = False
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        '
        'cmstMeStaffel
        '
        Me.cmstMeStaffel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstMeStaffel_miVKTest, Me.cmstMeStaffel_miEKTest})
        Me.cmstMeStaffel.Name = "cmstDaten"
        Me.cmstMeStaffel.Size = New System.Drawing.Size(177, 48)
        '
        'cmstMeStaffel_miVKTest
        '
        Me.cmstMeStaffel_miVKTest.Name = "cmstMeStaffel_miVKTest"
        Me.cmstMeStaffel_miVKTest.ShortcutKeyDisplayString = ""
        Me.cmstMeStaffel_miVKTest.Size = New System.Drawing.Size(176, 22)
        Me.cmstMeStaffel_miVKTest.Text = "Verkaufs-ME testen"
        '
        'cmstMeStaffel_miEKTest
        '
        Me.cmstMeStaffel_miEKTest.Name = "cmstMeStaffel_miEKTest"
        Me.cmstMeStaffel_miEKTest.ShortcutKeyDisplayString = ""
        Me.cmstMeStaffel_miEKTest.Size = New System.Drawing.Size(176, 22)
        Me.cmstMeStaffel_miEKTest.Text = "Einkaufs-ME testen"
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(177, 18)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(23, 23)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "..."
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ComboBox3
        '
        Me.ComboBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Location = New System.Drawing.Point(176, 18)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(23, 23)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "..."
        Me.Button2.UseVisualStyleBackColor = True
        '
        'ComboBox4
        '
        Me.ComboBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        'ttFENBETO
        '
        Me.ttFENBETO.AutoPopDelay = 10000
        Me.ttFENBETO.InitialDelay = 500
        Me.ttFENBETO.IsBalloon = True
        Me.ttFENBETO.ReshowDelay = 100
        Me.ttFENBETO.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ttFENBETO.ToolTipTitle = "Merkmal-Hinweis"
        '
        'ttMe
        '
        Me.ttMe.AutoPopDelay = 10000
        Me.ttMe.InitialDelay = 500
        Me.ttMe.IsBalloon = True
        Me.ttMe.ReshowDelay = 100
        Me.ttMe.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ttMe.ToolTipTitle = "Hinweise zu Mengen-Einheiten"
        '
        'dtxbRabattBis
        '
        Me.dtxbRabattBis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtxbRabattBis.DBValue = CType(resources.GetObject("dtxbRabattBis.DBValue"), Object)
        Me.dtxbRabattBis.ErrorText = "Das eingegebene Datum ist ungültig !"
        Me.dtxbRabattBis.Location = New System.Drawing.Point(8, 84)
        Me.dtxbRabattBis.MaxLength = 10
        Me.dtxbRabattBis.Name = "dtxbRabattBis"
        Me.dtxbRabattBis.NullText = "..."
        Me.dtxbRabattBis.Size = New System.Drawing.Size(159, 22)
        Me.dtxbRabattBis.TabIndex = 9
        Me.dtxbRabattBis.Text = "..."
        Me.dtxbRabattBis.Value = New Date(CType(0, Long))
        '
        'dtxbRabattVon
        '
        Me.dtxbRabattVon.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtxbRabattVon.DBValue = CType(resources.GetObject("dtxbRabattVon.DBValue"), Object)
        Me.dtxbRabattVon.ErrorText = "Das eingegebene Datum ist ungültig !"
        Me.dtxbRabattVon.Location = New System.Drawing.Point(8, 44)
        Me.dtxbRabattVon.MaxLength = 10
        Me.dtxbRabattVon.Name = "dtxbRabattVon"
        Me.dtxbRabattVon.NullText = "..."
        Me.dtxbRabattVon.Size = New System.Drawing.Size(159, 22)
        Me.dtxbRabattVon.TabIndex = 7
        Me.dtxbRabattVon.Text = "..."
        Me.dtxbRabattVon.Value = New Date(CType(0, Long))
        '
        'dtxbSkontoBis
        '
        Me.dtxbSkontoBis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtxbSkontoBis.DBValue = CType(resources.GetObject("dtxbSkontoBis.DBValue"), Object)
        Me.dtxbSkontoBis.ErrorText = "Das eingegebene Datum ist ungültig !"
        Me.dtxbSkontoBis.Location = New System.Drawing.Point(4, 84)
        Me.dtxbSkontoBis.MaxLength = 10
        Me.dtxbSkontoBis.Name = "dtxbSkontoBis"
        Me.dtxbSkontoBis.NullText = "..."
        Me.dtxbSkontoBis.Size = New System.Drawing.Size(182, 22)
        Me.dtxbSkontoBis.TabIndex = 16
        Me.dtxbSkontoBis.Text = "..."
        Me.dtxbSkontoBis.Value = New Date(CType(0, Long))
        '
        'dtxbSkontoVon
        '
        Me.dtxbSkontoVon.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtxbSkontoVon.DBValue = CType(resources.GetObject("dtxbSkontoVon.DBValue"), Object)
        Me.dtxbSkontoVon.ErrorText = "Das eingegebene Datum ist ungültig !"
        Me.dtxbSkontoVon.Location = New System.Drawing.Point(4, 44)
        Me.dtxbSkontoVon.MaxLength = 10
        Me.dtxbSkontoVon.Name = "dtxbSkontoVon"
        Me.dtxbSkontoVon.NullText = "..."
        Me.dtxbSkontoVon.Size = New System.Drawing.Size(182, 22)
        Me.dtxbSkontoVon.TabIndex = 14
        Me.dtxbSkontoVon.Text = "..."
        Me.dtxbSkontoVon.Value = New Date(CType(0, Long))
        '
        'dtxbProvisionBis
        '
        Me.dtxbProvisionBis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtxbProvisionBis.DBValue = CType(resources.GetObject("dtxbProvisionBis.DBValue"), Object)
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
        'dtxbProvisionVon
        '
        Me.dtxbProvisionVon.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtxbProvisionVon.DBValue = CType(resources.GetObject("dtxbProvisionVon.DBValue"), Object)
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
        'frmArtikelSng
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(896, 762)
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmArtikelSng"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "Artikel Einzelanzeige"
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
        Me.scArtikelTabs.Panel1.ResumeLayout(False)
        Me.scArtikelTabs.Panel2.ResumeLayout(False)
        CType(Me.scArtikelTabs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scArtikelTabs.ResumeLayout(False)
        Me.panArtikelBeschreibung.ResumeLayout(False)
        Me.gbArtikelBeschreibung.ResumeLayout(False)
        Me.gbArtikelBeschreibung.PerformLayout()
        Me.panArtikelMe.ResumeLayout(False)
        Me.gbArtikelMe.ResumeLayout(False)
        Me.scMeStd_VK__Rest.Panel1.ResumeLayout(False)
        Me.scMeStd_VK__Rest.Panel1.PerformLayout()
        Me.scMeStd_VK__Rest.Panel2.ResumeLayout(False)
        CType(Me.scMeStd_VK__Rest, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scMeStd_VK__Rest.ResumeLayout(False)
        Me.scMeStd_EK__Lager.Panel1.ResumeLayout(False)
        Me.scMeStd_EK__Lager.Panel1.PerformLayout()
        Me.scMeStd_EK__Lager.Panel2.ResumeLayout(False)
        Me.scMeStd_EK__Lager.Panel2.PerformLayout()
        CType(Me.scMeStd_EK__Lager, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scMeStd_EK__Lager.ResumeLayout(False)
        Me.panArtikelMeStaffel.ResumeLayout(False)
        Me.gbArtikelMeStaffel.ResumeLayout(False)
        Me.panMeStaffel.ResumeLayout(False)
        Me.scMeStaffel.Panel1.ResumeLayout(False)
        Me.scMeStaffel.Panel2.ResumeLayout(False)
        CType(Me.scMeStaffel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scMeStaffel.ResumeLayout(False)
        Me.scMeStaffelLinks.Panel1.ResumeLayout(False)
        Me.scMeStaffelLinks.Panel2.ResumeLayout(False)
        CType(Me.scMeStaffelLinks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scMeStaffelLinks.ResumeLayout(False)
        Me.scMeStaffelRechts.Panel1.ResumeLayout(False)
        Me.scMeStaffelRechts.Panel2.ResumeLayout(False)
        Me.scMeStaffelRechts.Panel2.PerformLayout()
        CType(Me.scMeStaffelRechts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scMeStaffelRechts.ResumeLayout(False)
        Me.panMeStaffelBezeichnung.ResumeLayout(False)
        Me.panArtikel.ResumeLayout(False)
        Me.gbArtikel.ResumeLayout(False)
        Me.gbArtikel.PerformLayout()
        Me.tcAlleZusatzdaten.ResumeLayout(False)
        Me.tpStammdaten.ResumeLayout(False)
        Me.tcStammdaten.ResumeLayout(False)
        Me.tpLager.ResumeLayout(False)
        Me.scArtikelVarianten.Panel1.ResumeLayout(False)
        Me.scArtikelVarianten.Panel2.ResumeLayout(False)
        CType(Me.scArtikelVarianten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scArtikelVarianten.ResumeLayout(False)
        Me.gbArtikelVarianten.ResumeLayout(False)
        CType(Me.dgvArtikelVarianten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmstArtikelVarianten.ResumeLayout(False)
        Me.panUmsatzsteuer.ResumeLayout(False)
        Me.panUmsatzsteuer.PerformLayout()
        Me.scLager.Panel1.ResumeLayout(False)
        Me.scLager.Panel2.ResumeLayout(False)
        CType(Me.scLager, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scLager.ResumeLayout(False)
        Me.gbLager.ResumeLayout(False)
        CType(Me.dgvLager, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmstLager.ResumeLayout(False)
        Me.gbAusnahmen.ResumeLayout(False)
        CType(Me.dgvLagerAusnahmen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpInterneArtikelinfo.ResumeLayout(False)
        Me.gbInterneArtikelinfo.ResumeLayout(False)
        Me.gbInterneArtikelinfo.PerformLayout()
        Me.gbInterneBeschreibung.ResumeLayout(False)
        Me.gbInterneBeschreibung.PerformLayout()
        Me.tpSteuerung.ResumeLayout(False)
        Me.gbSteuerung1.ResumeLayout(False)
        Me.gbStrgBuchungen.ResumeLayout(False)
        Me.gbStrgBuchungen.PerformLayout()
        Me.gbStrgLager.ResumeLayout(False)
        Me.gbStrgLager.PerformLayout()
        Me.gbStrgPreisgestaltung.ResumeLayout(False)
        Me.scStrgRabatt__Skonto.Panel1.ResumeLayout(False)
        Me.scStrgRabatt__Skonto.Panel1.PerformLayout()
        Me.scStrgRabatt__Skonto.Panel2.ResumeLayout(False)
        CType(Me.scStrgRabatt__Skonto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scStrgRabatt__Skonto.ResumeLayout(False)
        Me.scStrgSkonto__Provision.Panel1.ResumeLayout(False)
        Me.scStrgSkonto__Provision.Panel1.PerformLayout()
        Me.scStrgSkonto__Provision.Panel2.ResumeLayout(False)
        Me.scStrgSkonto__Provision.Panel2.PerformLayout()
        CType(Me.scStrgSkonto__Provision, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scStrgSkonto__Provision.ResumeLayout(False)
        Me.tpBemerkung.ResumeLayout(False)
        Me.gbBemerkungTab.ResumeLayout(False)
        Me.gbBemerkungTab.PerformLayout()
        Me.tpZusatzinfos.ResumeLayout(False)
        Me.tcZusatzinfos.ResumeLayout(False)
        Me.tpNotizen.ResumeLayout(False)
        Me.gbNotizenArtikel.ResumeLayout(False)
        CType(Me.dgvNotizen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmstNotizen.ResumeLayout(False)
        Me.tpArtikelPreiseStd.ResumeLayout(False)
        Me.gbArtikelPreiseStd.ResumeLayout(False)
        CType(Me.dgvArtikelPreiseStd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmstArtikelPreiseStd.ResumeLayout(False)
        Me.tpArtikelrabatte.ResumeLayout(False)
        Me.gbArtikelrabatte.ResumeLayout(False)
        Me.gbRabatte.ResumeLayout(False)
        CType(Me.dgvArtikelRabatte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmstArtikelRabatte.ResumeLayout(False)
        Me.gbRabattsteuerung.ResumeLayout(False)
        Me.gbRabattsteuerung.PerformLayout()
        Me.scRabattBasis__RabattArt.Panel1.ResumeLayout(False)
        Me.scRabattBasis__RabattArt.Panel1.PerformLayout()
        Me.scRabattBasis__RabattArt.Panel2.ResumeLayout(False)
        Me.scRabattBasis__RabattArt.Panel2.PerformLayout()
        CType(Me.scRabattBasis__RabattArt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scRabattBasis__RabattArt.ResumeLayout(False)
        Me.tpKundenpreise.ResumeLayout(False)
        Me.gbKundenpreise.ResumeLayout(False)
        Me.scGroupdAdressen__KdPreise.Panel1.ResumeLayout(False)
        Me.scGroupdAdressen__KdPreise.Panel2.ResumeLayout(False)
        CType(Me.scGroupdAdressen__KdPreise, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scGroupdAdressen__KdPreise.ResumeLayout(False)
        Me.gbGroupedAdressen.ResumeLayout(False)
        Me.gbKdPreise.ResumeLayout(False)
        CType(Me.dgvKundenPreise, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmstKundenpreise.ResumeLayout(False)
        Me.tpSonderpreise.ResumeLayout(False)
        Me.gbSonderpreise.ResumeLayout(False)
        CType(Me.dgvSonderPreise, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmstSonderPreise.ResumeLayout(False)
        Me.panGrossschrift.ResumeLayout(False)
        Me.panGrossschrift.PerformLayout()
        Me.panFuss.ResumeLayout(False)
        Me.panKopfdaten.ResumeLayout(False)
        Me.scKopfdaten.Panel1.ResumeLayout(False)
        Me.scKopfdaten.Panel2.ResumeLayout(False)
        CType(Me.scKopfdaten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scKopfdaten.ResumeLayout(False)
        Me.scArtikelnrMatchcode.Panel1.ResumeLayout(False)
        Me.scArtikelnrMatchcode.Panel2.ResumeLayout(False)
        CType(Me.scArtikelnrMatchcode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scArtikelnrMatchcode.ResumeLayout(False)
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
        Me.gbMeStaffelAktiv.ResumeLayout(False)
        Me.gbMeStaffelAktiv.PerformLayout()
        Me.gbDatenbasis.ResumeLayout(False)
        Me.gbDatenbasis.PerformLayout()
        Me.scKlassGruppenFelder.Panel1.ResumeLayout(False)
        Me.scKlassGruppenFelder.Panel1.PerformLayout()
        Me.scKlassGruppenFelder.Panel2.ResumeLayout(False)
        Me.scKlassGruppenFelder.Panel2.PerformLayout()
        CType(Me.scKlassGruppenFelder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scKlassGruppenFelder.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.cmstMeStaffel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
