<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWiedervorlagenSng
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWiedervorlagenSng))
        Me.panKopf = New System.Windows.Forms.Panel()
        Me.panSteuerung = New System.Windows.Forms.Panel()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.panWiedervorlage = New System.Windows.Forms.Panel()
        Me.gbWiedervorlage = New System.Windows.Forms.GroupBox()
        Me.tcWV = New System.Windows.Forms.TabControl()
        Me.tpDetails = New System.Windows.Forms.TabPage()
        Me.panDetails = New System.Windows.Forms.Panel()
        Me.chbWVErledigt = New System.Windows.Forms.CheckBox()
        Me.chbDeaktiviert = New System.Windows.Forms.CheckBox()
        Me.scStart__Ziel = New System.Windows.Forms.SplitContainer()
        Me.gbStart = New System.Windows.Forms.GroupBox()
        Me.dtpEndeDatum = New System.Windows.Forms.DateTimePicker()
        Me.dtxbEndeDatum = New ElroNix.DateTextbox()
        Me.lblEndeDatum = New System.Windows.Forms.Label()
        Me.nupStdAnzeigeVorlauf = New System.Windows.Forms.NumericUpDown()
        Me.lblStdAnzeigeVorlauf = New System.Windows.Forms.Label()
        Me.dtpStdAnzeigeDatum = New System.Windows.Forms.DateTimePicker()
        Me.dtxbStdAnzeigeDatum = New ElroNix.DateTextbox()
        Me.lblStdAnzeigeDatum = New System.Windows.Forms.Label()
        Me.scZiel__Qualitaet = New System.Windows.Forms.SplitContainer()
        Me.gbZiel = New System.Windows.Forms.GroupBox()
        Me.nupFortschritt = New System.Windows.Forms.NumericUpDown()
        Me.lblFortschritt = New System.Windows.Forms.Label()
        Me.dtpZielDatum = New System.Windows.Forms.DateTimePicker()
        Me.dtxbZielDatum = New ElroNix.DateTextbox()
        Me.lblZielDatum = New System.Windows.Forms.Label()
        Me.scQualitaet__Besitzer = New System.Windows.Forms.SplitContainer()
        Me.gbQualitaet = New System.Windows.Forms.GroupBox()
        Me.cbStatus = New System.Windows.Forms.ComboBox()
        Me.lblPrioritaet = New System.Windows.Forms.Label()
        Me.cbPrioritaet = New System.Windows.Forms.ComboBox()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.gbBesitzer = New System.Windows.Forms.GroupBox()
        Me.txbDatenAnlageAm = New System.Windows.Forms.TextBox()
        Me.lblAngelegtAm = New System.Windows.Forms.Label()
        Me.txbDatenAnlageVon = New System.Windows.Forms.TextBox()
        Me.lblBesitzer = New System.Windows.Forms.Label()
        Me.cbVerantwortlicher = New System.Windows.Forms.ComboBox()
        Me.lblVerantwortlicher = New System.Windows.Forms.Label()
        Me.gbBeschreibung = New System.Windows.Forms.GroupBox()
        Me.rtbBeschreibung = New System.Windows.Forms.RichTextBox()
        Me.lblKurzbeschreibung = New System.Windows.Forms.Label()
        Me.txbKurzbeschreibung = New System.Windows.Forms.TextBox()
        Me.tpErledigung = New System.Windows.Forms.TabPage()
        Me.panErledigung = New System.Windows.Forms.Panel()
        Me.chbErledigt = New System.Windows.Forms.CheckBox()
        Me.dtpErledigtDatum = New System.Windows.Forms.DateTimePicker()
        Me.gbErledigungsvermerk = New System.Windows.Forms.GroupBox()
        Me.rtbErledigtVermerk = New System.Windows.Forms.RichTextBox()
        Me.dtxbErledigtDatum = New ElroNix.DateTextbox()
        Me.lblErledigtDatum = New System.Windows.Forms.Label()
        Me.panRefWV = New System.Windows.Forms.Panel()
        Me.gbReferenzen = New System.Windows.Forms.GroupBox()
        Me.cmstWVNotizen = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmstWVNotizen_miDirektAnsichtNotiz = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstWVNotizen_miDirektAnsichtNotizGlobal = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstWVNotizen_miNotizTrennen = New System.Windows.Forms.ToolStripMenuItem()
        Me.txbVerweisNummer = New System.Windows.Forms.TextBox()
        Me.lblVerweisnummer = New System.Windows.Forms.Label()
        Me.lblVerweisbasis = New System.Windows.Forms.Label()
        Me.cbVerweisbasis = New System.Windows.Forms.ComboBox()
        Me.panSteuerung.SuspendLayout()
        Me.panWiedervorlage.SuspendLayout()
        Me.gbWiedervorlage.SuspendLayout()
        Me.tcWV.SuspendLayout()
        Me.tpDetails.SuspendLayout()
        Me.panDetails.SuspendLayout()
        CType(Me.scStart__Ziel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scStart__Ziel.Panel1.SuspendLayout()
        Me.scStart__Ziel.Panel2.SuspendLayout()
        Me.scStart__Ziel.SuspendLayout()
        Me.gbStart.SuspendLayout()
        CType(Me.nupStdAnzeigeVorlauf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.scZiel__Qualitaet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scZiel__Qualitaet.Panel1.SuspendLayout()
        Me.scZiel__Qualitaet.Panel2.SuspendLayout()
        Me.scZiel__Qualitaet.SuspendLayout()
        Me.gbZiel.SuspendLayout()
        CType(Me.nupFortschritt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.scQualitaet__Besitzer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scQualitaet__Besitzer.Panel1.SuspendLayout()
        Me.scQualitaet__Besitzer.Panel2.SuspendLayout()
        Me.scQualitaet__Besitzer.SuspendLayout()
        Me.gbQualitaet.SuspendLayout()
        Me.gbBesitzer.SuspendLayout()
        Me.gbBeschreibung.SuspendLayout()
        Me.tpErledigung.SuspendLayout()
        Me.panErledigung.SuspendLayout()
        Me.gbErledigungsvermerk.SuspendLayout()
        Me.panRefWV.SuspendLayout()
        Me.gbReferenzen.SuspendLayout()
        Me.cmstWVNotizen.SuspendLayout()
        Me.SuspendLayout()
        '
        'panKopf
        '
        Me.panKopf.BackColor = System.Drawing.SystemColors.Control
        Me.panKopf.Dock = System.Windows.Forms.DockStyle.Top
        Me.panKopf.Location = New System.Drawing.Point(0, 0)
        Me.panKopf.Name = "panKopf"
        Me.panKopf.Size = New System.Drawing.Size(579, 44)
        Me.panKopf.TabIndex = 0
        Me.panKopf.Visible = False
        '
        'panSteuerung
        '
        Me.panSteuerung.BackColor = System.Drawing.Color.LightSteelBlue
        Me.panSteuerung.Controls.Add(Me.btnAbbrechen)
        Me.panSteuerung.Controls.Add(Me.btnOK)
        Me.panSteuerung.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panSteuerung.Location = New System.Drawing.Point(0, 664)
        Me.panSteuerung.Name = "panSteuerung"
        Me.panSteuerung.Size = New System.Drawing.Size(579, 33)
        Me.panSteuerung.TabIndex = 3
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Location = New System.Drawing.Point(407, 5)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(80, 24)
        Me.btnAbbrechen.TabIndex = 0
        Me.btnAbbrechen.Text = "Ab&brechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(491, 5)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 24)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'panWiedervorlage
        '
        Me.panWiedervorlage.BackColor = System.Drawing.SystemColors.Control
        Me.panWiedervorlage.Controls.Add(Me.gbWiedervorlage)
        Me.panWiedervorlage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panWiedervorlage.Location = New System.Drawing.Point(0, 159)
        Me.panWiedervorlage.Margin = New System.Windows.Forms.Padding(5)
        Me.panWiedervorlage.Name = "panWiedervorlage"
        Me.panWiedervorlage.Padding = New System.Windows.Forms.Padding(3, 6, 3, 3)
        Me.panWiedervorlage.Size = New System.Drawing.Size(579, 505)
        Me.panWiedervorlage.TabIndex = 2
        '
        'gbWiedervorlage
        '
        Me.gbWiedervorlage.Controls.Add(Me.tcWV)
        Me.gbWiedervorlage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbWiedervorlage.Location = New System.Drawing.Point(3, 6)
        Me.gbWiedervorlage.Name = "gbWiedervorlage"
        Me.gbWiedervorlage.Padding = New System.Windows.Forms.Padding(5)
        Me.gbWiedervorlage.Size = New System.Drawing.Size(573, 496)
        Me.gbWiedervorlage.TabIndex = 0
        Me.gbWiedervorlage.TabStop = False
        Me.gbWiedervorlage.Text = "Wiedervorlage"
        '
        'tcWV
        '
        Me.tcWV.Controls.Add(Me.tpDetails)
        Me.tcWV.Controls.Add(Me.tpErledigung)
        Me.tcWV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcWV.Location = New System.Drawing.Point(5, 18)
        Me.tcWV.Name = "tcWV"
        Me.tcWV.SelectedIndex = 0
        Me.tcWV.Size = New System.Drawing.Size(563, 473)
        Me.tcWV.TabIndex = 0
        '
        'tpDetails
        '
        Me.tpDetails.Controls.Add(Me.panDetails)
        Me.tpDetails.Location = New System.Drawing.Point(4, 22)
        Me.tpDetails.Name = "tpDetails"
        Me.tpDetails.Padding = New System.Windows.Forms.Padding(3)
        Me.tpDetails.Size = New System.Drawing.Size(555, 447)
        Me.tpDetails.TabIndex = 0
        Me.tpDetails.Text = "Details"
        Me.tpDetails.UseVisualStyleBackColor = True
        '
        'panDetails
        '
        Me.panDetails.Controls.Add(Me.chbWVErledigt)
        Me.panDetails.Controls.Add(Me.chbDeaktiviert)
        Me.panDetails.Controls.Add(Me.scStart__Ziel)
        Me.panDetails.Controls.Add(Me.cbVerantwortlicher)
        Me.panDetails.Controls.Add(Me.lblVerantwortlicher)
        Me.panDetails.Controls.Add(Me.gbBeschreibung)
        Me.panDetails.Controls.Add(Me.lblKurzbeschreibung)
        Me.panDetails.Controls.Add(Me.txbKurzbeschreibung)
        Me.panDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panDetails.Location = New System.Drawing.Point(3, 3)
        Me.panDetails.Name = "panDetails"
        Me.panDetails.Size = New System.Drawing.Size(549, 441)
        Me.panDetails.TabIndex = 0
        '
        'chbWVErledigt
        '
        Me.chbWVErledigt.AutoSize = True
        Me.chbWVErledigt.Location = New System.Drawing.Point(13, 274)
        Me.chbWVErledigt.Name = "chbWVErledigt"
        Me.chbWVErledigt.Size = New System.Drawing.Size(132, 17)
        Me.chbWVErledigt.TabIndex = 12
        Me.chbWVErledigt.Text = "Wiedervorlage erledigt"
        Me.chbWVErledigt.UseVisualStyleBackColor = True
        '
        'chbDeaktiviert
        '
        Me.chbDeaktiviert.AutoSize = True
        Me.chbDeaktiviert.Location = New System.Drawing.Point(13, 251)
        Me.chbDeaktiviert.Name = "chbDeaktiviert"
        Me.chbDeaktiviert.Size = New System.Drawing.Size(77, 17)
        Me.chbDeaktiviert.TabIndex = 11
        Me.chbDeaktiviert.Text = "Deaktiviert"
        Me.chbDeaktiviert.UseVisualStyleBackColor = True
        '
        'scStart__Ziel
        '
        Me.scStart__Ziel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.scStart__Ziel.Location = New System.Drawing.Point(3, 97)
        Me.scStart__Ziel.Name = "scStart__Ziel"
        '
        'scStart__Ziel.Panel1
        '
        Me.scStart__Ziel.Panel1.Controls.Add(Me.gbStart)
        '
        'scStart__Ziel.Panel2
        '
        Me.scStart__Ziel.Panel2.Controls.Add(Me.scZiel__Qualitaet)
        Me.scStart__Ziel.Size = New System.Drawing.Size(543, 144)
        Me.scStart__Ziel.SplitterDistance = 119
        Me.scStart__Ziel.TabIndex = 8
        '
        'gbStart
        '
        Me.gbStart.Controls.Add(Me.dtpEndeDatum)
        Me.gbStart.Controls.Add(Me.dtxbEndeDatum)
        Me.gbStart.Controls.Add(Me.lblEndeDatum)
        Me.gbStart.Controls.Add(Me.nupStdAnzeigeVorlauf)
        Me.gbStart.Controls.Add(Me.lblStdAnzeigeVorlauf)
        Me.gbStart.Controls.Add(Me.dtpStdAnzeigeDatum)
        Me.gbStart.Controls.Add(Me.dtxbStdAnzeigeDatum)
        Me.gbStart.Controls.Add(Me.lblStdAnzeigeDatum)
        Me.gbStart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbStart.Location = New System.Drawing.Point(0, 0)
        Me.gbStart.Name = "gbStart"
        Me.gbStart.Size = New System.Drawing.Size(119, 144)
        Me.gbStart.TabIndex = 0
        Me.gbStart.TabStop = False
        Me.gbStart.Text = "Start / Stopp"
        '
        'dtpEndeDatum
        '
        Me.dtpEndeDatum.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtpEndeDatum.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpEndeDatum.Location = New System.Drawing.Point(98, 117)
        Me.dtpEndeDatum.Name = "dtpEndeDatum"
        Me.dtpEndeDatum.Size = New System.Drawing.Size(18, 20)
        Me.dtpEndeDatum.TabIndex = 16
        Me.dtpEndeDatum.TabStop = False
        '
        'dtxbEndeDatum
        '
        Me.dtxbEndeDatum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtxbEndeDatum.DBValue = resources.GetObject("dtxbEndeDatum.DBValue")
        Me.dtxbEndeDatum.ErrorText = "Das eingegebene Datum ist ungültig !"
        Me.dtxbEndeDatum.Location = New System.Drawing.Point(5, 117)
        Me.dtxbEndeDatum.MaxLength = 10
        Me.dtxbEndeDatum.Name = "dtxbEndeDatum"
        Me.dtxbEndeDatum.NullText = "..."
        Me.dtxbEndeDatum.Size = New System.Drawing.Size(93, 20)
        Me.dtxbEndeDatum.TabIndex = 15
        Me.dtxbEndeDatum.Text = "..."
        Me.dtxbEndeDatum.Value = New Date(CType(0, Long))
        '
        'lblEndeDatum
        '
        Me.lblEndeDatum.AutoSize = True
        Me.lblEndeDatum.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEndeDatum.Location = New System.Drawing.Point(6, 100)
        Me.lblEndeDatum.Name = "lblEndeDatum"
        Me.lblEndeDatum.Size = New System.Drawing.Size(66, 13)
        Me.lblEndeDatum.TabIndex = 17
        Me.lblEndeDatum.Text = "Ende-Datum"
        '
        'nupStdAnzeigeVorlauf
        '
        Me.nupStdAnzeigeVorlauf.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nupStdAnzeigeVorlauf.Location = New System.Drawing.Point(5, 74)
        Me.nupStdAnzeigeVorlauf.Name = "nupStdAnzeigeVorlauf"
        Me.nupStdAnzeigeVorlauf.Size = New System.Drawing.Size(111, 20)
        Me.nupStdAnzeigeVorlauf.TabIndex = 7
        '
        'lblStdAnzeigeVorlauf
        '
        Me.lblStdAnzeigeVorlauf.AutoSize = True
        Me.lblStdAnzeigeVorlauf.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblStdAnzeigeVorlauf.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStdAnzeigeVorlauf.Location = New System.Drawing.Point(7, 59)
        Me.lblStdAnzeigeVorlauf.Name = "lblStdAnzeigeVorlauf"
        Me.lblStdAnzeigeVorlauf.Size = New System.Drawing.Size(85, 14)
        Me.lblStdAnzeigeVorlauf.TabIndex = 14
        Me.lblStdAnzeigeVorlauf.Text = "Vorlauf in Tagen"
        '
        'dtpStdAnzeigeDatum
        '
        Me.dtpStdAnzeigeDatum.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtpStdAnzeigeDatum.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpStdAnzeigeDatum.Location = New System.Drawing.Point(98, 33)
        Me.dtpStdAnzeigeDatum.Name = "dtpStdAnzeigeDatum"
        Me.dtpStdAnzeigeDatum.Size = New System.Drawing.Size(18, 20)
        Me.dtpStdAnzeigeDatum.TabIndex = 6
        Me.dtpStdAnzeigeDatum.TabStop = False
        '
        'dtxbStdAnzeigeDatum
        '
        Me.dtxbStdAnzeigeDatum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtxbStdAnzeigeDatum.DBValue = resources.GetObject("dtxbStdAnzeigeDatum.DBValue")
        Me.dtxbStdAnzeigeDatum.ErrorText = "Das eingegebene Datum ist ungültig !"
        Me.dtxbStdAnzeigeDatum.Location = New System.Drawing.Point(5, 33)
        Me.dtxbStdAnzeigeDatum.MaxLength = 10
        Me.dtxbStdAnzeigeDatum.Name = "dtxbStdAnzeigeDatum"
        Me.dtxbStdAnzeigeDatum.NullText = "..."
        Me.dtxbStdAnzeigeDatum.Size = New System.Drawing.Size(93, 20)
        Me.dtxbStdAnzeigeDatum.TabIndex = 5
        Me.dtxbStdAnzeigeDatum.Text = "..."
        Me.dtxbStdAnzeigeDatum.Value = New Date(CType(0, Long))
        '
        'lblStdAnzeigeDatum
        '
        Me.lblStdAnzeigeDatum.AutoSize = True
        Me.lblStdAnzeigeDatum.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStdAnzeigeDatum.Location = New System.Drawing.Point(6, 16)
        Me.lblStdAnzeigeDatum.Name = "lblStdAnzeigeDatum"
        Me.lblStdAnzeigeDatum.Size = New System.Drawing.Size(66, 13)
        Me.lblStdAnzeigeDatum.TabIndex = 11
        Me.lblStdAnzeigeDatum.Text = "Start-Datum"
        '
        'scZiel__Qualitaet
        '
        Me.scZiel__Qualitaet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scZiel__Qualitaet.Location = New System.Drawing.Point(0, 0)
        Me.scZiel__Qualitaet.Name = "scZiel__Qualitaet"
        '
        'scZiel__Qualitaet.Panel1
        '
        Me.scZiel__Qualitaet.Panel1.Controls.Add(Me.gbZiel)
        '
        'scZiel__Qualitaet.Panel2
        '
        Me.scZiel__Qualitaet.Panel2.Controls.Add(Me.scQualitaet__Besitzer)
        Me.scZiel__Qualitaet.Size = New System.Drawing.Size(420, 144)
        Me.scZiel__Qualitaet.SplitterDistance = 135
        Me.scZiel__Qualitaet.TabIndex = 0
        '
        'gbZiel
        '
        Me.gbZiel.Controls.Add(Me.nupFortschritt)
        Me.gbZiel.Controls.Add(Me.lblFortschritt)
        Me.gbZiel.Controls.Add(Me.dtpZielDatum)
        Me.gbZiel.Controls.Add(Me.dtxbZielDatum)
        Me.gbZiel.Controls.Add(Me.lblZielDatum)
        Me.gbZiel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbZiel.Location = New System.Drawing.Point(0, 0)
        Me.gbZiel.Name = "gbZiel"
        Me.gbZiel.Size = New System.Drawing.Size(135, 144)
        Me.gbZiel.TabIndex = 0
        Me.gbZiel.TabStop = False
        Me.gbZiel.Text = "Ziel"
        '
        'nupFortschritt
        '
        Me.nupFortschritt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nupFortschritt.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nupFortschritt.Location = New System.Drawing.Point(5, 74)
        Me.nupFortschritt.Name = "nupFortschritt"
        Me.nupFortschritt.Size = New System.Drawing.Size(127, 20)
        Me.nupFortschritt.TabIndex = 10
        '
        'lblFortschritt
        '
        Me.lblFortschritt.AutoSize = True
        Me.lblFortschritt.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblFortschritt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFortschritt.Location = New System.Drawing.Point(6, 59)
        Me.lblFortschritt.Name = "lblFortschritt"
        Me.lblFortschritt.Size = New System.Drawing.Size(80, 14)
        Me.lblFortschritt.TabIndex = 17
        Me.lblFortschritt.Text = "Fortschritt in %"
        '
        'dtpZielDatum
        '
        Me.dtpZielDatum.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtpZielDatum.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpZielDatum.Location = New System.Drawing.Point(114, 33)
        Me.dtpZielDatum.Name = "dtpZielDatum"
        Me.dtpZielDatum.Size = New System.Drawing.Size(18, 20)
        Me.dtpZielDatum.TabIndex = 9
        Me.dtpZielDatum.TabStop = False
        '
        'dtxbZielDatum
        '
        Me.dtxbZielDatum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtxbZielDatum.DBValue = resources.GetObject("dtxbZielDatum.DBValue")
        Me.dtxbZielDatum.ErrorText = "Das eingegebene Datum ist ungültig !"
        Me.dtxbZielDatum.Location = New System.Drawing.Point(5, 33)
        Me.dtxbZielDatum.MaxLength = 10
        Me.dtxbZielDatum.Name = "dtxbZielDatum"
        Me.dtxbZielDatum.NullText = "..."
        Me.dtxbZielDatum.Size = New System.Drawing.Size(109, 20)
        Me.dtxbZielDatum.TabIndex = 8
        Me.dtxbZielDatum.Text = "..."
        Me.dtxbZielDatum.Value = New Date(CType(0, Long))
        '
        'lblZielDatum
        '
        Me.lblZielDatum.AutoSize = True
        Me.lblZielDatum.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZielDatum.Location = New System.Drawing.Point(6, 16)
        Me.lblZielDatum.Name = "lblZielDatum"
        Me.lblZielDatum.Size = New System.Drawing.Size(58, 13)
        Me.lblZielDatum.TabIndex = 14
        Me.lblZielDatum.Text = "Ziel-Datum"
        '
        'scQualitaet__Besitzer
        '
        Me.scQualitaet__Besitzer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scQualitaet__Besitzer.Location = New System.Drawing.Point(0, 0)
        Me.scQualitaet__Besitzer.Name = "scQualitaet__Besitzer"
        '
        'scQualitaet__Besitzer.Panel1
        '
        Me.scQualitaet__Besitzer.Panel1.Controls.Add(Me.gbQualitaet)
        '
        'scQualitaet__Besitzer.Panel2
        '
        Me.scQualitaet__Besitzer.Panel2.Controls.Add(Me.gbBesitzer)
        Me.scQualitaet__Besitzer.Size = New System.Drawing.Size(281, 144)
        Me.scQualitaet__Besitzer.SplitterDistance = 143
        Me.scQualitaet__Besitzer.TabIndex = 0
        '
        'gbQualitaet
        '
        Me.gbQualitaet.Controls.Add(Me.cbStatus)
        Me.gbQualitaet.Controls.Add(Me.lblPrioritaet)
        Me.gbQualitaet.Controls.Add(Me.cbPrioritaet)
        Me.gbQualitaet.Controls.Add(Me.lblStatus)
        Me.gbQualitaet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbQualitaet.Location = New System.Drawing.Point(0, 0)
        Me.gbQualitaet.Name = "gbQualitaet"
        Me.gbQualitaet.Size = New System.Drawing.Size(143, 144)
        Me.gbQualitaet.TabIndex = 0
        Me.gbQualitaet.TabStop = False
        Me.gbQualitaet.Text = "Qualität"
        '
        'cbStatus
        '
        Me.cbStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbStatus.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbStatus.FormattingEnabled = True
        Me.cbStatus.Items.AddRange(New Object() {"Nicht angefangen", "In Arbeit", "Verzögerung aufgetreten", "Steht vor dem Abschluss"})
        Me.cbStatus.Location = New System.Drawing.Point(5, 74)
        Me.cbStatus.MaxLength = 20
        Me.cbStatus.Name = "cbStatus"
        Me.cbStatus.Size = New System.Drawing.Size(134, 22)
        Me.cbStatus.TabIndex = 12
        '
        'lblPrioritaet
        '
        Me.lblPrioritaet.AutoSize = True
        Me.lblPrioritaet.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPrioritaet.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrioritaet.Location = New System.Drawing.Point(6, 16)
        Me.lblPrioritaet.Name = "lblPrioritaet"
        Me.lblPrioritaet.Size = New System.Drawing.Size(43, 14)
        Me.lblPrioritaet.TabIndex = 2
        Me.lblPrioritaet.Text = "Priorität"
        '
        'cbPrioritaet
        '
        Me.cbPrioritaet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbPrioritaet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPrioritaet.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbPrioritaet.FormattingEnabled = True
        Me.cbPrioritaet.Location = New System.Drawing.Point(5, 33)
        Me.cbPrioritaet.Name = "cbPrioritaet"
        Me.cbPrioritaet.Size = New System.Drawing.Size(134, 22)
        Me.cbPrioritaet.TabIndex = 11
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblStatus.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(6, 59)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(38, 14)
        Me.lblStatus.TabIndex = 4
        Me.lblStatus.Text = "Status"
        '
        'gbBesitzer
        '
        Me.gbBesitzer.Controls.Add(Me.txbDatenAnlageAm)
        Me.gbBesitzer.Controls.Add(Me.lblAngelegtAm)
        Me.gbBesitzer.Controls.Add(Me.txbDatenAnlageVon)
        Me.gbBesitzer.Controls.Add(Me.lblBesitzer)
        Me.gbBesitzer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbBesitzer.Location = New System.Drawing.Point(0, 0)
        Me.gbBesitzer.Name = "gbBesitzer"
        Me.gbBesitzer.Size = New System.Drawing.Size(134, 144)
        Me.gbBesitzer.TabIndex = 0
        Me.gbBesitzer.TabStop = False
        Me.gbBesitzer.Text = "Besitzer"
        '
        'txbDatenAnlageAm
        '
        Me.txbDatenAnlageAm.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbDatenAnlageAm.Location = New System.Drawing.Point(5, 74)
        Me.txbDatenAnlageAm.MaxLength = 10
        Me.txbDatenAnlageAm.Name = "txbDatenAnlageAm"
        Me.txbDatenAnlageAm.Size = New System.Drawing.Size(125, 20)
        Me.txbDatenAnlageAm.TabIndex = 6
        '
        'lblAngelegtAm
        '
        Me.lblAngelegtAm.AutoSize = True
        Me.lblAngelegtAm.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblAngelegtAm.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAngelegtAm.Location = New System.Drawing.Point(6, 59)
        Me.lblAngelegtAm.Name = "lblAngelegtAm"
        Me.lblAngelegtAm.Size = New System.Drawing.Size(56, 14)
        Me.lblAngelegtAm.TabIndex = 5
        Me.lblAngelegtAm.Text = "Erstellt am"
        '
        'txbDatenAnlageVon
        '
        Me.txbDatenAnlageVon.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbDatenAnlageVon.Location = New System.Drawing.Point(5, 33)
        Me.txbDatenAnlageVon.MaxLength = 128
        Me.txbDatenAnlageVon.Name = "txbDatenAnlageVon"
        Me.txbDatenAnlageVon.Size = New System.Drawing.Size(125, 20)
        Me.txbDatenAnlageVon.TabIndex = 4
        '
        'lblBesitzer
        '
        Me.lblBesitzer.AutoSize = True
        Me.lblBesitzer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblBesitzer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBesitzer.Location = New System.Drawing.Point(6, 16)
        Me.lblBesitzer.Name = "lblBesitzer"
        Me.lblBesitzer.Size = New System.Drawing.Size(60, 14)
        Me.lblBesitzer.TabIndex = 3
        Me.lblBesitzer.Text = "Erstellt von"
        '
        'cbVerantwortlicher
        '
        Me.cbVerantwortlicher.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbVerantwortlicher.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbVerantwortlicher.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbVerantwortlicher.FormattingEnabled = True
        Me.cbVerantwortlicher.Location = New System.Drawing.Point(8, 67)
        Me.cbVerantwortlicher.Name = "cbVerantwortlicher"
        Me.cbVerantwortlicher.Size = New System.Drawing.Size(535, 22)
        Me.cbVerantwortlicher.TabIndex = 4
        '
        'lblVerantwortlicher
        '
        Me.lblVerantwortlicher.AutoSize = True
        Me.lblVerantwortlicher.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblVerantwortlicher.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVerantwortlicher.Location = New System.Drawing.Point(10, 50)
        Me.lblVerantwortlicher.Name = "lblVerantwortlicher"
        Me.lblVerantwortlicher.Size = New System.Drawing.Size(219, 14)
        Me.lblVerantwortlicher.TabIndex = 6
        Me.lblVerantwortlicher.Text = "Verantwortliche(r) / Gruppe  (Zuständigkeit)"
        '
        'gbBeschreibung
        '
        Me.gbBeschreibung.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbBeschreibung.Controls.Add(Me.rtbBeschreibung)
        Me.gbBeschreibung.Location = New System.Drawing.Point(5, 300)
        Me.gbBeschreibung.Name = "gbBeschreibung"
        Me.gbBeschreibung.Size = New System.Drawing.Size(537, 138)
        Me.gbBeschreibung.TabIndex = 5
        Me.gbBeschreibung.TabStop = False
        Me.gbBeschreibung.Text = "Ausführliche Beschreibung"
        '
        'rtbBeschreibung
        '
        Me.rtbBeschreibung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbBeschreibung.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbBeschreibung.Location = New System.Drawing.Point(3, 16)
        Me.rtbBeschreibung.Name = "rtbBeschreibung"
        Me.rtbBeschreibung.Size = New System.Drawing.Size(531, 119)
        Me.rtbBeschreibung.TabIndex = 13
        Me.rtbBeschreibung.Text = ""
        '
        'lblKurzbeschreibung
        '
        Me.lblKurzbeschreibung.AutoSize = True
        Me.lblKurzbeschreibung.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblKurzbeschreibung.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKurzbeschreibung.Location = New System.Drawing.Point(10, 7)
        Me.lblKurzbeschreibung.Name = "lblKurzbeschreibung"
        Me.lblKurzbeschreibung.Size = New System.Drawing.Size(101, 14)
        Me.lblKurzbeschreibung.TabIndex = 1
        Me.lblKurzbeschreibung.Text = "Kurz-Beschreibung"
        '
        'txbKurzbeschreibung
        '
        Me.txbKurzbeschreibung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbKurzbeschreibung.Location = New System.Drawing.Point(8, 24)
        Me.txbKurzbeschreibung.MaxLength = 100
        Me.txbKurzbeschreibung.Name = "txbKurzbeschreibung"
        Me.txbKurzbeschreibung.Size = New System.Drawing.Size(535, 20)
        Me.txbKurzbeschreibung.TabIndex = 3
        '
        'tpErledigung
        '
        Me.tpErledigung.Controls.Add(Me.panErledigung)
        Me.tpErledigung.Location = New System.Drawing.Point(4, 22)
        Me.tpErledigung.Name = "tpErledigung"
        Me.tpErledigung.Padding = New System.Windows.Forms.Padding(3)
        Me.tpErledigung.Size = New System.Drawing.Size(555, 447)
        Me.tpErledigung.TabIndex = 1
        Me.tpErledigung.Text = "Erledigung"
        Me.tpErledigung.UseVisualStyleBackColor = True
        '
        'panErledigung
        '
        Me.panErledigung.Controls.Add(Me.chbErledigt)
        Me.panErledigung.Controls.Add(Me.dtpErledigtDatum)
        Me.panErledigung.Controls.Add(Me.gbErledigungsvermerk)
        Me.panErledigung.Controls.Add(Me.dtxbErledigtDatum)
        Me.panErledigung.Controls.Add(Me.lblErledigtDatum)
        Me.panErledigung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panErledigung.Location = New System.Drawing.Point(3, 3)
        Me.panErledigung.Name = "panErledigung"
        Me.panErledigung.Size = New System.Drawing.Size(549, 441)
        Me.panErledigung.TabIndex = 0
        '
        'chbErledigt
        '
        Me.chbErledigt.AutoSize = True
        Me.chbErledigt.Location = New System.Drawing.Point(12, 15)
        Me.chbErledigt.Name = "chbErledigt"
        Me.chbErledigt.Size = New System.Drawing.Size(132, 17)
        Me.chbErledigt.TabIndex = 1
        Me.chbErledigt.Text = "Wiedervorlage erledigt"
        Me.chbErledigt.UseVisualStyleBackColor = True
        '
        'dtpErledigtDatum
        '
        Me.dtpErledigtDatum.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtpErledigtDatum.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpErledigtDatum.Location = New System.Drawing.Point(526, 59)
        Me.dtpErledigtDatum.Name = "dtpErledigtDatum"
        Me.dtpErledigtDatum.Size = New System.Drawing.Size(18, 20)
        Me.dtpErledigtDatum.TabIndex = 19
        Me.dtpErledigtDatum.TabStop = False
        '
        'gbErledigungsvermerk
        '
        Me.gbErledigungsvermerk.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbErledigungsvermerk.Controls.Add(Me.rtbErledigtVermerk)
        Me.gbErledigungsvermerk.Location = New System.Drawing.Point(5, 95)
        Me.gbErledigungsvermerk.Name = "gbErledigungsvermerk"
        Me.gbErledigungsvermerk.Padding = New System.Windows.Forms.Padding(5)
        Me.gbErledigungsvermerk.Size = New System.Drawing.Size(533, 335)
        Me.gbErledigungsvermerk.TabIndex = 6
        Me.gbErledigungsvermerk.TabStop = False
        Me.gbErledigungsvermerk.Text = "Ausführlicher Erledigungsvermerk"
        '
        'rtbErledigtVermerk
        '
        Me.rtbErledigtVermerk.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbErledigtVermerk.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbErledigtVermerk.Location = New System.Drawing.Point(5, 18)
        Me.rtbErledigtVermerk.Name = "rtbErledigtVermerk"
        Me.rtbErledigtVermerk.Size = New System.Drawing.Size(523, 312)
        Me.rtbErledigtVermerk.TabIndex = 3
        Me.rtbErledigtVermerk.Text = ""
        '
        'dtxbErledigtDatum
        '
        Me.dtxbErledigtDatum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtxbErledigtDatum.DBValue = resources.GetObject("dtxbErledigtDatum.DBValue")
        Me.dtxbErledigtDatum.ErrorText = "Das eingegebene Datum ist ungültig !"
        Me.dtxbErledigtDatum.Location = New System.Drawing.Point(12, 59)
        Me.dtxbErledigtDatum.MaxLength = 10
        Me.dtxbErledigtDatum.Name = "dtxbErledigtDatum"
        Me.dtxbErledigtDatum.NullText = "..."
        Me.dtxbErledigtDatum.Size = New System.Drawing.Size(514, 20)
        Me.dtxbErledigtDatum.TabIndex = 2
        Me.dtxbErledigtDatum.Text = "..."
        Me.dtxbErledigtDatum.Value = New Date(CType(0, Long))
        '
        'lblErledigtDatum
        '
        Me.lblErledigtDatum.AutoSize = True
        Me.lblErledigtDatum.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblErledigtDatum.Location = New System.Drawing.Point(13, 42)
        Me.lblErledigtDatum.Name = "lblErledigtDatum"
        Me.lblErledigtDatum.Size = New System.Drawing.Size(97, 13)
        Me.lblErledigtDatum.TabIndex = 17
        Me.lblErledigtDatum.Text = "Erledigungs-Datum"
        '
        'panRefWV
        '
        Me.panRefWV.Controls.Add(Me.gbReferenzen)
        Me.panRefWV.Dock = System.Windows.Forms.DockStyle.Top
        Me.panRefWV.Location = New System.Drawing.Point(0, 44)
        Me.panRefWV.Margin = New System.Windows.Forms.Padding(5)
        Me.panRefWV.Name = "panRefWV"
        Me.panRefWV.Padding = New System.Windows.Forms.Padding(3)
        Me.panRefWV.Size = New System.Drawing.Size(579, 115)
        Me.panRefWV.TabIndex = 1
        '
        'gbReferenzen
        '
        Me.gbReferenzen.ContextMenuStrip = Me.cmstWVNotizen
        Me.gbReferenzen.Controls.Add(Me.txbVerweisNummer)
        Me.gbReferenzen.Controls.Add(Me.lblVerweisnummer)
        Me.gbReferenzen.Controls.Add(Me.lblVerweisbasis)
        Me.gbReferenzen.Controls.Add(Me.cbVerweisbasis)
        Me.gbReferenzen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbReferenzen.Location = New System.Drawing.Point(3, 3)
        Me.gbReferenzen.Name = "gbReferenzen"
        Me.gbReferenzen.Padding = New System.Windows.Forms.Padding(5)
        Me.gbReferenzen.Size = New System.Drawing.Size(573, 109)
        Me.gbReferenzen.TabIndex = 0
        Me.gbReferenzen.TabStop = False
        Me.gbReferenzen.Text = "Referenzen"
        '
        'cmstWVNotizen
        '
        Me.cmstWVNotizen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstWVNotizen_miDirektAnsichtNotiz, Me.cmstWVNotizen_miDirektAnsichtNotizGlobal, Me.cmstWVNotizen_miNotizTrennen})
        Me.cmstWVNotizen.Name = "cmstWVNotizen"
        Me.cmstWVNotizen.Size = New System.Drawing.Size(216, 70)
        '
        'cmstWVNotizen_miDirektAnsichtNotiz
        '
        Me.cmstWVNotizen_miDirektAnsichtNotiz.Name = "cmstWVNotizen_miDirektAnsichtNotiz"
        Me.cmstWVNotizen_miDirektAnsichtNotiz.Size = New System.Drawing.Size(215, 22)
        Me.cmstWVNotizen_miDirektAnsichtNotiz.Text = "Einzelansicht Notiz"
        '
        'cmstWVNotizen_miDirektAnsichtNotizGlobal
        '
        Me.cmstWVNotizen_miDirektAnsichtNotizGlobal.Name = "cmstWVNotizen_miDirektAnsichtNotizGlobal"
        Me.cmstWVNotizen_miDirektAnsichtNotizGlobal.Size = New System.Drawing.Size(215, 22)
        Me.cmstWVNotizen_miDirektAnsichtNotizGlobal.Text = "Einzelansicht globale Notiz"
        '
        'cmstWVNotizen_miNotizTrennen
        '
        Me.cmstWVNotizen_miNotizTrennen.Name = "cmstWVNotizen_miNotizTrennen"
        Me.cmstWVNotizen_miNotizTrennen.Size = New System.Drawing.Size(215, 22)
        Me.cmstWVNotizen_miNotizTrennen.Text = "Notiz trennen"
        '
        'txbVerweisNummer
        '
        Me.txbVerweisNummer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbVerweisNummer.Location = New System.Drawing.Point(8, 35)
        Me.txbVerweisNummer.MaxLength = 100
        Me.txbVerweisNummer.Name = "txbVerweisNummer"
        Me.txbVerweisNummer.Size = New System.Drawing.Size(559, 20)
        Me.txbVerweisNummer.TabIndex = 4
        '
        'lblVerweisnummer
        '
        Me.lblVerweisnummer.AutoSize = True
        Me.lblVerweisnummer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblVerweisnummer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVerweisnummer.Location = New System.Drawing.Point(11, 18)
        Me.lblVerweisnummer.Name = "lblVerweisnummer"
        Me.lblVerweisnummer.Size = New System.Drawing.Size(91, 14)
        Me.lblVerweisnummer.TabIndex = 0
        Me.lblVerweisnummer.Text = "Verweis-Nummer"
        '
        'lblVerweisbasis
        '
        Me.lblVerweisbasis.AutoSize = True
        Me.lblVerweisbasis.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblVerweisbasis.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVerweisbasis.Location = New System.Drawing.Point(11, 62)
        Me.lblVerweisbasis.Name = "lblVerweisbasis"
        Me.lblVerweisbasis.Size = New System.Drawing.Size(79, 14)
        Me.lblVerweisbasis.TabIndex = 2
        Me.lblVerweisbasis.Text = "Verweis-Basis"
        '
        'cbVerweisbasis
        '
        Me.cbVerweisbasis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbVerweisbasis.ContextMenuStrip = Me.cmstWVNotizen
        Me.cbVerweisbasis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.cbVerweisbasis.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbVerweisbasis.FormattingEnabled = True
        Me.cbVerweisbasis.Location = New System.Drawing.Point(8, 80)
        Me.cbVerweisbasis.Name = "cbVerweisbasis"
        Me.cbVerweisbasis.Size = New System.Drawing.Size(560, 22)
        Me.cbVerweisbasis.TabIndex = 2
        '
        'frmWiedervorlagenSng
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(579, 697)
        Me.Controls.Add(Me.panWiedervorlage)
        Me.Controls.Add(Me.panRefWV)
        Me.Controls.Add(Me.panSteuerung)
        Me.Controls.Add(Me.panKopf)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWiedervorlagenSng"
        Me.Text = "frmWiedervorlagen"
        Me.panSteuerung.ResumeLayout(False)
        Me.panWiedervorlage.ResumeLayout(False)
        Me.gbWiedervorlage.ResumeLayout(False)
        Me.tcWV.ResumeLayout(False)
        Me.tpDetails.ResumeLayout(False)
        Me.panDetails.ResumeLayout(False)
        Me.panDetails.PerformLayout()
        Me.scStart__Ziel.Panel1.ResumeLayout(False)
        Me.scStart__Ziel.Panel2.ResumeLayout(False)
        CType(Me.scStart__Ziel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scStart__Ziel.ResumeLayout(False)
        Me.gbStart.ResumeLayout(False)
        Me.gbStart.PerformLayout()
        CType(Me.nupStdAnzeigeVorlauf, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scZiel__Qualitaet.Panel1.ResumeLayout(False)
        Me.scZiel__Qualitaet.Panel2.ResumeLayout(False)
        CType(Me.scZiel__Qualitaet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scZiel__Qualitaet.ResumeLayout(False)
        Me.gbZiel.ResumeLayout(False)
        Me.gbZiel.PerformLayout()
        CType(Me.nupFortschritt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scQualitaet__Besitzer.Panel1.ResumeLayout(False)
        Me.scQualitaet__Besitzer.Panel2.ResumeLayout(False)
        CType(Me.scQualitaet__Besitzer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scQualitaet__Besitzer.ResumeLayout(False)
        Me.gbQualitaet.ResumeLayout(False)
        Me.gbQualitaet.PerformLayout()
        Me.gbBesitzer.ResumeLayout(False)
        Me.gbBesitzer.PerformLayout()
        Me.gbBeschreibung.ResumeLayout(False)
        Me.tpErledigung.ResumeLayout(False)
        Me.panErledigung.ResumeLayout(False)
        Me.panErledigung.PerformLayout()
        Me.gbErledigungsvermerk.ResumeLayout(False)
        Me.panRefWV.ResumeLayout(False)
        Me.gbReferenzen.ResumeLayout(False)
        Me.gbReferenzen.PerformLayout()
        Me.cmstWVNotizen.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panKopf As System.Windows.Forms.Panel
    Friend WithEvents panSteuerung As System.Windows.Forms.Panel
    Friend WithEvents panWiedervorlage As System.Windows.Forms.Panel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents panRefWV As System.Windows.Forms.Panel
    Friend WithEvents cbVerweisbasis As System.Windows.Forms.ComboBox
    Friend WithEvents lblVerweisbasis As System.Windows.Forms.Label
    Friend WithEvents lblVerweisnummer As System.Windows.Forms.Label
    Friend WithEvents gbBeschreibung As System.Windows.Forms.GroupBox
    Friend WithEvents txbKurzbeschreibung As System.Windows.Forms.TextBox
    Friend WithEvents lblKurzbeschreibung As System.Windows.Forms.Label
    Friend WithEvents rtbBeschreibung As System.Windows.Forms.RichTextBox
    Friend WithEvents gbWiedervorlage As System.Windows.Forms.GroupBox
    Friend WithEvents gbReferenzen As System.Windows.Forms.GroupBox
    Friend WithEvents tcWV As System.Windows.Forms.TabControl
    Friend WithEvents tpDetails As System.Windows.Forms.TabPage
    Friend WithEvents panDetails As System.Windows.Forms.Panel
    Friend WithEvents tpErledigung As System.Windows.Forms.TabPage
    Friend WithEvents panErledigung As System.Windows.Forms.Panel
    Friend WithEvents gbErledigungsvermerk As System.Windows.Forms.GroupBox
    Friend WithEvents rtbErledigtVermerk As System.Windows.Forms.RichTextBox
    Friend WithEvents scStart__Ziel As System.Windows.Forms.SplitContainer
    Friend WithEvents scZiel__Qualitaet As System.Windows.Forms.SplitContainer
    Friend WithEvents cbVerantwortlicher As System.Windows.Forms.ComboBox
    Friend WithEvents lblVerantwortlicher As System.Windows.Forms.Label
    Friend WithEvents gbStart As System.Windows.Forms.GroupBox
    Friend WithEvents gbZiel As System.Windows.Forms.GroupBox
    Friend WithEvents dtpStdAnzeigeDatum As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtxbStdAnzeigeDatum As ElroNix.DateTextbox
    Friend WithEvents lblStdAnzeigeDatum As System.Windows.Forms.Label
    Friend WithEvents lblStdAnzeigeVorlauf As System.Windows.Forms.Label
    Friend WithEvents dtpZielDatum As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtxbZielDatum As ElroNix.DateTextbox
    Friend WithEvents lblZielDatum As System.Windows.Forms.Label
    Friend WithEvents chbWVErledigt As System.Windows.Forms.CheckBox
    Friend WithEvents chbDeaktiviert As System.Windows.Forms.CheckBox
    Friend WithEvents cbStatus As System.Windows.Forms.ComboBox
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents cbPrioritaet As System.Windows.Forms.ComboBox
    Friend WithEvents lblPrioritaet As System.Windows.Forms.Label
    Friend WithEvents lblFortschritt As System.Windows.Forms.Label
    Friend WithEvents nupFortschritt As System.Windows.Forms.NumericUpDown
    Friend WithEvents nupStdAnzeigeVorlauf As System.Windows.Forms.NumericUpDown
    Friend WithEvents chbErledigt As System.Windows.Forms.CheckBox
    Friend WithEvents dtpErledigtDatum As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtxbErledigtDatum As ElroNix.DateTextbox
    Friend WithEvents lblErledigtDatum As System.Windows.Forms.Label
    Friend WithEvents txbVerweisNummer As System.Windows.Forms.TextBox
    Friend WithEvents scQualitaet__Besitzer As System.Windows.Forms.SplitContainer
    Friend WithEvents gbQualitaet As System.Windows.Forms.GroupBox
    Friend WithEvents gbBesitzer As System.Windows.Forms.GroupBox
    Friend WithEvents txbDatenAnlageAm As System.Windows.Forms.TextBox
    Friend WithEvents lblAngelegtAm As System.Windows.Forms.Label
    Friend WithEvents txbDatenAnlageVon As System.Windows.Forms.TextBox
    Friend WithEvents lblBesitzer As System.Windows.Forms.Label
    Friend WithEvents cmstWVNotizen As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmstWVNotizen_miDirektAnsichtNotiz As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstWVNotizen_miDirektAnsichtNotizGlobal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstWVNotizen_miNotizTrennen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dtpEndeDatum As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtxbEndeDatum As ElroNix.DateTextbox
    Friend WithEvents lblEndeDatum As System.Windows.Forms.Label
End Class
