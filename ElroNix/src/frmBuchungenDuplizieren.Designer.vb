<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBuchungenDuplizieren
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.panKopf = New System.Windows.Forms.Panel()
        Me.panFuss = New System.Windows.Forms.Panel()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.ttArtDup = New System.Windows.Forms.ToolTip(Me.components)
        Me.txbAlteNummer = New System.Windows.Forms.TextBox()
        Me.txbNeueNummer = New System.Windows.Forms.TextBox()
        Me.dgvBuchungsDetails = New System.Windows.Forms.DataGridView()
        Me.panDaten = New System.Windows.Forms.Panel()
        Me.scDetails__Steuerung = New System.Windows.Forms.SplitContainer()
        Me.panLageranpassung = New System.Windows.Forms.Panel()
        Me.gbLageranpassung = New System.Windows.Forms.GroupBox()
        Me.chbUnterbuchungZulassen = New System.Windows.Forms.CheckBox()
        Me.chbAutoBestellung = New System.Windows.Forms.CheckBox()
        Me.chbAutoBestandsanpassung = New System.Windows.Forms.CheckBox()
        Me.gbDokumentarten = New System.Windows.Forms.GroupBox()
        Me.chbDirektAufruf = New System.Windows.Forms.CheckBox()
        Me.rbBestellung = New System.Windows.Forms.RadioButton()
        Me.rbLieferschein = New System.Windows.Forms.RadioButton()
        Me.rbAuftBest = New System.Windows.Forms.RadioButton()
        Me.rbAngebot = New System.Windows.Forms.RadioButton()
        Me.rbGutschrift = New System.Windows.Forms.RadioButton()
        Me.rbRechnung = New System.Windows.Forms.RadioButton()
        Me.panDokument = New System.Windows.Forms.Panel()
        Me.scBNAlt__BNNeu = New System.Windows.Forms.SplitContainer()
        Me.gbAlteNummer = New System.Windows.Forms.GroupBox()
        Me.gbNeueNummer = New System.Windows.Forms.GroupBox()
        Me.DUP_Auswahl = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DUP_Fehler = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DUP_BuchDetailIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DUP_BuchungsIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DUP_BuchungsDetailHGIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DUP_HGKennung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DUP_PositionsNummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DUP_PosNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DUP_HG_POS_SORT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DUP_ArtikelNummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DUP_QualID1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DUP_QualID2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DUP_ArtikelBezeichnung1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DUP_ArtikelBezeichnung2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DUP_Menge = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DUP_MEH = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DUP_Lieferant = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panFuss.SuspendLayout()
        CType(Me.dgvBuchungsDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panDaten.SuspendLayout()
        CType(Me.scDetails__Steuerung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scDetails__Steuerung.Panel1.SuspendLayout()
        Me.scDetails__Steuerung.Panel2.SuspendLayout()
        Me.scDetails__Steuerung.SuspendLayout()
        Me.panLageranpassung.SuspendLayout()
        Me.gbLageranpassung.SuspendLayout()
        Me.gbDokumentarten.SuspendLayout()
        Me.panDokument.SuspendLayout()
        CType(Me.scBNAlt__BNNeu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scBNAlt__BNNeu.Panel1.SuspendLayout()
        Me.scBNAlt__BNNeu.Panel2.SuspendLayout()
        Me.scBNAlt__BNNeu.SuspendLayout()
        Me.gbAlteNummer.SuspendLayout()
        Me.gbNeueNummer.SuspendLayout()
        Me.SuspendLayout()
        '
        'panKopf
        '
        Me.panKopf.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.panKopf.Dock = System.Windows.Forms.DockStyle.Top
        Me.panKopf.Location = New System.Drawing.Point(0, 0)
        Me.panKopf.Name = "panKopf"
        Me.panKopf.Size = New System.Drawing.Size(759, 40)
        Me.panKopf.TabIndex = 0
        Me.panKopf.Visible = False
        '
        'panFuss
        '
        Me.panFuss.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.panFuss.Controls.Add(Me.btnAbbrechen)
        Me.panFuss.Controls.Add(Me.btnOK)
        Me.panFuss.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panFuss.Location = New System.Drawing.Point(0, 588)
        Me.panFuss.Name = "panFuss"
        Me.panFuss.Size = New System.Drawing.Size(759, 32)
        Me.panFuss.TabIndex = 1
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Location = New System.Drawing.Point(599, 3)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(76, 26)
        Me.btnAbbrechen.TabIndex = 12
        Me.btnAbbrechen.Text = "Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(679, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(76, 26)
        Me.btnOK.TabIndex = 13
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'ttArtDup
        '
        Me.ttArtDup.AutoPopDelay = 5000
        Me.ttArtDup.InitialDelay = 300
        Me.ttArtDup.IsBalloon = True
        Me.ttArtDup.ReshowDelay = 10
        Me.ttArtDup.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ttArtDup.ToolTipTitle = "Buchung kopieren"
        '
        'txbAlteNummer
        '
        Me.txbAlteNummer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbAlteNummer.Enabled = False
        Me.txbAlteNummer.Location = New System.Drawing.Point(6, 19)
        Me.txbAlteNummer.Name = "txbAlteNummer"
        Me.txbAlteNummer.Size = New System.Drawing.Size(370, 20)
        Me.txbAlteNummer.TabIndex = 0
        Me.ttArtDup.SetToolTip(Me.txbAlteNummer, "Die zu kopierende Buchung")
        '
        'txbNeueNummer
        '
        Me.txbNeueNummer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbNeueNummer.Location = New System.Drawing.Point(6, 19)
        Me.txbNeueNummer.Name = "txbNeueNummer"
        Me.txbNeueNummer.Size = New System.Drawing.Size(362, 20)
        Me.txbNeueNummer.TabIndex = 1
        Me.ttArtDup.SetToolTip(Me.txbNeueNummer, "Liegt eine automatische Nummerierung vor," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "so erzeugt das System die nächste f" & _
                "reie " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Buchungs-Nummer" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Diese autom" & _
                ". Nummer kann verändert werden")
        '
        'dgvBuchungsDetails
        '
        Me.dgvBuchungsDetails.AllowUserToAddRows = False
        Me.dgvBuchungsDetails.AllowUserToOrderColumns = True
        Me.dgvBuchungsDetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvBuchungsDetails.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DUP_Auswahl, Me.DUP_Fehler, Me.DUP_BuchDetailIdent, Me.DUP_BuchungsIdent, Me.DUP_BuchungsDetailHGIdent, Me.DUP_HGKennung, Me.DUP_PositionsNummer, Me.DUP_PosNr, Me.DUP_HG_POS_SORT, Me.DUP_ArtikelNummer, Me.DUP_QualID1, Me.DUP_QualID2, Me.DUP_ArtikelBezeichnung1, Me.DUP_ArtikelBezeichnung2, Me.DUP_Menge, Me.DUP_MEH, Me.DUP_Lieferant})
        Me.dgvBuchungsDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvBuchungsDetails.Location = New System.Drawing.Point(0, 0)
        Me.dgvBuchungsDetails.Name = "dgvBuchungsDetails"
        Me.dgvBuchungsDetails.RowHeadersVisible = False
        Me.dgvBuchungsDetails.Size = New System.Drawing.Size(557, 498)
        Me.dgvBuchungsDetails.TabIndex = 0
        '
        'panDaten
        '
        Me.panDaten.Controls.Add(Me.scDetails__Steuerung)
        Me.panDaten.Controls.Add(Me.panDokument)
        Me.panDaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panDaten.Location = New System.Drawing.Point(0, 40)
        Me.panDaten.Name = "panDaten"
        Me.panDaten.Size = New System.Drawing.Size(759, 548)
        Me.panDaten.TabIndex = 2
        '
        'scDetails__Steuerung
        '
        Me.scDetails__Steuerung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scDetails__Steuerung.Location = New System.Drawing.Point(0, 50)
        Me.scDetails__Steuerung.Name = "scDetails__Steuerung"
        '
        'scDetails__Steuerung.Panel1
        '
        Me.scDetails__Steuerung.Panel1.Controls.Add(Me.dgvBuchungsDetails)
        '
        'scDetails__Steuerung.Panel2
        '
        Me.scDetails__Steuerung.Panel2.Controls.Add(Me.panLageranpassung)
        Me.scDetails__Steuerung.Panel2.Controls.Add(Me.gbDokumentarten)
        Me.scDetails__Steuerung.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.scDetails__Steuerung.Size = New System.Drawing.Size(759, 498)
        Me.scDetails__Steuerung.SplitterDistance = 557
        Me.scDetails__Steuerung.TabIndex = 1
        '
        'panLageranpassung
        '
        Me.panLageranpassung.Controls.Add(Me.gbLageranpassung)
        Me.panLageranpassung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panLageranpassung.Location = New System.Drawing.Point(3, 226)
        Me.panLageranpassung.Name = "panLageranpassung"
        Me.panLageranpassung.Size = New System.Drawing.Size(192, 269)
        Me.panLageranpassung.TabIndex = 1
        '
        'gbLageranpassung
        '
        Me.gbLageranpassung.Controls.Add(Me.chbUnterbuchungZulassen)
        Me.gbLageranpassung.Controls.Add(Me.chbAutoBestellung)
        Me.gbLageranpassung.Controls.Add(Me.chbAutoBestandsanpassung)
        Me.gbLageranpassung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbLageranpassung.Location = New System.Drawing.Point(0, 0)
        Me.gbLageranpassung.Name = "gbLageranpassung"
        Me.gbLageranpassung.Size = New System.Drawing.Size(192, 269)
        Me.gbLageranpassung.TabIndex = 3
        Me.gbLageranpassung.TabStop = False
        Me.gbLageranpassung.Text = "Lager anpassen"
        '
        'chbUnterbuchungZulassen
        '
        Me.chbUnterbuchungZulassen.AutoSize = True
        Me.chbUnterbuchungZulassen.Location = New System.Drawing.Point(24, 51)
        Me.chbUnterbuchungZulassen.Name = "chbUnterbuchungZulassen"
        Me.chbUnterbuchungZulassen.Size = New System.Drawing.Size(138, 17)
        Me.chbUnterbuchungZulassen.TabIndex = 1
        Me.chbUnterbuchungZulassen.Text = "Unterdeckung zulassen"
        Me.chbUnterbuchungZulassen.UseVisualStyleBackColor = True
        '
        'chbAutoBestellung
        '
        Me.chbAutoBestellung.AutoSize = True
        Me.chbAutoBestellung.Location = New System.Drawing.Point(9, 81)
        Me.chbAutoBestellung.Name = "chbAutoBestellung"
        Me.chbAutoBestellung.Size = New System.Drawing.Size(111, 17)
        Me.chbAutoBestellung.TabIndex = 2
        Me.chbAutoBestellung.Text = "Autom. Bestellung"
        Me.chbAutoBestellung.UseVisualStyleBackColor = True
        Me.chbAutoBestellung.Visible = False
        '
        'chbAutoBestandsanpassung
        '
        Me.chbAutoBestandsanpassung.AutoSize = True
        Me.chbAutoBestandsanpassung.Location = New System.Drawing.Point(9, 21)
        Me.chbAutoBestandsanpassung.Name = "chbAutoBestandsanpassung"
        Me.chbAutoBestandsanpassung.Size = New System.Drawing.Size(158, 17)
        Me.chbAutoBestandsanpassung.TabIndex = 0
        Me.chbAutoBestandsanpassung.Text = "Autom. Bestandsanpassung"
        Me.chbAutoBestandsanpassung.UseVisualStyleBackColor = True
        '
        'gbDokumentarten
        '
        Me.gbDokumentarten.Controls.Add(Me.chbDirektAufruf)
        Me.gbDokumentarten.Controls.Add(Me.rbBestellung)
        Me.gbDokumentarten.Controls.Add(Me.rbLieferschein)
        Me.gbDokumentarten.Controls.Add(Me.rbAuftBest)
        Me.gbDokumentarten.Controls.Add(Me.rbAngebot)
        Me.gbDokumentarten.Controls.Add(Me.rbGutschrift)
        Me.gbDokumentarten.Controls.Add(Me.rbRechnung)
        Me.gbDokumentarten.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbDokumentarten.Location = New System.Drawing.Point(3, 3)
        Me.gbDokumentarten.Name = "gbDokumentarten"
        Me.gbDokumentarten.Size = New System.Drawing.Size(192, 223)
        Me.gbDokumentarten.TabIndex = 0
        Me.gbDokumentarten.TabStop = False
        Me.gbDokumentarten.Text = "Kopieren als"
        '
        'chbDirektAufruf
        '
        Me.chbDirektAufruf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbDirektAufruf.AutoSize = True
        Me.chbDirektAufruf.Location = New System.Drawing.Point(14, 200)
        Me.chbDirektAufruf.Name = "chbDirektAufruf"
        Me.chbDirektAufruf.Size = New System.Drawing.Size(169, 17)
        Me.chbDirektAufruf.TabIndex = 2
        Me.chbDirektAufruf.Text = "Neue Buchung direkt aufrufen"
        Me.chbDirektAufruf.UseVisualStyleBackColor = True
        Me.chbDirektAufruf.Visible = False
        '
        'rbBestellung
        '
        Me.rbBestellung.AutoSize = True
        Me.rbBestellung.Location = New System.Drawing.Point(15, 170)
        Me.rbBestellung.Name = "rbBestellung"
        Me.rbBestellung.Size = New System.Drawing.Size(74, 17)
        Me.rbBestellung.TabIndex = 5
        Me.rbBestellung.TabStop = True
        Me.rbBestellung.Text = "Bestellung"
        Me.rbBestellung.UseVisualStyleBackColor = True
        '
        'rbLieferschein
        '
        Me.rbLieferschein.AutoSize = True
        Me.rbLieferschein.Location = New System.Drawing.Point(15, 140)
        Me.rbLieferschein.Name = "rbLieferschein"
        Me.rbLieferschein.Size = New System.Drawing.Size(82, 17)
        Me.rbLieferschein.TabIndex = 4
        Me.rbLieferschein.TabStop = True
        Me.rbLieferschein.Text = "Lieferschein"
        Me.rbLieferschein.UseVisualStyleBackColor = True
        '
        'rbAuftBest
        '
        Me.rbAuftBest.AutoSize = True
        Me.rbAuftBest.Location = New System.Drawing.Point(15, 110)
        Me.rbAuftBest.Name = "rbAuftBest"
        Me.rbAuftBest.Size = New System.Drawing.Size(119, 17)
        Me.rbAuftBest.TabIndex = 3
        Me.rbAuftBest.TabStop = True
        Me.rbAuftBest.Text = "Auftragsbestätigung"
        Me.rbAuftBest.UseVisualStyleBackColor = True
        '
        'rbAngebot
        '
        Me.rbAngebot.AutoSize = True
        Me.rbAngebot.Location = New System.Drawing.Point(15, 80)
        Me.rbAngebot.Name = "rbAngebot"
        Me.rbAngebot.Size = New System.Drawing.Size(65, 17)
        Me.rbAngebot.TabIndex = 2
        Me.rbAngebot.TabStop = True
        Me.rbAngebot.Text = "Angebot"
        Me.rbAngebot.UseVisualStyleBackColor = True
        '
        'rbGutschrift
        '
        Me.rbGutschrift.AutoSize = True
        Me.rbGutschrift.Location = New System.Drawing.Point(15, 50)
        Me.rbGutschrift.Name = "rbGutschrift"
        Me.rbGutschrift.Size = New System.Drawing.Size(70, 17)
        Me.rbGutschrift.TabIndex = 1
        Me.rbGutschrift.TabStop = True
        Me.rbGutschrift.Text = "Gutschrift"
        Me.rbGutschrift.UseVisualStyleBackColor = True
        '
        'rbRechnung
        '
        Me.rbRechnung.AutoSize = True
        Me.rbRechnung.Location = New System.Drawing.Point(15, 20)
        Me.rbRechnung.Name = "rbRechnung"
        Me.rbRechnung.Size = New System.Drawing.Size(75, 17)
        Me.rbRechnung.TabIndex = 0
        Me.rbRechnung.TabStop = True
        Me.rbRechnung.Text = "Rechnung"
        Me.rbRechnung.UseVisualStyleBackColor = True
        '
        'panDokument
        '
        Me.panDokument.Controls.Add(Me.scBNAlt__BNNeu)
        Me.panDokument.Dock = System.Windows.Forms.DockStyle.Top
        Me.panDokument.Location = New System.Drawing.Point(0, 0)
        Me.panDokument.Name = "panDokument"
        Me.panDokument.Size = New System.Drawing.Size(759, 50)
        Me.panDokument.TabIndex = 0
        '
        'scBNAlt__BNNeu
        '
        Me.scBNAlt__BNNeu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scBNAlt__BNNeu.Location = New System.Drawing.Point(0, 0)
        Me.scBNAlt__BNNeu.Name = "scBNAlt__BNNeu"
        '
        'scBNAlt__BNNeu.Panel1
        '
        Me.scBNAlt__BNNeu.Panel1.Controls.Add(Me.gbAlteNummer)
        '
        'scBNAlt__BNNeu.Panel2
        '
        Me.scBNAlt__BNNeu.Panel2.Controls.Add(Me.gbNeueNummer)
        Me.scBNAlt__BNNeu.Size = New System.Drawing.Size(759, 50)
        Me.scBNAlt__BNNeu.SplitterDistance = 381
        Me.scBNAlt__BNNeu.TabIndex = 0
        '
        'gbAlteNummer
        '
        Me.gbAlteNummer.Controls.Add(Me.txbAlteNummer)
        Me.gbAlteNummer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbAlteNummer.Location = New System.Drawing.Point(0, 0)
        Me.gbAlteNummer.Name = "gbAlteNummer"
        Me.gbAlteNummer.Size = New System.Drawing.Size(381, 50)
        Me.gbAlteNummer.TabIndex = 0
        Me.gbAlteNummer.TabStop = False
        Me.gbAlteNummer.Text = "Alte Buchungs-Nummer"
        '
        'gbNeueNummer
        '
        Me.gbNeueNummer.Controls.Add(Me.txbNeueNummer)
        Me.gbNeueNummer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbNeueNummer.Location = New System.Drawing.Point(0, 0)
        Me.gbNeueNummer.Name = "gbNeueNummer"
        Me.gbNeueNummer.Size = New System.Drawing.Size(374, 50)
        Me.gbNeueNummer.TabIndex = 0
        Me.gbNeueNummer.TabStop = False
        Me.gbNeueNummer.Text = "Buchungs-Nummer der Kopie"
        '
        'DUP_Auswahl
        '
        Me.DUP_Auswahl.DataPropertyName = "Auswahl"
        Me.DUP_Auswahl.HeaderText = "AW"
        Me.DUP_Auswahl.MinimumWidth = 35
        Me.DUP_Auswahl.Name = "DUP_Auswahl"
        Me.DUP_Auswahl.ReadOnly = True
        Me.DUP_Auswahl.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DUP_Auswahl.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DUP_Auswahl.ToolTipText = "Position auswählen"
        Me.DUP_Auswahl.Width = 35
        '
        'DUP_Fehler
        '
        Me.DUP_Fehler.DataPropertyName = "Fehler"
        Me.DUP_Fehler.HeaderText = "Fehler"
        Me.DUP_Fehler.MinimumWidth = 45
        Me.DUP_Fehler.Name = "DUP_Fehler"
        Me.DUP_Fehler.ReadOnly = True
        Me.DUP_Fehler.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DUP_Fehler.ToolTipText = "Position(en) mit Fehler"
        Me.DUP_Fehler.Visible = False
        Me.DUP_Fehler.Width = 45
        '
        'DUP_BuchDetailIdent
        '
        Me.DUP_BuchDetailIdent.DataPropertyName = "BuchDetailIdent"
        Me.DUP_BuchDetailIdent.HeaderText = "BuchDetailIdent"
        Me.DUP_BuchDetailIdent.Name = "DUP_BuchDetailIdent"
        Me.DUP_BuchDetailIdent.ReadOnly = True
        Me.DUP_BuchDetailIdent.Visible = False
        '
        'DUP_BuchungsIdent
        '
        Me.DUP_BuchungsIdent.DataPropertyName = "BuchungsIdent"
        Me.DUP_BuchungsIdent.HeaderText = "BuchungsIdent"
        Me.DUP_BuchungsIdent.Name = "DUP_BuchungsIdent"
        Me.DUP_BuchungsIdent.ReadOnly = True
        Me.DUP_BuchungsIdent.Visible = False
        '
        'DUP_BuchungsDetailHGIdent
        '
        Me.DUP_BuchungsDetailHGIdent.DataPropertyName = "BuchungsDetailHGIdent"
        Me.DUP_BuchungsDetailHGIdent.HeaderText = "BuchungsDetailHGIdent"
        Me.DUP_BuchungsDetailHGIdent.Name = "DUP_BuchungsDetailHGIdent"
        Me.DUP_BuchungsDetailHGIdent.ReadOnly = True
        Me.DUP_BuchungsDetailHGIdent.Visible = False
        '
        'DUP_HGKennung
        '
        Me.DUP_HGKennung.DataPropertyName = "HGKennung"
        Me.DUP_HGKennung.HeaderText = "HGKennung"
        Me.DUP_HGKennung.Name = "DUP_HGKennung"
        Me.DUP_HGKennung.ReadOnly = True
        Me.DUP_HGKennung.Visible = False
        '
        'DUP_PositionsNummer
        '
        Me.DUP_PositionsNummer.DataPropertyName = "PositionsNummer"
        Me.DUP_PositionsNummer.HeaderText = "PositionsNummer"
        Me.DUP_PositionsNummer.Name = "DUP_PositionsNummer"
        Me.DUP_PositionsNummer.ReadOnly = True
        Me.DUP_PositionsNummer.Visible = False
        '
        'DUP_PosNr
        '
        Me.DUP_PosNr.DataPropertyName = "HG_POS"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        Me.DUP_PosNr.DefaultCellStyle = DataGridViewCellStyle1
        Me.DUP_PosNr.HeaderText = "Pos. Nr"
        Me.DUP_PosNr.Name = "DUP_PosNr"
        Me.DUP_PosNr.ReadOnly = True
        Me.DUP_PosNr.Width = 50
        '
        'DUP_HG_POS_SORT
        '
        Me.DUP_HG_POS_SORT.DataPropertyName = "HG_POS_SORT"
        Me.DUP_HG_POS_SORT.HeaderText = "HG_POS_SORT"
        Me.DUP_HG_POS_SORT.Name = "DUP_HG_POS_SORT"
        Me.DUP_HG_POS_SORT.ReadOnly = True
        Me.DUP_HG_POS_SORT.Visible = False
        '
        'DUP_ArtikelNummer
        '
        Me.DUP_ArtikelNummer.DataPropertyName = "ArtikelNummer"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.DUP_ArtikelNummer.DefaultCellStyle = DataGridViewCellStyle2
        Me.DUP_ArtikelNummer.HeaderText = "Artikel-Nr."
        Me.DUP_ArtikelNummer.Name = "DUP_ArtikelNummer"
        Me.DUP_ArtikelNummer.ReadOnly = True
        '
        'DUP_QualID1
        '
        Me.DUP_QualID1.DataPropertyName = "QualID1"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.DUP_QualID1.DefaultCellStyle = DataGridViewCellStyle3
        Me.DUP_QualID1.HeaderText = "QualID1"
        Me.DUP_QualID1.Name = "DUP_QualID1"
        Me.DUP_QualID1.ReadOnly = True
        Me.DUP_QualID1.Width = 55
        '
        'DUP_QualID2
        '
        Me.DUP_QualID2.DataPropertyName = "QualID2"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.DUP_QualID2.DefaultCellStyle = DataGridViewCellStyle4
        Me.DUP_QualID2.HeaderText = "QualID2"
        Me.DUP_QualID2.Name = "DUP_QualID2"
        Me.DUP_QualID2.ReadOnly = True
        Me.DUP_QualID2.Width = 55
        '
        'DUP_ArtikelBezeichnung1
        '
        Me.DUP_ArtikelBezeichnung1.DataPropertyName = "ArtikelBezeichnung1"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DUP_ArtikelBezeichnung1.DefaultCellStyle = DataGridViewCellStyle5
        Me.DUP_ArtikelBezeichnung1.HeaderText = "Art.-Bez. 1"
        Me.DUP_ArtikelBezeichnung1.Name = "DUP_ArtikelBezeichnung1"
        Me.DUP_ArtikelBezeichnung1.ReadOnly = True
        Me.DUP_ArtikelBezeichnung1.Width = 200
        '
        'DUP_ArtikelBezeichnung2
        '
        Me.DUP_ArtikelBezeichnung2.DataPropertyName = "ArtikelBezeichnung2"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DUP_ArtikelBezeichnung2.DefaultCellStyle = DataGridViewCellStyle6
        Me.DUP_ArtikelBezeichnung2.HeaderText = "Art.-Bez. 2"
        Me.DUP_ArtikelBezeichnung2.Name = "DUP_ArtikelBezeichnung2"
        Me.DUP_ArtikelBezeichnung2.ReadOnly = True
        Me.DUP_ArtikelBezeichnung2.Width = 200
        '
        'DUP_Menge
        '
        Me.DUP_Menge.DataPropertyName = "Menge"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        Me.DUP_Menge.DefaultCellStyle = DataGridViewCellStyle7
        Me.DUP_Menge.HeaderText = "Menge"
        Me.DUP_Menge.Name = "DUP_Menge"
        Me.DUP_Menge.ReadOnly = True
        '
        'DUP_MEH
        '
        Me.DUP_MEH.DataPropertyName = "ME"
        Me.DUP_MEH.HeaderText = "ME"
        Me.DUP_MEH.Name = "DUP_MEH"
        Me.DUP_MEH.ReadOnly = True
        '
        'DUP_Lieferant
        '
        Me.DUP_Lieferant.DataPropertyName = "Lieferant"
        Me.DUP_Lieferant.HeaderText = "Lieferant"
        Me.DUP_Lieferant.Name = "DUP_Lieferant"
        Me.DUP_Lieferant.ReadOnly = True
        '
        'frmBuchungenDuplizieren
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(759, 620)
        Me.Controls.Add(Me.panDaten)
        Me.Controls.Add(Me.panFuss)
        Me.Controls.Add(Me.panKopf)
        Me.HelpButton = True
        Me.MinimizeBox = False
        Me.Name = "frmBuchungenDuplizieren"
        Me.Text = "Buchungsdaten kopieren"
        Me.panFuss.ResumeLayout(False)
        CType(Me.dgvBuchungsDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panDaten.ResumeLayout(False)
        Me.scDetails__Steuerung.Panel1.ResumeLayout(False)
        Me.scDetails__Steuerung.Panel2.ResumeLayout(False)
        CType(Me.scDetails__Steuerung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scDetails__Steuerung.ResumeLayout(False)
        Me.panLageranpassung.ResumeLayout(False)
        Me.gbLageranpassung.ResumeLayout(False)
        Me.gbLageranpassung.PerformLayout()
        Me.gbDokumentarten.ResumeLayout(False)
        Me.gbDokumentarten.PerformLayout()
        Me.panDokument.ResumeLayout(False)
        Me.scBNAlt__BNNeu.Panel1.ResumeLayout(False)
        Me.scBNAlt__BNNeu.Panel2.ResumeLayout(False)
        CType(Me.scBNAlt__BNNeu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scBNAlt__BNNeu.ResumeLayout(False)
        Me.gbAlteNummer.ResumeLayout(False)
        Me.gbAlteNummer.PerformLayout()
        Me.gbNeueNummer.ResumeLayout(False)
        Me.gbNeueNummer.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panKopf As System.Windows.Forms.Panel
    Friend WithEvents panFuss As System.Windows.Forms.Panel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents ttArtDup As System.Windows.Forms.ToolTip
    Friend WithEvents panDaten As System.Windows.Forms.Panel
    Friend WithEvents scDetails__Steuerung As System.Windows.Forms.SplitContainer
    Friend WithEvents panDokument As System.Windows.Forms.Panel
    Friend WithEvents dgvBuchungsDetails As System.Windows.Forms.DataGridView
    Friend WithEvents panLageranpassung As System.Windows.Forms.Panel
    Friend WithEvents chbAutoBestellung As System.Windows.Forms.CheckBox
    Friend WithEvents chbUnterbuchungZulassen As System.Windows.Forms.CheckBox
    Friend WithEvents chbAutoBestandsanpassung As System.Windows.Forms.CheckBox
    Friend WithEvents gbDokumentarten As System.Windows.Forms.GroupBox
    Friend WithEvents rbBestellung As System.Windows.Forms.RadioButton
    Friend WithEvents rbLieferschein As System.Windows.Forms.RadioButton
    Friend WithEvents rbAuftBest As System.Windows.Forms.RadioButton
    Friend WithEvents rbAngebot As System.Windows.Forms.RadioButton
    Friend WithEvents rbGutschrift As System.Windows.Forms.RadioButton
    Friend WithEvents rbRechnung As System.Windows.Forms.RadioButton
    Friend WithEvents scBNAlt__BNNeu As System.Windows.Forms.SplitContainer
    Friend WithEvents gbAlteNummer As System.Windows.Forms.GroupBox
    Friend WithEvents txbAlteNummer As System.Windows.Forms.TextBox
    Friend WithEvents gbNeueNummer As System.Windows.Forms.GroupBox
    Friend WithEvents txbNeueNummer As System.Windows.Forms.TextBox
    Friend WithEvents chbDirektAufruf As System.Windows.Forms.CheckBox
    Friend WithEvents gbLageranpassung As System.Windows.Forms.GroupBox
    Friend WithEvents DUP_Auswahl As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DUP_Fehler As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DUP_BuchDetailIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DUP_BuchungsIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DUP_BuchungsDetailHGIdent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DUP_HGKennung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DUP_PositionsNummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DUP_PosNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DUP_HG_POS_SORT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DUP_ArtikelNummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DUP_QualID1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DUP_QualID2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DUP_ArtikelBezeichnung1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DUP_ArtikelBezeichnung2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DUP_Menge As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DUP_MEH As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DUP_Lieferant As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
