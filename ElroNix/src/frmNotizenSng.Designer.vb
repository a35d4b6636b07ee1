<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNotizenSng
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
        Me.panKopf = New System.Windows.Forms.Panel()
        Me.panSteuerung = New System.Windows.Forms.Panel()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.cmstVerweise = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmstVerweise_miNeu = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstVerweise_miBearbeiten = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstVerweise_miKopieren = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstVerweise_miLoeschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstVerweise_sep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmstVerweise_miMenuleiste = New System.Windows.Forms.ToolStripMenuItem()
        Me.panNotiz = New System.Windows.Forms.Panel()
        Me.gbNotizAlle = New System.Windows.Forms.GroupBox()
        Me.gbNotiz = New System.Windows.Forms.GroupBox()
        Me.rtbNotiz = New System.Windows.Forms.RichTextBox()
        Me.txbKurzNotiz = New System.Windows.Forms.TextBox()
        Me.lblKurzNotiz = New System.Windows.Forms.Label()
        Me.dtpWiedervorlagedatum = New System.Windows.Forms.DateTimePicker()
        Me.nupVorlaufzeitNumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.panRefWv = New System.Windows.Forms.Panel()
        Me.scRefWv = New System.Windows.Forms.SplitContainer()
        Me.gbReferenzen = New System.Windows.Forms.GroupBox()
        Me.cbAdressennummer = New System.Windows.Forms.ComboBox()
        Me.cbLieferantennummer = New System.Windows.Forms.ComboBox()
        Me.cbArtikelnummer = New System.Windows.Forms.ComboBox()
        Me.lblLieferantennummer = New System.Windows.Forms.Label()
        Me.lblArtikelnummer = New System.Windows.Forms.Label()
        Me.lblKundennummer = New System.Windows.Forms.Label()
        Me.gbWiedervorlage = New System.Windows.Forms.GroupBox()
        Me.Anzeigeart = New System.Windows.Forms.Label()
        Me.lblVorlaufzeit = New System.Windows.Forms.Label()
        Me.lblDatum = New System.Windows.Forms.Label()
        Me.panSteuerung.SuspendLayout()
        Me.cmstVerweise.SuspendLayout()
        Me.panNotiz.SuspendLayout()
        Me.gbNotizAlle.SuspendLayout()
        Me.gbNotiz.SuspendLayout()
        CType(Me.nupVorlaufzeitNumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panRefWv.SuspendLayout()
        CType(Me.scRefWv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scRefWv.Panel1.SuspendLayout()
        Me.scRefWv.Panel2.SuspendLayout()
        Me.scRefWv.SuspendLayout()
        Me.gbReferenzen.SuspendLayout()
        Me.gbWiedervorlage.SuspendLayout()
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
        Me.panSteuerung.Location = New System.Drawing.Point(0, 568)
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
        'cmstVerweise
        '
        Me.cmstVerweise.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstVerweise_miNeu, Me.cmstVerweise_miBearbeiten, Me.cmstVerweise_miKopieren, Me.cmstVerweise_miLoeschen, Me.cmstVerweise_sep1, Me.cmstVerweise_miMenuleiste})
        Me.cmstVerweise.Name = "cmstDaten"
        Me.cmstVerweise.Size = New System.Drawing.Size(168, 120)
        '
        'cmstVerweise_miNeu
        '
        Me.cmstVerweise_miNeu.Image = My.Resources.Resources.Neu2
        Me.cmstVerweise_miNeu.Name = "cmstVerweise_miNeu"
        Me.cmstVerweise_miNeu.ShortcutKeyDisplayString = ""
        Me.cmstVerweise_miNeu.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.cmstVerweise_miNeu.Size = New System.Drawing.Size(167, 22)
        Me.cmstVerweise_miNeu.Text = "&Neu"
        Me.cmstVerweise_miNeu.ToolTipText = "Anlegen eines neuen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Stammsatzes"
        '
        'cmstVerweise_miBearbeiten
        '
        Me.cmstVerweise_miBearbeiten.Name = "cmstVerweise_miBearbeiten"
        Me.cmstVerweise_miBearbeiten.ShortcutKeyDisplayString = ""
        Me.cmstVerweise_miBearbeiten.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.cmstVerweise_miBearbeiten.Size = New System.Drawing.Size(167, 22)
        Me.cmstVerweise_miBearbeiten.Text = "&Bearbeiten"
        Me.cmstVerweise_miBearbeiten.ToolTipText = "Bearbeiten des Stammsatzes"
        '
        'cmstVerweise_miKopieren
        '
        Me.cmstVerweise_miKopieren.Name = "cmstVerweise_miKopieren"
        Me.cmstVerweise_miKopieren.ShortcutKeyDisplayString = ""
        Me.cmstVerweise_miKopieren.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.cmstVerweise_miKopieren.Size = New System.Drawing.Size(167, 22)
        Me.cmstVerweise_miKopieren.Text = "&Kopieren"
        Me.cmstVerweise_miKopieren.ToolTipText = "Stammsatz kopieren und " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "gleichzeitig bearbeiten"
        Me.cmstVerweise_miKopieren.Visible = False
        '
        'cmstVerweise_miLoeschen
        '
        Me.cmstVerweise_miLoeschen.Name = "cmstVerweise_miLoeschen"
        Me.cmstVerweise_miLoeschen.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.cmstVerweise_miLoeschen.Size = New System.Drawing.Size(167, 22)
        Me.cmstVerweise_miLoeschen.Text = "&Löschen"
        '
        'cmstVerweise_sep1
        '
        Me.cmstVerweise_sep1.Name = "cmstVerweise_sep1"
        Me.cmstVerweise_sep1.Size = New System.Drawing.Size(164, 6)
        Me.cmstVerweise_sep1.Visible = False
        '
        'cmstVerweise_miMenuleiste
        '
        Me.cmstVerweise_miMenuleiste.Name = "cmstVerweise_miMenuleiste"
        Me.cmstVerweise_miMenuleiste.Size = New System.Drawing.Size(167, 22)
        Me.cmstVerweise_miMenuleiste.Text = "Menuleiste"
        Me.cmstVerweise_miMenuleiste.ToolTipText = "Anpassung "
        Me.cmstVerweise_miMenuleiste.Visible = False
        '
        'panNotiz
        '
        Me.panNotiz.BackColor = System.Drawing.SystemColors.Control
        Me.panNotiz.Controls.Add(Me.gbNotizAlle)
        Me.panNotiz.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panNotiz.Location = New System.Drawing.Point(0, 204)
        Me.panNotiz.Name = "panNotiz"
        Me.panNotiz.Padding = New System.Windows.Forms.Padding(3)
        Me.panNotiz.Size = New System.Drawing.Size(579, 364)
        Me.panNotiz.TabIndex = 2
        '
        'gbNotizAlle
        '
        Me.gbNotizAlle.Controls.Add(Me.gbNotiz)
        Me.gbNotizAlle.Controls.Add(Me.txbKurzNotiz)
        Me.gbNotizAlle.Controls.Add(Me.lblKurzNotiz)
        Me.gbNotizAlle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbNotizAlle.Location = New System.Drawing.Point(3, 3)
        Me.gbNotizAlle.Name = "gbNotizAlle"
        Me.gbNotizAlle.Size = New System.Drawing.Size(573, 358)
        Me.gbNotizAlle.TabIndex = 0
        Me.gbNotizAlle.TabStop = False
        Me.gbNotizAlle.Text = "Notiz"
        '
        'gbNotiz
        '
        Me.gbNotiz.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbNotiz.Controls.Add(Me.rtbNotiz)
        Me.gbNotiz.Location = New System.Drawing.Point(7, 68)
        Me.gbNotiz.Name = "gbNotiz"
        Me.gbNotiz.Padding = New System.Windows.Forms.Padding(5)
        Me.gbNotiz.Size = New System.Drawing.Size(560, 284)
        Me.gbNotiz.TabIndex = 5
        Me.gbNotiz.TabStop = False
        Me.gbNotiz.Text = "Ausführliche Notiz"
        '
        'rtbNotiz
        '
        Me.rtbNotiz.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbNotiz.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbNotiz.Location = New System.Drawing.Point(5, 18)
        Me.rtbNotiz.Name = "rtbNotiz"
        Me.rtbNotiz.Size = New System.Drawing.Size(550, 261)
        Me.rtbNotiz.TabIndex = 0
        Me.rtbNotiz.Text = ""
        '
        'txbKurzNotiz
        '
        Me.txbKurzNotiz.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbKurzNotiz.Location = New System.Drawing.Point(7, 42)
        Me.txbKurzNotiz.MaxLength = 100
        Me.txbKurzNotiz.Name = "txbKurzNotiz"
        Me.txbKurzNotiz.Size = New System.Drawing.Size(558, 20)
        Me.txbKurzNotiz.TabIndex = 4
        '
        'lblKurzNotiz
        '
        Me.lblKurzNotiz.AutoSize = True
        Me.lblKurzNotiz.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblKurzNotiz.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKurzNotiz.Location = New System.Drawing.Point(9, 25)
        Me.lblKurzNotiz.Name = "lblKurzNotiz"
        Me.lblKurzNotiz.Size = New System.Drawing.Size(58, 14)
        Me.lblKurzNotiz.TabIndex = 1
        Me.lblKurzNotiz.Text = "Kurz-Notiz"
        '
        'dtpWiedervorlagedatum
        '
        Me.dtpWiedervorlagedatum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtpWiedervorlagedatum.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpWiedervorlagedatum.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpWiedervorlagedatum.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpWiedervorlagedatum.Location = New System.Drawing.Point(6, 34)
        Me.dtpWiedervorlagedatum.Name = "dtpWiedervorlagedatum"
        Me.dtpWiedervorlagedatum.Size = New System.Drawing.Size(0, 22)
        Me.dtpWiedervorlagedatum.TabIndex = 7
        '
        'nupVorlaufzeitNumericUpDown1
        '
        Me.nupVorlaufzeitNumericUpDown1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nupVorlaufzeitNumericUpDown1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.nupVorlaufzeitNumericUpDown1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nupVorlaufzeitNumericUpDown1.Location = New System.Drawing.Point(4, 78)
        Me.nupVorlaufzeitNumericUpDown1.Maximum = New Decimal(New Integer() {125, 0, 0, 0})
        Me.nupVorlaufzeitNumericUpDown1.Name = "nupVorlaufzeitNumericUpDown1"
        Me.nupVorlaufzeitNumericUpDown1.Size = New System.Drawing.Size(0, 22)
        Me.nupVorlaufzeitNumericUpDown1.TabIndex = 9
        '
        'panRefWv
        '
        Me.panRefWv.Controls.Add(Me.scRefWv)
        Me.panRefWv.Dock = System.Windows.Forms.DockStyle.Top
        Me.panRefWv.Location = New System.Drawing.Point(0, 44)
        Me.panRefWv.Name = "panRefWv"
        Me.panRefWv.Padding = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.panRefWv.Size = New System.Drawing.Size(579, 160)
        Me.panRefWv.TabIndex = 1
        '
        'scRefWv
        '
        Me.scRefWv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scRefWv.Location = New System.Drawing.Point(3, 3)
        Me.scRefWv.Name = "scRefWv"
        '
        'scRefWv.Panel1
        '
        Me.scRefWv.Panel1.Controls.Add(Me.gbReferenzen)
        Me.scRefWv.Panel1.Padding = New System.Windows.Forms.Padding(3)
        '
        'scRefWv.Panel2
        '
        Me.scRefWv.Panel2.Controls.Add(Me.gbWiedervorlage)
        Me.scRefWv.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.scRefWv.Panel2Collapsed = True
        Me.scRefWv.Size = New System.Drawing.Size(573, 157)
        Me.scRefWv.SplitterDistance = 282
        Me.scRefWv.TabIndex = 0
        Me.scRefWv.TabStop = False
        '
        'gbReferenzen
        '
        Me.gbReferenzen.Controls.Add(Me.cbAdressennummer)
        Me.gbReferenzen.Controls.Add(Me.cbLieferantennummer)
        Me.gbReferenzen.Controls.Add(Me.cbArtikelnummer)
        Me.gbReferenzen.Controls.Add(Me.lblLieferantennummer)
        Me.gbReferenzen.Controls.Add(Me.lblArtikelnummer)
        Me.gbReferenzen.Controls.Add(Me.lblKundennummer)
        Me.gbReferenzen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbReferenzen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.gbReferenzen.Location = New System.Drawing.Point(3, 3)
        Me.gbReferenzen.Name = "gbReferenzen"
        Me.gbReferenzen.Size = New System.Drawing.Size(567, 151)
        Me.gbReferenzen.TabIndex = 0
        Me.gbReferenzen.TabStop = False
        Me.gbReferenzen.Text = "Referenzen"
        '
        'cbAdressennummer
        '
        Me.cbAdressennummer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbAdressennummer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAdressennummer.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAdressennummer.FormattingEnabled = True
        Me.cbAdressennummer.Location = New System.Drawing.Point(4, 32)
        Me.cbAdressennummer.Name = "cbAdressennummer"
        Me.cbAdressennummer.Size = New System.Drawing.Size(558, 22)
        Me.cbAdressennummer.TabIndex = 1
        '
        'cbLieferantennummer
        '
        Me.cbLieferantennummer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbLieferantennummer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbLieferantennummer.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbLieferantennummer.FormattingEnabled = True
        Me.cbLieferantennummer.Location = New System.Drawing.Point(4, 122)
        Me.cbLieferantennummer.Name = "cbLieferantennummer"
        Me.cbLieferantennummer.Size = New System.Drawing.Size(558, 22)
        Me.cbLieferantennummer.TabIndex = 3
        '
        'cbArtikelnummer
        '
        Me.cbArtikelnummer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbArtikelnummer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbArtikelnummer.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbArtikelnummer.FormattingEnabled = True
        Me.cbArtikelnummer.Location = New System.Drawing.Point(4, 78)
        Me.cbArtikelnummer.Name = "cbArtikelnummer"
        Me.cbArtikelnummer.Size = New System.Drawing.Size(558, 22)
        Me.cbArtikelnummer.TabIndex = 2
        '
        'lblLieferantennummer
        '
        Me.lblLieferantennummer.AutoSize = True
        Me.lblLieferantennummer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblLieferantennummer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLieferantennummer.Location = New System.Drawing.Point(5, 104)
        Me.lblLieferantennummer.Name = "lblLieferantennummer"
        Me.lblLieferantennummer.Size = New System.Drawing.Size(176, 14)
        Me.lblLieferantennummer.TabIndex = 4
        Me.lblLieferantennummer.Text = "&Lieferantenbezeichnung / -Nummer"
        '
        'lblArtikelnummer
        '
        Me.lblArtikelnummer.AutoSize = True
        Me.lblArtikelnummer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblArtikelnummer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArtikelnummer.Location = New System.Drawing.Point(5, 60)
        Me.lblArtikelnummer.Name = "lblArtikelnummer"
        Me.lblArtikelnummer.Size = New System.Drawing.Size(151, 14)
        Me.lblArtikelnummer.TabIndex = 2
        Me.lblArtikelnummer.Text = "&Artikelbezeichnung / -Nummer"
        '
        'lblKundennummer
        '
        Me.lblKundennummer.AutoSize = True
        Me.lblKundennummer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblKundennummer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKundennummer.Location = New System.Drawing.Point(5, 16)
        Me.lblKundennummer.Name = "lblKundennummer"
        Me.lblKundennummer.Size = New System.Drawing.Size(158, 14)
        Me.lblKundennummer.TabIndex = 0
        Me.lblKundennummer.Text = "&Kundenbezeichnung / -Nummer"
        '
        'gbWiedervorlage
        '
        Me.gbWiedervorlage.ContextMenuStrip = Me.cmstVerweise
        Me.gbWiedervorlage.Controls.Add(Me.Anzeigeart)
        Me.gbWiedervorlage.Controls.Add(Me.nupVorlaufzeitNumericUpDown1)
        Me.gbWiedervorlage.Controls.Add(Me.lblVorlaufzeit)
        Me.gbWiedervorlage.Controls.Add(Me.dtpWiedervorlagedatum)
        Me.gbWiedervorlage.Controls.Add(Me.lblDatum)
        Me.gbWiedervorlage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbWiedervorlage.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.gbWiedervorlage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbWiedervorlage.Location = New System.Drawing.Point(3, 3)
        Me.gbWiedervorlage.Name = "gbWiedervorlage"
        Me.gbWiedervorlage.Size = New System.Drawing.Size(90, 94)
        Me.gbWiedervorlage.TabIndex = 0
        Me.gbWiedervorlage.TabStop = False
        Me.gbWiedervorlage.Text = "Wiedervorlage"
        '
        'Anzeigeart
        '
        Me.Anzeigeart.AutoSize = True
        Me.Anzeigeart.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Anzeigeart.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Anzeigeart.Location = New System.Drawing.Point(5, 104)
        Me.Anzeigeart.Name = "Anzeigeart"
        Me.Anzeigeart.Size = New System.Drawing.Size(47, 14)
        Me.Anzeigeart.TabIndex = 10
        Me.Anzeigeart.Text = "Anzei&ge"
        '
        'lblVorlaufzeit
        '
        Me.lblVorlaufzeit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVorlaufzeit.AutoSize = True
        Me.lblVorlaufzeit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblVorlaufzeit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVorlaufzeit.Location = New System.Drawing.Point(5, 60)
        Me.lblVorlaufzeit.Name = "lblVorlaufzeit"
        Me.lblVorlaufzeit.Size = New System.Drawing.Size(102, 14)
        Me.lblVorlaufzeit.TabIndex = 8
        Me.lblVorlaufzeit.Text = "&Vorlaufzeit in Tagen"
        '
        'lblDatum
        '
        Me.lblDatum.AutoSize = True
        Me.lblDatum.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDatum.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDatum.Location = New System.Drawing.Point(5, 16)
        Me.lblDatum.Name = "lblDatum"
        Me.lblDatum.Size = New System.Drawing.Size(37, 14)
        Me.lblDatum.TabIndex = 6
        Me.lblDatum.Text = "&Datum"
        '
        'frmNotizenSng
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(579, 601)
        Me.Controls.Add(Me.panNotiz)
        Me.Controls.Add(Me.panRefWv)
        Me.Controls.Add(Me.panSteuerung)
        Me.Controls.Add(Me.panKopf)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNotizenSng"
        Me.Text = "frmNotizen"
        Me.panSteuerung.ResumeLayout(False)
        Me.cmstVerweise.ResumeLayout(False)
        Me.panNotiz.ResumeLayout(False)
        Me.gbNotizAlle.ResumeLayout(False)
        Me.gbNotizAlle.PerformLayout()
        Me.gbNotiz.ResumeLayout(False)
        CType(Me.nupVorlaufzeitNumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panRefWv.ResumeLayout(False)
        Me.scRefWv.Panel1.ResumeLayout(False)
        Me.scRefWv.Panel2.ResumeLayout(False)
        CType(Me.scRefWv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scRefWv.ResumeLayout(False)
        Me.gbReferenzen.ResumeLayout(False)
        Me.gbReferenzen.PerformLayout()
        Me.gbWiedervorlage.ResumeLayout(False)
        Me.gbWiedervorlage.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panKopf As System.Windows.Forms.Panel
    Friend WithEvents panSteuerung As System.Windows.Forms.Panel
    Friend WithEvents panNotiz As System.Windows.Forms.Panel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents cmstVerweise As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmstVerweise_miNeu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstVerweise_miBearbeiten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstVerweise_miKopieren As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstVerweise_miLoeschen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstVerweise_sep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmstVerweise_miMenuleiste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents panRefWv As System.Windows.Forms.Panel
    Friend WithEvents scRefWv As System.Windows.Forms.SplitContainer
    Friend WithEvents gbReferenzen As System.Windows.Forms.GroupBox
    Friend WithEvents cbAdressennummer As System.Windows.Forms.ComboBox
    Friend WithEvents cbLieferantennummer As System.Windows.Forms.ComboBox
    Friend WithEvents cbArtikelnummer As System.Windows.Forms.ComboBox
    Friend WithEvents lblLieferantennummer As System.Windows.Forms.Label
    Friend WithEvents lblArtikelnummer As System.Windows.Forms.Label
    Friend WithEvents lblKundennummer As System.Windows.Forms.Label
    Friend WithEvents gbWiedervorlage As System.Windows.Forms.GroupBox
    Friend WithEvents Anzeigeart As System.Windows.Forms.Label
    Friend WithEvents nupVorlaufzeitNumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblVorlaufzeit As System.Windows.Forms.Label
    Friend WithEvents dtpWiedervorlagedatum As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblDatum As System.Windows.Forms.Label
    Friend WithEvents gbNotizAlle As System.Windows.Forms.GroupBox
    Friend WithEvents gbNotiz As System.Windows.Forms.GroupBox
    Friend WithEvents txbKurzNotiz As System.Windows.Forms.TextBox
    Friend WithEvents lblKurzNotiz As System.Windows.Forms.Label
    Friend WithEvents rtbNotiz As System.Windows.Forms.RichTextBox
End Class
