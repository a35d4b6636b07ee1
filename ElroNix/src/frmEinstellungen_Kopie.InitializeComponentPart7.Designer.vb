Partial Public Class frmEinstellungen_Kopie
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        'cbSkontoBasis
        '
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
        Me.tpBuchungen.Size = New System.Drawing.Size(869, 560)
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
        Me.tcDokumente.Size = New System.Drawing.Size(863, 554)
        Me.tcDokumente.TabIndex = 0
        '
        'tpDokumenteSteuerung
        '
        Me.tpDokumenteSteuerung.Controls.Add(Me.scStamm__Positionen)
        Me.tpDokumenteSteuerung.Controls.Add(Me.panDokumenteSteuerung)
        Me.tpDokumenteSteuerung.Location = New System.Drawing.Point(4, 22)
        Me.tpDokumenteSteuerung.Name = "tpDokumenteSteuerung"
        Me.tpDokumenteSteuerung.Padding = New System.Windows.Forms.Padding(3)
        Me.tpDokumenteSteuerung.Size = New System.Drawing.Size(855, 528)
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
        Me.scStamm__Positionen.Size = New System.Drawing.Size(849, 497)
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
        Me.gbStrgBuchungsstamm.Size = New System.Drawing.Size(279, 491)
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
        Me.scPositionen__Datenanpassung.Panel2.Controls.Add(Me.gbDokumentensteuerung)
        Me.scPositionen__Datenanpassung.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.scPositionen__Datenanpassung.Size = New System.Drawing.Size(560, 497)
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
        Me.gbStrgPositionen.Size = New System.Drawing.Size(286, 491)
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
        Me.Panel3.Size = New System.Drawing.Size(276, 468)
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
        'gbDokumentensteuerung
        '
        Me.gbDokumentensteuerung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbDokumentensteuerung.Location = New System.Drawing.Point(3, 3)
        Me.gbDokumentensteuerung.Name = "gbDokumentensteuerung"
        Me.gbDokumentensteuerung.Padding = New System.Windows.Forms.Padding(5)
        Me.gbDokumentensteuerung.Size = New System.Drawing.Size(258, 491)
        Me.gbDokumentensteuerung.TabIndex = 0
        Me.gbDokumentensteuerung.TabStop = False
        Me.gbDokumentensteuerung.Text = "Dokumenten-Steuerung"
        Me.gbDokumentensteuerung.Visible = False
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
        Me.tpFENBETO.Size = New System.Drawing.Size(869, 560)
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
        Me.scFENBETO.Size = New System.Drawing.Size(869, 535)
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
        Me.gbFENBETO.Size = New System.Drawing.Size(443, 535)
        Me.gbFENBETO.TabIndex = 0
        Me.gbFENBETO.TabStop = False
        Me.gbFENBETO.Text = "FENBETO-Basis"
        '
        'dgvFENBETO
        '
        Me.dgvFENBETO.AllowUserToAddRows = False
        Me.dgvFENBETO.AllowUserToDeleteRows = False
        Me.dgvFENBETO.AllowUserToOrderColumns = True
        Me.dgvFENBETO.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFENBETO.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FENBETOIdent, Me.FENBETONummer, Me.Bezeichnung, Me.HauptGruppe, Me.GlobalFENBETO, Me.Sperre})
        Me.dgvFENBETO.ContextMenuStrip = Me.cmstFENBETOEinstellungen
        Me.dgvFENBETO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFENBETO.Location = New System.Drawing.Point(5, 18)
        Me.dgvFENBETO.Name = "dgvFENBETO"
        Me.dgvFENBETO.ReadOnly = True
        Me.dgvFENBETO.RowHeadersVisible = False
        Me.dgvFENBETO.Size = New System.Drawing.Size(433, 512)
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
        Me.FENBETONummer.HeaderText = "FENBETO Kennung"
        Me.FENBETONummer.Name = "FENBETONummer"
        Me.FENBETONummer.ReadOnly = True
        '
        'Bezeichnung
        '
        Me.Bezeichnung.DataPropertyName = "Bezeichnung"
        Me.Bezeichnung.HeaderText = "Bezeichnung"
        Me.Bezeichnung.Name = "Bezeichnung"
        Me.Bezeichnung.ReadOnly = True
        '
        'HauptGruppe
        '
        Me.HauptGruppe.DataPropertyName = "HauptGruppe"
        Me.HauptGruppe.HeaderText = "Gruppe"
        Me.HauptGruppe.Name = "HauptGruppe"
        Me.HauptGruppe.ReadOnly = True
        '
        'GlobalFENBETO
        '
        Me.GlobalFENBETO.DataPropertyName = "GlobalFENBETO"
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
        Me.Sperre.HeaderText = "Gesperrt"
        Me.Sperre.Name = "Sperre"
        Me.Sperre.ReadOnly = True
        Me.Sperre.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Sperre.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'cmstFENBETOEinstellungen
        '
        Me.cmstFENBETOEinstellungen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstFENBETOEinstellungen_miNeu, Me.cmstFENBETOEinstellungen_miBearbeiten, Me.cmstFENBETOEinstellungen_miKopieren, Me.cmstFENBETOEinstellungen_miLoeschen})
        Me.cmstFENBETOEinstellungen.Name = "cmstDaten"
        Me.cmstFENBETOEinstellungen.Size = New System.Drawing.Size(168, 92)
        '
        'cmstFENBETOEinstellungen_miNeu
        '
        Me.cmstFENBETOEinstellungen_miNeu.Image = Global.ElroNix.My.Resources.Resources.Neu2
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
        Me.gbFENBETODetails.Size = New System.Drawing.Size(422, 535)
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
        Me.dgvFENBETODetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFENBETODetails.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DT_FENBETOMerkmalNummer, Me.DT_LabelText, Me.DT_BoxTyp, Me.DT_AnzeigeDC, Me.DT_Sperre, Me.DT_SRF, Me.DT_FENBETOMerkmalIdent, Me.DT_FENBETOIdent})
        Me.dgvFENBETODetails.ContextMenuStrip = Me.cmstFENBETOEinstellungenDetails
        Me.dgvFENBETODetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFENBETODetails.Location = New System.Drawing.Point(5, 18)
        Me.dgvFENBETODetails.Name = "dgvFENBETODetails"
        Me.dgvFENBETODetails.ReadOnly = True
        Me.dgvFENBETODetails.RowHeadersVisible = False
        Me.dgvFENBETODetails.Size = New System.Drawing.Size(412, 512)
        Me.dgvFENBETODetails.TabIndex = 0
        '
        'DT_FENBETOMerkmalNummer
        '
        Me.DT_FENBETOMerkmalNummer.DataPropertyName = "FENBETOMerkmalNummer"
        Me.DT_FENBETOMerkmalNummer.HeaderText = "Merkmal Nr."
        Me.DT_FENBETOMerkmalNummer.Name = "DT_FENBETOMerkmalNummer"
        Me.DT_FENBETOMerkmalNummer.ReadOnly = True
        '
        'DT_LabelText
        '
        Me.DT_LabelText.DataPropertyName = "LabelText"
        Me.DT_LabelText.HeaderText = "Beschreibung des Merkmales"
        Me.DT_LabelText.Name = "DT_LabelText"
        Me.DT_LabelText.ReadOnly = True
        '
        'DT_BoxTyp
        '
        Me.DT_BoxTyp.DataPropertyName = "BoxTyp"
        Me.DT_BoxTyp.HeaderText = "Feld (Box)-Typ"
        Me.DT_BoxTyp.Name = "DT_BoxTyp"
        Me.DT_BoxTyp.ReadOnly = True
        '
        'DT_AnzeigeDC
        '
        Me.DT_AnzeigeDC.DataPropertyName = "AnzeigeDC"
        Me.DT_AnzeigeDC.HeaderText = "Anzeige in DatenCenter"
        Me.DT_AnzeigeDC.Name = "DT_AnzeigeDC"
        Me.DT_AnzeigeDC.ReadOnly = True
        Me.DT_AnzeigeDC.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DT_AnzeigeDC.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'DT_Sperre
        '
        Me.DT_Sperre.DataPropertyName = "Sperre"
        Me.DT_Sperre.HeaderText = "Gesperrt"
        Me.DT_Sperre.Name = "DT_Sperre"
        Me.DT_Sperre.ReadOnly = True
        Me.DT_Sperre.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DT_Sperre.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'DT_SRF
        '
        Me.DT_SRF.DataPropertyName = "SRF"
        Me.DT_SRF.HeaderText = "SRF"
        Me.DT_SRF.Name = "DT_SRF"
        Me.DT_SRF.ReadOnly = True
        Me.DT_SRF.Visible = False
        '
        'DT_FENBETOMerkmalIdent
        '
        Me.DT_FENBETOMerkmalIdent.DataPropertyName = "FENBETOMerkmalIdent"
        Me.DT_FENBETOMerkmalIdent.HeaderText = "FENBETOMerkmal--Ident"
        Me.DT_FENBETOMerkmalIdent.Name = "DT_FENBETOMerkmalIdent"
        Me.DT_FENBETOMerkmalIdent.ReadOnly = True
        Me.DT_FENBETOMerkmalIdent.Visible = False
        '
        'DT_FENBETOIdent
        '
        Me.DT_FENBETOIdent.DataPropertyName = "FENBETOIdent"
        Me.DT_FENBETOIdent.HeaderText = "FENBETOIdent"
        Me.DT_FENBETOIdent.Name = "DT_FENBETOIdent"
        Me.DT_FENBETOIdent.ReadOnly = True
        Me.DT_FENBETOIdent.Visible = False
        '
        'cmstFENBETOEinstellungenDetails
        '
        Me.cmstFENBETOEinstellungenDetails.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstFENBETOEinstellungenDetails_miNeu, Me.cmstFENBETOEinstellungenDetails_miBearbeiten, Me.cmstFENBETOEinstellungenDetails_miKopieren, Me.cmstFENBETOEinstellungenDetails_miLoeschen})
        Me.cmstFENBETOEinstellungenDetails.Name = "cmstDaten"
        Me.cmstFENBETOEinstellungenDetails.Size = New System.Drawing.Size(168, 92)
        '
        'cmstFENBETOEinstellungenDetails_miNeu
        '
        Me.cmstFENBETOEinstellungenDetails_miNeu.Image = Global.ElroNix.My.Resources.Resources.Neu2
        Me.cmstFENBETOEinstellungenDetails_miNeu.Name = "cmstFENBETOEinstellungenDetails_miNeu"
        Me.cmstFENBETOEinstellungenDetails_miNeu.ShortcutKeyDisplayString = ""
        Me.cmstFENBETOEinstellungenDetails_miNeu.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.cmstFENBETOEinstellungenDetails_miNeu.Size = New System.Drawing.Size(167, 22)
        Me.cmstFENBETOEinstellungenDetails_miNeu.Text = "&Neu"
        Me.cmstFENBETOEinstellungenDetails_miNeu.ToolTipText = "Anlegen eines neuen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Stammsatzes"
        '
        'cmstFENBETOEinstellungenDetails_miBearbeiten
        '
        Me.cmstFENBETOEinstellungenDetails_miBearbeiten.Name = "cmstFENBETOEinstellungenDetails_miBearbeiten"
        Me.cmstFENBETOEinstellungenDetails_miBearbeiten.ShortcutKeyDisplayString = ""
        Me.cmstFENBETOEinstellungenDetails_miBearbeiten.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.cmstFENBETOEinstellungenDetails_miBearbeiten.Size = New System.Drawing.Size(167, 22)
        Me.cmstFENBETOEinstellungenDetails_miBearbeiten.Text = "&Bearbeiten"
        Me.cmstFENBETOEinstellungenDetails_miBearbeiten.ToolTipText = "Bearbeiten des Stammsatzes"
        '
        'cmstFENBETOEinstellungenDetails_miKopieren
        '
        Me.cmstFENBETOEinstellungenDetails_miKopieren.Name = "cmstFENBETOEinstellungenDetails_miKopieren"
        Me.cmstFENBETOEinstellungenDetails_miKopieren.ShortcutKeyDisplayString = ""
        Me.cmstFENBETOEinstellungenDetails_miKopieren.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.cmstFENBETOEinstellungenDetails_miKopieren.Size = New System.Drawing.Size(167, 22)
        Me.cmstFENBETOEinstellungenDetails_miKopieren.Text = "&Kopieren"
        Me.cmstFENBETOEinstellungenDetails_miKopieren.ToolTipText = "Stammsatz kopieren und " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "gleichzeitig bearbeiten"
        '
        'cmstFENBETOEinstellungenDetails_miLoeschen
        '
        Me.cmstFENBETOEinstellungenDetails_miLoeschen.Name = "cmstFENBETOEinstellungenDetails_miLoeschen"
        Me.cmstFENBETOEinstellungenDetails_miLoeschen.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.cmstFENBETOEinstellungenDetails_miLoeschen.Size = New System.Drawing.Size(167, 22)
        Me.cmstFENBETOEinstellungenDetails_miLoeschen.Text = "&Löschen"
        '
        'panKopfFENBETO
        '
        Me.panKopfFENBETO.Dock = System.Windows.Forms.DockStyle.Top
        Me.panKopfFENBETO.Location = New System.Drawing.Point(0, 0)
        Me.panKopfFENBETO.Name = "panKopfFENBETO"
        Me.panKopfFENBETO.Size = New System.Drawing.Size(869, 25)
        Me.panKopfFENBETO.TabIndex = 0
        Me.panKopfFENBETO.Visible = False
        '
        'tpDrucken
        '
        Me.tpDrucken.Controls.Add(Me.tcDrucken)
        Me.tpDrucken.Controls.Add(Me.Panel2)
        Me.tpDrucken.Location = New System.Drawing.Point(4, 22)
        Me.tpDrucken.Name = "tpDrucken"
        Me.tpDrucken.Size = New System.Drawing.Size(869, 560)
        Me.tpDrucken.TabIndex = 5
        Me.tpDrucken.Text = "Dokumentengestaltung"
        Me.tpDrucken.UseVisualStyleBackColor = True
        '
        'tcDrucken
        '
        Me.tcDrucken.Controls.Add(Me.tpAllgDruckSteuerung)
        Me.tcDrucken.Controls.Add(Me.tpInterneGrafik)
        Me.tcDrucken.Controls.Add(Me.tpExterneGrafik)
        Me.tcDrucken.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcDrucken.Location = New System.Drawing.Point(0, 25)
        Me.tcDrucken.Name = "tcDrucken"
        Me.tcDrucken.SelectedIndex = 0
        Me.tcDrucken.Size = New System.Drawing.Size(869, 535)
        Me.tcDrucken.TabIndex = 2
        '
        'tpAllgDruckSteuerung
        '
        Me.tpAllgDruckSteuerung.Controls.Add(Me.scSteuerung__Grafiken)
        Me.tpAllgDruckSteuerung.Location = New System.Drawing.Point(4, 22)
        Me.tpAllgDruckSteuerung.Name = "tpAllgDruckSteuerung"
        Me.tpAllgDruckSteuerung.Padding = New System.Windows.Forms.Padding(3)
        Me.tpAllgDruckSteuerung.Size = New System.Drawing.Size(861, 509)
        Me.tpAllgDruckSteuerung.TabIndex = 2
        Me.tpAllgDruckSteuerung.Text = "Steuerung"
        Me.tpAllgDruckSteuerung.UseVisualStyleBackColor = True
        '
        'scSteuerung__Grafiken
        '
        Me.scSteuerung__Grafiken.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scSteuerung__Grafiken.Location = New System.Drawing.Point(3, 3)
        Me.scSteuerung__Grafiken.Name = "scSteuerung__Grafiken"
        '
        'scSteuerung__Grafiken.Panel1
        '
        Me.scSteuerung__Grafiken.Panel1.Controls.Add(Me.gbSteuerung)
        Me.scSteuerung__Grafiken.Panel1.Margin = New System.Windows.Forms.Padding(3)
        Me.scSteuerung__Grafiken.Panel1.Padding = New System.Windows.Forms.Padding(5)
        '
        'scSteuerung__Grafiken.Panel2
        '
        Me.scSteuerung__Grafiken.Panel2.Controls.Add(Me.scStrgGrafiken__Drucken)
        Me.scSteuerung__Grafiken.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.scSteuerung__Grafiken.Size = New System.Drawing.Size(855, 503)
        Me.scSteuerung__Grafiken.SplitterDistance = 285
        Me.scSteuerung__Grafiken.TabIndex = 0
        Me.scSteuerung__Grafiken.TabStop = False
        '
        'gbSteuerung
        '
        Me.gbSteuerung.Controls.Add(Me.Panel4)
        Me.gbSteuerung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbSteuerung.Location = New System.Drawing.Point(5, 5)
        Me.gbSteuerung.Name = "gbSteuerung"
        Me.gbSteuerung.Size = New System.Drawing.Size(275, 493)
        Me.gbSteuerung.TabIndex = 0
        Me.gbSteuerung.TabStop = False
        Me.gbSteuerung.Text = "Steuerung"
        '
        'Panel4
        '
        Me.Panel4.AutoScroll = True
        Me.Panel4.Controls.Add(Me.gbPositionsspalte)
        Me.Panel4.Controls.Add(Me.gbRA)
        Me.Panel4.Controls.Add(Me.lblTrennerGueteTon)
        Me.Panel4.Controls.Add(Me.gbAdresse)
        Me.Panel4.Controls.Add(Me.txbDefTrennerGueteTon)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 16)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(269, 474)
        Me.Panel4.TabIndex = 26
        '
        'gbPositionsspalte
        '
        Me.gbPositionsspalte.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbPositionsspalte.Controls.Add(Me.gbSysDrucken)
        Me.gbPositionsspalte.Controls.Add(Me.gbPosSpalteChgAnw)
        Me.gbPositionsspalte.Location = New System.Drawing.Point(4, 300)
        Me.gbPositionsspalte.Name = "gbPositionsspalte"
        Me.gbPositionsspalte.Size = New System.Drawing.Size(261, 167)
        Me.gbPositionsspalte.TabIndex = 25
        Me.gbPositionsspalte.TabStop = False
        Me.gbPositionsspalte.Text = "Positions-Spalte"
        '
        'gbSysDrucken
        '
        Me.gbSysDrucken.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbSysDrucken.Controls.Add(Me.rbSysPosSpalteNein)
        Me.gbSysDrucken.Controls.Add(Me.rbSysPosSpalteJa)
        Me.gbSysDrucken.Location = New System.Drawing.Point(6, 90)
        Me.gbSysDrucken.Name = "gbSysDrucken"
        Me.gbSysDrucken.Size = New System.Drawing.Size(249, 66)
        Me.gbSysDrucken.TabIndex = 16
        Me.gbSysDrucken.TabStop = False
        Me.gbSysDrucken.Text = "Drucken"
        '
        'rbSysPosSpalteNein
        '
        Me.rbSysPosSpalteNein.AutoSize = True
        Me.rbSysPosSpalteNein.Location = New System.Drawing.Point(27, 42)
        Me.rbSysPosSpalteNein.Name = "rbSysPosSpalteNein"
        Me.rbSysPosSpalteNein.Size = New System.Drawing.Size(47, 17)
        Me.rbSysPosSpalteNein.TabIndex = 5
        Me.rbSysPosSpalteNein.Text = "Nein"
        Me.rbSysPosSpalteNein.UseVisualStyleBackColor = True
        '
        'rbSysPosSpalteJa
        '
        Me.rbSysPosSpalteJa.AutoSize = True
        Me.rbSysPosSpalteJa.Checked = True
        Me.rbSysPosSpalteJa.Location = New System.Drawing.Point(27, 19)
        Me.rbSysPosSpalteJa.Name = "rbSysPosSpalteJa"
        Me.rbSysPosSpalteJa.Size = New System.Drawing.Size(36, 17)
        Me.rbSysPosSpalteJa.TabIndex = 4
        Me.rbSysPosSpalteJa.TabStop = True
        Me.rbSysPosSpalteJa.Text = "Ja"
        Me.rbSysPosSpalteJa.UseVisualStyleBackColor = True
        '
        'gbPosSpalteChgAnw
        '
        Me.gbPosSpalteChgAnw.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbPosSpalteChgAnw.Controls.Add(Me.rbSysPosSpalteChgNein)
        Me.gbPosSpalteChgAnw.Controls.Add(Me.rbSysPosSpalteChgJa)
        Me.gbPosSpalteChgAnw.Location = New System.Drawing.Point(6, 17)
        Me.gbPosSpalteChgAnw.Name = "gbPosSpalteChgAnw"
        Me.gbPosSpalteChgAnw.Size = New System.Drawing.Size(249, 67)
        Me.gbPosSpalteChgAnw.TabIndex = 15
        Me.gbPosSpalteChgAnw.TabStop = False
        Me.gbPosSpalteChgAnw.Text = "In Buchungen änderbar"
        '
        'rbSysPosSpalteChgNein
        '
        Me.rbSysPosSpalteChgNein.AutoSize = True
        Me.rbSysPosSpalteChgNein.Location = New System.Drawing.Point(27, 42)
        Me.rbSysPosSpalteChgNein.Name = "rbSysPosSpalteChgNein"
        Me.rbSysPosSpalteChgNein.Size = New System.Drawing.Size(47, 17)
        Me.rbSysPosSpalteChgNein.TabIndex = 7
        Me.rbSysPosSpalteChgNein.Text = "Nein"
        Me.rbSysPosSpalteChgNein.UseVisualStyleBackColor = True
        '
        'rbSysPosSpalteChgJa
        '
        Me.rbSysPosSpalteChgJa.AutoSize = True
        Me.rbSysPosSpalteChgJa.Checked = True
        Me.rbSysPosSpalteChgJa.Location = New System.Drawing.Point(27, 19)
        Me.rbSysPosSpalteChgJa.Name = "rbSysPosSpalteChgJa"
        Me.rbSysPosSpalteChgJa.Size = New System.Drawing.Size(36, 17)
        Me.rbSysPosSpalteChgJa.TabIndex = 6
        Me.rbSysPosSpalteChgJa.TabStop = True
        Me.rbSysPosSpalteChgJa.Text = "Ja"
        Me.rbSysPosSpalteChgJa.UseVisualStyleBackColor = True
        '
        'gbRA
        '
        Me.gbRA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbRA.Controls.Add(Me.gbRSADrucken)
        Me.gbRA.Controls.Add(Me.txbDefDruckRuecksendeAdresse)
        Me.gbRA.Location = New System.Drawing.Point(4, 61)
        Me.gbRA.Name = "gbRA"
        Me.gbRA.Size = New System.Drawing.Size(261, 116)
        Me.gbRA.TabIndex = 23
        Me.gbRA.TabStop = False
        Me.gbRA.Text = "Rücksende-Adresse"
        '
        'gbRSADrucken
        '
        Me.gbRSADrucken.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbRSADrucken.Controls.Add(Me.rbRSANein)
        Me.gbRSADrucken.Controls.Add(Me.rbRSAJa)
        Me.gbRSADrucken.Location = New System.Drawing.Point(6, 45)
        Me.gbRSADrucken.Name = "gbRSADrucken"
        Me.gbRSADrucken.Size = New System.Drawing.Size(249, 66)
        Me.gbRSADrucken.TabIndex = 13
        Me.gbRSADrucken.TabStop = False
        Me.gbRSADrucken.Text = "Drucken"
        '
        'rbRSANein
        '
        Me.rbRSANein.AutoSize = True
        Me.rbRSANein.Location = New System.Drawing.Point(27, 42)
        Me.rbRSANein.Name = "rbRSANein"
        Me.rbRSANein.Size = New System.Drawing.Size(47, 17)
        Me.rbRSANein.TabIndex = 1
        Me.rbRSANein.Text = "Nein"
        Me.rbRSANein.UseVisualStyleBackColor = True
        '
        'rbRSAJa
        '
        Me.rbRSAJa.AutoSize = True
        Me.rbRSAJa.Checked = True
        Me.rbRSAJa.Location = New System.Drawing.Point(27, 19)
        Me.rbRSAJa.Name = "rbRSAJa"
        Me.rbRSAJa.Size = New System.Drawing.Size(36, 17)
        Me.rbRSAJa.TabIndex = 0
        Me.rbRSAJa.TabStop = True
        Me.rbRSAJa.Text = "Ja"
        Me.rbRSAJa.UseVisualStyleBackColor = True
        '
        'txbDefDruckRuecksendeAdresse
        '
        Me.txbDefDruckRuecksendeAdresse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbDefDruckRuecksendeAdresse.Location = New System.Drawing.Point(4, 19)
        Me.txbDefDruckRuecksendeAdresse.Name = "txbDefDruckRuecksendeAdresse"
        Me.txbDefDruckRuecksendeAdresse.Size = New System.Drawing.Size(251, 20)
        Me.txbDefDruckRuecksendeAdresse.TabIndex = 12
        '
        'lblTrennerGueteTon
        '
        Me.lblTrennerGueteTon.AutoSize = True
        Me.lblTrennerGueteTon.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrennerGueteTon.Location = New System.Drawing.Point(5, 6)
        Me.lblTrennerGueteTon.Name = "lblTrennerGueteTon"
        Me.lblTrennerGueteTon.Size = New System.Drawing.Size(154, 13)
        Me.lblTrennerGueteTon.TabIndex = 21
        Me.lblTrennerGueteTon.Text = "Trennzeichen in der Datenzeile"
        '
        'gbAdresse
        '
        Me.gbAdresse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbAdresse.Controls.Add(Me.gbAdresseDrucken)
    End Sub
End Class
