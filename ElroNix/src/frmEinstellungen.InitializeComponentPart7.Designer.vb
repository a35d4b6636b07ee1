Partial Class frmEinstellungen
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblAllgemein_Max.Location = New System.Drawing.Point(104, 22)
        Me.lblAllgemein_Max.Name = "lblAllgemein_Max"
        Me.lblAllgemein_Max.Size = New System.Drawing.Size(47, 13)
        Me.lblAllgemein_Max.TabIndex = 7
        Me.lblAllgemein_Max.Text = "maximal:"
        '
        'rbFavoritAdressenPrivat
        '
        Me.rbFavoritAdressenPrivat.AutoSize = True
        Me.rbFavoritAdressenPrivat.Enabled = False
        Me.rbFavoritAdressenPrivat.Location = New System.Drawing.Point(7, 41)
        Me.rbFavoritAdressenPrivat.Name = "rbFavoritAdressenPrivat"
        Me.rbFavoritAdressenPrivat.Size = New System.Drawing.Size(52, 17)
        Me.rbFavoritAdressenPrivat.TabIndex = 6
        Me.rbFavoritAdressenPrivat.TabStop = True
        Me.rbFavoritAdressenPrivat.Text = "Privat"
        Me.rbFavoritAdressenPrivat.UseVisualStyleBackColor = True
        '
        'rbFavoritAdressenAllgemein
        '
        Me.rbFavoritAdressenAllgemein.AutoSize = True
        Me.rbFavoritAdressenAllgemein.Enabled = False
        Me.rbFavoritAdressenAllgemein.Location = New System.Drawing.Point(7, 19)
        Me.rbFavoritAdressenAllgemein.Name = "rbFavoritAdressenAllgemein"
        Me.rbFavoritAdressenAllgemein.Size = New System.Drawing.Size(70, 17)
        Me.rbFavoritAdressenAllgemein.TabIndex = 5
        Me.rbFavoritAdressenAllgemein.TabStop = True
        Me.rbFavoritAdressenAllgemein.Text = "Allgemein"
        Me.rbFavoritAdressenAllgemein.UseVisualStyleBackColor = True
        '
        'cbFrei
        '
        Me.cbFrei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbFrei.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFrei.Enabled = False
        Me.cbFrei.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFrei.FormattingEnabled = True
        Me.cbFrei.Location = New System.Drawing.Point(6, 234)
        Me.cbFrei.Name = "cbFrei"
        Me.cbFrei.Size = New System.Drawing.Size(455, 24)
        Me.cbFrei.TabIndex = 38
        Me.cbFrei.TabStop = False
        Me.cbFrei.Visible = False
        '
        'lblAdressenFrei
        '
        Me.lblAdressenFrei.AutoSize = True
        Me.lblAdressenFrei.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdressenFrei.Location = New System.Drawing.Point(6, 219)
        Me.lblAdressenFrei.Name = "lblAdressenFrei"
        Me.lblAdressenFrei.Size = New System.Drawing.Size(144, 13)
        Me.lblAdressenFrei.TabIndex = 37
        Me.lblAdressenFrei.Text = "Zur Zeit nicht in Verwendung"
        Me.lblAdressenFrei.Visible = False
        '
        'cbFENBETO
        '
        Me.cbFENBETO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbFENBETO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFENBETO.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFENBETO.FormattingEnabled = True
        Me.cbFENBETO.Location = New System.Drawing.Point(6, 190)
        Me.cbFENBETO.Name = "cbFENBETO"
        Me.cbFENBETO.Size = New System.Drawing.Size(455, 24)
        Me.cbFENBETO.TabIndex = 35
        Me.cbFENBETO.TabStop = False
        Me.cbFENBETO.Visible = False
        '
        'lblAdressenFENBETO
        '
        Me.lblAdressenFENBETO.AutoSize = True
        Me.lblAdressenFENBETO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdressenFENBETO.Location = New System.Drawing.Point(6, 175)
        Me.lblAdressenFENBETO.Name = "lblAdressenFENBETO"
        Me.lblAdressenFENBETO.Size = New System.Drawing.Size(101, 13)
        Me.lblAdressenFENBETO.TabIndex = 34
        Me.lblAdressenFENBETO.Text = "Sachmerkmal-Leiste"
        Me.lblAdressenFENBETO.Visible = False
        '
        'cbAdressGruppe
        '
        Me.cbAdressGruppe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbAdressGruppe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAdressGruppe.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAdressGruppe.FormattingEnabled = True
        Me.cbAdressGruppe.Location = New System.Drawing.Point(6, 148)
        Me.cbAdressGruppe.Name = "cbAdressGruppe"
        Me.cbAdressGruppe.Size = New System.Drawing.Size(455, 24)
        Me.cbAdressGruppe.TabIndex = 32
        '
        'lblAdressenGruppe
        '
        Me.lblAdressenGruppe.AutoSize = True
        Me.lblAdressenGruppe.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdressenGruppe.Location = New System.Drawing.Point(6, 133)
        Me.lblAdressenGruppe.Name = "lblAdressenGruppe"
        Me.lblAdressenGruppe.Size = New System.Drawing.Size(42, 13)
        Me.lblAdressenGruppe.TabIndex = 31
        Me.lblAdressenGruppe.Text = "Gruppe"
        '
        'cbAdressStatus
        '
        Me.cbAdressStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbAdressStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAdressStatus.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAdressStatus.FormattingEnabled = True
        Me.cbAdressStatus.Location = New System.Drawing.Point(7, 104)
        Me.cbAdressStatus.Name = "cbAdressStatus"
        Me.cbAdressStatus.Size = New System.Drawing.Size(454, 24)
        Me.cbAdressStatus.TabIndex = 29
        '
        'lblAdressenStatus
        '
        Me.lblAdressenStatus.AutoSize = True
        Me.lblAdressenStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdressenStatus.Location = New System.Drawing.Point(7, 89)
        Me.lblAdressenStatus.Name = "lblAdressenStatus"
        Me.lblAdressenStatus.Size = New System.Drawing.Size(38, 13)
        Me.lblAdressenStatus.TabIndex = 28
        Me.lblAdressenStatus.Text = "Status"
        '
        'panKopfDefaultAdressen
        '
        Me.panKopfDefaultAdressen.Dock = System.Windows.Forms.DockStyle.Top
        Me.panKopfDefaultAdressen.Location = New System.Drawing.Point(3, 3)
        Me.panKopfDefaultAdressen.Name = "panKopfDefaultAdressen"
        Me.panKopfDefaultAdressen.Size = New System.Drawing.Size(849, 25)
        Me.panKopfDefaultAdressen.TabIndex = 0
        '
        'tpAdressenSteuerung
        '
        Me.tpAdressenSteuerung.Controls.Add(Me.scAdressenSteuerung)
        Me.tpAdressenSteuerung.Controls.Add(Me.panAdressenSteuerung)
        Me.tpAdressenSteuerung.Location = New System.Drawing.Point(4, 22)
        Me.tpAdressenSteuerung.Name = "tpAdressenSteuerung"
        Me.tpAdressenSteuerung.Padding = New System.Windows.Forms.Padding(3)
        Me.tpAdressenSteuerung.Size = New System.Drawing.Size(855, 530)
        Me.tpAdressenSteuerung.TabIndex = 1
        Me.tpAdressenSteuerung.Text = "Steuerung"
        Me.tpAdressenSteuerung.UseVisualStyleBackColor = True
        '
        'scAdressenSteuerung
        '
        Me.scAdressenSteuerung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scAdressenSteuerung.Location = New System.Drawing.Point(3, 28)
        Me.scAdressenSteuerung.Name = "scAdressenSteuerung"
        '
        'scAdressenSteuerung.Panel1
        '
        Me.scAdressenSteuerung.Panel1.Controls.Add(Me.gbAdressenSteuerung)
        Me.scAdressenSteuerung.Panel1.Padding = New System.Windows.Forms.Padding(3)
        Me.scAdressenSteuerung.Size = New System.Drawing.Size(849, 499)
        Me.scAdressenSteuerung.SplitterDistance = 374
        Me.scAdressenSteuerung.TabIndex = 1
        '
        'gbAdressenSteuerung
        '
        Me.gbAdressenSteuerung.Controls.Add(Me.cbSkonto)
        Me.gbAdressenSteuerung.Controls.Add(Me.lblZahlungsweise)
        Me.gbAdressenSteuerung.Controls.Add(Me.cbSkontoBasis)
        Me.gbAdressenSteuerung.Controls.Add(Me.lblSkontoBasis)
        Me.gbAdressenSteuerung.Controls.Add(Me.chbUmsatzsteuerbefreit)
        Me.gbAdressenSteuerung.Controls.Add(Me.cbBuchungsBasis)
        Me.gbAdressenSteuerung.Controls.Add(Me.lblBuchungsBasis)
        Me.gbAdressenSteuerung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbAdressenSteuerung.Location = New System.Drawing.Point(3, 3)
        Me.gbAdressenSteuerung.Name = "gbAdressenSteuerung"
        Me.gbAdressenSteuerung.Size = New System.Drawing.Size(368, 493)
        Me.gbAdressenSteuerung.TabIndex = 0
        Me.gbAdressenSteuerung.TabStop = False
        Me.gbAdressenSteuerung.Text = "Steuerung"
        '
        'cbSkonto
        '
        Me.cbSkonto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbSkonto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSkonto.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSkonto.FormattingEnabled = True
        Me.cbSkonto.Location = New System.Drawing.Point(8, 128)
        Me.cbSkonto.Name = "cbSkonto"
        Me.cbSkonto.Size = New System.Drawing.Size(354, 22)
        Me.cbSkonto.TabIndex = 44
        '
        'lblZahlungsweise
        '
        Me.lblZahlungsweise.AutoSize = True
        Me.lblZahlungsweise.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZahlungsweise.Location = New System.Drawing.Point(8, 114)
        Me.lblZahlungsweise.Name = "lblZahlungsweise"
        Me.lblZahlungsweise.Size = New System.Drawing.Size(120, 13)
        Me.lblZahlungsweise.TabIndex = 45
        Me.lblZahlungsweise.Text = "Zahlungsweise / Skonto"
        '
        'cbSkontoBasis
        '
        Me.cbSkontoBasis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbSkontoBasis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSkontoBasis.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSkontoBasis.FormattingEnabled = True
        Me.cbSkontoBasis.Location = New System.Drawing.Point(8, 85)
        Me.cbSkontoBasis.Name = "cbSkontoBasis"
        Me.cbSkontoBasis.Size = New System.Drawing.Size(354, 22)
        Me.cbSkontoBasis.TabIndex = 42
        '
        'lblSkontoBasis
        '
        Me.lblSkontoBasis.AutoSize = True
        Me.lblSkontoBasis.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSkontoBasis.Location = New System.Drawing.Point(8, 72)
        Me.lblSkontoBasis.Name = "lblSkontoBasis"
        Me.lblSkontoBasis.Size = New System.Drawing.Size(64, 13)
        Me.lblSkontoBasis.TabIndex = 43
        Me.lblSkontoBasis.Text = "Skontobasis"
        '
        'chbUmsatzsteuerbefreit
        '
        Me.chbUmsatzsteuerbefreit.AutoSize = True
        Me.chbUmsatzsteuerbefreit.Location = New System.Drawing.Point(11, 192)
        Me.chbUmsatzsteuerbefreit.Name = "chbUmsatzsteuerbefreit"
        Me.chbUmsatzsteuerbefreit.Size = New System.Drawing.Size(119, 17)
        Me.chbUmsatzsteuerbefreit.TabIndex = 7
        Me.chbUmsatzsteuerbefreit.Text = "Umsatzsteuerbefreit"
        Me.chbUmsatzsteuerbefreit.UseVisualStyleBackColor = True
        '
        'cbBuchungsBasis
        '
        Me.cbBuchungsBasis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbBuchungsBasis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cbBuchungsBasis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBuchungsBasis.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbBuchungsBasis.FormattingEnabled = True
        Me.cbBuchungsBasis.Items.AddRange(New Object() {"Netto", "Brutto"})
        Me.cbBuchungsBasis.Location = New System.Drawing.Point(8, 40)
        Me.cbBuchungsBasis.Name = "cbBuchungsBasis"
        Me.cbBuchungsBasis.Size = New System.Drawing.Size(354, 24)
        Me.cbBuchungsBasis.TabIndex = 6
        '
        'lblBuchungsBasis
        '
        Me.lblBuchungsBasis.AutoSize = True
        Me.lblBuchungsBasis.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuchungsBasis.Location = New System.Drawing.Point(8, 25)
        Me.lblBuchungsBasis.Name = "lblBuchungsBasis"
        Me.lblBuchungsBasis.Size = New System.Drawing.Size(91, 13)
        Me.lblBuchungsBasis.TabIndex = 5
        Me.lblBuchungsBasis.Text = "Alle Buchungen in"
        '
        'panAdressenSteuerung
        '
        Me.panAdressenSteuerung.Dock = System.Windows.Forms.DockStyle.Top
        Me.panAdressenSteuerung.Location = New System.Drawing.Point(3, 3)
        Me.panAdressenSteuerung.Name = "panAdressenSteuerung"
        Me.panAdressenSteuerung.Size = New System.Drawing.Size(849, 25)
        Me.panAdressenSteuerung.TabIndex = 0
        '
        'tpBuchungen
        '
        Me.tpBuchungen.Controls.Add(Me.tcDokumente)
        Me.tpBuchungen.Location = New System.Drawing.Point(4, 22)
        Me.tpBuchungen.Name = "tpBuchungen"
        Me.tpBuchungen.Padding = New System.Windows.Forms.Padding(3)
        Me.tpBuchungen.Size = New System.Drawing.Size(869, 562)
        Me.tpBuchungen.TabIndex = 3
        Me.tpBuchungen.Text = "Buchungen"
        Me.tpBuchungen.UseVisualStyleBackColor = True
        '
        'tcDokumente
        '
        Me.tcDokumente.Controls.Add(Me.tpDokumenteSteuerung)
        Me.tcDokumente.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcDokumente.Location = New System.Drawing.Point(3, 3)
        Me.tcDokumente.Name = "tcDokumente"
        Me.tcDokumente.SelectedIndex = 0
        Me.tcDokumente.Size = New System.Drawing.Size(863, 556)
        Me.tcDokumente.TabIndex = 0
        '
        'tpDokumenteSteuerung
        '
        Me.tpDokumenteSteuerung.Controls.Add(Me.scStamm__Positionen)
        Me.tpDokumenteSteuerung.Controls.Add(Me.panDokumenteSteuerung)
        Me.tpDokumenteSteuerung.Location = New System.Drawing.Point(4, 22)
        Me.tpDokumenteSteuerung.Name = "tpDokumenteSteuerung"
        Me.tpDokumenteSteuerung.Padding = New System.Windows.Forms.Padding(3)
        Me.tpDokumenteSteuerung.Size = New System.Drawing.Size(855, 530)
        Me.tpDokumenteSteuerung.TabIndex = 0
        Me.tpDokumenteSteuerung.Text = "Steuerung"
        Me.tpDokumenteSteuerung.UseVisualStyleBackColor = True
        '
        'scStamm__Positionen
        '
        Me.scStamm__Positionen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scStamm__Positionen.Location = New System.Drawing.Point(3, 28)
        Me.scStamm__Positionen.Name = "scStamm__Positionen"
        '
        'scStamm__Positionen.Panel1
        '
        Me.scStamm__Positionen.Panel1.Controls.Add(Me.gbStrgBuchungsstamm)
        Me.scStamm__Positionen.Panel1.Margin = New System.Windows.Forms.Padding(3)
        Me.scStamm__Positionen.Panel1.Padding = New System.Windows.Forms.Padding(3)
        '
        'scStamm__Positionen.Panel2
        '
        Me.scStamm__Positionen.Panel2.Controls.Add(Me.scPositionen__Datenanpassung)
        Me.scStamm__Positionen.Panel2.Margin = New System.Windows.Forms.Padding(3)
        Me.scStamm__Positionen.Size = New System.Drawing.Size(849, 499)
        Me.scStamm__Positionen.SplitterDistance = 285
        Me.scStamm__Positionen.TabIndex = 1
        Me.scStamm__Positionen.TabStop = False
        '
        'gbStrgBuchungsstamm
        '
        Me.gbStrgBuchungsstamm.Controls.Add(Me.chbPosSpalteDrucken)
        Me.gbStrgBuchungsstamm.Controls.Add(Me.cbSachbearbeiter)
        Me.gbStrgBuchungsstamm.Controls.Add(Me.lblSachbearbeiter)
        Me.gbStrgBuchungsstamm.Controls.Add(Me.cbSummenRabattart)
        Me.gbStrgBuchungsstamm.Controls.Add(Me.lblRabattArt)
        Me.gbStrgBuchungsstamm.Controls.Add(Me.chbSummenBild)
        Me.gbStrgBuchungsstamm.Controls.Add(Me.cbBuchungsStatus)
        Me.gbStrgBuchungsstamm.Controls.Add(Me.lblStatus)
        Me.gbStrgBuchungsstamm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbStrgBuchungsstamm.Location = New System.Drawing.Point(3, 3)
        Me.gbStrgBuchungsstamm.Name = "gbStrgBuchungsstamm"
        Me.gbStrgBuchungsstamm.Padding = New System.Windows.Forms.Padding(5)
        Me.gbStrgBuchungsstamm.Size = New System.Drawing.Size(279, 493)
        Me.gbStrgBuchungsstamm.TabIndex = 0
        Me.gbStrgBuchungsstamm.TabStop = False
        Me.gbStrgBuchungsstamm.Text = "Grunddaten"
        '
        'chbPosSpalteDrucken
        '
        Me.chbPosSpalteDrucken.AutoSize = True
        Me.chbPosSpalteDrucken.Enabled = False
        Me.chbPosSpalteDrucken.Location = New System.Drawing.Point(11, 165)
        Me.chbPosSpalteDrucken.Name = "chbPosSpalteDrucken"
        Me.chbPosSpalteDrucken.Size = New System.Drawing.Size(138, 17)
        Me.chbPosSpalteDrucken.TabIndex = 49
        Me.chbPosSpalteDrucken.Text = "Positionsspalte drucken"
        Me.chbPosSpalteDrucken.UseVisualStyleBackColor = True
        '
        'cbSachbearbeiter
        '
        Me.cbSachbearbeiter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbSachbearbeiter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSachbearbeiter.FormattingEnabled = True
        Me.cbSachbearbeiter.Location = New System.Drawing.Point(10, 229)
        Me.cbSachbearbeiter.Name = "cbSachbearbeiter"
        Me.cbSachbearbeiter.Size = New System.Drawing.Size(261, 21)
        Me.cbSachbearbeiter.TabIndex = 48
        '
        'lblSachbearbeiter
        '
        Me.lblSachbearbeiter.AutoSize = True
        Me.lblSachbearbeiter.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSachbearbeiter.Location = New System.Drawing.Point(11, 213)
        Me.lblSachbearbeiter.Name = "lblSachbearbeiter"
        Me.lblSachbearbeiter.Size = New System.Drawing.Size(96, 13)
        Me.lblSachbearbeiter.TabIndex = 47
        Me.lblSachbearbeiter.Text = "Sachbearbeiter(in)"
        '
        'cbSummenRabattart
        '
        Me.cbSummenRabattart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbSummenRabattart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSummenRabattart.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSummenRabattart.FormattingEnabled = True
        Me.cbSummenRabattart.Location = New System.Drawing.Point(10, 78)
        Me.cbSummenRabattart.Name = "cbSummenRabattart"
        Me.cbSummenRabattart.Size = New System.Drawing.Size(261, 22)
        Me.cbSummenRabattart.TabIndex = 44
        '
        'lblRabattArt
        '
        Me.lblRabattArt.AutoSize = True
        Me.lblRabattArt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRabattArt.Location = New System.Drawing.Point(11, 65)
        Me.lblRabattArt.Name = "lblRabattArt"
        Me.lblRabattArt.Size = New System.Drawing.Size(96, 13)
        Me.lblRabattArt.TabIndex = 45
        Me.lblRabattArt.Text = "Summenrabatt-Art"
        '
        'chbSummenBild
        '
        Me.chbSummenBild.AutoSize = True
        Me.chbSummenBild.Location = New System.Drawing.Point(11, 131)
        Me.chbSummenBild.Name = "chbSummenBild"
        Me.chbSummenBild.Size = New System.Drawing.Size(239, 17)
        Me.chbSummenBild.TabIndex = 43
        Me.chbSummenBild.Text = "Hauptgruppen-Summen  (Kumulieren der HG)"
        Me.chbSummenBild.UseVisualStyleBackColor = True
        '
        'cbBuchungsStatus
        '
        Me.cbBuchungsStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbBuchungsStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBuchungsStatus.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbBuchungsStatus.FormattingEnabled = True
        Me.cbBuchungsStatus.Location = New System.Drawing.Point(10, 35)
        Me.cbBuchungsStatus.Name = "cbBuchungsStatus"
        Me.cbBuchungsStatus.Size = New System.Drawing.Size(261, 22)
        Me.cbBuchungsStatus.TabIndex = 32
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(11, 22)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(38, 13)
        Me.lblStatus.TabIndex = 33
        Me.lblStatus.Text = "Status"
        '
        'scPositionen__Datenanpassung
        '
        Me.scPositionen__Datenanpassung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scPositionen__Datenanpassung.Location = New System.Drawing.Point(0, 0)
        Me.scPositionen__Datenanpassung.Name = "scPositionen__Datenanpassung"
        '
        'scPositionen__Datenanpassung.Panel1
        '
        Me.scPositionen__Datenanpassung.Panel1.Controls.Add(Me.gbStrgPositionen)
        Me.scPositionen__Datenanpassung.Panel1.Padding = New System.Windows.Forms.Padding(3)
        '
        'scPositionen__Datenanpassung.Panel2
        '
        Me.scPositionen__Datenanpassung.Panel2.Controls.Add(Me.gbMahnung)
        Me.scPositionen__Datenanpassung.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.scPositionen__Datenanpassung.Size = New System.Drawing.Size(560, 499)
        Me.scPositionen__Datenanpassung.SplitterDistance = 292
        Me.scPositionen__Datenanpassung.TabIndex = 0
        Me.scPositionen__Datenanpassung.TabStop = False
        '
        'gbStrgPositionen
        '
        Me.gbStrgPositionen.Controls.Add(Me.Panel3)
        Me.gbStrgPositionen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbStrgPositionen.Location = New System.Drawing.Point(3, 3)
        Me.gbStrgPositionen.Name = "gbStrgPositionen"
        Me.gbStrgPositionen.Padding = New System.Windows.Forms.Padding(5)
        Me.gbStrgPositionen.Size = New System.Drawing.Size(286, 493)
        Me.gbStrgPositionen.TabIndex = 1
        Me.gbStrgPositionen.TabStop = False
        Me.gbStrgPositionen.Text = "Positionen "
        '
        'Panel3
        '
        Me.Panel3.AutoScroll = True
        Me.Panel3.Controls.Add(Me.gbSpalteDrucken)
        Me.Panel3.Controls.Add(Me.chbDefPosMitHG)
        Me.Panel3.Controls.Add(Me.txbDefPosTZ)
        Me.Panel3.Controls.Add(Me.lblDefPosTZ)
        Me.Panel3.Controls.Add(Me.gbNumericAlpha)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(5, 18)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(276, 470)
        Me.Panel3.TabIndex = 0
        '
        'gbSpalteDrucken
        '
        Me.gbSpalteDrucken.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbSpalteDrucken.Controls.Add(Me.rbPosSpalteNein)
        Me.gbSpalteDrucken.Controls.Add(Me.rbPosSpalteJa)
        Me.gbSpalteDrucken.Location = New System.Drawing.Point(3, 365)
        Me.gbSpalteDrucken.Name = "gbSpalteDrucken"
        Me.gbSpalteDrucken.Size = New System.Drawing.Size(270, 66)
        Me.gbSpalteDrucken.TabIndex = 15
        Me.gbSpalteDrucken.TabStop = False
        Me.gbSpalteDrucken.Text = "Positionsspalte drucken"
        '
        'rbPosSpalteNein
        '
        Me.rbPosSpalteNein.AutoSize = True
        Me.rbPosSpalteNein.Location = New System.Drawing.Point(27, 42)
        Me.rbPosSpalteNein.Name = "rbPosSpalteNein"
        Me.rbPosSpalteNein.Size = New System.Drawing.Size(47, 17)
        Me.rbPosSpalteNein.TabIndex = 5
        Me.rbPosSpalteNein.Text = "Nein"
        Me.rbPosSpalteNein.UseVisualStyleBackColor = True
        '
        'rbPosSpalteJa
        '
        Me.rbPosSpalteJa.AutoSize = True
        Me.rbPosSpalteJa.Checked = True
        Me.rbPosSpalteJa.Location = New System.Drawing.Point(27, 19)
        Me.rbPosSpalteJa.Name = "rbPosSpalteJa"
        Me.rbPosSpalteJa.Size = New System.Drawing.Size(36, 17)
        Me.rbPosSpalteJa.TabIndex = 4
        Me.rbPosSpalteJa.TabStop = True
        Me.rbPosSpalteJa.Text = "Ja"
        Me.rbPosSpalteJa.UseVisualStyleBackColor = True
        '
        'chbDefPosMitHG
        '
        Me.chbDefPosMitHG.AutoSize = True
        Me.chbDefPosMitHG.Location = New System.Drawing.Point(3, 4)
        Me.chbDefPosMitHG.Name = "chbDefPosMitHG"
        Me.chbDefPosMitHG.Size = New System.Drawing.Size(173, 17)
        Me.chbDefPosMitHG.TabIndex = 40
        Me.chbDefPosMitHG.Text = "Buchungen mit Haupt-Gruppen"
        Me.chbDefPosMitHG.UseVisualStyleBackColor = True
        '
        'txbDefPosTZ
        '
        Me.txbDefPosTZ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbDefPosTZ.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbDefPosTZ.Location = New System.Drawing.Point(22, 43)
        Me.txbDefPosTZ.MaxLength = 1
        Me.txbDefPosTZ.Name = "txbDefPosTZ"
        Me.txbDefPosTZ.Size = New System.Drawing.Size(251, 22)
        Me.txbDefPosTZ.TabIndex = 44
        '
        'lblDefPosTZ
        '
        Me.lblDefPosTZ.AutoSize = True
        Me.lblDefPosTZ.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDefPosTZ.Location = New System.Drawing.Point(23, 28)
        Me.lblDefPosTZ.Name = "lblDefPosTZ"
        Me.lblDefPosTZ.Size = New System.Drawing.Size(198, 13)
        Me.lblDefPosTZ.TabIndex = 38
        Me.lblDefPosTZ.Text = "Trennzeichen zwischen HG und Pos.-Nr."
        '
        'gbNumericAlpha
        '
        Me.gbNumericAlpha.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbNumericAlpha.Controls.Add(Me.txbDefPosStartwert)
        Me.gbNumericAlpha.Controls.Add(Me.lblStartwert)
        Me.gbNumericAlpha.Controls.Add(Me.chbDefPosLeadingZero)
        Me.gbNumericAlpha.Controls.Add(Me.rbAlpha)
        Me.gbNumericAlpha.Controls.Add(Me.chbDefPosCapitalsOnly)
        Me.gbNumericAlpha.Controls.Add(Me.rbNumerisch)
        Me.gbNumericAlpha.Controls.Add(Me.chbDefPosAutoNum)
        Me.gbNumericAlpha.Controls.Add(Me.cbDefPosStellen)
        Me.gbNumericAlpha.Controls.Add(Me.lblPosStellen)
        Me.gbNumericAlpha.Controls.Add(Me.lblDefPosStufung)
        Me.gbNumericAlpha.Controls.Add(Me.cbDefPosStufung)
        Me.gbNumericAlpha.Location = New System.Drawing.Point(3, 73)
        Me.gbNumericAlpha.Name = "gbNumericAlpha"
        Me.gbNumericAlpha.Size = New System.Drawing.Size(270, 276)
        Me.gbNumericAlpha.TabIndex = 45
        Me.gbNumericAlpha.TabStop = False
        Me.gbNumericAlpha.Text = "Aufbau Positions-Nummer"
        '
        'txbDefPosStartwert
        '
        Me.txbDefPosStartwert.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbDefPosStartwert.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbDefPosStartwert.Location = New System.Drawing.Point(31, 194)
        Me.txbDefPosStartwert.MaxLength = 3
        Me.txbDefPosStartwert.Name = "txbDefPosStartwert"
        Me.txbDefPosStartwert.Size = New System.Drawing.Size(232, 22)
        Me.txbDefPosStartwert.TabIndex = 48
        '
        'lblStartwert
        '
        Me.lblStartwert.AutoSize = True
        Me.lblStartwert.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartwert.Location = New System.Drawing.Point(31, 178)
        Me.lblStartwert.Name = "lblStartwert"
        Me.lblStartwert.Size = New System.Drawing.Size(179, 13)
        Me.lblStartwert.TabIndex = 47
        Me.lblStartwert.Text = "Startwert bei autom. Nummerierung"
        '
        'chbDefPosLeadingZero
        '
        Me.chbDefPosLeadingZero.AutoSize = True
        Me.chbDefPosLeadingZero.Location = New System.Drawing.Point(31, 88)
        Me.chbDefPosLeadingZero.Name = "chbDefPosLeadingZero"
        Me.chbDefPosLeadingZero.Size = New System.Drawing.Size(104, 17)
        Me.chbDefPosLeadingZero.TabIndex = 45
        Me.chbDefPosLeadingZero.Text = "Führende Nullen"
        Me.chbDefPosLeadingZero.UseVisualStyleBackColor = True
        '
        'rbAlpha
        '
        Me.rbAlpha.AutoSize = True
        Me.rbAlpha.Location = New System.Drawing.Point(13, 230)
        Me.rbAlpha.Name = "rbAlpha"
        Me.rbAlpha.Size = New System.Drawing.Size(194, 17)
        Me.rbAlpha.TabIndex = 44
        Me.rbAlpha.TabStop = True
        Me.rbAlpha.Text = "Alphanumerische Positionsnummern"
        Me.rbAlpha.UseVisualStyleBackColor = True
        '
        'chbDefPosCapitalsOnly
        '
        Me.chbDefPosCapitalsOnly.AutoSize = True
        Me.chbDefPosCapitalsOnly.Location = New System.Drawing.Point(31, 254)
        Me.chbDefPosCapitalsOnly.Name = "chbDefPosCapitalsOnly"
        Me.chbDefPosCapitalsOnly.Size = New System.Drawing.Size(179, 17)
        Me.chbDefPosCapitalsOnly.TabIndex = 42
        Me.chbDefPosCapitalsOnly.Text = "Ausschließlich Groß-Buchstaben"
        Me.chbDefPosCapitalsOnly.UseVisualStyleBackColor = True
        '
        'rbNumerisch
        '
        Me.rbNumerisch.AutoSize = True
        Me.rbNumerisch.Location = New System.Drawing.Point(13, 63)
        Me.rbNumerisch.Name = "rbNumerisch"
        Me.rbNumerisch.Size = New System.Drawing.Size(169, 17)
        Me.rbNumerisch.TabIndex = 0
        Me.rbNumerisch.TabStop = True
        Me.rbNumerisch.Text = "Numerische Positionsnummern"
        Me.rbNumerisch.UseVisualStyleBackColor = True
        '
        'chbDefPosAutoNum
        '
        Me.chbDefPosAutoNum.AutoSize = True
        Me.chbDefPosAutoNum.Location = New System.Drawing.Point(31, 113)
        Me.chbDefPosAutoNum.Name = "chbDefPosAutoNum"
        Me.chbDefPosAutoNum.Size = New System.Drawing.Size(177, 17)
        Me.chbDefPosAutoNum.TabIndex = 43
        Me.chbDefPosAutoNum.Text = "Automatische Nummernvergabe"
        Me.chbDefPosAutoNum.UseVisualStyleBackColor = True
        '
        'cbDefPosStellen
        '
        Me.cbDefPosStellen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbDefPosStellen.DisplayMember = "2,3"
        Me.cbDefPosStellen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDefPosStellen.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbDefPosStellen.FormattingEnabled = True
        Me.cbDefPosStellen.Items.AddRange(New Object() {"2", "3"})
        Me.cbDefPosStellen.Location = New System.Drawing.Point(13, 35)
        Me.cbDefPosStellen.MaxLength = 1
        Me.cbDefPosStellen.Name = "cbDefPosStellen"
        Me.cbDefPosStellen.Size = New System.Drawing.Size(252, 22)
        Me.cbDefPosStellen.TabIndex = 36
        Me.cbDefPosStellen.ValueMember = "2,3"
        '
        'lblPosStellen
        '
        Me.lblPosStellen.AutoSize = True
        Me.lblPosStellen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPosStellen.Location = New System.Drawing.Point(13, 22)
        Me.lblPosStellen.Name = "lblPosStellen"
        Me.lblPosStellen.Size = New System.Drawing.Size(170, 13)
        Me.lblPosStellen.TabIndex = 37
        Me.lblPosStellen.Text = "Max. Anzahl Stellen (Num / Alpha)"
        '
        'lblDefPosStufung
        '
        Me.lblDefPosStufung.AutoSize = True
        Me.lblDefPosStufung.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDefPosStufung.Location = New System.Drawing.Point(31, 136)
        Me.lblDefPosStufung.Name = "lblDefPosStufung"
        Me.lblDefPosStufung.Size = New System.Drawing.Size(134, 13)
        Me.lblDefPosStufung.TabIndex = 35
        Me.lblDefPosStufung.Text = "Stufung Positionsnummern"
        '
        'cbDefPosStufung
        '
        Me.cbDefPosStufung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbDefPosStufung.DisplayMember = "1,2,5,10"
        Me.cbDefPosStufung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDefPosStufung.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbDefPosStufung.FormattingEnabled = True
        Me.cbDefPosStufung.Items.AddRange(New Object() {"1", "2", "5", "10", "20", "50", "100"})
        Me.cbDefPosStufung.Location = New System.Drawing.Point(31, 151)
        Me.cbDefPosStufung.Name = "cbDefPosStufung"
        Me.cbDefPosStufung.Size = New System.Drawing.Size(234, 22)
        Me.cbDefPosStufung.TabIndex = 34
        Me.cbDefPosStufung.ValueMember = "1,2,5,10"
        '
        'gbMahnung
        '
        Me.gbMahnung.Controls.Add(Me.nupZahlungsfrist)
        Me.gbMahnung.Controls.Add(Me.lblZahlungsfristr)
        Me.gbMahnung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbMahnung.Location = New System.Drawing.Point(3, 3)
        Me.gbMahnung.Name = "gbMahnung"
        Me.gbMahnung.Padding = New System.Windows.Forms.Padding(5)
        Me.gbMahnung.Size = New System.Drawing.Size(258, 493)
        Me.gbMahnung.TabIndex = 0
        Me.gbMahnung.TabStop = False
        Me.gbMahnung.Text = "Mahnung"
        '
        'nupZahlungsfrist
        '
        Me.nupZahlungsfrist.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nupZahlungsfrist.Location = New System.Drawing.Point(8, 39)
        Me.nupZahlungsfrist.Name = "nupZahlungsfrist"
        Me.nupZahlungsfrist.Size = New System.Drawing.Size(247, 20)
        Me.nupZahlungsfrist.TabIndex = 1
        Me.nupZahlungsfrist.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'lblZahlungsfristr
        '
        Me.lblZahlungsfristr.AutoSize = True
        Me.lblZahlungsfristr.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZahlungsfristr.Location = New System.Drawing.Point(7, 23)
        Me.lblZahlungsfristr.Name = "lblZahlungsfristr"
        Me.lblZahlungsfristr.Size = New System.Drawing.Size(113, 13)
        Me.lblZahlungsfristr.TabIndex = 33
        Me.lblZahlungsfristr.Text = "Zahlungsfrist in Tagen"
        '
        'panDokumenteSteuerung
        '
        Me.panDokumenteSteuerung.Dock = System.Windows.Forms.DockStyle.Top
        Me.panDokumenteSteuerung.Location = New System.Drawing.Point(3, 3)
        Me.panDokumenteSteuerung.Name = "panDokumenteSteuerung"
        Me.panDokumenteSteuerung.Size = New System.Drawing.Size(849, 25)
        Me.panDokumenteSteuerung.TabIndex = 0
        '
        'tpFENBETO
        '
        Me.tpFENBETO.Controls.Add(Me.scFENBETO)
        Me.tpFENBETO.Controls.Add(Me.panKopfFENBETO)
        Me.tpFENBETO.Location = New System.Drawing.Point(4, 22)
        Me.tpFENBETO.Name = "tpFENBETO"
        Me.tpFENBETO.Size = New System.Drawing.Size(869, 562)
        Me.tpFENBETO.TabIndex = 4
        Me.tpFENBETO.Text = "FENBETO"
        Me.tpFENBETO.UseVisualStyleBackColor = True
        '
        'scFENBETO
        '
        Me.scFENBETO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scFENBETO.Location = New System.Drawing.Point(0, 25)
        Me.scFENBETO.Name = "scFENBETO"
        '
        'scFENBETO.Panel1
        '
        Me.scFENBETO.Panel1.Controls.Add(Me.gbFENBETO)
        '
        'scFENBETO.Panel2
        '
        Me.scFENBETO.Panel2.Controls.Add(Me.gbFENBETODetails)
        Me.scFENBETO.Size = New System.Drawing.Size(869, 537)
        Me.scFENBETO.SplitterDistance = 443
        Me.scFENBETO.TabIndex = 1
        Me.scFENBETO.TabStop = False
        '
        'gbFENBETO
        '
        Me.gbFENBETO.Controls.Add(Me.dgvFENBETO)
        Me.gbFENBETO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbFENBETO.Location = New System.Drawing.Point(0, 0)
        Me.gbFENBETO.Name = "gbFENBETO"
        Me.gbFENBETO.Padding = New System.Windows.Forms.Padding(5)
        Me.gbFENBETO.Size = New System.Drawing.Size(443, 537)
        Me.gbFENBETO.TabIndex = 0
        Me.gbFENBETO.TabStop = False
        Me.gbFENBETO.Text = "FENBETO-Basis"
        '
        'dgvFENBETO
        '
        Me.dgvFENBETO.AllowUserToAddRows = False
        Me.dgvFENBETO.AllowUserToDeleteRows = False
        Me.dgvFENBETO.AllowUserToOrderColumns = True
        Me.dgvFENBETO.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        Me.dgvFENBETO.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFENBETO.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FENBETOIdent, Me.FENBETONummer, Me.Bezeichnung, Me.HauptGruppe, Me.GlobalFENBETO, Me.Sperre})
        Me.dgvFENBETO.ContextMenuStrip = Me.cmstFENBETOEinstellungen
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvFENBETO.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvFENBETO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFENBETO.Location = New System.Drawing.Point(5, 18)
        Me.dgvFENBETO.Name = "dgvFENBETO"
        Me.dgvFENBETO.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvFENBETO.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvFENBETO.RowHeadersVisible = False
        Me.dgvFENBETO.Size = New System.Drawing.Size(433, 514)
        Me.dgvFENBETO.TabIndex = 0
        '
        'FENBETOIdent
        '
        Me.FENBETOIdent.DataPropertyName = "FENBETOIdent"
        Me.FENBETOIdent.HeaderText = "FENBETOIdent"
        Me.FENBETOIdent.Name = "FENBETOIdent"
        Me.FENBETOIdent.ReadOnly = True
        Me.FENBETOIdent.Visible = False
        '
        'FENBETONummer
        '
        Me.FENBETONummer.DataPropertyName = "FENBETONummer"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.FENBETONummer.DefaultCellStyle = DataGridViewCellStyle4
        Me.FENBETONummer.HeaderText = "FENBETO Kennung"
        Me.FENBETONummer.MinimumWidth = 50
        Me.FENBETONummer.Name = "FENBETONummer"
        Me.FENBETONummer.ReadOnly = True
        Me.FENBETONummer.Width = 50
        '
        'Bezeichnung
        '
        Me.Bezeichnung.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Bezeichnung.DataPropertyName = "Bezeichnung"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.Bezeichnung.DefaultCellStyle = DataGridViewCellStyle5
        Me.Bezeichnung.HeaderText = "Bezeichnung"
        Me.Bezeichnung.Name = "Bezeichnung"
        Me.Bezeichnung.ReadOnly = True
        '
        'HauptGruppe
        '
        Me.HauptGruppe.DataPropertyName = "HauptGruppe"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.HauptGruppe.DefaultCellStyle = DataGridViewCellStyle6
        Me.HauptGruppe.HeaderText = "Gruppe"
        Me.HauptGruppe.MinimumWidth = 50
        Me.HauptGruppe.Name = "HauptGruppe"
        Me.HauptGruppe.ReadOnly = True
        Me.HauptGruppe.Width = 50
        '
        'GlobalFENBETO
        '
        Me.GlobalFENBETO.DataPropertyName = "GlobalFENBETO"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle9.NullValue = False
        Me.GlobalFENBETO.DefaultCellStyle = DataGridViewCellStyle9
        Me.GlobalFENBETO.HeaderText = "Globale FENBETO"
        Me.GlobalFENBETO.Name = "GlobalFENBETO"
        Me.GlobalFENBETO.ReadOnly = True
        Me.GlobalFENBETO.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GlobalFENBETO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.GlobalFENBETO.Visible = False
        '
        'Sperre
        '
        Me.Sperre.DataPropertyName = "Sperre"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle10.NullValue = False
        Me.Sperre.DefaultCellStyle = DataGridViewCellStyle10
        Me.Sperre.HeaderText = "Sperre"
        Me.Sperre.Name = "Sperre"
        Me.Sperre.ReadOnly = True
        Me.Sperre.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Sperre.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Sperre.Width = 50
        '
        'cmstFENBETOEinstellungen
        '
        Me.cmstFENBETOEinstellungen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstFENBETOEinstellungen_miNeu, Me.cmstFENBETOEinstellungen_miBearbeiten, Me.cmstFENBETOEinstellungen_miKopieren, Me.cmstFENBETOEinstellungen_miLoeschen})
        Me.cmstFENBETOEinstellungen.Name = "cmstDaten"
        Me.cmstFENBETOEinstellungen.Size = New System.Drawing.Size(168, 92)
        '
        'cmstFENBETOEinstellungen_miNeu
        '
        Me.cmstFENBETOEinstellungen_miNeu.Image = My.Resources.Resources.Neu2
        Me.cmstFENBETOEinstellungen_miNeu.Name = "cmstFENBETOEinstellungen_miNeu"
        Me.cmstFENBETOEinstellungen_miNeu.ShortcutKeyDisplayString = ""
        Me.cmstFENBETOEinstellungen_miNeu.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.cmstFENBETOEinstellungen_miNeu.Size = New System.Drawing.Size(167, 22)
        Me.cmstFENBETOEinstellungen_miNeu.Text = "&Neu"
        Me.cmstFENBETOEinstellungen_miNeu.ToolTipText = "Anlegen eines neuen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Stammsatzes"
        '
        'cmstFENBETOEinstellungen_miBearbeiten
        '
        Me.cmstFENBETOEinstellungen_miBearbeiten.Name = "cmstFENBETOEinstellungen_miBearbeiten"
        Me.cmstFENBETOEinstellungen_miBearbeiten.ShortcutKeyDisplayString = ""
        Me.cmstFENBETOEinstellungen_miBearbeiten.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.cmstFENBETOEinstellungen_miBearbeiten.Size = New System.Drawing.Size(167, 22)
        Me.cmstFENBETOEinstellungen_miBearbeiten.Text = "&Bearbeiten"
        Me.cmstFENBETOEinstellungen_miBearbeiten.ToolTipText = "Bearbeiten des Stammsatzes"
        '
        'cmstFENBETOEinstellungen_miKopieren
        '
        Me.cmstFENBETOEinstellungen_miKopieren.Enabled = False
        Me.cmstFENBETOEinstellungen_miKopieren.Name = "cmstFENBETOEinstellungen_miKopieren"
        Me.cmstFENBETOEinstellungen_miKopieren.ShortcutKeyDisplayString = ""
        Me.cmstFENBETOEinstellungen_miKopieren.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.cmstFENBETOEinstellungen_miKopieren.Size = New System.Drawing.Size(167, 22)
        Me.cmstFENBETOEinstellungen_miKopieren.Text = "&Kopieren"
        Me.cmstFENBETOEinstellungen_miKopieren.ToolTipText = "Stammsatz kopieren und " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "gleichzeitig bearbeiten"
        '
        'cmstFENBETOEinstellungen_miLoeschen
        '
        Me.cmstFENBETOEinstellungen_miLoeschen.Name = "cmstFENBETOEinstellungen_miLoeschen"
        Me.cmstFENBETOEinstellungen_miLoeschen.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.cmstFENBETOEinstellungen_miLoeschen.Size = New System.Drawing.Size(167, 22)
        Me.cmstFENBETOEinstellungen_miLoeschen.Text = "&Löschen"
        '
        'gbFENBETODetails
        '
        Me.gbFENBETODetails.Controls.Add(Me.dgvFENBETODetails)
        Me.gbFENBETODetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbFENBETODetails.Location = New System.Drawing.Point(0, 0)
        Me.gbFENBETODetails.Name = "gbFENBETODetails"
        Me.gbFENBETODetails.Padding = New System.Windows.Forms.Padding(5)
        Me.gbFENBETODetails.Size = New System.Drawing.Size(422, 537)
        Me.gbFENBETODetails.TabIndex = 0
        Me.gbFENBETODetails.TabStop = False
        Me.gbFENBETODetails.Text = "FENBETO-Details (Merkmale)"
        '
        'dgvFENBETODetails
        '
        Me.dgvFENBETODetails.AllowUserToAddRows = False
        Me.dgvFENBETODetails.AllowUserToDeleteRows = False
        Me.dgvFENBETODetails.AllowUserToOrderColumns = True
        Me.dgvFENBETODetails.AllowUserToResizeRows = False
        Me.dgvFENBETODetails.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        Me.dgvFENBETODetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFENBETODetails.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DT_FENBETOMerkmalNummer, Me.DT_LabelText, Me.DT_BoxTyp, Me.DT_AnzeigeDC, Me.DT_Sperre, Me.DT_SRF, Me.DT_FENBETOMerkmalIdent, Me.DT_FENBETOIdent})
        Me.dgvFENBETODetails.ContextMenuStrip = Me.cmstFENBETOEinstellungenDetails
        Me.dgvFENBETODetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFENBETODetails.Location = New System.Drawing.Point(5, 18)
        Me.dgvFENBETODetails.Name = "dgvFENBETODetails"
        Me.dgvFENBETODetails.ReadOnly = True
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvFENBETODetails.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.dgvFENBETODetails.RowHeadersVisible = False
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvFENBETODetails.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me.dgvFENBETODetails.Size = New System.Drawing.Size(412, 514)
    End Sub

End Class
