Partial Class frmEinstellungen
    Inherits System.Windows.Forms.Form

        <System.Diagnostics.DebuggerStepThrough()>
        Private Sub InitializeComponentPart8()
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEinstellungen))
            Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
            Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
            Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
            Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
            Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
            dgvFENBETODetails.TabIndex = 0
            DT_FENBETOMerkmalNummer.DataPropertyName = "FENBETOMerkmalNummer"
            DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
            DT_FENBETOMerkmalNummer.DefaultCellStyle = DataGridViewCellStyle1
            DT_FENBETOMerkmalNummer.HeaderText = "Merkmal Nr."
            DT_FENBETOMerkmalNummer.Name = "DT_FENBETOMerkmalNummer"
            DT_FENBETOMerkmalNummer.ReadOnly = True
            DT_FENBETOMerkmalNummer.Width = 60
            DT_LabelText.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
            DT_LabelText.DataPropertyName = "LabelText"
            DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
            DT_LabelText.DefaultCellStyle = DataGridViewCellStyle2
            DT_LabelText.HeaderText = "Beschreibung des Merkmales"
            DT_LabelText.Name = "DT_LabelText"
            DT_LabelText.ReadOnly = True
            DT_BoxTyp.DataPropertyName = "BoxTyp"
            DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
            DT_BoxTyp.DefaultCellStyle = DataGridViewCellStyle3
            DT_BoxTyp.HeaderText = "Feld (Box)-Typ"
            DT_BoxTyp.Name = "DT_BoxTyp"
            DT_BoxTyp.ReadOnly = True
            DT_AnzeigeDC.DataPropertyName = "AnzeigeDC"
            DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
            DataGridViewCellStyle4.NullValue = False
            DT_AnzeigeDC.DefaultCellStyle = DataGridViewCellStyle4
            DT_AnzeigeDC.HeaderText = "Anzeige in DatenCenter"
            DT_AnzeigeDC.Name = "DT_AnzeigeDC"
            DT_AnzeigeDC.ReadOnly = True
            DT_AnzeigeDC.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
            DT_AnzeigeDC.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
            DT_AnzeigeDC.Width = 60
            DT_Sperre.DataPropertyName = "Sperre"
            DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
            DataGridViewCellStyle5.NullValue = False
            DT_Sperre.DefaultCellStyle = DataGridViewCellStyle5
            DT_Sperre.HeaderText = "Sperre"
            DT_Sperre.Name = "DT_Sperre"
            DT_Sperre.ReadOnly = True
            DT_Sperre.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
            DT_Sperre.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
            DT_Sperre.Width = 50
            DT_SRF.DataPropertyName = "SRF"
            DT_SRF.HeaderText = "SRF"
            DT_SRF.Name = "DT_SRF"
            DT_SRF.ReadOnly = True
            DT_SRF.Visible = False
            DT_SRF.Width = 53
            DT_FENBETOMerkmalIdent.DataPropertyName = "FENBETOMerkmalIdent"
            DT_FENBETOMerkmalIdent.HeaderText = "FENBETOMerkmal--Ident"
            DT_FENBETOMerkmalIdent.Name = "DT_FENBETOMerkmalIdent"
            DT_FENBETOMerkmalIdent.ReadOnly = True
            DT_FENBETOMerkmalIdent.Visible = False
            DT_FENBETOMerkmalIdent.Width = 124
            DT_FENBETOIdent.DataPropertyName = "FENBETOIdent"
            DT_FENBETOIdent.HeaderText = "FENBETOIdent"
            DT_FENBETOIdent.Name = "DT_FENBETOIdent"
            DT_FENBETOIdent.ReadOnly = True
            DT_FENBETOIdent.Visible = False
            DT_FENBETOIdent.Width = 78
            cmstFENBETOEinstellungenDetails.Items.AddRange(New System.Windows.Forms.ToolStripItem() {cmstFENBETOEinstellungenDetails_miNeu, cmstFENBETOEinstellungenDetails_miBearbeiten, cmstFENBETOEinstellungenDetails_miKopieren, cmstFENBETOEinstellungenDetails_miLoeschen})
            cmstFENBETOEinstellungenDetails.Name = "cmstDaten"
            cmstFENBETOEinstellungenDetails.Size = New System.Drawing.Size(168, 92)
            cmstFENBETOEinstellungenDetails_miNeu.Image = Global.ElroNix.My.Resources.Resources.Neu2
            cmstFENBETOEinstellungenDetails_miNeu.Name = "cmstFENBETOEinstellungenDetails_miNeu"
            cmstFENBETOEinstellungenDetails_miNeu.ShortcutKeyDisplayString = ""
            cmstFENBETOEinstellungenDetails_miNeu.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
            cmstFENBETOEinstellungenDetails_miNeu.Size = New System.Drawing.Size(167, 22)
            cmstFENBETOEinstellungenDetails_miNeu.Text = "&Neu"
            cmstFENBETOEinstellungenDetails_miNeu.ToolTipText = "Anlegen eines neuen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Stammsatzes"
            cmstFENBETOEinstellungenDetails_miBearbeiten.Name = "cmstFENBETOEinstellungenDetails_miBearbeiten"
            cmstFENBETOEinstellungenDetails_miBearbeiten.ShortcutKeyDisplayString = ""
            cmstFENBETOEinstellungenDetails_miBearbeiten.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
            cmstFENBETOEinstellungenDetails_miBearbeiten.Size = New System.Drawing.Size(167, 22)
            cmstFENBETOEinstellungenDetails_miBearbeiten.Text = "&Bearbeiten"
            cmstFENBETOEinstellungenDetails_miBearbeiten.ToolTipText = "Bearbeiten des Stammsatzes"
            cmstFENBETOEinstellungenDetails_miKopieren.Name = "cmstFENBETOEinstellungenDetails_miKopieren"
            cmstFENBETOEinstellungenDetails_miKopieren.ShortcutKeyDisplayString = ""
            cmstFENBETOEinstellungenDetails_miKopieren.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
            cmstFENBETOEinstellungenDetails_miKopieren.Size = New System.Drawing.Size(167, 22)
            cmstFENBETOEinstellungenDetails_miKopieren.Text = "&Kopieren"
            cmstFENBETOEinstellungenDetails_miKopieren.ToolTipText = "Stammsatz kopieren und " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "gleichzeitig bearbeiten"
            cmstFENBETOEinstellungenDetails_miLoeschen.Name = "cmstFENBETOEinstellungenDetails_miLoeschen"
            cmstFENBETOEinstellungenDetails_miLoeschen.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
            cmstFENBETOEinstellungenDetails_miLoeschen.Size = New System.Drawing.Size(167, 22)
            cmstFENBETOEinstellungenDetails_miLoeschen.Text = "&Löschen"
            panKopfFENBETO.Dock = System.Windows.Forms.DockStyle.Top
            panKopfFENBETO.Location = New System.Drawing.Point(0, 0)
            panKopfFENBETO.Name = "panKopfFENBETO"
            panKopfFENBETO.Size = New System.Drawing.Size(869, 25)
            panKopfFENBETO.TabIndex = 0
            panKopfFENBETO.Visible = False
            tpDrucken.Controls.Add(Me.tcGruppen)
            tpDrucken.Controls.Add(Me.Panel2)
            tpDrucken.Location = New System.Drawing.Point(4, 22)
            tpDrucken.Name = "tpDrucken"
            tpDrucken.Size = New System.Drawing.Size(869, 562)
            tpDrucken.TabIndex = 5
            tpDrucken.Text = "Dokumentengestaltung"
            tpDrucken.UseVisualStyleBackColor = True
            tcGruppen.Controls.Add(Me.tpDokumente)
            tcGruppen.Controls.Add(Me.tpAlleDokumente)
            tcGruppen.Dock = System.Windows.Forms.DockStyle.Fill
            tcGruppen.Location = New System.Drawing.Point(0, 25)
            tcGruppen.Name = "tcGruppen"
            tcGruppen.SelectedIndex = 0
            tcGruppen.Size = New System.Drawing.Size(869, 537)
            tcGruppen.TabIndex = 2
            tpDokumente.Controls.Add(Me.tcDokument)
            tpDokumente.Controls.Add(Me.panDokumenteFuss)
            tpDokumente.Controls.Add(Me.panDokumenteKopf)
            tpDokumente.Location = New System.Drawing.Point(4, 22)
            tpDokumente.Name = "tpDokumente"
            tpDokumente.Padding = New System.Windows.Forms.Padding(3)
            tpDokumente.Size = New System.Drawing.Size(861, 511)
            tpDokumente.TabIndex = 0
            tpDokumente.Text = "Steuerung über alle Dokumenten-Arten"
            tpDokumente.UseVisualStyleBackColor = True
            tcDokument.Controls.Add(Me.tpStuerungDokument)
            tcDokument.Dock = System.Windows.Forms.DockStyle.Fill
            tcDokument.Location = New System.Drawing.Point(3, 25)
            tcDokument.Name = "tcDokument"
            tcDokument.SelectedIndex = 0
            tcDokument.Size = New System.Drawing.Size(855, 457)
            tcDokument.TabIndex = 3
            tpStuerungDokument.Controls.Add(Me.scSteuerung__Grafiken)
            tpStuerungDokument.Location = New System.Drawing.Point(4, 22)
            tpStuerungDokument.Name = "tpStuerungDokument"
            tpStuerungDokument.Padding = New System.Windows.Forms.Padding(3)
            tpStuerungDokument.Size = New System.Drawing.Size(847, 431)
            tpStuerungDokument.TabIndex = 2
            tpStuerungDokument.Text = "Steuerung"
            tpStuerungDokument.UseVisualStyleBackColor = True
            scSteuerung__Grafiken.Dock = System.Windows.Forms.DockStyle.Fill
            scSteuerung__Grafiken.Location = New System.Drawing.Point(3, 3)
            scSteuerung__Grafiken.Name = "scSteuerung__Grafiken"
            scSteuerung__Grafiken.Panel1.Controls.Add(Me.gbSteuerung)
            scSteuerung__Grafiken.Panel1.Margin = New System.Windows.Forms.Padding(3)
            scSteuerung__Grafiken.Panel1.Padding = New System.Windows.Forms.Padding(5)
            scSteuerung__Grafiken.Panel2.Padding = New System.Windows.Forms.Padding(3)
            scSteuerung__Grafiken.Size = New System.Drawing.Size(841, 425)
            scSteuerung__Grafiken.SplitterDistance = 280
            scSteuerung__Grafiken.TabIndex = 0
            scSteuerung__Grafiken.TabStop = False
            gbSteuerung.Controls.Add(Me.Panel6)
            gbSteuerung.Dock = System.Windows.Forms.DockStyle.Fill
            gbSteuerung.Location = New System.Drawing.Point(5, 5)
            gbSteuerung.Name = "gbSteuerung"
            gbSteuerung.Size = New System.Drawing.Size(270, 415)
            gbSteuerung.TabIndex = 0
            gbSteuerung.TabStop = False
            gbSteuerung.Text = "Steuerung"
            Panel6.AutoScroll = True
            Panel6.Controls.Add(Me.gbPosSpalte)
            Panel6.Dock = System.Windows.Forms.DockStyle.Fill
            Panel6.Location = New System.Drawing.Point(3, 16)
            Panel6.Name = "Panel6"
            Panel6.Size = New System.Drawing.Size(264, 396)
            Panel6.TabIndex = 26
            gbPosSpalte.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            gbPosSpalte.Controls.Add(Me.gbSysDrucken)
            gbPosSpalte.Controls.Add(Me.gbPosSpalteChgAnw)
            gbPosSpalte.Location = New System.Drawing.Point(4, 4)
            gbPosSpalte.Name = "gbPosSpalte"
            gbPosSpalte.Size = New System.Drawing.Size(257, 169)
            gbPosSpalte.TabIndex = 25
            gbPosSpalte.TabStop = False
            gbPosSpalte.Text = "Positions-Spalte"
            gbSysDrucken.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            gbSysDrucken.Controls.Add(Me.rbSysPosSpalteNein)
            gbSysDrucken.Controls.Add(Me.rbSysPosSpalteJa)
            gbSysDrucken.Location = New System.Drawing.Point(6, 90)
            gbSysDrucken.Name = "gbSysDrucken"
            gbSysDrucken.Size = New System.Drawing.Size(245, 66)
            gbSysDrucken.TabIndex = 16
            gbSysDrucken.TabStop = False
            gbSysDrucken.Text = "Drucken"
            rbSysPosSpalteNein.AutoSize = True
            rbSysPosSpalteNein.Location = New System.Drawing.Point(27, 42)
            rbSysPosSpalteNein.Name = "rbSysPosSpalteNein"
            rbSysPosSpalteNein.Size = New System.Drawing.Size(47, 17)
            rbSysPosSpalteNein.TabIndex = 5
            rbSysPosSpalteNein.Text = "Nein"
            rbSysPosSpalteNein.UseVisualStyleBackColor = True
            rbSysPosSpalteJa.AutoSize = True
            rbSysPosSpalteJa.Checked = True
            rbSysPosSpalteJa.Location = New System.Drawing.Point(27, 19)
            rbSysPosSpalteJa.Name = "rbSysPosSpalteJa"
            rbSysPosSpalteJa.Size = New System.Drawing.Size(36, 17)
            rbSysPosSpalteJa.TabIndex = 4
            rbSysPosSpalteJa.TabStop = True
            rbSysPosSpalteJa.Text = "Ja"
            rbSysPosSpalteJa.UseVisualStyleBackColor = True
            gbPosSpalteChgAnw.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            gbPosSpalteChgAnw.Controls.Add(Me.rbSysPosSpalteChgNein)
            gbPosSpalteChgAnw.Controls.Add(Me.rbSysPosSpalteChgJa)
            gbPosSpalteChgAnw.Location = New System.Drawing.Point(6, 17)
            gbPosSpalteChgAnw.Name = "gbPosSpalteChgAnw"
            gbPosSpalteChgAnw.Size = New System.Drawing.Size(245, 67)
            gbPosSpalteChgAnw.TabIndex = 15
            gbPosSpalteChgAnw.TabStop = False
            gbPosSpalteChgAnw.Text = "In Buchungen änderbar"
            rbSysPosSpalteChgNein.AutoSize = True
            rbSysPosSpalteChgNein.Location = New System.Drawing.Point(27, 42)
            rbSysPosSpalteChgNein.Name = "rbSysPosSpalteChgNein"
            rbSysPosSpalteChgNein.Size = New System.Drawing.Size(47, 17)
            rbSysPosSpalteChgNein.TabIndex = 7
            rbSysPosSpalteChgNein.Text = "Nein"
            rbSysPosSpalteChgNein.UseVisualStyleBackColor = True
            rbSysPosSpalteChgJa.AutoSize = True
            rbSysPosSpalteChgJa.Checked = True
            rbSysPosSpalteChgJa.Location = New System.Drawing.Point(27, 19)
            rbSysPosSpalteChgJa.Name = "rbSysPosSpalteChgJa"
            rbSysPosSpalteChgJa.Size = New System.Drawing.Size(36, 17)
            rbSysPosSpalteChgJa.TabIndex = 6
            rbSysPosSpalteChgJa.TabStop = True
            rbSysPosSpalteChgJa.Text = "Ja"
            rbSysPosSpalteChgJa.UseVisualStyleBackColor = True
            panDokumenteFuss.Dock = System.Windows.Forms.DockStyle.Bottom
            panDokumenteFuss.Location = New System.Drawing.Point(3, 482)
            panDokumenteFuss.Name = "panDokumenteFuss"
            panDokumenteFuss.Size = New System.Drawing.Size(855, 26)
            panDokumenteFuss.TabIndex = 1
            panDokumenteFuss.Visible = False
            panDokumenteKopf.Dock = System.Windows.Forms.DockStyle.Top
            panDokumenteKopf.Location = New System.Drawing.Point(3, 3)
            panDokumenteKopf.Name = "panDokumenteKopf"
            panDokumenteKopf.Size = New System.Drawing.Size(855, 22)
            panDokumenteKopf.TabIndex = 0
            panDokumenteKopf.Visible = False
            tpAlleDokumente.Controls.Add(Me.ALL_panDaten)
            tpAlleDokumente.Controls.Add(Me.ALL_panGruppe)
            tpAlleDokumente.Controls.Add(Me.panMNGFuss)
            tpAlleDokumente.Controls.Add(Me.panMNGKopf)
            tpAlleDokumente.Location = New System.Drawing.Point(4, 22)
            tpAlleDokumente.Name = "tpAlleDokumente"
            tpAlleDokumente.Padding = New System.Windows.Forms.Padding(3)
            tpAlleDokumente.Size = New System.Drawing.Size(861, 511)
            tpAlleDokumente.TabIndex = 1
            tpAlleDokumente.Text = "Einstellungen pro Dokumenten-Art"
            tpAlleDokumente.UseVisualStyleBackColor = True
            ALL_panDaten.Controls.Add(Me.ALL_tcAlle)
            ALL_panDaten.Dock = System.Windows.Forms.DockStyle.Fill
            ALL_panDaten.Location = New System.Drawing.Point(3, 71)
            ALL_panDaten.Name = "ALL_panDaten"
            ALL_panDaten.Size = New System.Drawing.Size(855, 417)
            ALL_panDaten.TabIndex = 6
            ALL_tcAlle.Controls.Add(Me.tpDESteuerung)
            ALL_tcAlle.Controls.Add(Me.tpDEInterneGrafik)
            ALL_tcAlle.Controls.Add(Me.tpDEExterneGrafik)
            ALL_tcAlle.Dock = System.Windows.Forms.DockStyle.Fill
            ALL_tcAlle.Location = New System.Drawing.Point(0, 0)
            ALL_tcAlle.Name = "ALL_tcAlle"
            ALL_tcAlle.SelectedIndex = 0
            ALL_tcAlle.Size = New System.Drawing.Size(855, 417)
            ALL_tcAlle.TabIndex = 5
            tpDESteuerung.Controls.Add(Me.scAll_Steuerung__Grafiken)
            tpDESteuerung.Location = New System.Drawing.Point(4, 22)
            tpDESteuerung.Name = "tpDESteuerung"
            tpDESteuerung.Padding = New System.Windows.Forms.Padding(3)
            tpDESteuerung.Size = New System.Drawing.Size(847, 391)
            tpDESteuerung.TabIndex = 2
            tpDESteuerung.Text = "Steuerung"
            tpDESteuerung.UseVisualStyleBackColor = True
            scAll_Steuerung__Grafiken.Dock = System.Windows.Forms.DockStyle.Fill
            scAll_Steuerung__Grafiken.Location = New System.Drawing.Point(3, 3)
            scAll_Steuerung__Grafiken.Name = "scAll_Steuerung__Grafiken"
            scAll_Steuerung__Grafiken.Panel1.Controls.Add(Me.ALL_gbSteuerung)
            scAll_Steuerung__Grafiken.Panel1.Margin = New System.Windows.Forms.Padding(3)
            scAll_Steuerung__Grafiken.Panel1.Padding = New System.Windows.Forms.Padding(3)
            scAll_Steuerung__Grafiken.Panel2.Controls.Add(Me.scAll_StrgGrafiken__Drucken)
            scAll_Steuerung__Grafiken.Panel2.Padding = New System.Windows.Forms.Padding(3)
            scAll_Steuerung__Grafiken.Size = New System.Drawing.Size(841, 385)
            scAll_Steuerung__Grafiken.SplitterDistance = 279
            scAll_Steuerung__Grafiken.TabIndex = 0
            scAll_Steuerung__Grafiken.TabStop = False
            ALL_gbSteuerung.Controls.Add(Me.MNG_panSteuerung)
            ALL_gbSteuerung.Dock = System.Windows.Forms.DockStyle.Fill
            ALL_gbSteuerung.Location = New System.Drawing.Point(3, 3)
            ALL_gbSteuerung.Name = "ALL_gbSteuerung"
            ALL_gbSteuerung.Size = New System.Drawing.Size(273, 379)
            ALL_gbSteuerung.TabIndex = 0
            ALL_gbSteuerung.TabStop = False
            ALL_gbSteuerung.Text = "Steuerung"
            MNG_panSteuerung.AutoScroll = True
            MNG_panSteuerung.Controls.Add(Me.lblTrennerGüteTon)
            MNG_panSteuerung.Controls.Add(Me.ALL_txbDefTrennerGueteTon)
            MNG_panSteuerung.Controls.Add(Me.ALL_gbRSA)
            MNG_panSteuerung.Controls.Add(Me.ALL_gbAdresse)
            MNG_panSteuerung.Dock = System.Windows.Forms.DockStyle.Fill
            MNG_panSteuerung.Location = New System.Drawing.Point(3, 16)
            MNG_panSteuerung.Name = "MNG_panSteuerung"
            MNG_panSteuerung.Size = New System.Drawing.Size(267, 360)
            MNG_panSteuerung.TabIndex = 26
            lblTrennerGüteTon.AutoSize = True
            lblTrennerGüteTon.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            lblTrennerGüteTon.Location = New System.Drawing.Point(4, 7)
            lblTrennerGüteTon.Name = "lblTrennerGüteTon"
            lblTrennerGüteTon.Size = New System.Drawing.Size(154, 13)
            lblTrennerGüteTon.TabIndex = 25
            lblTrennerGüteTon.Text = "Trennzeichen in der Datenzeile"
            ALL_txbDefTrennerGueteTon.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            ALL_txbDefTrennerGueteTon.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            ALL_txbDefTrennerGueteTon.Location = New System.Drawing.Point(3, 23)
            ALL_txbDefTrennerGueteTon.MaxLength = 3
            ALL_txbDefTrennerGueteTon.Name = "ALL_txbDefTrennerGueteTon"
            ALL_txbDefTrennerGueteTon.Size = New System.Drawing.Size(260, 22)
            ALL_txbDefTrennerGueteTon.TabIndex = 26
            ALL_gbRSA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            ALL_gbRSA.Controls.Add(Me.ALL_gbRSADrucken)
            ALL_gbRSA.Controls.Add(Me.ALL_txbDefDruckRSA)
            ALL_gbRSA.Location = New System.Drawing.Point(3, 52)
            ALL_gbRSA.Name = "ALL_gbRSA"
            ALL_gbRSA.Size = New System.Drawing.Size(260, 116)
            ALL_gbRSA.TabIndex = 23
            ALL_gbRSA.TabStop = False
            ALL_gbRSA.Text = "Rücksende-Adresse"
            ALL_gbRSADrucken.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            ALL_gbRSADrucken.Controls.Add(Me.ALL_rbRSADruckenNein)
            ALL_gbRSADrucken.Controls.Add(Me.ALL_rbRSADruckenJa)
            ALL_gbRSADrucken.Location = New System.Drawing.Point(6, 45)
            ALL_gbRSADrucken.Name = "ALL_gbRSADrucken"
            ALL_gbRSADrucken.Size = New System.Drawing.Size(248, 66)
            ALL_gbRSADrucken.TabIndex = 13
            ALL_gbRSADrucken.TabStop = False
            ALL_gbRSADrucken.Text = "Drucken"
            ALL_rbRSADruckenNein.AutoSize = True
            ALL_rbRSADruckenNein.Location = New System.Drawing.Point(27, 42)
            ALL_rbRSADruckenNein.Name = "ALL_rbRSADruckenNein"
            ALL_rbRSADruckenNein.Size = New System.Drawing.Size(47, 17)
            ALL_rbRSADruckenNein.TabIndex = 1
            ALL_rbRSADruckenNein.Text = "Nein"
            ALL_rbRSADruckenNein.UseVisualStyleBackColor = True
            ALL_rbRSADruckenJa.AutoSize = True
            ALL_rbRSADruckenJa.Checked = True
            ALL_rbRSADruckenJa.Location = New System.Drawing.Point(27, 19)
            ALL_rbRSADruckenJa.Name = "ALL_rbRSADruckenJa"
            ALL_rbRSADruckenJa.Size = New System.Drawing.Size(36, 17)
            ALL_rbRSADruckenJa.TabIndex = 0
            ALL_rbRSADruckenJa.TabStop = True
            ALL_rbRSADruckenJa.Text = "Ja"
            ALL_rbRSADruckenJa.UseVisualStyleBackColor = True
            ALL_txbDefDruckRSA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            ALL_txbDefDruckRSA.Location = New System.Drawing.Point(4, 19)
            ALL_txbDefDruckRSA.Name = "ALL_txbDefDruckRSA"
            ALL_txbDefDruckRSA.Size = New System.Drawing.Size(250, 20)
            ALL_txbDefDruckRSA.TabIndex = 12
            ALL_gbAdresse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            ALL_gbAdresse.Controls.Add(Me.ALL_gbAdresseDrucken)
            ALL_gbAdresse.Location = New System.Drawing.Point(2, 178)
            ALL_gbAdresse.Name = "ALL_gbAdresse"
            ALL_gbAdresse.Size = New System.Drawing.Size(261, 92)
            ALL_gbAdresse.TabIndex = 24
            ALL_gbAdresse.TabStop = False
            ALL_gbAdresse.Text = "Empfänger-Adresse"
            ALL_gbAdresseDrucken.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            ALL_gbAdresseDrucken.Controls.Add(Me.ALL_rbAdresseDruckenNein)
            ALL_gbAdresseDrucken.Controls.Add(Me.ALL_rbAdresseDruckenJa)
            ALL_gbAdresseDrucken.Location = New System.Drawing.Point(6, 19)
            ALL_gbAdresseDrucken.Name = "ALL_gbAdresseDrucken"
            ALL_gbAdresseDrucken.Size = New System.Drawing.Size(249, 66)
            ALL_gbAdresseDrucken.TabIndex = 13
            ALL_gbAdresseDrucken.TabStop = False
            ALL_gbAdresseDrucken.Text = "Drucken"
            ALL_rbAdresseDruckenNein.AutoSize = True
            ALL_rbAdresseDruckenNein.Location = New System.Drawing.Point(27, 42)
            ALL_rbAdresseDruckenNein.Name = "ALL_rbAdresseDruckenNein"
            ALL_rbAdresseDruckenNein.Size = New System.Drawing.Size(47, 17)
            ALL_rbAdresseDruckenNein.TabIndex = 3
            ALL_rbAdresseDruckenNein.Text = "Nein"
            ALL_rbAdresseDruckenNein.UseVisualStyleBackColor = True
            ALL_rbAdresseDruckenJa.AutoSize = True
            ALL_rbAdresseDruckenJa.Checked = True
            ALL_rbAdresseDruckenJa.Location = New System.Drawing.Point(27, 19)
            ALL_rbAdresseDruckenJa.Name = "ALL_rbAdresseDruckenJa"
            ALL_rbAdresseDruckenJa.Size = New System.Drawing.Size(36, 17)
            ALL_rbAdresseDruckenJa.TabIndex = 2
            ALL_rbAdresseDruckenJa.TabStop = True
            ALL_rbAdresseDruckenJa.Text = "Ja"
            ALL_rbAdresseDruckenJa.UseVisualStyleBackColor = True
            scAll_StrgGrafiken__Drucken.Dock = System.Windows.Forms.DockStyle.Fill
            scAll_StrgGrafiken__Drucken.Location = New System.Drawing.Point(3, 3)
            scAll_StrgGrafiken__Drucken.Name = "scAll_StrgGrafiken__Drucken"
            scAll_StrgGrafiken__Drucken.Panel1.Controls.Add(Me.ALL_gbSetGrafiken)
            scAll_StrgGrafiken__Drucken.Panel1.Padding = New System.Windows.Forms.Padding(3, 2, 3, 3)
            scAll_StrgGrafiken__Drucken.Panel2.Controls.Add(Me.ALL_gbPrintGrafiken)
            scAll_StrgGrafiken__Drucken.Panel2.Padding = New System.Windows.Forms.Padding(3, 2, 3, 3)
            scAll_StrgGrafiken__Drucken.Size = New System.Drawing.Size(552, 379)
            scAll_StrgGrafiken__Drucken.SplitterDistance = 278
            scAll_StrgGrafiken__Drucken.TabIndex = 0
            scAll_StrgGrafiken__Drucken.TabStop = False
            ALL_gbSetGrafiken.Controls.Add(Me.ALL_gbFuss)
            ALL_gbSetGrafiken.Controls.Add(Me.ALL_gbFolgeseiten)
            ALL_gbSetGrafiken.Controls.Add(Me.ALL_gb1Seite)
            ALL_gbSetGrafiken.Dock = System.Windows.Forms.DockStyle.Fill
            ALL_gbSetGrafiken.Location = New System.Drawing.Point(3, 2)
            ALL_gbSetGrafiken.Name = "ALL_gbSetGrafiken"
            ALL_gbSetGrafiken.Size = New System.Drawing.Size(272, 374)
            ALL_gbSetGrafiken.TabIndex = 0
            ALL_gbSetGrafiken.TabStop = False
            ALL_gbSetGrafiken.Text = "Grafiken zuweisen"
            ALL_gbFuss.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            ALL_gbFuss.Controls.Add(Me.ALL_chbFussExtern)
            ALL_gbFuss.Controls.Add(Me.ALL_chbFussIntern)
            ALL_gbFuss.Location = New System.Drawing.Point(6, 196)
            ALL_gbFuss.Name = "ALL_gbFuss"
            ALL_gbFuss.Size = New System.Drawing.Size(260, 66)
            ALL_gbFuss.TabIndex = 2
            ALL_gbFuss.TabStop = False
            ALL_gbFuss.Text = "Fußbereich"
            ALL_chbFussExtern.AutoSize = True
            ALL_chbFussExtern.Location = New System.Drawing.Point(24, 43)
            ALL_chbFussExtern.Name = "ALL_chbFussExtern"
            ALL_chbFussExtern.Size = New System.Drawing.Size(93, 17)
            ALL_chbFussExtern.TabIndex = 3
            ALL_chbFussExtern.Text = "Externe Grafik"
            ALL_chbFussExtern.UseVisualStyleBackColor = True
            ALL_chbFussIntern.AutoSize = True
            ALL_chbFussIntern.Location = New System.Drawing.Point(24, 19)
            ALL_chbFussIntern.Name = "ALL_chbFussIntern"
            ALL_chbFussIntern.Size = New System.Drawing.Size(90, 17)
            ALL_chbFussIntern.TabIndex = 2
            ALL_chbFussIntern.Text = "Interne Grafik"
            ALL_chbFussIntern.UseVisualStyleBackColor = True
            ALL_gbFolgeseiten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            ALL_gbFolgeseiten.Controls.Add(Me.ALL_chbFolgeseitenExtern)
            ALL_gbFolgeseiten.Controls.Add(Me.ALL_chbFolgeseitenIntern)
            ALL_gbFolgeseiten.Location = New System.Drawing.Point(6, 108)
            ALL_gbFolgeseiten.Name = "ALL_gbFolgeseiten"
            ALL_gbFolgeseiten.Size = New System.Drawing.Size(260, 66)
            ALL_gbFolgeseiten.TabIndex = 1
            ALL_gbFolgeseiten.TabStop = False
            ALL_gbFolgeseiten.Text = "Kopfbereich, Folgeseiten"
            ALL_chbFolgeseitenExtern.AutoSize = True
            ALL_chbFolgeseitenExtern.Location = New System.Drawing.Point(24, 43)
            ALL_chbFolgeseitenExtern.Name = "ALL_chbFolgeseitenExtern"
            ALL_chbFolgeseitenExtern.Size = New System.Drawing.Size(93, 17)
            ALL_chbFolgeseitenExtern.TabIndex = 3
            ALL_chbFolgeseitenExtern.Text = "Externe Grafik"
            ALL_chbFolgeseitenExtern.UseVisualStyleBackColor = True
            ALL_chbFolgeseitenIntern.AutoSize = True
            ALL_chbFolgeseitenIntern.Location = New System.Drawing.Point(24, 19)
            ALL_chbFolgeseitenIntern.Name = "ALL_chbFolgeseitenIntern"
            ALL_chbFolgeseitenIntern.Size = New System.Drawing.Size(90, 17)
            ALL_chbFolgeseitenIntern.TabIndex = 2
            ALL_chbFolgeseitenIntern.Text = "Interne Grafik"
            ALL_chbFolgeseitenIntern.UseVisualStyleBackColor = True
            ALL_gb1Seite.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            ALL_gb1Seite.Controls.Add(Me.ALL_chb1SeiteExtern)
            ALL_gb1Seite.Controls.Add(Me.ALL_chb1SeiteIntern)
            ALL_gb1Seite.Location = New System.Drawing.Point(6, 25)
            ALL_gb1Seite.Name = "ALL_gb1Seite"
            ALL_gb1Seite.Size = New System.Drawing.Size(260, 66)
            ALL_gb1Seite.TabIndex = 0
            ALL_gb1Seite.TabStop = False
            ALL_gb1Seite.Text = "Kopfbereich, 1. Seite"
            ALL_chb1SeiteExtern.AutoSize = True
            ALL_chb1SeiteExtern.Location = New System.Drawing.Point(24, 42)
            ALL_chb1SeiteExtern.Name = "ALL_chb1SeiteExtern"
            ALL_chb1SeiteExtern.Size = New System.Drawing.Size(93, 17)
            ALL_chb1SeiteExtern.TabIndex = 1
            ALL_chb1SeiteExtern.Text = "Externe Grafik"
            ALL_chb1SeiteExtern.UseVisualStyleBackColor = True
            ALL_chb1SeiteIntern.AutoSize = True
            ALL_chb1SeiteIntern.Location = New System.Drawing.Point(24, 18)
            ALL_chb1SeiteIntern.Name = "ALL_chb1SeiteIntern"
            ALL_chb1SeiteIntern.Size = New System.Drawing.Size(90, 17)
            ALL_chb1SeiteIntern.TabIndex = 0
            ALL_chb1SeiteIntern.Text = "Interne Grafik"
            ALL_chb1SeiteIntern.UseVisualStyleBackColor = True
            ALL_gbPrintGrafiken.Controls.Add(Me.ALL_gbInfoblockDrucken)
            ALL_gbPrintGrafiken.Controls.Add(Me.ALL_gbFussDrucken)
            ALL_gbPrintGrafiken.Controls.Add(Me.ALL_gbFolgeseitenDrucken)
            ALL_gbPrintGrafiken.Controls.Add(Me.ALL_gb1SeiteDrucken)
            ALL_gbPrintGrafiken.Dock = System.Windows.Forms.DockStyle.Fill
            ALL_gbPrintGrafiken.Location = New System.Drawing.Point(3, 2)
            ALL_gbPrintGrafiken.Name = "ALL_gbPrintGrafiken"
            ALL_gbPrintGrafiken.Size = New System.Drawing.Size(264, 374)
            ALL_gbPrintGrafiken.TabIndex = 0
            ALL_gbPrintGrafiken.TabStop = False
            ALL_gbPrintGrafiken.Text = "Grafiken drucken"
            ALL_gbInfoblockDrucken.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            ALL_gbInfoblockDrucken.Controls.Add(Me.ALL_rbInfoblockDruckenNein)
            ALL_gbInfoblockDrucken.Controls.Add(Me.ALL_rbInfoblockDruckenJa)
            ALL_gbInfoblockDrucken.Location = New System.Drawing.Point(6, 284)
            ALL_gbInfoblockDrucken.Name = "ALL_gbInfoblockDrucken"
            ALL_gbInfoblockDrucken.Size = New System.Drawing.Size(252, 66)
            ALL_gbInfoblockDrucken.TabIndex = 7
            ALL_gbInfoblockDrucken.TabStop = False
            ALL_gbInfoblockDrucken.Text = "Informations-Block"
            ALL_rbInfoblockDruckenNein.AutoSize = True
            ALL_rbInfoblockDruckenNein.Location = New System.Drawing.Point(27, 42)
            ALL_rbInfoblockDruckenNein.Name = "ALL_rbInfoblockDruckenNein"
            ALL_rbInfoblockDruckenNein.Size = New System.Drawing.Size(47, 17)
            ALL_rbInfoblockDruckenNein.TabIndex = 1
            ALL_rbInfoblockDruckenNein.Text = "Nein"
            ALL_rbInfoblockDruckenNein.UseVisualStyleBackColor = True
            ALL_rbInfoblockDruckenJa.AutoSize = True
            ALL_rbInfoblockDruckenJa.Checked = True
            ALL_rbInfoblockDruckenJa.Location = New System.Drawing.Point(27, 19)
            ALL_rbInfoblockDruckenJa.Name = "ALL_rbInfoblockDruckenJa"
            ALL_rbInfoblockDruckenJa.Size = New System.Drawing.Size(36, 17)
            ALL_rbInfoblockDruckenJa.TabIndex = 0
            ALL_rbInfoblockDruckenJa.TabStop = True
            ALL_rbInfoblockDruckenJa.Text = "Ja"
            ALL_rbInfoblockDruckenJa.UseVisualStyleBackColor = True
            ALL_gbFussDrucken.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            ALL_gbFussDrucken.Controls.Add(Me.ALL_rbFussDruckenNein)
            ALL_gbFussDrucken.Controls.Add(Me.ALL_rbFussDruckenJa)
            ALL_gbFussDrucken.Location = New System.Drawing.Point(6, 196)
            ALL_gbFussDrucken.Name = "ALL_gbFussDrucken"
            ALL_gbFussDrucken.Size = New System.Drawing.Size(252, 66)
            ALL_gbFussDrucken.TabIndex = 6
            ALL_gbFussDrucken.TabStop = False
            ALL_gbFussDrucken.Text = "Fußbereich"
            ALL_rbFussDruckenNein.AutoSize = True
            ALL_rbFussDruckenNein.Location = New System.Drawing.Point(27, 42)
            ALL_rbFussDruckenNein.Name = "ALL_rbFussDruckenNein"
            ALL_rbFussDruckenNein.Size = New System.Drawing.Size(47, 17)
            ALL_rbFussDruckenNein.TabIndex = 1
            ALL_rbFussDruckenNein.Text = "Nein"
            ALL_rbFussDruckenNein.UseVisualStyleBackColor = True
            ALL_rbFussDruckenJa.AutoSize = True
            ALL_rbFussDruckenJa.Checked = True
            ALL_rbFussDruckenJa.Location = New System.Drawing.Point(27, 19)
            ALL_rbFussDruckenJa.Name = "ALL_rbFussDruckenJa"
            ALL_rbFussDruckenJa.Size = New System.Drawing.Size(36, 17)
            ALL_rbFussDruckenJa.TabIndex = 0
            ALL_rbFussDruckenJa.TabStop = True
            ALL_rbFussDruckenJa.Text = "Ja"
            ALL_rbFussDruckenJa.UseVisualStyleBackColor = True
            ALL_gbFolgeseitenDrucken.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            ALL_gbFolgeseitenDrucken.Controls.Add(Me.ALL_rbFolgeseitenDruckenNein)
            ALL_gbFolgeseitenDrucken.Controls.Add(Me.ALL_rbFolgeseitenDruckenJa)
            ALL_gbFolgeseitenDrucken.Location = New System.Drawing.Point(6, 108)
            ALL_gbFolgeseitenDrucken.Name = "ALL_gbFolgeseitenDrucken"
            ALL_gbFolgeseitenDrucken.Size = New System.Drawing.Size(252, 66)
            ALL_gbFolgeseitenDrucken.TabIndex = 5
            ALL_gbFolgeseitenDrucken.TabStop = False
            ALL_gbFolgeseitenDrucken.Text = "Kopfbereich, Folgeseiten"
            ALL_rbFolgeseitenDruckenNein.AutoSize = True
            ALL_rbFolgeseitenDruckenNein.Location = New System.Drawing.Point(27, 42)
            ALL_rbFolgeseitenDruckenNein.Name = "ALL_rbFolgeseitenDruckenNein"
            ALL_rbFolgeseitenDruckenNein.Size = New System.Drawing.Size(47, 17)
            ALL_rbFolgeseitenDruckenNein.TabIndex = 1
            ALL_rbFolgeseitenDruckenNein.Text = "Nein"
            ALL_rbFolgeseitenDruckenNein.UseVisualStyleBackColor = True
            ALL_rbFolgeseitenDruckenJa.AutoSize = True
            ALL_rbFolgeseitenDruckenJa.Checked = True
            ALL_rbFolgeseitenDruckenJa.Location = New System.Drawing.Point(27, 19)
            ALL_rbFolgeseitenDruckenJa.Name = "ALL_rbFolgeseitenDruckenJa"
            ALL_rbFolgeseitenDruckenJa.Size = New System.Drawing.Size(36, 17)
            ALL_rbFolgeseitenDruckenJa.TabIndex = 0
            ALL_rbFolgeseitenDruckenJa.TabStop = True
            ALL_rbFolgeseitenDruckenJa.Text = "Ja"
            ALL_rbFolgeseitenDruckenJa.UseVisualStyleBackColor = True
            ALL_gb1SeiteDrucken.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            ALL_gb1SeiteDrucken.Controls.Add(Me.ALL_rb1SeiteDruckenNein)
            ALL_gb1SeiteDrucken.Controls.Add(Me.ALL_rb1SeiteDruckenJa)
            ALL_gb1SeiteDrucken.Location = New System.Drawing.Point(6, 25)
            ALL_gb1SeiteDrucken.Name = "ALL_gb1SeiteDrucken"
            ALL_gb1SeiteDrucken.Size = New System.Drawing.Size(252, 66)
            ALL_gb1SeiteDrucken.TabIndex = 4
            ALL_gb1SeiteDrucken.TabStop = False
            ALL_gb1SeiteDrucken.Text = "Kopfbereich, 1. Seite"
            ALL_rb1SeiteDruckenNein.AutoSize = True
            ALL_rb1SeiteDruckenNein.Location = New System.Drawing.Point(27, 42)
            ALL_rb1SeiteDruckenNein.Name = "ALL_rb1SeiteDruckenNein"
            ALL_rb1SeiteDruckenNein.Size = New System.Drawing.Size(47, 17)
            ALL_rb1SeiteDruckenNein.TabIndex = 1
            ALL_rb1SeiteDruckenNein.Text = "Nein"
            ALL_rb1SeiteDruckenNein.UseVisualStyleBackColor = True
            ALL_rb1SeiteDruckenJa.AutoSize = True
            ALL_rb1SeiteDruckenJa.Checked = True
            ALL_rb1SeiteDruckenJa.Location = New System.Drawing.Point(27, 19)
            ALL_rb1SeiteDruckenJa.Name = "ALL_rb1SeiteDruckenJa"
            ALL_rb1SeiteDruckenJa.Size = New System.Drawing.Size(36, 17)
            ALL_rb1SeiteDruckenJa.TabIndex = 0
            ALL_rb1SeiteDruckenJa.TabStop = True
            ALL_rb1SeiteDruckenJa.Text = "Ja"
            ALL_rb1SeiteDruckenJa.UseVisualStyleBackColor = True
            tpDEInterneGrafik.Controls.Add(Me.scAll_Infoblock__KopfFuss)
            tpDEInterneGrafik.Location = New System.Drawing.Point(4, 22)
            tpDEInterneGrafik.Name = "tpDEInterneGrafik"
            tpDEInterneGrafik.Padding = New System.Windows.Forms.Padding(3)
            tpDEInterneGrafik.Size = New System.Drawing.Size(847, 391)
            tpDEInterneGrafik.TabIndex = 0
            tpDEInterneGrafik.Text = "Interne Grafik / Text"
            tpDEInterneGrafik.UseVisualStyleBackColor = True
            scAll_Infoblock__KopfFuss.Dock = System.Windows.Forms.DockStyle.Fill
            scAll_Infoblock__KopfFuss.Location = New System.Drawing.Point(3, 3)
            scAll_Infoblock__KopfFuss.Name = "scAll_Infoblock__KopfFuss"
            scAll_Infoblock__KopfFuss.Panel1.Controls.Add(Me.MNG_gbInfoBlock)
            scAll_Infoblock__KopfFuss.Panel2.Controls.Add(Me.scAll_Kopf__Folgeseiten)
            scAll_Infoblock__KopfFuss.Size = New System.Drawing.Size(841, 385)
            scAll_Infoblock__KopfFuss.SplitterDistance = 275
            scAll_Infoblock__KopfFuss.TabIndex = 0
            scAll_Infoblock__KopfFuss.TabStop = False
            MNG_gbInfoBlock.Controls.Add(Me.ALL_rtbInformationsblock)
            MNG_gbInfoBlock.Dock = System.Windows.Forms.DockStyle.Fill
            MNG_gbInfoBlock.Location = New System.Drawing.Point(0, 0)
            MNG_gbInfoBlock.Name = "MNG_gbInfoBlock"
            MNG_gbInfoBlock.Padding = New System.Windows.Forms.Padding(5, 3, 5, 5)
            MNG_gbInfoBlock.Size = New System.Drawing.Size(275, 385)
            MNG_gbInfoBlock.TabIndex = 0
            MNG_gbInfoBlock.TabStop = False
            MNG_gbInfoBlock.Text = "Informations-Block"
            ALL_rtbInformationsblock.Dock = System.Windows.Forms.DockStyle.Fill
            ALL_rtbInformationsblock.Location = New System.Drawing.Point(5, 16)
            ALL_rtbInformationsblock.Name = "ALL_rtbInformationsblock"
            ALL_rtbInformationsblock.Size = New System.Drawing.Size(265, 364)
            ALL_rtbInformationsblock.TabIndex = 0
            ALL_rtbInformationsblock.Text = ""
            ttDokumente.SetToolTip(Me.ALL_rtbInformationsblock, resources.GetString("ALL_rtbInformationsblock.ToolTip"))
            ttMNG.SetToolTip(Me.ALL_rtbInformationsblock, resources.GetString("ALL_rtbInformationsblock.ToolTip1"))
            scAll_Kopf__Folgeseiten.Dock = System.Windows.Forms.DockStyle.Fill
            scAll_Kopf__Folgeseiten.Location = New System.Drawing.Point(0, 0)
            scAll_Kopf__Folgeseiten.Name = "scAll_Kopf__Folgeseiten"
            scAll_Kopf__Folgeseiten.Orientation = System.Windows.Forms.Orientation.Horizontal
            scAll_Kopf__Folgeseiten.Panel1.Controls.Add(Me.MNG_gbKopfbereichErsteSeite)
            scAll_Kopf__Folgeseiten.Panel1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 3)
            scAll_Kopf__Folgeseiten.Panel2.Controls.Add(Me.scAll_Folgeseiten__Fuss)
            scAll_Kopf__Folgeseiten.Size = New System.Drawing.Size(562, 385)
            scAll_Kopf__Folgeseiten.SplitterDistance = 108
            scAll_Kopf__Folgeseiten.TabIndex = 0
            scAll_Kopf__Folgeseiten.TabStop = False
            MNG_gbKopfbereichErsteSeite.Controls.Add(Me.ALL_rtbKopfgrafikErsteSeite)
            MNG_gbKopfbereichErsteSeite.Dock = System.Windows.Forms.DockStyle.Fill
            MNG_gbKopfbereichErsteSeite.Location = New System.Drawing.Point(0, 0)
            MNG_gbKopfbereichErsteSeite.Name = "MNG_gbKopfbereichErsteSeite"
            MNG_gbKopfbereichErsteSeite.Padding = New System.Windows.Forms.Padding(5, 3, 5, 5)
            MNG_gbKopfbereichErsteSeite.Size = New System.Drawing.Size(562, 105)
            MNG_gbKopfbereichErsteSeite.TabIndex = 0
            MNG_gbKopfbereichErsteSeite.TabStop = False
            MNG_gbKopfbereichErsteSeite.Text = "Kopfbereich - 1. Seite"
            ALL_rtbKopfgrafikErsteSeite.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            ALL_rtbKopfgrafikErsteSeite.Dock = System.Windows.Forms.DockStyle.Fill
            ALL_rtbKopfgrafikErsteSeite.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            ALL_rtbKopfgrafikErsteSeite.Location = New System.Drawing.Point(5, 16)
            ALL_rtbKopfgrafikErsteSeite.Name = "ALL_rtbKopfgrafikErsteSeite"
            ALL_rtbKopfgrafikErsteSeite.Size = New System.Drawing.Size(552, 84)
            ALL_rtbKopfgrafikErsteSeite.TabIndex = 17
            ALL_rtbKopfgrafikErsteSeite.Text = Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(10)
            ttDokumente.SetToolTip(Me.ALL_rtbKopfgrafikErsteSeite, resources.GetString("ALL_rtbKopfgrafikErsteSeite.ToolTip"))
            ttMNG.SetToolTip(Me.ALL_rtbKopfgrafikErsteSeite, resources.GetString("ALL_rtbKopfgrafikErsteSeite.ToolTip1"))
            scAll_Folgeseiten__Fuss.Dock = System.Windows.Forms.DockStyle.Fill
            scAll_Folgeseiten__Fuss.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
            scAll_Folgeseiten__Fuss.Location = New System.Drawing.Point(0, 0)
            scAll_Folgeseiten__Fuss.Name = "scAll_Folgeseiten__Fuss"
            scAll_Folgeseiten__Fuss.Orientation = System.Windows.Forms.Orientation.Horizontal
            scAll_Folgeseiten__Fuss.Panel1.Controls.Add(Me.MNG_gbKopfbereichFolgeseiten)
            scAll_Folgeseiten__Fuss.Panel1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 3)
            scAll_Folgeseiten__Fuss.Panel2.Controls.Add(Me.MNG_gbFussbereich)
            scAll_Folgeseiten__Fuss.Panel2.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
            scAll_Folgeseiten__Fuss.Size = New System.Drawing.Size(562, 273)
            scAll_Folgeseiten__Fuss.SplitterDistance = 178
            scAll_Folgeseiten__Fuss.TabIndex = 0
            scAll_Folgeseiten__Fuss.TabStop = False
            MNG_gbKopfbereichFolgeseiten.Controls.Add(Me.ALL_rtbKopfgrafikFolgeseiten)
            MNG_gbKopfbereichFolgeseiten.Dock = System.Windows.Forms.DockStyle.Fill
            MNG_gbKopfbereichFolgeseiten.Location = New System.Drawing.Point(0, 0)
            MNG_gbKopfbereichFolgeseiten.Name = "MNG_gbKopfbereichFolgeseiten"
            MNG_gbKopfbereichFolgeseiten.Padding = New System.Windows.Forms.Padding(5, 3, 5, 5)
            MNG_gbKopfbereichFolgeseiten.Size = New System.Drawing.Size(562, 175)
            MNG_gbKopfbereichFolgeseiten.TabIndex = 0
            MNG_gbKopfbereichFolgeseiten.TabStop = False
            MNG_gbKopfbereichFolgeseiten.Text = "Kopfbereich - Folgeseiten"
            ALL_rtbKopfgrafikFolgeseiten.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            ALL_rtbKopfgrafikFolgeseiten.Dock = System.Windows.Forms.DockStyle.Fill
            ALL_rtbKopfgrafikFolgeseiten.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            ALL_rtbKopfgrafikFolgeseiten.Location = New System.Drawing.Point(5, 16)
            ALL_rtbKopfgrafikFolgeseiten.Name = "ALL_rtbKopfgrafikFolgeseiten"
            ALL_rtbKopfgrafikFolgeseiten.Size = New System.Drawing.Size(552, 154)
            ALL_rtbKopfgrafikFolgeseiten.TabIndex = 18
            ALL_rtbKopfgrafikFolgeseiten.Text = Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(10)
            ttDokumente.SetToolTip(Me.ALL_rtbKopfgrafikFolgeseiten, resources.GetString("ALL_rtbKopfgrafikFolgeseiten.ToolTip"))
            ttMNG.SetToolTip(Me.ALL_rtbKopfgrafikFolgeseiten, resources.GetString("ALL_rtbKopfgrafikFolgeseiten.ToolTip1"))
            MNG_gbFussbereich.Controls.Add(Me.ALL_rtbFussgrafik)
        End Sub

    End Class
