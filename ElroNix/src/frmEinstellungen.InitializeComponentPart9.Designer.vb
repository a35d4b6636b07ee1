Partial Class frmEinstellungen
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart9()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEinstellungen))
        '
        'MNG_gbFussbereich
        '
        Me.MNG_gbFussbereich.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MNG_gbFussbereich.Location = New System.Drawing.Point(0, 3)
        Me.MNG_gbFussbereich.Name = "MNG_gbFussbereich"
        Me.MNG_gbFussbereich.Padding = New System.Windows.Forms.Padding(5, 3, 5, 5)
        Me.MNG_gbFussbereich.Size = New System.Drawing.Size(562, 88)
        Me.MNG_gbFussbereich.TabIndex = 0
        Me.MNG_gbFussbereich.TabStop = False
        Me.MNG_gbFussbereich.Text = "Fußbereich"
        '
        'ALL_rtbFussgrafik
        '
        Me.ALL_rtbFussgrafik.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ALL_rtbFussgrafik.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ALL_rtbFussgrafik.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ALL_rtbFussgrafik.Location = New System.Drawing.Point(5, 16)
        Me.ALL_rtbFussgrafik.Name = "ALL_rtbFussgrafik"
        Me.ALL_rtbFussgrafik.Size = New System.Drawing.Size(552, 67)
        Me.ALL_rtbFussgrafik.TabIndex = 19
        Me.ALL_rtbFussgrafik.Text = vbLf & vbLf
        Me.ttDokumente.SetToolTip(Me.ALL_rtbFussgrafik, resources.GetString("ALL_rtbFussgrafik.ToolTip"))
        Me.ttMNG.SetToolTip(Me.ALL_rtbFussgrafik, resources.GetString("ALL_rtbFussgrafik.ToolTip1"))
        '
        'tpDEExterneGrafik
        '
        Me.tpDEExterneGrafik.Controls.Add(Me.scALL_Grafikangaben__Bild)
        Me.tpDEExterneGrafik.Location = New System.Drawing.Point(4, 22)
        Me.tpDEExterneGrafik.Name = "tpDEExterneGrafik"
        Me.tpDEExterneGrafik.Padding = New System.Windows.Forms.Padding(3)
        Me.tpDEExterneGrafik.Size = New System.Drawing.Size(847, 391)
        Me.tpDEExterneGrafik.TabIndex = 1
        Me.tpDEExterneGrafik.Text = "Externe Grafik "
        Me.tpDEExterneGrafik.UseVisualStyleBackColor = True
        '
        'scALL_Grafikangaben__Bild
        '
        Me.scALL_Grafikangaben__Bild.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scALL_Grafikangaben__Bild.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.scALL_Grafikangaben__Bild.Location = New System.Drawing.Point(3, 3)
        Me.scALL_Grafikangaben__Bild.Name = "scALL_Grafikangaben__Bild"
        Me.scALL_Grafikangaben__Bild.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'scALL_Grafikangaben__Bild.Panel1
        '
        Me.scALL_Grafikangaben__Bild.Panel1.Controls.Add(Me.GroupBox23)
        Me.scALL_Grafikangaben__Bild.Panel1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 3)
        '
        'scALL_Grafikangaben__Bild.Panel2
        '
        Me.scALL_Grafikangaben__Bild.Panel2.Controls.Add(Me.ALL_gbGrafik)
        Me.scALL_Grafikangaben__Bild.Panel2.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.scALL_Grafikangaben__Bild.Size = New System.Drawing.Size(841, 385)
        Me.scALL_Grafikangaben__Bild.SplitterDistance = 155
        Me.scALL_Grafikangaben__Bild.TabIndex = 0
        Me.scALL_Grafikangaben__Bild.TabStop = False
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.scGrafikZuweisen_LeerenAnzeigen)
        Me.GroupBox23.Controls.Add(Me.ALL_txbBildName)
        Me.GroupBox23.Controls.Add(Me.Label8)
        Me.GroupBox23.Controls.Add(Me.ALL_cbGrafik)
        Me.GroupBox23.Controls.Add(Me.Label12)
        Me.GroupBox23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox23.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(841, 152)
        Me.GroupBox23.TabIndex = 0
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "Auswahl der externen Grafik"
        '
        'scGrafikZuweisen_LeerenAnzeigen
        '
        Me.scGrafikZuweisen_LeerenAnzeigen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.scGrafikZuweisen_LeerenAnzeigen.Location = New System.Drawing.Point(4, 113)
        Me.scGrafikZuweisen_LeerenAnzeigen.Name = "scGrafikZuweisen_LeerenAnzeigen"
        '
        'scGrafikZuweisen_LeerenAnzeigen.Panel1
        '
        Me.scGrafikZuweisen_LeerenAnzeigen.Panel1.Controls.Add(Me.btnBildZuweisen)
        '
        'scGrafikZuweisen_LeerenAnzeigen.Panel2
        '
        Me.scGrafikZuweisen_LeerenAnzeigen.Panel2.Controls.Add(Me.scGrafikLeeren_Anzeigen)
        Me.scGrafikZuweisen_LeerenAnzeigen.Size = New System.Drawing.Size(830, 30)
        Me.scGrafikZuweisen_LeerenAnzeigen.SplitterDistance = 265
        Me.scGrafikZuweisen_LeerenAnzeigen.TabIndex = 21
        '
        'btnBildZuweisen
        '
        Me.btnBildZuweisen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnBildZuweisen.Location = New System.Drawing.Point(0, 0)
        Me.btnBildZuweisen.Name = "btnBildZuweisen"
        Me.btnBildZuweisen.Size = New System.Drawing.Size(265, 30)
        Me.btnBildZuweisen.TabIndex = 17
        Me.btnBildZuweisen.Text = "Grafik zuweisen"
        Me.btnBildZuweisen.UseVisualStyleBackColor = True
        '
        'scGrafikLeeren_Anzeigen
        '
        Me.scGrafikLeeren_Anzeigen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scGrafikLeeren_Anzeigen.Location = New System.Drawing.Point(0, 0)
        Me.scGrafikLeeren_Anzeigen.Name = "scGrafikLeeren_Anzeigen"
        '
        'scGrafikLeeren_Anzeigen.Panel1
        '
        Me.scGrafikLeeren_Anzeigen.Panel1.Controls.Add(Me.btnBildLeeren)
        '
        'scGrafikLeeren_Anzeigen.Panel2
        '
        Me.scGrafikLeeren_Anzeigen.Panel2.Controls.Add(Me.btnBildAnzeigen)
        Me.scGrafikLeeren_Anzeigen.Size = New System.Drawing.Size(561, 30)
        Me.scGrafikLeeren_Anzeigen.SplitterDistance = 288
        Me.scGrafikLeeren_Anzeigen.TabIndex = 0
        '
        'btnBildLeeren
        '
        Me.btnBildLeeren.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnBildLeeren.Location = New System.Drawing.Point(0, 0)
        Me.btnBildLeeren.Name = "btnBildLeeren"
        Me.btnBildLeeren.Size = New System.Drawing.Size(288, 30)
        Me.btnBildLeeren.TabIndex = 17
        Me.btnBildLeeren.Text = "Grafik leeren"
        Me.btnBildLeeren.UseVisualStyleBackColor = True
        '
        'btnBildAnzeigen
        '
        Me.btnBildAnzeigen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnBildAnzeigen.Location = New System.Drawing.Point(0, 0)
        Me.btnBildAnzeigen.Name = "btnBildAnzeigen"
        Me.btnBildAnzeigen.Size = New System.Drawing.Size(269, 30)
        Me.btnBildAnzeigen.TabIndex = 1
        Me.btnBildAnzeigen.Text = "Grafik anzeigen"
        Me.btnBildAnzeigen.UseVisualStyleBackColor = True
        '
        'ALL_txbBildName
        '
        Me.ALL_txbBildName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ALL_txbBildName.Location = New System.Drawing.Point(5, 78)
        Me.ALL_txbBildName.Name = "ALL_txbBildName"
        Me.ALL_txbBildName.ReadOnly = True
        Me.ALL_txbBildName.Size = New System.Drawing.Size(830, 20)
        Me.ALL_txbBildName.TabIndex = 20
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(4, 62)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(108, 13)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "Dateiname der Grafik"
        '
        'ALL_cbGrafik
        '
        Me.ALL_cbGrafik.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ALL_cbGrafik.DisplayMember = "1,2,3"
        Me.ALL_cbGrafik.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ALL_cbGrafik.FormattingEnabled = True
        Me.ALL_cbGrafik.Items.AddRange(New Object() {"-- Bitte auswählen --", "Kopfgrafik, 1. Seite", "Kopfgrafik, Folgeseiten", "Fußgrafik"})
        Me.ALL_cbGrafik.Location = New System.Drawing.Point(5, 33)
        Me.ALL_cbGrafik.Name = "ALL_cbGrafik"
        Me.ALL_cbGrafik.Size = New System.Drawing.Size(830, 21)
        Me.ALL_cbGrafik.TabIndex = 18
        Me.ALL_cbGrafik.ValueMember = "1,2,3"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(4, 17)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(57, 13)
        Me.Label12.TabIndex = 17
        Me.Label12.Text = "Grafik-Typ"
        '
        'ALL_gbGrafik
        '
        Me.ALL_gbGrafik.Controls.Add(Me.ALL_pbGrafik)
        Me.ALL_gbGrafik.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ALL_gbGrafik.Location = New System.Drawing.Point(0, 3)
        Me.ALL_gbGrafik.Name = "ALL_gbGrafik"
        Me.ALL_gbGrafik.Padding = New System.Windows.Forms.Padding(10, 20, 10, 10)
        Me.ALL_gbGrafik.Size = New System.Drawing.Size(841, 223)
        Me.ALL_gbGrafik.TabIndex = 0
        Me.ALL_gbGrafik.TabStop = False
        Me.ALL_gbGrafik.Text = "Die externe Grafik ist leer"
        '
        'ALL_pbGrafik
        '
        Me.ALL_pbGrafik.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ALL_pbGrafik.Location = New System.Drawing.Point(10, 33)
        Me.ALL_pbGrafik.Name = "ALL_pbGrafik"
        Me.ALL_pbGrafik.Size = New System.Drawing.Size(821, 180)
        Me.ALL_pbGrafik.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ALL_pbGrafik.TabIndex = 1
        Me.ALL_pbGrafik.TabStop = False
        '
        'ALL_panGruppe
        '
        Me.ALL_panGruppe.Controls.Add(Me.ALL_cbDokumentenGruppe)
        Me.ALL_panGruppe.Controls.Add(Me.lblDokumentenGruppe)
        Me.ALL_panGruppe.Dock = System.Windows.Forms.DockStyle.Top
        Me.ALL_panGruppe.Location = New System.Drawing.Point(3, 25)
        Me.ALL_panGruppe.Name = "ALL_panGruppe"
        Me.ALL_panGruppe.Size = New System.Drawing.Size(855, 46)
        Me.ALL_panGruppe.TabIndex = 5
        '
        'ALL_cbDokumentenGruppe
        '
        Me.ALL_cbDokumentenGruppe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ALL_cbDokumentenGruppe.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.ALL_cbDokumentenGruppe.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ALL_cbDokumentenGruppe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ALL_cbDokumentenGruppe.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ALL_cbDokumentenGruppe.FormattingEnabled = True
        Me.ALL_cbDokumentenGruppe.Location = New System.Drawing.Point(1, 18)
        Me.ALL_cbDokumentenGruppe.Name = "ALL_cbDokumentenGruppe"
        Me.ALL_cbDokumentenGruppe.Size = New System.Drawing.Size(849, 23)
        Me.ALL_cbDokumentenGruppe.TabIndex = 23
        '
        'lblDokumentenGruppe
        '
        Me.lblDokumentenGruppe.AutoSize = True
        Me.lblDokumentenGruppe.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDokumentenGruppe.Location = New System.Drawing.Point(4, 3)
        Me.lblDokumentenGruppe.Name = "lblDokumentenGruppe"
        Me.lblDokumentenGruppe.Size = New System.Drawing.Size(86, 13)
        Me.lblDokumentenGruppe.TabIndex = 22
        Me.lblDokumentenGruppe.Text = "Dokumenten-Art"
        '
        'panMNGFuss
        '
        Me.panMNGFuss.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panMNGFuss.Location = New System.Drawing.Point(3, 488)
        Me.panMNGFuss.Name = "panMNGFuss"
        Me.panMNGFuss.Size = New System.Drawing.Size(855, 20)
        Me.panMNGFuss.TabIndex = 1
        Me.panMNGFuss.Visible = False
        '
        'panMNGKopf
        '
        Me.panMNGKopf.Dock = System.Windows.Forms.DockStyle.Top
        Me.panMNGKopf.Location = New System.Drawing.Point(3, 3)
        Me.panMNGKopf.Name = "panMNGKopf"
        Me.panMNGKopf.Size = New System.Drawing.Size(855, 22)
        Me.panMNGKopf.TabIndex = 0
        Me.panMNGKopf.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(869, 25)
        Me.Panel2.TabIndex = 1
        Me.Panel2.Visible = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ttNK
        '
        Me.ttNK.AutoPopDelay = 20000
        Me.ttNK.InitialDelay = 2500
        Me.ttNK.IsBalloon = True
        Me.ttNK.ReshowDelay = 100
        Me.ttNK.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ttNK.ToolTipTitle = "Nummern-Kreise"
        '
        'ttDokumente
        '
        Me.ttDokumente.AutoPopDelay = 20000
        Me.ttDokumente.InitialDelay = 1500
        Me.ttDokumente.ReshowDelay = 100
        Me.ttDokumente.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ttDokumente.ToolTipTitle = "Variablenersetzung Dokumente"
        '
        'ttMNG
        '
        Me.ttMNG.AutoPopDelay = 20000
        Me.ttMNG.InitialDelay = 1500
        Me.ttMNG.IsBalloon = True
        Me.ttMNG.ReshowDelay = 100
        Me.ttMNG.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ttMNG.ToolTipTitle = "Variablenersetzung Mahnung"
        '
        'frmEinstellungen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(877, 657)
        Me.Controls.Add(Me.panDaten)
        Me.Controls.Add(Me.panFuss)
        Me.Controls.Add(Me.sstEinstellungen)
        Me.Controls.Add(Me.panKopf)
        Me.Controls.Add(Me.tstEinstellungen)
        Me.Name = "frmEinstellungen"
        Me.Text = "Einstellungen"
        Me.panFuss.ResumeLayout(False)
        Me.panDaten.ResumeLayout(False)
        Me.tcDatenAlle.ResumeLayout(False)
        Me.tpAllgemeines.ResumeLayout(False)
        Me.tcAllgemeines.ResumeLayout(False)
        Me.tpSteuerung.ResumeLayout(False)
        Me.scSicherheit.Panel1.ResumeLayout(False)
        Me.scSicherheit.Panel2.ResumeLayout(False)
        CType(Me.scSicherheit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scSicherheit.ResumeLayout(False)
        Me.gbAllgemein.ResumeLayout(False)
        Me.gbCancel.ResumeLayout(False)
        Me.gbCancel.PerformLayout()
        Me.gbOK.ResumeLayout(False)
        Me.gbOK.PerformLayout()
        Me.scSicherheit__ToolTip.Panel1.ResumeLayout(False)
        Me.scSicherheit__ToolTip.Panel2.ResumeLayout(False)
        CType(Me.scSicherheit__ToolTip, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scSicherheit__ToolTip.ResumeLayout(False)
        Me.gbAllgemeinesSicherheit.ResumeLayout(False)
        Me.gbAllgemeinesSicherheit.PerformLayout()
        Me.gbRefresh.ResumeLayout(False)
        Me.gbRefresh.PerformLayout()
        CType(Me.nupRefreshZyklus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbToolTip.ResumeLayout(False)
        Me.gbToolTip.PerformLayout()
        Me.tpNummernkreise.ResumeLayout(False)
        Me.tcNummerierung.ResumeLayout(False)
        Me.tpNKStammdaten.ResumeLayout(False)
        Me.igbStammdaten.ResumeLayout(False)
        Me.scNKStammdaten1.Panel1.ResumeLayout(False)
        Me.scNKStammdaten1.Panel2.ResumeLayout(False)
        CType(Me.scNKStammdaten1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scNKStammdaten1.ResumeLayout(False)
        Me.gbNKArtikel.ResumeLayout(False)
        Me.scNKArtikel.Panel1.ResumeLayout(False)
        Me.scNKArtikel.Panel1.PerformLayout()
        Me.scNKArtikel.Panel2.ResumeLayout(False)
        Me.scNKArtikel.Panel2.PerformLayout()
        CType(Me.scNKArtikel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scNKArtikel.ResumeLayout(False)
        Me.gbNKAdressen.ResumeLayout(False)
        Me.scNKAdressen.Panel1.ResumeLayout(False)
        Me.scNKAdressen.Panel1.PerformLayout()
        Me.scNKAdressen.Panel2.ResumeLayout(False)
        Me.scNKAdressen.Panel2.PerformLayout()
        CType(Me.scNKAdressen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scNKAdressen.ResumeLayout(False)
        Me.scNKStammdaten2.Panel1.ResumeLayout(False)
        CType(Me.scNKStammdaten2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scNKStammdaten2.ResumeLayout(False)
        Me.gbNKLieferanten.ResumeLayout(False)
        Me.scNKLieferanten.Panel1.ResumeLayout(False)
        Me.scNKLieferanten.Panel1.PerformLayout()
        Me.scNKLieferanten.Panel2.ResumeLayout(False)
        Me.scNKLieferanten.Panel2.PerformLayout()
        CType(Me.scNKLieferanten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scNKLieferanten.ResumeLayout(False)
        Me.tpNKDokumente.ResumeLayout(False)
        Me.gbNKDokumente.ResumeLayout(False)
        Me.scNKDokumente1.Panel1.ResumeLayout(False)
        Me.scNKDokumente1.Panel2.ResumeLayout(False)
        CType(Me.scNKDokumente1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scNKDokumente1.ResumeLayout(False)
        Me.gbNKGutschriften.ResumeLayout(False)
        Me.scNKGutschriften.Panel1.ResumeLayout(False)
        Me.scNKGutschriften.Panel1.PerformLayout()
        Me.scNKGutschriften.Panel2.ResumeLayout(False)
        Me.scNKGutschriften.Panel2.PerformLayout()
        CType(Me.scNKGutschriften, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scNKGutschriften.ResumeLayout(False)
        Me.gbNKRechnungen.ResumeLayout(False)
        Me.scNKRechnungen.Panel1.ResumeLayout(False)
        Me.scNKRechnungen.Panel1.PerformLayout()
        Me.scNKRechnungen.Panel2.ResumeLayout(False)
        Me.scNKRechnungen.Panel2.PerformLayout()
        CType(Me.scNKRechnungen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scNKRechnungen.ResumeLayout(False)
        Me.scNKDokumente2.Panel1.ResumeLayout(False)
        Me.scNKDokumente2.Panel2.ResumeLayout(False)
        CType(Me.scNKDokumente2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scNKDokumente2.ResumeLayout(False)
        Me.gbNKLieferschein.ResumeLayout(False)
        Me.scNKLieferscheine.Panel1.ResumeLayout(False)
        Me.scNKLieferscheine.Panel1.PerformLayout()
        Me.scNKLieferscheine.Panel2.ResumeLayout(False)
        Me.scNKLieferscheine.Panel2.PerformLayout()
        CType(Me.scNKLieferscheine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scNKLieferscheine.ResumeLayout(False)
        Me.gbNKAngebote.ResumeLayout(False)
        Me.scNKAngebote.Panel1.ResumeLayout(False)
        Me.scNKAngebote.Panel1.PerformLayout()
        Me.scNKAngebote.Panel2.ResumeLayout(False)
        Me.scNKAngebote.Panel2.PerformLayout()
        CType(Me.scNKAngebote, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scNKAngebote.ResumeLayout(False)
        Me.gbNKBestellungen.ResumeLayout(False)
        Me.scNKBestellungen.Panel1.ResumeLayout(False)
        Me.scNKBestellungen.Panel1.PerformLayout()
        Me.scNKBestellungen.Panel2.ResumeLayout(False)
        Me.scNKBestellungen.Panel2.PerformLayout()
        CType(Me.scNKBestellungen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scNKBestellungen.ResumeLayout(False)
        Me.gbNKAuftBest.ResumeLayout(False)
        Me.scNKAuftBest.Panel1.ResumeLayout(False)
        Me.scNKAuftBest.Panel1.PerformLayout()
        Me.scNKAuftBest.Panel2.ResumeLayout(False)
        Me.scNKAuftBest.Panel2.PerformLayout()
        CType(Me.scNKAuftBest, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scNKAuftBest.ResumeLayout(False)
        Me.tpLager.ResumeLayout(False)
        Me.scLager.Panel1.ResumeLayout(False)
        Me.scLager.Panel2.ResumeLayout(False)
        CType(Me.scLager, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scLager.ResumeLayout(False)
        Me.gbPositionsbeschreibungen.ResumeLayout(False)
        Me.gbPositionsbeschreibungen.PerformLayout()
        Me.scQualitaeten.Panel1.ResumeLayout(False)
        Me.scQualitaeten.Panel2.ResumeLayout(False)
        CType(Me.scQualitaeten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scQualitaeten.ResumeLayout(False)
        Me.gbQualitaeten.ResumeLayout(False)
        Me.gbQualitaeten.PerformLayout()
        Me.gbGueltigkeitszeitraum.ResumeLayout(False)
        Me.gbGueltigkeitszeitraum.PerformLayout()
        Me.tpPreiseRabatte.ResumeLayout(False)
        Me.scPreise__Rabatte.Panel1.ResumeLayout(False)
        Me.scPreise__Rabatte.Panel2.ResumeLayout(False)
        CType(Me.scPreise__Rabatte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scPreise__Rabatte.ResumeLayout(False)
        Me.gbPreise.ResumeLayout(False)
        Me.gbPreise.PerformLayout()
        Me.scFormatierungPreise.Panel1.ResumeLayout(False)
        Me.scFormatierungPreise.Panel1.PerformLayout()
        Me.scFormatierungPreise.Panel2.ResumeLayout(False)
        Me.scFormatierungPreise.Panel2.PerformLayout()
        CType(Me.scFormatierungPreise, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scFormatierungPreise.ResumeLayout(False)
        CType(Me.nupSumPreisBrutto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupSumPreisNetto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupPreisBrutto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupPreisNetto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scRabatte__Format.Panel1.ResumeLayout(False)
        Me.scRabatte__Format.Panel2.ResumeLayout(False)
        CType(Me.scRabatte__Format, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scRabatte__Format.ResumeLayout(False)
        Me.gbSteuerungRabatte.ResumeLayout(False)
        Me.gbSteuerungRabatte.PerformLayout()
        Me.scFormatierungRabatte.Panel1.ResumeLayout(False)
        Me.scFormatierungRabatte.Panel1.PerformLayout()
        Me.scFormatierungRabatte.Panel2.ResumeLayout(False)
        Me.scFormatierungRabatte.Panel2.PerformLayout()
        CType(Me.scFormatierungRabatte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scFormatierungRabatte.ResumeLayout(False)
        CType(Me.nupRabattEuro, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupRabattProzent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbSteuerungSkonto.ResumeLayout(False)
        Me.scFormatierungSkonto.Panel1.ResumeLayout(False)
        Me.scFormatierungSkonto.Panel1.PerformLayout()
        Me.scFormatierungSkonto.Panel2.ResumeLayout(False)
        Me.scFormatierungSkonto.Panel2.PerformLayout()
        CType(Me.scFormatierungSkonto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scFormatierungSkonto.ResumeLayout(False)
        CType(Me.nupSkontoProzent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbSteuerungAllgemeines.ResumeLayout(False)
        Me.scFormatierungAllgemeines.Panel1.ResumeLayout(False)
        Me.scFormatierungAllgemeines.Panel1.PerformLayout()
        Me.scFormatierungAllgemeines.Panel2.ResumeLayout(False)
        Me.scFormatierungAllgemeines.Panel2.PerformLayout()
        CType(Me.scFormatierungAllgemeines, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scFormatierungAllgemeines.ResumeLayout(False)
        CType(Me.nupMenge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupUStProzent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpDruckausgabe.ResumeLayout(False)
        Me.scDruckausgabe__Nichts.Panel1.ResumeLayout(False)
        CType(Me.scDruckausgabe__Nichts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scDruckausgabe__Nichts.ResumeLayout(False)
        Me.gbDruckausgabe.ResumeLayout(False)
        Me.gbAusgabe.ResumeLayout(False)
        Me.gbAusgabe.PerformLayout()
        Me.tpArtikel.ResumeLayout(False)
        Me.tcArtikel.ResumeLayout(False)
        Me.tpDefaultStamm.ResumeLayout(False)
        Me.scDefaultArtikel.Panel1.ResumeLayout(False)
        Me.scDefaultArtikel.Panel2.ResumeLayout(False)
        CType(Me.scDefaultArtikel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scDefaultArtikel.ResumeLayout(False)
        Me.gbDefaultArtikel.ResumeLayout(False)
        Me.gbUmsatzsteuerNummer.ResumeLayout(False)
        Me.gbUmsatzsteuerNummer.PerformLayout()
        Me.gbRabattsteuerung.ResumeLayout(False)
        Me.gbRabattsteuerung.PerformLayout()
        Me.scRabattBasis__RabattArt.Panel1.ResumeLayout(False)
        Me.scRabattBasis__RabattArt.Panel1.PerformLayout()
        Me.scRabattBasis__RabattArt.Panel2.ResumeLayout(False)
        Me.scRabattBasis__RabattArt.Panel2.PerformLayout()
        CType(Me.scRabattBasis__RabattArt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scRabattBasis__RabattArt.ResumeLayout(False)
        Me.gbArtikelMe.ResumeLayout(False)
        Me.gbArtikelMe.PerformLayout()
        Me.scArtikelMeAlle.Panel1.ResumeLayout(False)
        Me.scArtikelMeAlle.Panel1.PerformLayout()
        Me.scArtikelMeAlle.Panel2.ResumeLayout(False)
        CType(Me.scArtikelMeAlle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scArtikelMeAlle.ResumeLayout(False)
        Me.scEKMe__LagerMe.Panel1.ResumeLayout(False)
        Me.scEKMe__LagerMe.Panel1.PerformLayout()
        Me.scEKMe__LagerMe.Panel2.ResumeLayout(False)
        Me.scEKMe__LagerMe.Panel2.PerformLayout()
        CType(Me.scEKMe__LagerMe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scEKMe__LagerMe.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.SplitContainer6.Panel1.ResumeLayout(False)
        Me.SplitContainer6.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer6.ResumeLayout(False)
        Me.gbArtikelInfobasis.ResumeLayout(False)
        Me.gbArtikelInfobasis.PerformLayout()
        Me.SplitContainer7.Panel1.ResumeLayout(False)
        Me.SplitContainer7.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer7.ResumeLayout(False)
        Me.gbEinheiten.ResumeLayout(False)
        Me.gbEinheiten.PerformLayout()
        Me.rgArtikelFavorit.ResumeLayout(False)
        Me.rgArtikelFavorit.PerformLayout()
        Me.tpArtikelSteuerung.ResumeLayout(False)
        Me.scArtikelSteuerung.Panel1.ResumeLayout(False)
        CType(Me.scArtikelSteuerung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scArtikelSteuerung.ResumeLayout(False)
        Me.gbArtikelSteuerung.ResumeLayout(False)
        Me.gbArtikelSteuerung.PerformLayout()
        Me.tpAdressen.ResumeLayout(False)
        Me.tcAdressen.ResumeLayout(False)
        Me.tpAdressenDefault.ResumeLayout(False)
        Me.scDefaultAdressen.Panel1.ResumeLayout(False)
        Me.scDefaultAdressen.Panel2.ResumeLayout(False)
        CType(Me.scDefaultAdressen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scDefaultAdressen.ResumeLayout(False)
        Me.gbDefaultAdressen.ResumeLayout(False)
        Me.gbDefaultAdressen.PerformLayout()
        Me.gbBrief.ResumeLayout(False)
        Me.gbBrief.PerformLayout()
        Me.gbKlassifizierung.ResumeLayout(False)
        Me.gbKlassifizierung.PerformLayout()
        Me.scTyp__Format.Panel1.ResumeLayout(False)
        Me.scTyp__Format.Panel2.ResumeLayout(False)
        CType(Me.scTyp__Format, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scTyp__Format.ResumeLayout(False)
        Me.gbAdressenTyp.ResumeLayout(False)
        Me.gbAdressenTyp.PerformLayout()
        Me.gbArtikelFavorit.ResumeLayout(False)
        Me.gbArtikelFavorit.PerformLayout()
        Me.tpAdressenSteuerung.ResumeLayout(False)
        Me.scAdressenSteuerung.Panel1.ResumeLayout(False)
        CType(Me.scAdressenSteuerung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scAdressenSteuerung.ResumeLayout(False)
        Me.gbAdressenSteuerung.ResumeLayout(False)
        Me.gbAdressenSteuerung.PerformLayout()
        Me.tpBuchungen.ResumeLayout(False)
        Me.tcDokumente.ResumeLayout(False)
        Me.tpDokumenteSteuerung.ResumeLayout(False)
        Me.scStamm__Positionen.Panel1.ResumeLayout(False)
        Me.scStamm__Positionen.Panel2.ResumeLayout(False)
        CType(Me.scStamm__Positionen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scStamm__Positionen.ResumeLayout(False)
        Me.gbStrgBuchungsstamm.ResumeLayout(False)
        Me.gbStrgBuchungsstamm.PerformLayout()
        Me.scPositionen__Datenanpassung.Panel1.ResumeLayout(False)
        Me.scPositionen__Datenanpassung.Panel2.ResumeLayout(False)
        CType(Me.scPositionen__Datenanpassung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scPositionen__Datenanpassung.ResumeLayout(False)
        Me.gbStrgPositionen.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.gbSpalteDrucken.ResumeLayout(False)
        Me.gbSpalteDrucken.PerformLayout()
        Me.gbNumericAlpha.ResumeLayout(False)
        Me.gbNumericAlpha.PerformLayout()
        Me.gbMahnung.ResumeLayout(False)
        Me.gbMahnung.PerformLayout()
        CType(Me.nupZahlungsfrist, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpFENBETO.ResumeLayout(False)
        Me.scFENBETO.Panel1.ResumeLayout(False)
        Me.scFENBETO.Panel2.ResumeLayout(False)
        CType(Me.scFENBETO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scFENBETO.ResumeLayout(False)
        Me.gbFENBETO.ResumeLayout(False)
        CType(Me.dgvFENBETO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmstFENBETOEinstellungen.ResumeLayout(False)
        Me.gbFENBETODetails.ResumeLayout(False)
        CType(Me.dgvFENBETODetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmstFENBETOEinstellungenDetails.ResumeLayout(False)
        Me.tpDrucken.ResumeLayout(False)
        Me.tcGruppen.ResumeLayout(False)
        Me.tpDokumente.ResumeLayout(False)
        Me.tcDokument.ResumeLayout(False)
        Me.tpStuerungDokument.ResumeLayout(False)
        Me.scSteuerung__Grafiken.Panel1.ResumeLayout(False)
        CType(Me.scSteuerung__Grafiken, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scSteuerung__Grafiken.ResumeLayout(False)
        Me.gbSteuerung.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.gbPosSpalte.ResumeLayout(False)
        Me.gbSysDrucken.ResumeLayout(False)
        Me.gbSysDrucken.PerformLayout()
        Me.gbPosSpalteChgAnw.ResumeLayout(False)
        Me.gbPosSpalteChgAnw.PerformLayout()
        Me.tpAlleDokumente.ResumeLayout(False)
        Me.ALL_panDaten.ResumeLayout(False)
        Me.ALL_tcAlle.ResumeLayout(False)
        Me.tpDESteuerung.ResumeLayout(False)
        Me.scAll_Steuerung__Grafiken.Panel1.ResumeLayout(False)
        Me.scAll_Steuerung__Grafiken.Panel2.ResumeLayout(False)
        CType(Me.scAll_Steuerung__Grafiken, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scAll_Steuerung__Grafiken.ResumeLayout(False)
        Me.ALL_gbSteuerung.ResumeLayout(False)
        Me.MNG_panSteuerung.ResumeLayout(False)
        Me.MNG_panSteuerung.PerformLayout()
        Me.ALL_gbRSA.ResumeLayout(False)
        Me.ALL_gbRSA.PerformLayout()
        Me.ALL_gbRSADrucken.ResumeLayout(False)
        Me.ALL_gbRSADrucken.PerformLayout()
        Me.ALL_gbAdresse.ResumeLayout(False)
        Me.ALL_gbAdresseDrucken.ResumeLayout(False)
        Me.ALL_gbAdresseDrucken.PerformLayout()
        Me.scAll_StrgGrafiken__Drucken.Panel1.ResumeLayout(False)
        Me.scAll_StrgGrafiken__Drucken.Panel2.ResumeLayout(False)
        CType(Me.scAll_StrgGrafiken__Drucken, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scAll_StrgGrafiken__Drucken.ResumeLayout(False)
        Me.ALL_gbSetGrafiken.ResumeLayout(False)
        Me.ALL_gbFuss.ResumeLayout(False)
        Me.ALL_gbFuss.PerformLayout()
        Me.ALL_gbFolgeseiten.ResumeLayout(False)
        Me.ALL_gbFolgeseiten.PerformLayout()
        Me.ALL_gb1Seite.ResumeLayout(False)
        Me.ALL_gb1Seite.PerformLayout()
        Me.ALL_gbPrintGrafiken.ResumeLayout(False)
        Me.ALL_gbInfoblockDrucken.ResumeLayout(False)
        Me.ALL_gbInfoblockDrucken.PerformLayout()
        Me.ALL_gbFussDrucken.ResumeLayout(False)
        Me.ALL_gbFussDrucken.PerformLayout()
        Me.ALL_gbFolgeseitenDrucken.ResumeLayout(False)
        Me.ALL_gbFolgeseitenDrucken.PerformLayout()
        Me.ALL_gb1SeiteDrucken.ResumeLayout(False)
        Me.ALL_gb1SeiteDrucken.PerformLayout()
        Me.tpDEInterneGrafik.ResumeLayout(False)
        Me.scAll_Infoblock__KopfFuss.Panel1.ResumeLayout(False)
        Me.scAll_Infoblock__KopfFuss.Panel2.ResumeLayout(False)
        CType(Me.scAll_Infoblock__KopfFuss, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scAll_Infoblock__KopfFuss.ResumeLayout(False)
        Me.MNG_gbInfoBlock.ResumeLayout(False)
        Me.scAll_Kopf__Folgeseiten.Panel1.ResumeLayout(False)
        Me.scAll_Kopf__Folgeseiten.Panel2.ResumeLayout(False)
        CType(Me.scAll_Kopf__Folgeseiten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scAll_Kopf__Folgeseiten.ResumeLayout(False)
        Me.MNG_gbKopfbereichErsteSeite.ResumeLayout(False)
        Me.scAll_Folgeseiten__Fuss.Panel1.ResumeLayout(False)
        Me.scAll_Folgeseiten__Fuss.Panel2.ResumeLayout(False)
        CType(Me.scAll_Folgeseiten__Fuss, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scAll_Folgeseiten__Fuss.ResumeLayout(False)
        Me.MNG_gbKopfbereichFolgeseiten.ResumeLayout(False)
        Me.MNG_gbFussbereich.ResumeLayout(False)
        Me.tpDEExterneGrafik.ResumeLayout(False)
        Me.scALL_Grafikangaben__Bild.Panel1.ResumeLayout(False)
        Me.scALL_Grafikangaben__Bild.Panel2.ResumeLayout(False)
        CType(Me.scALL_Grafikangaben__Bild, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scALL_Grafikangaben__Bild.ResumeLayout(False)
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        Me.scGrafikZuweisen_LeerenAnzeigen.Panel1.ResumeLayout(False)
        Me.scGrafikZuweisen_LeerenAnzeigen.Panel2.ResumeLayout(False)
        CType(Me.scGrafikZuweisen_LeerenAnzeigen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scGrafikZuweisen_LeerenAnzeigen.ResumeLayout(False)
        Me.scGrafikLeeren_Anzeigen.Panel1.ResumeLayout(False)
        Me.scGrafikLeeren_Anzeigen.Panel2.ResumeLayout(False)
        CType(Me.scGrafikLeeren_Anzeigen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scGrafikLeeren_Anzeigen.ResumeLayout(False)
        Me.ALL_gbGrafik.ResumeLayout(False)
        Me.ALL_gbGrafik.PerformLayout()
        CType(Me.ALL_pbGrafik, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ALL_panGruppe.ResumeLayout(False)
        Me.ALL_panGruppe.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
