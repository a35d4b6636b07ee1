<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFENBETOEinstellungenSng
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFENBETOEinstellungenSng))
        Me.panKopf = New System.Windows.Forms.Panel()
        Me.panSteuerung = New System.Windows.Forms.Panel()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.cmstFENBETOEinstellungen = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmstKundenpreise_miNeu = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstKundenpreise_miBearbeiten = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstKundenpreise_miKopieren = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstKundenpreise_miLoeschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstVerweise_sep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmstVerweise_miMenuleiste = New System.Windows.Forms.ToolStripMenuItem()
        Me.panKundenpreise = New System.Windows.Forms.Panel()
        Me.tcFENBETO = New System.Windows.Forms.TabControl()
        Me.tpFENBETO = New System.Windows.Forms.TabPage()
        Me.gbFENBETO = New System.Windows.Forms.GroupBox()
        Me.panErsatzzeichen = New System.Windows.Forms.Panel()
        Me.scErsatzzeichen1 = New System.Windows.Forms.SplitContainer()
        Me.txbErsatzZeichenMerkmal = New System.Windows.Forms.TextBox()
        Me.lblErsatzZeichenMerkmal = New System.Windows.Forms.Label()
        Me.scErsatzZeichen2 = New System.Windows.Forms.SplitContainer()
        Me.txbErsatzZeichenWert = New System.Windows.Forms.TextBox()
        Me.lblErsatzZeichenWert = New System.Windows.Forms.Label()
        Me.txbErsatzZeichenMe = New System.Windows.Forms.TextBox()
        Me.lblErsatzZeichenMe = New System.Windows.Forms.Label()
        Me.nudSRF = New System.Windows.Forms.NumericUpDown()
        Me.chbSperre = New System.Windows.Forms.CheckBox()
        Me.chbGlobalFENBETO = New System.Windows.Forms.CheckBox()
        Me.lblSRF = New System.Windows.Forms.Label()
        Me.gbMermaleDokument = New System.Windows.Forms.GroupBox()
        Me.rtbMerkmaleDokument = New System.Windows.Forms.RichTextBox()
        Me.cbHauptgruppe = New System.Windows.Forms.ComboBox()
        Me.lblHauptGruppe = New System.Windows.Forms.Label()
        Me.txbBezeichnung = New System.Windows.Forms.TextBox()
        Me.lblBezeichnung = New System.Windows.Forms.Label()
        Me.txbFENBETONummer = New System.Windows.Forms.TextBox()
        Me.lblFENBETONummer = New System.Windows.Forms.Label()
        Me.tpBemerkung = New System.Windows.Forms.TabPage()
        Me.gbBemerkung = New System.Windows.Forms.GroupBox()
        Me._10txbBemerkung = New System.Windows.Forms.TextBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ttFENBETO = New System.Windows.Forms.ToolTip(Me.components)
        Me.panSteuerung.SuspendLayout()
        Me.cmstFENBETOEinstellungen.SuspendLayout()
        Me.panKundenpreise.SuspendLayout()
        Me.tcFENBETO.SuspendLayout()
        Me.tpFENBETO.SuspendLayout()
        Me.gbFENBETO.SuspendLayout()
        Me.panErsatzzeichen.SuspendLayout()
        CType(Me.scErsatzzeichen1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scErsatzzeichen1.Panel1.SuspendLayout()
        Me.scErsatzzeichen1.Panel2.SuspendLayout()
        Me.scErsatzzeichen1.SuspendLayout()
        CType(Me.scErsatzZeichen2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scErsatzZeichen2.Panel1.SuspendLayout()
        Me.scErsatzZeichen2.Panel2.SuspendLayout()
        Me.scErsatzZeichen2.SuspendLayout()
        CType(Me.nudSRF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbMermaleDokument.SuspendLayout()
        Me.tpBemerkung.SuspendLayout()
        Me.gbBemerkung.SuspendLayout()
        Me.SuspendLayout()
        '
        'panKopf
        '
        Me.panKopf.BackColor = System.Drawing.SystemColors.Control
        Me.panKopf.Dock = System.Windows.Forms.DockStyle.Top
        Me.panKopf.Location = New System.Drawing.Point(0, 0)
        Me.panKopf.Name = "panKopf"
        Me.panKopf.Size = New System.Drawing.Size(504, 44)
        Me.panKopf.TabIndex = 0
        Me.panKopf.Visible = False
        '
        'panSteuerung
        '
        Me.panSteuerung.BackColor = System.Drawing.Color.LightSteelBlue
        Me.panSteuerung.Controls.Add(Me.btnAbbrechen)
        Me.panSteuerung.Controls.Add(Me.btnOK)
        Me.panSteuerung.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panSteuerung.Location = New System.Drawing.Point(0, 541)
        Me.panSteuerung.Name = "panSteuerung"
        Me.panSteuerung.Size = New System.Drawing.Size(504, 35)
        Me.panSteuerung.TabIndex = 3
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Location = New System.Drawing.Point(332, 7)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(80, 24)
        Me.btnAbbrechen.TabIndex = 0
        Me.btnAbbrechen.Text = "Ab&brechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(416, 7)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 24)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'cmstFENBETOEinstellungen
        '
        Me.cmstFENBETOEinstellungen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstKundenpreise_miNeu, Me.cmstKundenpreise_miBearbeiten, Me.cmstKundenpreise_miKopieren, Me.cmstKundenpreise_miLoeschen})
        Me.cmstFENBETOEinstellungen.Name = "cmstDaten"
        Me.cmstFENBETOEinstellungen.Size = New System.Drawing.Size(168, 92)
        '
        'cmstKundenpreise_miNeu
        '
        Me.cmstKundenpreise_miNeu.Image = My.Resources.Resources.Neu2
        Me.cmstKundenpreise_miNeu.Name = "cmstKundenpreise_miNeu"
        Me.cmstKundenpreise_miNeu.ShortcutKeyDisplayString = ""
        Me.cmstKundenpreise_miNeu.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.cmstKundenpreise_miNeu.Size = New System.Drawing.Size(167, 22)
        Me.cmstKundenpreise_miNeu.Text = "&Neu"
        Me.cmstKundenpreise_miNeu.ToolTipText = "Anlegen eines neuen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Stammsatzes"
        '
        'cmstKundenpreise_miBearbeiten
        '
        Me.cmstKundenpreise_miBearbeiten.Name = "cmstKundenpreise_miBearbeiten"
        Me.cmstKundenpreise_miBearbeiten.ShortcutKeyDisplayString = ""
        Me.cmstKundenpreise_miBearbeiten.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.cmstKundenpreise_miBearbeiten.Size = New System.Drawing.Size(167, 22)
        Me.cmstKundenpreise_miBearbeiten.Text = "&Bearbeiten"
        Me.cmstKundenpreise_miBearbeiten.ToolTipText = "Bearbeiten des Stammsatzes"
        '
        'cmstKundenpreise_miKopieren
        '
        Me.cmstKundenpreise_miKopieren.Enabled = False
        Me.cmstKundenpreise_miKopieren.Name = "cmstKundenpreise_miKopieren"
        Me.cmstKundenpreise_miKopieren.ShortcutKeyDisplayString = ""
        Me.cmstKundenpreise_miKopieren.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.cmstKundenpreise_miKopieren.Size = New System.Drawing.Size(167, 22)
        Me.cmstKundenpreise_miKopieren.Text = "&Kopieren"
        Me.cmstKundenpreise_miKopieren.ToolTipText = "Stammsatz kopieren und " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "gleichzeitig bearbeiten"
        '
        'cmstKundenpreise_miLoeschen
        '
        Me.cmstKundenpreise_miLoeschen.Name = "cmstKundenpreise_miLoeschen"
        Me.cmstKundenpreise_miLoeschen.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.cmstKundenpreise_miLoeschen.Size = New System.Drawing.Size(167, 22)
        Me.cmstKundenpreise_miLoeschen.Text = "&Löschen"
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
        'panKundenpreise
        '
        Me.panKundenpreise.BackColor = System.Drawing.SystemColors.Control
        Me.panKundenpreise.Controls.Add(Me.tcFENBETO)
        Me.panKundenpreise.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panKundenpreise.Location = New System.Drawing.Point(0, 44)
        Me.panKundenpreise.Name = "panKundenpreise"
        Me.panKundenpreise.Padding = New System.Windows.Forms.Padding(3)
        Me.panKundenpreise.Size = New System.Drawing.Size(504, 497)
        Me.panKundenpreise.TabIndex = 2
        '
        'tcFENBETO
        '
        Me.tcFENBETO.Controls.Add(Me.tpFENBETO)
        Me.tcFENBETO.Controls.Add(Me.tpBemerkung)
        Me.tcFENBETO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcFENBETO.Location = New System.Drawing.Point(3, 3)
        Me.tcFENBETO.Name = "tcFENBETO"
        Me.tcFENBETO.SelectedIndex = 0
        Me.tcFENBETO.Size = New System.Drawing.Size(498, 491)
        Me.tcFENBETO.TabIndex = 0
        '
        'tpFENBETO
        '
        Me.tpFENBETO.Controls.Add(Me.gbFENBETO)
        Me.tpFENBETO.Location = New System.Drawing.Point(4, 22)
        Me.tpFENBETO.Name = "tpFENBETO"
        Me.tpFENBETO.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFENBETO.Size = New System.Drawing.Size(490, 465)
        Me.tpFENBETO.TabIndex = 0
        Me.tpFENBETO.Text = "FENBETO"
        Me.tpFENBETO.UseVisualStyleBackColor = True
        '
        'gbFENBETO
        '
        Me.gbFENBETO.Controls.Add(Me.panErsatzzeichen)
        Me.gbFENBETO.Controls.Add(Me.gbMermaleDokument)
        Me.gbFENBETO.Controls.Add(Me.cbHauptgruppe)
        Me.gbFENBETO.Controls.Add(Me.lblHauptGruppe)
        Me.gbFENBETO.Controls.Add(Me.txbBezeichnung)
        Me.gbFENBETO.Controls.Add(Me.lblBezeichnung)
        Me.gbFENBETO.Controls.Add(Me.txbFENBETONummer)
        Me.gbFENBETO.Controls.Add(Me.lblFENBETONummer)
        Me.gbFENBETO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbFENBETO.Location = New System.Drawing.Point(3, 3)
        Me.gbFENBETO.Name = "gbFENBETO"
        Me.gbFENBETO.Size = New System.Drawing.Size(484, 459)
        Me.gbFENBETO.TabIndex = 0
        Me.gbFENBETO.TabStop = False
        Me.gbFENBETO.Text = "FENBETO-Basis"
        '
        'panErsatzzeichen
        '
        Me.panErsatzzeichen.Controls.Add(Me.scErsatzzeichen1)
        Me.panErsatzzeichen.Controls.Add(Me.nudSRF)
        Me.panErsatzzeichen.Controls.Add(Me.chbSperre)
        Me.panErsatzzeichen.Controls.Add(Me.chbGlobalFENBETO)
        Me.panErsatzzeichen.Controls.Add(Me.lblSRF)
        Me.panErsatzzeichen.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panErsatzzeichen.Location = New System.Drawing.Point(3, 351)
        Me.panErsatzzeichen.Name = "panErsatzzeichen"
        Me.panErsatzzeichen.Size = New System.Drawing.Size(478, 105)
        Me.panErsatzzeichen.TabIndex = 23
        '
        'scErsatzzeichen1
        '
        Me.scErsatzzeichen1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.scErsatzzeichen1.Location = New System.Drawing.Point(4, 3)
        Me.scErsatzzeichen1.Name = "scErsatzzeichen1"
        '
        'scErsatzzeichen1.Panel1
        '
        Me.scErsatzzeichen1.Panel1.Controls.Add(Me.txbErsatzZeichenMerkmal)
        Me.scErsatzzeichen1.Panel1.Controls.Add(Me.lblErsatzZeichenMerkmal)
        '
        'scErsatzzeichen1.Panel2
        '
        Me.scErsatzzeichen1.Panel2.Controls.Add(Me.scErsatzZeichen2)
        Me.scErsatzzeichen1.Size = New System.Drawing.Size(472, 48)
        Me.scErsatzzeichen1.SplitterDistance = 190
        Me.scErsatzzeichen1.TabIndex = 28
        Me.scErsatzzeichen1.TabStop = False
        '
        'txbErsatzZeichenMerkmal
        '
        Me.txbErsatzZeichenMerkmal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbErsatzZeichenMerkmal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbErsatzZeichenMerkmal.Location = New System.Drawing.Point(1, 20)
        Me.txbErsatzZeichenMerkmal.MaxLength = 20
        Me.txbErsatzZeichenMerkmal.Name = "txbErsatzZeichenMerkmal"
        Me.txbErsatzZeichenMerkmal.Size = New System.Drawing.Size(186, 22)
        Me.txbErsatzZeichenMerkmal.TabIndex = 20
        Me.ttFENBETO.SetToolTip(Me.txbErsatzZeichenMerkmal, "Fehlt ein Merkmalstext," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "so können in diesem Fall im Dokument" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ersatzzeichen a" & _
        "usgegeben werden" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Beispiel:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "*** oder" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Fehlendes Mer" & _
        "kmal" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Max 20 Zeichen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'lblErsatzZeichenMerkmal
        '
        Me.lblErsatzZeichenMerkmal.AutoSize = True
        Me.lblErsatzZeichenMerkmal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblErsatzZeichenMerkmal.Location = New System.Drawing.Point(2, 4)
        Me.lblErsatzZeichenMerkmal.Name = "lblErsatzZeichenMerkmal"
        Me.lblErsatzZeichenMerkmal.Size = New System.Drawing.Size(115, 13)
        Me.lblErsatzZeichenMerkmal.TabIndex = 21
        Me.lblErsatzZeichenMerkmal.Text = "Ersatzzeichen Merkmal"
        '
        'scErsatzZeichen2
        '
        Me.scErsatzZeichen2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scErsatzZeichen2.Location = New System.Drawing.Point(0, 0)
        Me.scErsatzZeichen2.Name = "scErsatzZeichen2"
        '
        'scErsatzZeichen2.Panel1
        '
        Me.scErsatzZeichen2.Panel1.Controls.Add(Me.txbErsatzZeichenWert)
        Me.scErsatzZeichen2.Panel1.Controls.Add(Me.lblErsatzZeichenWert)
        '
        'scErsatzZeichen2.Panel2
        '
        Me.scErsatzZeichen2.Panel2.Controls.Add(Me.txbErsatzZeichenMe)
        Me.scErsatzZeichen2.Panel2.Controls.Add(Me.lblErsatzZeichenMe)
        Me.scErsatzZeichen2.Size = New System.Drawing.Size(278, 48)
        Me.scErsatzZeichen2.SplitterDistance = 138
        Me.scErsatzZeichen2.TabIndex = 0
        Me.scErsatzZeichen2.TabStop = False
        '
        'txbErsatzZeichenWert
        '
        Me.txbErsatzZeichenWert.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbErsatzZeichenWert.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbErsatzZeichenWert.Location = New System.Drawing.Point(1, 20)
        Me.txbErsatzZeichenWert.MaxLength = 15
        Me.txbErsatzZeichenWert.Name = "txbErsatzZeichenWert"
        Me.txbErsatzZeichenWert.Size = New System.Drawing.Size(134, 22)
        Me.txbErsatzZeichenWert.TabIndex = 20
        Me.ttFENBETO.SetToolTip(Me.txbErsatzZeichenWert, "Liegt kein Wert vor für ein Merkmal, so" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "können Ersatzzeichen ausgegeben werden." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Beispiel:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "*** oder" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Wert fehlt!" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Max. 15 Zeichen")
        '
        'lblErsatzZeichenWert
        '
        Me.lblErsatzZeichenWert.AutoSize = True
        Me.lblErsatzZeichenWert.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblErsatzZeichenWert.Location = New System.Drawing.Point(2, 4)
        Me.lblErsatzZeichenWert.Name = "lblErsatzZeichenWert"
        Me.lblErsatzZeichenWert.Size = New System.Drawing.Size(100, 13)
        Me.lblErsatzZeichenWert.TabIndex = 21
        Me.lblErsatzZeichenWert.Text = "Ersatzzeichen Wert"
        '
        'txbErsatzZeichenMe
        '
        Me.txbErsatzZeichenMe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbErsatzZeichenMe.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbErsatzZeichenMe.Location = New System.Drawing.Point(1, 20)
        Me.txbErsatzZeichenMe.MaxLength = 15
        Me.txbErsatzZeichenMe.Name = "txbErsatzZeichenMe"
        Me.txbErsatzZeichenMe.Size = New System.Drawing.Size(130, 22)
        Me.txbErsatzZeichenMe.TabIndex = 20
        Me.ttFENBETO.SetToolTip(Me.txbErsatzZeichenMe, "Liegt kein Wert vor für die Mengeneinheit, so" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "können Ersatzzeichen ausgegeben werden." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Beispie" & _
        "l:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "*** oder" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Me fehlt!" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Max. 15 Zeichen")
        '
        'lblErsatzZeichenMe
        '
        Me.lblErsatzZeichenMe.AutoSize = True
        Me.lblErsatzZeichenMe.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblErsatzZeichenMe.Location = New System.Drawing.Point(2, 4)
        Me.lblErsatzZeichenMe.Name = "lblErsatzZeichenMe"
        Me.lblErsatzZeichenMe.Size = New System.Drawing.Size(108, 13)
        Me.lblErsatzZeichenMe.TabIndex = 21
        Me.lblErsatzZeichenMe.Text = "Ersatzzeichen Einheit"
        '
        'nudSRF
        '
        Me.nudSRF.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.nudSRF.Location = New System.Drawing.Point(4, 82)
        Me.nudSRF.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudSRF.Name = "nudSRF"
        Me.nudSRF.Size = New System.Drawing.Size(90, 20)
        Me.nudSRF.TabIndex = 25
        Me.ttFENBETO.SetToolTip(Me.nudSRF, "Die Sachmerkmal-Leisten werden sortiert nach" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "der FENBETO-Kennung ausgegeben." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Möchte man diese Sortierung ändern, so kann" & _
                " die Sortierreihenfolge" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "durch Angabe von Ziffern beeinflußt werden")
        '
        'chbSperre
        '
        Me.chbSperre.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chbSperre.AutoSize = True
        Me.chbSperre.Location = New System.Drawing.Point(120, 83)
        Me.chbSperre.Name = "chbSperre"
        Me.chbSperre.Size = New System.Drawing.Size(57, 17)
        Me.chbSperre.TabIndex = 27
        Me.chbSperre.Text = "Sperre"
        Me.ttFENBETO.SetToolTip(Me.chbSperre, "Eine komplette Sachmerkmal-Leiste kann gesperrt werden" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Hinweis:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Die Dat" & _
                "en werden beim Sperren  n i c h t gelöscht")
        Me.chbSperre.UseVisualStyleBackColor = True
        '
        'chbGlobalFENBETO
        '
        Me.chbGlobalFENBETO.AutoSize = True
        Me.chbGlobalFENBETO.Enabled = False
        Me.chbGlobalFENBETO.Location = New System.Drawing.Point(198, 85)
        Me.chbGlobalFENBETO.Name = "chbGlobalFENBETO"
        Me.chbGlobalFENBETO.Size = New System.Drawing.Size(196, 17)
        Me.chbGlobalFENBETO.TabIndex = 26
        Me.chbGlobalFENBETO.Text = "Globale FENBETO (Gruppenübergreifend)"
        Me.ttFENBETO.SetToolTip(Me.chbGlobalFENBETO, resources.GetString("chbGlobalFENBETO.ToolTip"))
        Me.chbGlobalFENBETO.UseVisualStyleBackColor = True
        '
        'lblSRF
        '
        Me.lblSRF.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSRF.AutoSize = True
        Me.lblSRF.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSRF.Location = New System.Drawing.Point(3, 67)
        Me.lblSRF.Name = "lblSRF"
        Me.lblSRF.Size = New System.Drawing.Size(93, 13)
        Me.lblSRF.TabIndex = 24
        Me.lblSRF.Text = "Sortierreihenfolge"
        '
        'gbMermaleDokument
        '
        Me.gbMermaleDokument.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbMermaleDokument.Controls.Add(Me.rtbMerkmaleDokument)
        Me.gbMermaleDokument.Location = New System.Drawing.Point(6, 158)
        Me.gbMermaleDokument.Name = "gbMermaleDokument"
        Me.gbMermaleDokument.Size = New System.Drawing.Size(472, 190)
        Me.gbMermaleDokument.TabIndex = 22
        Me.gbMermaleDokument.TabStop = False
        Me.gbMermaleDokument.Text = "Beschreibung für Dokumenten-Ausgabe"
        '
        'rtbMerkmaleDokument
        '
        Me.rtbMerkmaleDokument.AcceptsTab = True
        Me.rtbMerkmaleDokument.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbMerkmaleDokument.Location = New System.Drawing.Point(3, 16)
        Me.rtbMerkmaleDokument.Name = "rtbMerkmaleDokument"
        Me.rtbMerkmaleDokument.Size = New System.Drawing.Size(466, 171)
        Me.rtbMerkmaleDokument.TabIndex = 0
        Me.rtbMerkmaleDokument.Text = ""
        Me.ttFENBETO.SetToolTip(Me.rtbMerkmaleDokument, resources.GetString("rtbMerkmaleDokument.ToolTip"))
        '
        'cbHauptgruppe
        '
        Me.cbHauptgruppe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbHauptgruppe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbHauptgruppe.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbHauptgruppe.FormattingEnabled = True
        Me.cbHauptgruppe.Location = New System.Drawing.Point(6, 127)
        Me.cbHauptgruppe.Name = "cbHauptgruppe"
        Me.cbHauptgruppe.Size = New System.Drawing.Size(474, 22)
        Me.cbHauptgruppe.TabIndex = 4
        Me.ttFENBETO.SetToolTip(Me.cbHauptgruppe, "Es können Sachmerkmal-Leisten für folgende Gruppen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "hinterlegt werden:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- Artikel" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- Adress" & _
                "en *)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- Lieferanten *)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "*) Die Gruppen Adressen und Lieferanten sind im Moment nicht " & _
                "aktiviert")
        '
        'lblHauptGruppe
        '
        Me.lblHauptGruppe.AutoSize = True
        Me.lblHauptGruppe.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHauptGruppe.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHauptGruppe.Location = New System.Drawing.Point(7, 109)
        Me.lblHauptGruppe.Name = "lblHauptGruppe"
        Me.lblHauptGruppe.Size = New System.Drawing.Size(69, 14)
        Me.lblHauptGruppe.TabIndex = 10
        Me.lblHauptGruppe.Text = "Hauptgruppe"
        '
        'txbBezeichnung
        '
        Me.txbBezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbBezeichnung.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbBezeichnung.Location = New System.Drawing.Point(6, 79)
        Me.txbBezeichnung.MaxLength = 70
        Me.txbBezeichnung.Name = "txbBezeichnung"
        Me.txbBezeichnung.Size = New System.Drawing.Size(474, 22)
        Me.txbBezeichnung.TabIndex = 3
        Me.ttFENBETO.SetToolTip(Me.txbBezeichnung, "Die Bezeichnung der Sachmerkmal-Leiste" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Die Bezeichnung soll die Gruppe der Sache beschreiben." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Max. Länge der Bezeichnung: 70 Zeichen")
        '
        'lblBezeichnung
        '
        Me.lblBezeichnung.AutoSize = True
        Me.lblBezeichnung.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBezeichnung.Location = New System.Drawing.Point(8, 63)
        Me.lblBezeichnung.Name = "lblBezeichnung"
        Me.lblBezeichnung.Size = New System.Drawing.Size(67, 13)
        Me.lblBezeichnung.TabIndex = 21
        Me.lblBezeichnung.Text = "Bezeichnung"
        '
        'txbFENBETONummer
        '
        Me.txbFENBETONummer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbFENBETONummer.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbFENBETONummer.Location = New System.Drawing.Point(6, 35)
        Me.txbFENBETONummer.MaxLength = 15
        Me.txbFENBETONummer.Name = "txbFENBETONummer"
        Me.txbFENBETONummer.Size = New System.Drawing.Size(473, 22)
        Me.txbFENBETONummer.TabIndex = 2
        Me.ttFENBETO.SetToolTip(Me.txbFENBETONummer, "Die Kennung für die Sachmerkmal-Leiste" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Max. Länge der Kennung: 15 Zeichen")
        '
        'lblFENBETONummer
        '
        Me.lblFENBETONummer.AutoSize = True
        Me.lblFENBETONummer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFENBETONummer.Location = New System.Drawing.Point(7, 19)
        Me.lblFENBETONummer.Name = "lblFENBETONummer"
        Me.lblFENBETONummer.Size = New System.Drawing.Size(72, 13)
        Me.lblFENBETONummer.TabIndex = 19
        Me.lblFENBETONummer.Text = "FENBETO-Kennung"
        '
        'tpBemerkung
        '
        Me.tpBemerkung.Controls.Add(Me.gbBemerkung)
        Me.tpBemerkung.Location = New System.Drawing.Point(4, 22)
        Me.tpBemerkung.Name = "tpBemerkung"
        Me.tpBemerkung.Padding = New System.Windows.Forms.Padding(3)
        Me.tpBemerkung.Size = New System.Drawing.Size(490, 465)
        Me.tpBemerkung.TabIndex = 1
        Me.tpBemerkung.Text = "Bemerkung"
        Me.tpBemerkung.UseVisualStyleBackColor = True
        '
        'gbBemerkung
        '
        Me.gbBemerkung.Controls.Add(Me._10txbBemerkung)
        Me.gbBemerkung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbBemerkung.Location = New System.Drawing.Point(3, 3)
        Me.gbBemerkung.Name = "gbBemerkung"
        Me.gbBemerkung.Padding = New System.Windows.Forms.Padding(5)
        Me.gbBemerkung.Size = New System.Drawing.Size(484, 459)
        Me.gbBemerkung.TabIndex = 0
        Me.gbBemerkung.TabStop = False
        Me.gbBemerkung.Text = "Bemerkun&g"
        '
        '_10txbBemerkung
        '
        Me.[_10txbBemerkung].Dock = System.Windows.Forms.DockStyle.Fill
        Me.[_10txbBemerkung].Location = New System.Drawing.Point(5, 18)
        Me.[_10txbBemerkung].Multiline = True
        Me.[_10txbBemerkung].Name = "_10txbBemerkung"
        Me.[_10txbBemerkung].ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.[_10txbBemerkung].Size = New System.Drawing.Size(474, 436)
        Me.[_10txbBemerkung].TabIndex = 0
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(64, 26)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox1.TabIndex = 0
        '
        'ttFENBETO
        '
        Me.ttFENBETO.AutoPopDelay = 20000
        Me.ttFENBETO.InitialDelay = 500
        Me.ttFENBETO.IsBalloon = True
        Me.ttFENBETO.ReshowDelay = 100
        Me.ttFENBETO.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ttFENBETO.ToolTipTitle = "FENBETO"
        '
        'frmFENBETOEinstellungenSng
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(504, 576)
        Me.Controls.Add(Me.panKundenpreise)
        Me.Controls.Add(Me.panSteuerung)
        Me.Controls.Add(Me.panKopf)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFENBETOEinstellungenSng"
        Me.Text = "FENBETO"
        Me.panSteuerung.ResumeLayout(False)
        Me.cmstFENBETOEinstellungen.ResumeLayout(False)
        Me.panKundenpreise.ResumeLayout(False)
        Me.tcFENBETO.ResumeLayout(False)
        Me.tpFENBETO.ResumeLayout(False)
        Me.gbFENBETO.ResumeLayout(False)
        Me.gbFENBETO.PerformLayout()
        Me.panErsatzzeichen.ResumeLayout(False)
        Me.panErsatzzeichen.PerformLayout()
        Me.scErsatzzeichen1.Panel1.ResumeLayout(False)
        Me.scErsatzzeichen1.Panel1.PerformLayout()
        Me.scErsatzzeichen1.Panel2.ResumeLayout(False)
        CType(Me.scErsatzzeichen1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scErsatzzeichen1.ResumeLayout(False)
        Me.scErsatzZeichen2.Panel1.ResumeLayout(False)
        Me.scErsatzZeichen2.Panel1.PerformLayout()
        Me.scErsatzZeichen2.Panel2.ResumeLayout(False)
        Me.scErsatzZeichen2.Panel2.PerformLayout()
        CType(Me.scErsatzZeichen2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scErsatzZeichen2.ResumeLayout(False)
        CType(Me.nudSRF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbMermaleDokument.ResumeLayout(False)
        Me.tpBemerkung.ResumeLayout(False)
        Me.gbBemerkung.ResumeLayout(False)
        Me.gbBemerkung.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panKopf As System.Windows.Forms.Panel
    Friend WithEvents panSteuerung As System.Windows.Forms.Panel
    Friend WithEvents panKundenpreise As System.Windows.Forms.Panel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents cmstFENBETOEinstellungen As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmstKundenpreise_miNeu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstKundenpreise_miBearbeiten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstKundenpreise_miKopieren As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstKundenpreise_miLoeschen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstVerweise_sep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmstVerweise_miMenuleiste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tcFENBETO As System.Windows.Forms.TabControl
    Friend WithEvents tpFENBETO As System.Windows.Forms.TabPage
    Friend WithEvents gbFENBETO As System.Windows.Forms.GroupBox
    Friend WithEvents tpBemerkung As System.Windows.Forms.TabPage
    Friend WithEvents gbBemerkung As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents cbHauptgruppe As System.Windows.Forms.ComboBox
    Friend WithEvents lblHauptGruppe As System.Windows.Forms.Label
    Friend WithEvents txbFENBETONummer As System.Windows.Forms.TextBox
    Friend WithEvents lblFENBETONummer As System.Windows.Forms.Label
    Friend WithEvents txbBezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents lblBezeichnung As System.Windows.Forms.Label
    Friend WithEvents gbMermaleDokument As System.Windows.Forms.GroupBox
    Friend WithEvents rtbMerkmaleDokument As System.Windows.Forms.RichTextBox
    Friend WithEvents ttFENBETO As System.Windows.Forms.ToolTip
    Friend WithEvents _10txbBemerkung As System.Windows.Forms.TextBox
    Friend WithEvents panErsatzzeichen As System.Windows.Forms.Panel
    Friend WithEvents scErsatzzeichen1 As System.Windows.Forms.SplitContainer
    Friend WithEvents txbErsatzZeichenMerkmal As System.Windows.Forms.TextBox
    Friend WithEvents lblErsatzZeichenMerkmal As System.Windows.Forms.Label
    Friend WithEvents scErsatzZeichen2 As System.Windows.Forms.SplitContainer
    Friend WithEvents txbErsatzZeichenWert As System.Windows.Forms.TextBox
    Friend WithEvents lblErsatzZeichenWert As System.Windows.Forms.Label
    Friend WithEvents txbErsatzZeichenMe As System.Windows.Forms.TextBox
    Friend WithEvents lblErsatzZeichenMe As System.Windows.Forms.Label
    Friend WithEvents nudSRF As System.Windows.Forms.NumericUpDown
    Friend WithEvents chbSperre As System.Windows.Forms.CheckBox
    Friend WithEvents chbGlobalFENBETO As System.Windows.Forms.CheckBox
    Friend WithEvents lblSRF As System.Windows.Forms.Label
End Class
