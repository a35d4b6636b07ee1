Partial Class frmEinstellungen
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
   <System.Diagnostics.DebuggerStepThrough()> _
   Private Sub InitializeComponentPart2()
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEinstellungen))
      '
      'tcDatenAlle
      '
      Me.tcDatenAlle.Controls.Add(Me.tpAdressen)
      Me.tcDatenAlle.Controls.Add(Me.tpBuchungen)
      Me.tcDatenAlle.Controls.Add(Me.tpFENBETO)
      Me.tcDatenAlle.Controls.Add(Me.tpDrucken)
      Me.tcDatenAlle.Dock = System.Windows.Forms.DockStyle.Fill
      Me.tcDatenAlle.Location = New System.Drawing.Point(0, 0)
      Me.tcDatenAlle.Name = "tcDatenAlle"
      Me.tcDatenAlle.SelectedIndex = 0
      Me.tcDatenAlle.Size = New System.Drawing.Size(877, 588)
      Me.tcDatenAlle.TabIndex = 0
      '
      'tpAllgemeines
      '
      Me.tpAllgemeines.Controls.Add(Me.tcAllgemeines)
      Me.tpAllgemeines.Location = New System.Drawing.Point(4, 22)
      Me.tpAllgemeines.Name = "tpAllgemeines"
      Me.tpAllgemeines.Padding = New System.Windows.Forms.Padding(3)
      Me.tpAllgemeines.Size = New System.Drawing.Size(869, 562)
      Me.tpAllgemeines.TabIndex = 2
      Me.tpAllgemeines.Text = "Allgemeines"
      Me.tpAllgemeines.UseVisualStyleBackColor = True
      '
      'tcAllgemeines
      '
      Me.tcAllgemeines.Controls.Add(Me.tpSteuerung)
      Me.tcAllgemeines.Controls.Add(Me.tpNummernkreise)
      Me.tcAllgemeines.Controls.Add(Me.tpLager)
      Me.tcAllgemeines.Controls.Add(Me.tpPreiseRabatte)
      Me.tcAllgemeines.Controls.Add(Me.tpDruckausgabe)
      Me.tcAllgemeines.Dock = System.Windows.Forms.DockStyle.Fill
      Me.tcAllgemeines.Location = New System.Drawing.Point(3, 3)
      Me.tcAllgemeines.Name = "tcAllgemeines"
      Me.tcAllgemeines.SelectedIndex = 0
      Me.tcAllgemeines.Size = New System.Drawing.Size(863, 556)
      Me.tcAllgemeines.TabIndex = 0
      '
      'tpSteuerung
      '
      Me.tpSteuerung.Controls.Add(Me.scSicherheit)
      Me.tpSteuerung.Controls.Add(Me.panKopfAllgemeinSicherheit)
      Me.tpSteuerung.Location = New System.Drawing.Point(4, 22)
      Me.tpSteuerung.Name = "tpSteuerung"
      Me.tpSteuerung.Padding = New System.Windows.Forms.Padding(3)
      Me.tpSteuerung.Size = New System.Drawing.Size(855, 530)
      Me.tpSteuerung.TabIndex = 0
      Me.tpSteuerung.Text = "Sicherheit"
      Me.tpSteuerung.UseVisualStyleBackColor = True
      '
      'scSicherheit
      '
      Me.scSicherheit.Dock = System.Windows.Forms.DockStyle.Fill
      Me.scSicherheit.Location = New System.Drawing.Point(3, 28)
      Me.scSicherheit.Name = "scSicherheit"
      '
      'scSicherheit.Panel1
      '
      Me.scSicherheit.Panel1.Controls.Add(Me.gbAllgemein)
      '
      'scSicherheit.Panel2
      '
      Me.scSicherheit.Panel2.Controls.Add(Me.scSicherheit__ToolTip)
      Me.scSicherheit.Size = New System.Drawing.Size(849, 499)
      Me.scSicherheit.SplitterDistance = 280
      Me.scSicherheit.TabIndex = 1
      Me.scSicherheit.TabStop = False
      '
      'gbAllgemein
      '
      Me.gbAllgemein.Controls.Add(Me.gbCancel)
      Me.gbAllgemein.Controls.Add(Me.gbOK)
      Me.gbAllgemein.Dock = System.Windows.Forms.DockStyle.Fill
      Me.gbAllgemein.Location = New System.Drawing.Point(0, 0)
      Me.gbAllgemein.Margin = New System.Windows.Forms.Padding(5)
      Me.gbAllgemein.Name = "gbAllgemein"
      Me.gbAllgemein.Padding = New System.Windows.Forms.Padding(5)
      Me.gbAllgemein.Size = New System.Drawing.Size(280, 499)
      Me.gbAllgemein.TabIndex = 0
      Me.gbAllgemein.TabStop = False
      Me.gbAllgemein.Text = "Sicherheitsabfrage bei den Nutzertabellen"
      '
      'gbCancel
      '
      Me.gbCancel.Controls.Add(Me.chbCancelNewMonitoring)
      Me.gbCancel.Controls.Add(Me.chbCancelCopyMonitoring)
      Me.gbCancel.Controls.Add(Me.chbCancelDeleteMonitoring)
      Me.gbCancel.Controls.Add(Me.chbCancelEditMonitoring)
      Me.gbCancel.Dock = System.Windows.Forms.DockStyle.Fill
      Me.gbCancel.Location = New System.Drawing.Point(5, 170)
      Me.gbCancel.Name = "gbCancel"
      Me.gbCancel.Size = New System.Drawing.Size(270, 324)
      Me.gbCancel.TabIndex = 6
      Me.gbCancel.TabStop = False
      Me.gbCancel.Text = "Beim Drücken von Abbrechen"
      '
      'chbCancelNewMonitoring
      '
      Me.chbCancelNewMonitoring.AutoSize = True
      Me.chbCancelNewMonitoring.Location = New System.Drawing.Point(10, 123)
      Me.chbCancelNewMonitoring.Name = "chbCancelNewMonitoring"
      Me.chbCancelNewMonitoring.Size = New System.Drawing.Size(114, 17)
      Me.chbCancelNewMonitoring.TabIndex = 9
      Me.chbCancelNewMonitoring.Text = "Bei der Neuanlage"
      Me.chbCancelNewMonitoring.UseVisualStyleBackColor = True
      '
      'chbCancelCopyMonitoring
      '
      Me.chbCancelCopyMonitoring.AutoSize = True
      Me.chbCancelCopyMonitoring.Location = New System.Drawing.Point(10, 93)
      Me.chbCancelCopyMonitoring.Name = "chbCancelCopyMonitoring"
      Me.chbCancelCopyMonitoring.Size = New System.Drawing.Size(94, 17)
      Me.chbCancelCopyMonitoring.TabIndex = 8
      Me.chbCancelCopyMonitoring.Text = "Beim Kopieren"
      Me.chbCancelCopyMonitoring.UseVisualStyleBackColor = True
      '
      'chbCancelDeleteMonitoring
      '
      Me.chbCancelDeleteMonitoring.AutoSize = True
      Me.chbCancelDeleteMonitoring.Location = New System.Drawing.Point(10, 63)
      Me.chbCancelDeleteMonitoring.Name = "chbCancelDeleteMonitoring"
      Me.chbCancelDeleteMonitoring.Size = New System.Drawing.Size(93, 17)
      Me.chbCancelDeleteMonitoring.TabIndex = 7
      Me.chbCancelDeleteMonitoring.Text = "Beim Löschen"
      Me.chbCancelDeleteMonitoring.UseVisualStyleBackColor = True
      '
      'chbCancelEditMonitoring
      '
      Me.chbCancelEditMonitoring.AutoSize = True
      Me.chbCancelEditMonitoring.Location = New System.Drawing.Point(10, 33)
      Me.chbCancelEditMonitoring.Name = "chbCancelEditMonitoring"
      Me.chbCancelEditMonitoring.Size = New System.Drawing.Size(103, 17)
      Me.chbCancelEditMonitoring.TabIndex = 6
      Me.chbCancelEditMonitoring.Text = "Beim Bearbeiten"
      Me.chbCancelEditMonitoring.UseVisualStyleBackColor = True
      '
      'gbOK
      '
      Me.gbOK.Controls.Add(Me.chbOKNewMonitoring)
      Me.gbOK.Controls.Add(Me.chbOKCopyMonitoring)
      Me.gbOK.Controls.Add(Me.chbOKDeleteMonitoring)
      Me.gbOK.Controls.Add(Me.chbOKEditMonitoring)
      Me.gbOK.Dock = System.Windows.Forms.DockStyle.Top
      Me.gbOK.Location = New System.Drawing.Point(5, 18)
      Me.gbOK.Name = "gbOK"
      Me.gbOK.Size = New System.Drawing.Size(270, 152)
      Me.gbOK.TabIndex = 6
      Me.gbOK.TabStop = False
      Me.gbOK.Text = "Beim Drücken von OK"
      '
      'chbOKNewMonitoring
      '
      Me.chbOKNewMonitoring.AutoSize = True
      Me.chbOKNewMonitoring.Location = New System.Drawing.Point(10, 118)
      Me.chbOKNewMonitoring.Name = "chbOKNewMonitoring"
      Me.chbOKNewMonitoring.Size = New System.Drawing.Size(114, 17)
      Me.chbOKNewMonitoring.TabIndex = 5
      Me.chbOKNewMonitoring.Text = "Bei der Neuanlage"
      Me.chbOKNewMonitoring.UseVisualStyleBackColor = True
      '
      'chbOKCopyMonitoring
      '
      Me.chbOKCopyMonitoring.AutoSize = True
      Me.chbOKCopyMonitoring.Location = New System.Drawing.Point(10, 88)
      Me.chbOKCopyMonitoring.Name = "chbOKCopyMonitoring"
      Me.chbOKCopyMonitoring.Size = New System.Drawing.Size(94, 17)
      Me.chbOKCopyMonitoring.TabIndex = 4
      Me.chbOKCopyMonitoring.Text = "Beim Kopieren"
      Me.chbOKCopyMonitoring.UseVisualStyleBackColor = True
      '
      'chbOKDeleteMonitoring
      '
      Me.chbOKDeleteMonitoring.AutoSize = True
      Me.chbOKDeleteMonitoring.Location = New System.Drawing.Point(10, 58)
      Me.chbOKDeleteMonitoring.Name = "chbOKDeleteMonitoring"
      Me.chbOKDeleteMonitoring.Size = New System.Drawing.Size(93, 17)
      Me.chbOKDeleteMonitoring.TabIndex = 3
      Me.chbOKDeleteMonitoring.Text = "Beim Löschen"
      Me.chbOKDeleteMonitoring.UseVisualStyleBackColor = True
      '
      'chbOKEditMonitoring
      '
      Me.chbOKEditMonitoring.AutoSize = True
      Me.chbOKEditMonitoring.Location = New System.Drawing.Point(10, 28)
      Me.chbOKEditMonitoring.Name = "chbOKEditMonitoring"
      Me.chbOKEditMonitoring.Size = New System.Drawing.Size(103, 17)
      Me.chbOKEditMonitoring.TabIndex = 2
      Me.chbOKEditMonitoring.Text = "Beim Bearbeiten"
      Me.chbOKEditMonitoring.UseVisualStyleBackColor = True
      '
      'scSicherheit__ToolTip
      '
      Me.scSicherheit__ToolTip.Dock = System.Windows.Forms.DockStyle.Fill
      Me.scSicherheit__ToolTip.Location = New System.Drawing.Point(0, 0)
      Me.scSicherheit__ToolTip.Name = "scSicherheit__ToolTip"
      '
      'scSicherheit__ToolTip.Panel1
      '
      Me.scSicherheit__ToolTip.Panel1.Controls.Add(Me.gbAllgemeinesSicherheit)
      '
      'scSicherheit__ToolTip.Panel2
      '
      Me.scSicherheit__ToolTip.Panel2.Controls.Add(Me.gbRefresh)
      Me.scSicherheit__ToolTip.Panel2.Controls.Add(Me.gbToolTip)
      Me.scSicherheit__ToolTip.Size = New System.Drawing.Size(565, 499)
      Me.scSicherheit__ToolTip.SplitterDistance = 327
      Me.scSicherheit__ToolTip.TabIndex = 0
      Me.scSicherheit__ToolTip.TabStop = False
      '
      'gbAllgemeinesSicherheit
      '
      Me.gbAllgemeinesSicherheit.Controls.Add(Me.chbCrossCancelMonitoring)
      Me.gbAllgemeinesSicherheit.Controls.Add(Me.chbCrossCloseMonitoring)
      Me.gbAllgemeinesSicherheit.Controls.Add(Me.chbCrossChangeMonitoring)
      Me.gbAllgemeinesSicherheit.Controls.Add(Me.chbCrossDeleteMonitoring)
      Me.gbAllgemeinesSicherheit.Controls.Add(Me.chbCrossIncludeMonitoring)
      Me.gbAllgemeinesSicherheit.Dock = System.Windows.Forms.DockStyle.Fill
      Me.gbAllgemeinesSicherheit.Location = New System.Drawing.Point(0, 0)
      Me.gbAllgemeinesSicherheit.Margin = New System.Windows.Forms.Padding(5)
      Me.gbAllgemeinesSicherheit.Name = "gbAllgemeinesSicherheit"
      Me.gbAllgemeinesSicherheit.Size = New System.Drawing.Size(327, 499)
      Me.gbAllgemeinesSicherheit.TabIndex = 0
      Me.gbAllgemeinesSicherheit.TabStop = False
      Me.gbAllgemeinesSicherheit.Text = "Sicherheitsabfrage bei Referenztabellen"
      '
      'chbCrossCancelMonitoring
      '
      Me.chbCrossCancelMonitoring.AutoSize = True
      Me.chbCrossCancelMonitoring.Location = New System.Drawing.Point(10, 153)
      Me.chbCrossCancelMonitoring.Name = "chbCrossCancelMonitoring"
      Me.chbCrossCancelMonitoring.Size = New System.Drawing.Size(259, 17)
      Me.chbCrossCancelMonitoring.TabIndex = 5
      Me.chbCrossCancelMonitoring.Text = "Sicherheitsabfrage beim Drücken von Abbrechen"
      Me.chbCrossCancelMonitoring.UseVisualStyleBackColor = True
      '
      'chbCrossCloseMonitoring
      '
      Me.chbCrossCloseMonitoring.AutoSize = True
      Me.chbCrossCloseMonitoring.Location = New System.Drawing.Point(10, 120)
      Me.chbCrossCloseMonitoring.Name = "chbCrossCloseMonitoring"
      Me.chbCrossCloseMonitoring.Size = New System.Drawing.Size(254, 17)
      Me.chbCrossCloseMonitoring.TabIndex = 4
      Me.chbCrossCloseMonitoring.Text = "Sicherheitsabfrage beim Drücken von Schließen"
      Me.chbCrossCloseMonitoring.UseVisualStyleBackColor = True
      '
      'chbCrossChangeMonitoring
      '
      Me.chbCrossChangeMonitoring.AutoSize = True
      Me.chbCrossChangeMonitoring.Location = New System.Drawing.Point(10, 89)
      Me.chbCrossChangeMonitoring.Name = "chbCrossChangeMonitoring"
      Me.chbCrossChangeMonitoring.Size = New System.Drawing.Size(176, 17)
      Me.chbCrossChangeMonitoring.TabIndex = 3
      Me.chbCrossChangeMonitoring.Text = "Sicherheitsabfrage beim Ändern"
      Me.chbCrossChangeMonitoring.UseVisualStyleBackColor = True
      '
      'chbCrossDeleteMonitoring
      '
      Me.chbCrossDeleteMonitoring.AutoSize = True
      Me.chbCrossDeleteMonitoring.Location = New System.Drawing.Point(10, 56)
      Me.chbCrossDeleteMonitoring.Name = "chbCrossDeleteMonitoring"
      Me.chbCrossDeleteMonitoring.Size = New System.Drawing.Size(183, 17)
      Me.chbCrossDeleteMonitoring.TabIndex = 2
      Me.chbCrossDeleteMonitoring.Text = "Sicherheitsabfrage beim Löschen"
      Me.chbCrossDeleteMonitoring.UseVisualStyleBackColor = True
      '
      'chbCrossIncludeMonitoring
      '
      Me.chbCrossIncludeMonitoring.AutoSize = True
      Me.chbCrossIncludeMonitoring.Location = New System.Drawing.Point(10, 26)
      Me.chbCrossIncludeMonitoring.Name = "chbCrossIncludeMonitoring"
      Me.chbCrossIncludeMonitoring.Size = New System.Drawing.Size(184, 17)
      Me.chbCrossIncludeMonitoring.TabIndex = 1
      Me.chbCrossIncludeMonitoring.Text = "Sicherheitsabfrage beim Einfügen"
      Me.chbCrossIncludeMonitoring.UseVisualStyleBackColor = True
      '
      'gbRefresh
      '
      Me.gbRefresh.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                  Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.gbRefresh.Controls.Add(Me.nupRefreshZyklus)
      Me.gbRefresh.Controls.Add(Me.lblRefreshZyklus)
      Me.gbRefresh.Controls.Add(Me.chbRefreshAktiv)
      Me.gbRefresh.Location = New System.Drawing.Point(0, 112)
      Me.gbRefresh.Name = "gbRefresh"
      Me.gbRefresh.Size = New System.Drawing.Size(234, 384)
      Me.gbRefresh.TabIndex = 1
      Me.gbRefresh.TabStop = False
      Me.gbRefresh.Text = "Autom. Datenaktualisierung"
      '
      'nupRefreshZyklus
      '
      Me.nupRefreshZyklus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.nupRefreshZyklus.Increment = New Decimal(New Integer() {10, 0, 0, 0})
      Me.nupRefreshZyklus.Location = New System.Drawing.Point(23, 77)
      Me.nupRefreshZyklus.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
      Me.nupRefreshZyklus.Minimum = New Decimal(New Integer() {30, 0, 0, 0})
      Me.nupRefreshZyklus.Name = "nupRefreshZyklus"
      Me.nupRefreshZyklus.Size = New System.Drawing.Size(205, 20)
      Me.nupRefreshZyklus.TabIndex = 32
      Me.nupRefreshZyklus.Value = New Decimal(New Integer() {30, 0, 0, 0})
      '
      'lblRefreshZyklus
      '
      Me.lblRefreshZyklus.AutoSize = True
      Me.lblRefreshZyklus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblRefreshZyklus.Location = New System.Drawing.Point(23, 61)
      Me.lblRefreshZyklus.Name = "lblRefreshZyklus"
      Me.lblRefreshZyklus.Size = New System.Drawing.Size(120, 13)
      Me.lblRefreshZyklus.TabIndex = 31
      Me.lblRefreshZyklus.Text = "Zyklus-Zeit in Sekunden"
      '
      'chbRefreshAktiv
      '
      Me.chbRefreshAktiv.AutoSize = True
      Me.chbRefreshAktiv.Location = New System.Drawing.Point(10, 30)
      Me.chbRefreshAktiv.Name = "chbRefreshAktiv"
      Me.chbRefreshAktiv.Size = New System.Drawing.Size(50, 17)
      Me.chbRefreshAktiv.TabIndex = 3
      Me.chbRefreshAktiv.Text = "Aktiv"
      Me.chbRefreshAktiv.UseVisualStyleBackColor = True
      '
      'gbToolTip
      '
      Me.gbToolTip.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.gbToolTip.Controls.Add(Me.chbQuickInfoFENBETO)
      Me.gbToolTip.Controls.Add(Me.chbQuickInfo)
      Me.gbToolTip.Location = New System.Drawing.Point(0, 0)
      Me.gbToolTip.Name = "gbToolTip"
      Me.gbToolTip.Size = New System.Drawing.Size(234, 106)
      Me.gbToolTip.TabIndex = 0
      Me.gbToolTip.TabStop = False
      Me.gbToolTip.Text = "Quick-Info"
      '
      'chbQuickInfoFENBETO
      '
      Me.chbQuickInfoFENBETO.AutoSize = True
      Me.chbQuickInfoFENBETO.Location = New System.Drawing.Point(10, 56)
      Me.chbQuickInfoFENBETO.Name = "chbQuickInfoFENBETO"
      Me.chbQuickInfoFENBETO.Size = New System.Drawing.Size(136, 30)
      Me.chbQuickInfoFENBETO.TabIndex = 3
      Me.chbQuickInfoFENBETO.Text = "Quick-Info einblenden, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ausschließlich FENBETO"
      Me.chbQuickInfoFENBETO.UseVisualStyleBackColor = True
      '
      'chbQuickInfo
      '
      Me.chbQuickInfo.AutoSize = True
      Me.chbQuickInfo.Location = New System.Drawing.Point(10, 26)
      Me.chbQuickInfo.Name = "chbQuickInfo"
      Me.chbQuickInfo.Size = New System.Drawing.Size(130, 17)
      Me.chbQuickInfo.TabIndex = 2
      Me.chbQuickInfo.Text = "Quick-Info einblenden"
      Me.chbQuickInfo.UseVisualStyleBackColor = True
      '
      'panKopfAllgemeinSicherheit
      '
      Me.panKopfAllgemeinSicherheit.Dock = System.Windows.Forms.DockStyle.Top
      Me.panKopfAllgemeinSicherheit.Location = New System.Drawing.Point(3, 3)
      Me.panKopfAllgemeinSicherheit.Name = "panKopfAllgemeinSicherheit"
      Me.panKopfAllgemeinSicherheit.Size = New System.Drawing.Size(849, 25)
      Me.panKopfAllgemeinSicherheit.TabIndex = 0
      '
      'tpNummernkreise
      '
      Me.tpNummernkreise.Controls.Add(Me.tcNummerierung)
      Me.tpNummernkreise.Controls.Add(Me.Panel1)
      Me.tpNummernkreise.Location = New System.Drawing.Point(4, 22)
      Me.tpNummernkreise.Name = "tpNummernkreise"
      Me.tpNummernkreise.Size = New System.Drawing.Size(855, 530)
      Me.tpNummernkreise.TabIndex = 2
      Me.tpNummernkreise.Text = "Automatische Nummerierung"
      Me.tpNummernkreise.UseVisualStyleBackColor = True
      '
      'tcNummerierung
      '
      Me.tcNummerierung.Controls.Add(Me.tpNKStammdaten)
      Me.tcNummerierung.Controls.Add(Me.tpNKDokumente)
      Me.tcNummerierung.Dock = System.Windows.Forms.DockStyle.Fill
      Me.tcNummerierung.Location = New System.Drawing.Point(0, 25)
      Me.tcNummerierung.Name = "tcNummerierung"
      Me.tcNummerierung.SelectedIndex = 0
      Me.tcNummerierung.Size = New System.Drawing.Size(855, 505)
      Me.tcNummerierung.TabIndex = 2
      '
      'tpNKStammdaten
      '
      Me.tpNKStammdaten.Controls.Add(Me.igbStammdaten)
      Me.tpNKStammdaten.Location = New System.Drawing.Point(4, 22)
      Me.tpNKStammdaten.Name = "tpNKStammdaten"
      Me.tpNKStammdaten.Padding = New System.Windows.Forms.Padding(3)
      Me.tpNKStammdaten.Size = New System.Drawing.Size(847, 479)
      Me.tpNKStammdaten.TabIndex = 0
      Me.tpNKStammdaten.Text = "Stammdaten"
      Me.tpNKStammdaten.UseVisualStyleBackColor = True
      '
      'igbStammdaten
      '
      Me.igbStammdaten.Controls.Add(Me.scNKStammdaten1)
      Me.igbStammdaten.Dock = System.Windows.Forms.DockStyle.Fill
      Me.igbStammdaten.Location = New System.Drawing.Point(3, 3)
      Me.igbStammdaten.Name = "igbStammdaten"
      Me.igbStammdaten.Size = New System.Drawing.Size(841, 473)
      Me.igbStammdaten.TabIndex = 0
      Me.igbStammdaten.TabStop = False
      Me.igbStammdaten.Text = "Nummernkreise "
      '
      'scNKStammdaten1
      '
      Me.scNKStammdaten1.Dock = System.Windows.Forms.DockStyle.Fill
      Me.scNKStammdaten1.Location = New System.Drawing.Point(3, 16)
      Me.scNKStammdaten1.Name = "scNKStammdaten1"
      '
      'scNKStammdaten1.Panel1
      '
      Me.scNKStammdaten1.Panel1.Controls.Add(Me.gbNKArtikel)
      Me.scNKStammdaten1.Panel1.Controls.Add(Me.gbNKAdressen)
      '
      'scNKStammdaten1.Panel2
      '
      Me.scNKStammdaten1.Panel2.Controls.Add(Me.scNKStammdaten2)
      Me.scNKStammdaten1.Size = New System.Drawing.Size(835, 454)
      Me.scNKStammdaten1.SplitterDistance = 244
      Me.scNKStammdaten1.TabIndex = 0
      Me.scNKStammdaten1.TabStop = False
      '
      'gbNKArtikel
      '
      Me.gbNKArtikel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.gbNKArtikel.Controls.Add(Me.scNKArtikel)
      Me.gbNKArtikel.Location = New System.Drawing.Point(4, 161)
      Me.gbNKArtikel.Margin = New System.Windows.Forms.Padding(5)
      Me.gbNKArtikel.Name = "gbNKArtikel"
      Me.gbNKArtikel.Size = New System.Drawing.Size(236, 148)
      Me.gbNKArtikel.TabIndex = 1
      Me.gbNKArtikel.TabStop = False
      Me.gbNKArtikel.Text = "Artikel"
      '
      'scNKArtikel
      '
      Me.scNKArtikel.Dock = System.Windows.Forms.DockStyle.Fill
      Me.scNKArtikel.Location = New System.Drawing.Point(3, 16)
      Me.scNKArtikel.Name = "scNKArtikel"
      '
      'scNKArtikel.Panel1
      '
      Me.scNKArtikel.Panel1.Controls.Add(Me.chbAktivArtikel)
      Me.scNKArtikel.Panel1.Controls.Add(Me.txbStartwertArtikel)
      Me.scNKArtikel.Panel1.Controls.Add(Me.lblStartwertArtikel)
      Me.scNKArtikel.Panel1.Controls.Add(Me.txbFormatArtikel)
      Me.scNKArtikel.Panel1.Controls.Add(Me.lblFormatArtikel)
      '
      'scNKArtikel.Panel2
      '
      Me.scNKArtikel.Panel2.Controls.Add(Me.txbNKBisArtikel)
      Me.scNKArtikel.Panel2.Controls.Add(Me.lblNKBisArtikel)
      Me.scNKArtikel.Panel2.Controls.Add(Me.txbNKVonArtikel)
      Me.scNKArtikel.Panel2.Controls.Add(Me.lblNKVonArtikel)
      Me.scNKArtikel.Panel2.Controls.Add(Me.txbVorschauArtikel)
      Me.scNKArtikel.Panel2.Controls.Add(Me.lblVorschauArtikel)
      Me.scNKArtikel.Size = New System.Drawing.Size(230, 129)
      Me.scNKArtikel.SplitterDistance = 103
      Me.scNKArtikel.TabIndex = 0
      Me.scNKArtikel.TabStop = False
      '
      'chbAktivArtikel
      '
      Me.chbAktivArtikel.AutoSize = True
      Me.chbAktivArtikel.Location = New System.Drawing.Point(3, 103)
      Me.chbAktivArtikel.Name = "chbAktivArtikel"
      Me.chbAktivArtikel.Size = New System.Drawing.Size(50, 17)
      Me.chbAktivArtikel.TabIndex = 3
      Me.chbAktivArtikel.Text = "Aktiv"
      Me.chbAktivArtikel.UseVisualStyleBackColor = True
      '
      'txbStartwertArtikel
      '
      Me.txbStartwertArtikel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.txbStartwertArtikel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txbStartwertArtikel.Location = New System.Drawing.Point(2, 61)
      Me.txbStartwertArtikel.MaxLength = 0
      Me.txbStartwertArtikel.Name = "txbStartwertArtikel"
      Me.txbStartwertArtikel.Size = New System.Drawing.Size(99, 22)
      Me.txbStartwertArtikel.TabIndex = 2
      Me.txbStartwertArtikel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
      '
      'lblStartwertArtikel
      '
      Me.lblStartwertArtikel.AutoSize = True
      Me.lblStartwertArtikel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblStartwertArtikel.Location = New System.Drawing.Point(3, 45)
      Me.lblStartwertArtikel.Name = "lblStartwertArtikel"
      Me.lblStartwertArtikel.Size = New System.Drawing.Size(53, 13)
      Me.lblStartwertArtikel.TabIndex = 21
      Me.lblStartwertArtikel.Text = "Startwert"
      '
      'txbFormatArtikel
      '
      Me.txbFormatArtikel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.txbFormatArtikel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txbFormatArtikel.Location = New System.Drawing.Point(2, 19)
      Me.txbFormatArtikel.MaxLength = 50
      Me.txbFormatArtikel.Name = "txbFormatArtikel"
      Me.txbFormatArtikel.Size = New System.Drawing.Size(99, 22)
      Me.txbFormatArtikel.TabIndex = 1
      Me.ttNK.SetToolTip(Me.txbFormatArtikel, resources.GetString("txbFormatArtikel.ToolTip"))
      '
      'lblFormatArtikel
      '
      Me.lblFormatArtikel.AutoSize = True
      Me.lblFormatArtikel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblFormatArtikel.Location = New System.Drawing.Point(3, 3)
      Me.lblFormatArtikel.Name = "lblFormatArtikel"
      Me.lblFormatArtikel.Size = New System.Drawing.Size(41, 13)
      Me.lblFormatArtikel.TabIndex = 19
      Me.lblFormatArtikel.Text = "Format"
      '
      'txbNKBisArtikel
      '
      Me.txbNKBisArtikel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.txbNKBisArtikel.Enabled = False
      Me.txbNKBisArtikel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txbNKBisArtikel.Location = New System.Drawing.Point(2, 103)
      Me.txbNKBisArtikel.MaxLength = 0
      Me.txbNKBisArtikel.Name = "txbNKBisArtikel"
      Me.txbNKBisArtikel.Size = New System.Drawing.Size(120, 22)
      Me.txbNKBisArtikel.TabIndex = 28
      Me.txbNKBisArtikel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
      '
      'lblNKBisArtikel
      '
      Me.lblNKBisArtikel.AutoSize = True
      Me.lblNKBisArtikel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblNKBisArtikel.Location = New System.Drawing.Point(2, 87)
      Me.lblNKBisArtikel.Name = "lblNKBisArtikel"
      Me.lblNKBisArtikel.Size = New System.Drawing.Size(90, 13)
      Me.lblNKBisArtikel.TabIndex = 27
      Me.lblNKBisArtikel.Text = "Nummernkreis Bis"
      '
      'txbNKVonArtikel
      '
      Me.txbNKVonArtikel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.txbNKVonArtikel.Enabled = False
      Me.txbNKVonArtikel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txbNKVonArtikel.Location = New System.Drawing.Point(2, 61)
      Me.txbNKVonArtikel.MaxLength = 0
      Me.txbNKVonArtikel.Name = "txbNKVonArtikel"
      Me.txbNKVonArtikel.Size = New System.Drawing.Size(120, 22)
      Me.txbNKVonArtikel.TabIndex = 26
      Me.txbNKVonArtikel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
      '
      'lblNKVonArtikel
      '
      Me.lblNKVonArtikel.AutoSize = True
      Me.lblNKVonArtikel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblNKVonArtikel.Location = New System.Drawing.Point(3, 45)
      Me.lblNKVonArtikel.Name = "lblNKVonArtikel"
      Me.lblNKVonArtikel.Size = New System.Drawing.Size(95, 13)
      Me.lblNKVonArtikel.TabIndex = 25
      Me.lblNKVonArtikel.Text = "Nummernkreis Von"
      '
      'txbVorschauArtikel
      '
      Me.txbVorschauArtikel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.txbVorschauArtikel.Enabled = False
      Me.txbVorschauArtikel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txbVorschauArtikel.Location = New System.Drawing.Point(2, 19)
      Me.txbVorschauArtikel.MaxLength = 30
      Me.txbVorschauArtikel.Name = "txbVorschauArtikel"
      Me.txbVorschauArtikel.Size = New System.Drawing.Size(120, 22)
      Me.txbVorschauArtikel.TabIndex = 24
      '
      'lblVorschauArtikel
      '
      Me.lblVorschauArtikel.AutoSize = True
      Me.lblVorschauArtikel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblVorschauArtikel.Location = New System.Drawing.Point(3, 3)
      Me.lblVorschauArtikel.Name = "lblVorschauArtikel"
      Me.lblVorschauArtikel.Size = New System.Drawing.Size(51, 13)
      Me.lblVorschauArtikel.TabIndex = 23
      Me.lblVorschauArtikel.Text = "Vorschau"
      '
      'gbNKAdressen
      '
      Me.gbNKAdressen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.gbNKAdressen.Controls.Add(Me.scNKAdressen)
      Me.gbNKAdressen.Location = New System.Drawing.Point(3, 5)
      Me.gbNKAdressen.Margin = New System.Windows.Forms.Padding(5)
      Me.gbNKAdressen.Name = "gbNKAdressen"
      Me.gbNKAdressen.Size = New System.Drawing.Size(236, 148)
      Me.gbNKAdressen.TabIndex = 0
      Me.gbNKAdressen.TabStop = False
      Me.gbNKAdressen.Text = "Adressen"
      '
      'scNKAdressen
      '
      Me.scNKAdressen.Dock = System.Windows.Forms.DockStyle.Fill
      Me.scNKAdressen.Location = New System.Drawing.Point(3, 16)
      Me.scNKAdressen.Name = "scNKAdressen"
      '
      'scNKAdressen.Panel1
      '
      Me.scNKAdressen.Panel1.Controls.Add(Me.chbAktivAdressen)
      Me.scNKAdressen.Panel1.Controls.Add(Me.txbStartwertAdressen)
      Me.scNKAdressen.Panel1.Controls.Add(Me.lblStartwertAdressen)
      Me.scNKAdressen.Panel1.Controls.Add(Me.txbFormatAdressen)
      Me.scNKAdressen.Panel1.Controls.Add(Me.lblFormatAdressen)
      '
      'scNKAdressen.Panel2
      '
      Me.scNKAdressen.Panel2.Controls.Add(Me.txbNKBisAdressen)
      Me.scNKAdressen.Panel2.Controls.Add(Me.lblNKBisAdressen)
      Me.scNKAdressen.Panel2.Controls.Add(Me.txbNKVonAdressen)
      Me.scNKAdressen.Panel2.Controls.Add(Me.lblNKVonAdressen)
      Me.scNKAdressen.Panel2.Controls.Add(Me.txbVorschauAdressen)
      Me.scNKAdressen.Panel2.Controls.Add(Me.lblVorschauAdressen)
      Me.scNKAdressen.Size = New System.Drawing.Size(230, 129)
      Me.scNKAdressen.SplitterDistance = 103
      Me.scNKAdressen.TabIndex = 0
      Me.scNKAdressen.TabStop = False
      '
      'chbAktivAdressen
      '
      Me.chbAktivAdressen.AutoSize = True
      Me.chbAktivAdressen.Location = New System.Drawing.Point(3, 103)
      Me.chbAktivAdressen.Name = "chbAktivAdressen"
      Me.chbAktivAdressen.Size = New System.Drawing.Size(50, 17)
      Me.chbAktivAdressen.TabIndex = 3
      Me.chbAktivAdressen.Text = "Aktiv"
      Me.chbAktivAdressen.UseVisualStyleBackColor = True
      '
      'txbStartwertAdressen
      '
      Me.txbStartwertAdressen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.txbStartwertAdressen.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txbStartwertAdressen.Location = New System.Drawing.Point(2, 61)
      Me.txbStartwertAdressen.MaxLength = 0
      Me.txbStartwertAdressen.Name = "txbStartwertAdressen"
      Me.txbStartwertAdressen.Size = New System.Drawing.Size(99, 22)
      Me.txbStartwertAdressen.TabIndex = 2
      Me.txbStartwertAdressen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
      '
      'lblStartwertAdressen
      '
      Me.lblStartwertAdressen.AutoSize = True
      Me.lblStartwertAdressen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblStartwertAdressen.Location = New System.Drawing.Point(3, 45)
      Me.lblStartwertAdressen.Name = "lblStartwertAdressen"
      Me.lblStartwertAdressen.Size = New System.Drawing.Size(53, 13)
      Me.lblStartwertAdressen.TabIndex = 21
      Me.lblStartwertAdressen.Text = "Startwert"
      '
      'txbFormatAdressen
      '
      Me.txbFormatAdressen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.txbFormatAdressen.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txbFormatAdressen.Location = New System.Drawing.Point(2, 19)
      Me.txbFormatAdressen.MaxLength = 50
      Me.txbFormatAdressen.Name = "txbFormatAdressen"
      Me.txbFormatAdressen.Size = New System.Drawing.Size(99, 22)
      Me.txbFormatAdressen.TabIndex = 1
      Me.ttNK.SetToolTip(Me.txbFormatAdressen, resources.GetString("txbFormatAdressen.ToolTip"))
      '
      'lblFormatAdressen
      '
      Me.lblFormatAdressen.AutoSize = True
      Me.lblFormatAdressen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblFormatAdressen.Location = New System.Drawing.Point(3, 3)
      Me.lblFormatAdressen.Name = "lblFormatAdressen"
      Me.lblFormatAdressen.Size = New System.Drawing.Size(41, 13)
      Me.lblFormatAdressen.TabIndex = 19
      Me.lblFormatAdressen.Text = "Format"
      '
      'txbNKBisAdressen
      '
      Me.txbNKBisAdressen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.txbNKBisAdressen.Enabled = False
      Me.txbNKBisAdressen.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txbNKBisAdressen.Location = New System.Drawing.Point(2, 103)
      Me.txbNKBisAdressen.MaxLength = 0
      Me.txbNKBisAdressen.Name = "txbNKBisAdressen"
      Me.txbNKBisAdressen.Size = New System.Drawing.Size(120, 22)
      Me.txbNKBisAdressen.TabIndex = 28
      Me.txbNKBisAdressen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
      '
      'lblNKBisAdressen
      '
      Me.lblNKBisAdressen.AutoSize = True
      Me.lblNKBisAdressen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblNKBisAdressen.Location = New System.Drawing.Point(2, 87)
      Me.lblNKBisAdressen.Name = "lblNKBisAdressen"
      Me.lblNKBisAdressen.Size = New System.Drawing.Size(90, 13)
      Me.lblNKBisAdressen.TabIndex = 27
      Me.lblNKBisAdressen.Text = "Nummernkreis Bis"
      '
      'txbNKVonAdressen
      '
      Me.txbNKVonAdressen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.txbNKVonAdressen.Enabled = False
      Me.txbNKVonAdressen.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txbNKVonAdressen.Location = New System.Drawing.Point(2, 61)
      Me.txbNKVonAdressen.MaxLength = 0
      Me.txbNKVonAdressen.Name = "txbNKVonAdressen"
      Me.txbNKVonAdressen.Size = New System.Drawing.Size(120, 22)
      Me.txbNKVonAdressen.TabIndex = 26
      Me.txbNKVonAdressen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
      '
      'lblNKVonAdressen
      '
      Me.lblNKVonAdressen.AutoSize = True
      Me.lblNKVonAdressen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblNKVonAdressen.Location = New System.Drawing.Point(3, 45)
      Me.lblNKVonAdressen.Name = "lblNKVonAdressen"
      Me.lblNKVonAdressen.Size = New System.Drawing.Size(95, 13)
      Me.lblNKVonAdressen.TabIndex = 25
      Me.lblNKVonAdressen.Text = "Nummernkreis Von"
      '
      'txbVorschauAdressen
      '
      Me.txbVorschauAdressen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.txbVorschauAdressen.Enabled = False
      Me.txbVorschauAdressen.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txbVorschauAdressen.Location = New System.Drawing.Point(2, 19)
      Me.txbVorschauAdressen.MaxLength = 30
      Me.txbVorschauAdressen.Name = "txbVorschauAdressen"
      Me.txbVorschauAdressen.Size = New System.Drawing.Size(120, 22)
      Me.txbVorschauAdressen.TabIndex = 24
      '
      'lblVorschauAdressen
      '
      Me.lblVorschauAdressen.AutoSize = True
      Me.lblVorschauAdressen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblVorschauAdressen.Location = New System.Drawing.Point(3, 3)
      Me.lblVorschauAdressen.Name = "lblVorschauAdressen"
      Me.lblVorschauAdressen.Size = New System.Drawing.Size(51, 13)
      Me.lblVorschauAdressen.TabIndex = 23
      Me.lblVorschauAdressen.Text = "Vorschau"
      '
      'scNKStammdaten2
      '
      Me.scNKStammdaten2.Dock = System.Windows.Forms.DockStyle.Fill
      Me.scNKStammdaten2.Location = New System.Drawing.Point(0, 0)
      Me.scNKStammdaten2.Name = "scNKStammdaten2"
      '
      'scNKStammdaten2.Panel1
      '
      Me.scNKStammdaten2.Panel1.Controls.Add(Me.gbNKLieferanten)
      Me.scNKStammdaten2.Size = New System.Drawing.Size(587, 454)
      Me.scNKStammdaten2.SplitterDistance = 224
      Me.scNKStammdaten2.TabIndex = 0
      Me.scNKStammdaten2.TabStop = False
      '
      'gbNKLieferanten
      '
      Me.gbNKLieferanten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.gbNKLieferanten.Controls.Add(Me.scNKLieferanten)
      Me.gbNKLieferanten.Location = New System.Drawing.Point(5, 5)
      Me.gbNKLieferanten.Margin = New System.Windows.Forms.Padding(5)
      Me.gbNKLieferanten.Name = "gbNKLieferanten"
      Me.gbNKLieferanten.Size = New System.Drawing.Size(214, 148)
      Me.gbNKLieferanten.TabIndex = 1
      Me.gbNKLieferanten.TabStop = False
      Me.gbNKLieferanten.Text = "Lieferanten"
      '
      'scNKLieferanten
      '
      Me.scNKLieferanten.Dock = System.Windows.Forms.DockStyle.Fill
      Me.scNKLieferanten.Location = New System.Drawing.Point(3, 16)
      Me.scNKLieferanten.Name = "scNKLieferanten"
      '
      'scNKLieferanten.Panel1
      '
      Me.scNKLieferanten.Panel1.Controls.Add(Me.chbAktivLieferanten)
      Me.scNKLieferanten.Panel1.Controls.Add(Me.txbStartwertLieferanten)
      Me.scNKLieferanten.Panel1.Controls.Add(Me.lblStartwertLieferanten)
      Me.scNKLieferanten.Panel1.Controls.Add(Me.txbFormatLieferanten)
      Me.scNKLieferanten.Panel1.Controls.Add(Me.lblFormatLieferanten)
      '
      'scNKLieferanten.Panel2
      '
      Me.scNKLieferanten.Panel2.Controls.Add(Me.txbNKBisLieferanten)
      Me.scNKLieferanten.Panel2.Controls.Add(Me.lblNKBisLieferanten)
      Me.scNKLieferanten.Panel2.Controls.Add(Me.txbNKVonLieferanten)
      Me.scNKLieferanten.Panel2.Controls.Add(Me.lblNKVonLieferanten)
      Me.scNKLieferanten.Panel2.Controls.Add(Me.txbVorschauLieferanten)
      Me.scNKLieferanten.Panel2.Controls.Add(Me.lblVorschauLieferanten)
      Me.scNKLieferanten.Size = New System.Drawing.Size(208, 129)
      Me.scNKLieferanten.SplitterDistance = 93
      Me.scNKLieferanten.TabIndex = 0
      Me.scNKLieferanten.TabStop = False
      '
      'chbAktivLieferanten
      '
      Me.chbAktivLieferanten.AutoSize = True
      Me.chbAktivLieferanten.Location = New System.Drawing.Point(3, 103)
      Me.chbAktivLieferanten.Name = "chbAktivLieferanten"
      Me.chbAktivLieferanten.Size = New System.Drawing.Size(50, 17)
      Me.chbAktivLieferanten.TabIndex = 3
      Me.chbAktivLieferanten.Text = "Aktiv"
      Me.chbAktivLieferanten.UseVisualStyleBackColor = True
      '
      'txbStartwertLieferanten
      '
      Me.txbStartwertLieferanten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.txbStartwertLieferanten.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txbStartwertLieferanten.Location = New System.Drawing.Point(2, 61)
      Me.txbStartwertLieferanten.MaxLength = 0
      Me.txbStartwertLieferanten.Name = "txbStartwertLieferanten"
      Me.txbStartwertLieferanten.Size = New System.Drawing.Size(89, 22)
      Me.txbStartwertLieferanten.TabIndex = 2
      Me.txbStartwertLieferanten.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
      '
      'lblStartwertLieferanten
      '
      Me.lblStartwertLieferanten.AutoSize = True
      Me.lblStartwertLieferanten.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblStartwertLieferanten.Location = New System.Drawing.Point(3, 45)
      Me.lblStartwertLieferanten.Name = "lblStartwertLieferanten"
      Me.lblStartwertLieferanten.Size = New System.Drawing.Size(53, 13)
      Me.lblStartwertLieferanten.TabIndex = 21
      Me.lblStartwertLieferanten.Text = "Startwert"
      '
      'txbFormatLieferanten
      '
      Me.txbFormatLieferanten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.txbFormatLieferanten.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txbFormatLieferanten.Location = New System.Drawing.Point(2, 19)
      Me.txbFormatLieferanten.MaxLength = 50
      Me.txbFormatLieferanten.Name = "txbFormatLieferanten"
      Me.txbFormatLieferanten.Size = New System.Drawing.Size(89, 22)
      Me.txbFormatLieferanten.TabIndex = 1
      Me.ttNK.SetToolTip(Me.txbFormatLieferanten, resources.GetString("txbFormatLieferanten.ToolTip"))
      '
      'lblFormatLieferanten
      '
      Me.lblFormatLieferanten.AutoSize = True
      Me.lblFormatLieferanten.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblFormatLieferanten.Location = New System.Drawing.Point(3, 3)
      Me.lblFormatLieferanten.Name = "lblFormatLieferanten"
      Me.lblFormatLieferanten.Size = New System.Drawing.Size(41, 13)
      Me.lblFormatLieferanten.TabIndex = 19
      Me.lblFormatLieferanten.Text = "Format"
      '
      'txbNKBisLieferanten
      '
      Me.txbNKBisLieferanten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.txbNKBisLieferanten.Enabled = False
      Me.txbNKBisLieferanten.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txbNKBisLieferanten.Location = New System.Drawing.Point(2, 103)
      Me.txbNKBisLieferanten.MaxLength = 0
      Me.txbNKBisLieferanten.Name = "txbNKBisLieferanten"
      Me.txbNKBisLieferanten.Size = New System.Drawing.Size(108, 22)
      Me.txbNKBisLieferanten.TabIndex = 28
      Me.txbNKBisLieferanten.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
      '
      'lblNKBisLieferanten
      '
      Me.lblNKBisLieferanten.AutoSize = True
      Me.lblNKBisLieferanten.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblNKBisLieferanten.Location = New System.Drawing.Point(2, 87)
      Me.lblNKBisLieferanten.Name = "lblNKBisLieferanten"
      Me.lblNKBisLieferanten.Size = New System.Drawing.Size(90, 13)
      Me.lblNKBisLieferanten.TabIndex = 27
      Me.lblNKBisLieferanten.Text = "Nummernkreis Bis"
      '
      'txbNKVonLieferanten
      '
      Me.txbNKVonLieferanten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.txbNKVonLieferanten.Enabled = False
      Me.txbNKVonLieferanten.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txbNKVonLieferanten.Location = New System.Drawing.Point(2, 61)
      Me.txbNKVonLieferanten.MaxLength = 0
      Me.txbNKVonLieferanten.Name = "txbNKVonLieferanten"
      Me.txbNKVonLieferanten.Size = New System.Drawing.Size(108, 22)
      Me.txbNKVonLieferanten.TabIndex = 26
      Me.txbNKVonLieferanten.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
      '
      'lblNKVonLieferanten
      '
      Me.lblNKVonLieferanten.AutoSize = True
      Me.lblNKVonLieferanten.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblNKVonLieferanten.Location = New System.Drawing.Point(3, 45)
      Me.lblNKVonLieferanten.Name = "lblNKVonLieferanten"
      Me.lblNKVonLieferanten.Size = New System.Drawing.Size(95, 13)
      Me.lblNKVonLieferanten.TabIndex = 25
      Me.lblNKVonLieferanten.Text = "Nummernkreis Von"
      '
      'txbVorschauLieferanten
      '
      Me.txbVorschauLieferanten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.txbVorschauLieferanten.Enabled = False
      Me.txbVorschauLieferanten.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txbVorschauLieferanten.Location = New System.Drawing.Point(2, 19)
      Me.txbVorschauLieferanten.MaxLength = 30
      Me.txbVorschauLieferanten.Name = "txbVorschauLieferanten"
      Me.txbVorschauLieferanten.Size = New System.Drawing.Size(108, 22)
      Me.txbVorschauLieferanten.TabIndex = 24
      '
      'lblVorschauLieferanten
      '
      Me.lblVorschauLieferanten.AutoSize = True
      Me.lblVorschauLieferanten.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblVorschauLieferanten.Location = New System.Drawing.Point(3, 3)
      Me.lblVorschauLieferanten.Name = "lblVorschauLieferanten"
      Me.lblVorschauLieferanten.Size = New System.Drawing.Size(51, 13)
      Me.lblVorschauLieferanten.TabIndex = 23
      Me.lblVorschauLieferanten.Text = "Vorschau"
      '
      'tpNKDokumente
      '
      Me.tpNKDokumente.Controls.Add(Me.gbNKDokumente)
      Me.tpNKDokumente.Location = New System.Drawing.Point(4, 22)
      Me.tpNKDokumente.Name = "tpNKDokumente"
      Me.tpNKDokumente.Padding = New System.Windows.Forms.Padding(3)
      Me.tpNKDokumente.Size = New System.Drawing.Size(847, 479)
      Me.tpNKDokumente.TabIndex = 1
      Me.tpNKDokumente.Text = "Dokumente"
      Me.tpNKDokumente.UseVisualStyleBackColor = True
      '
      'gbNKDokumente
      '
      Me.gbNKDokumente.Controls.Add(Me.scNKDokumente1)
      Me.gbNKDokumente.Dock = System.Windows.Forms.DockStyle.Fill
      Me.gbNKDokumente.Location = New System.Drawing.Point(3, 3)
      Me.gbNKDokumente.Name = "gbNKDokumente"
      Me.gbNKDokumente.Size = New System.Drawing.Size(841, 473)
      Me.gbNKDokumente.TabIndex = 1
      Me.gbNKDokumente.TabStop = False
      Me.gbNKDokumente.Text = "Nummernkreise"
      '
      'scNKDokumente1
      '
      Me.scNKDokumente1.Dock = System.Windows.Forms.DockStyle.Fill
      Me.scNKDokumente1.Location = New System.Drawing.Point(3, 16)
      Me.scNKDokumente1.Name = "scNKDokumente1"
      '
      'scNKDokumente1.Panel1
      '
      Me.scNKDokumente1.Panel1.Controls.Add(Me.gbNKGutschriften)
      Me.scNKDokumente1.Panel1.Controls.Add(Me.gbNKRechnungen)
   End Sub
End Class
