<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArtikelPreiseStdSng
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmArtikelPreiseStdSng))
        Me.panKopf = New System.Windows.Forms.Panel()
        Me.panSteuerung = New System.Windows.Forms.Panel()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.cmstKundenpreise = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmstKundenpreise_miNeu = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstKundenpreise_miBearbeiten = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstKundenpreise_miKopieren = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstKundenpreise_miLoeschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstVerweise_sep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmstVerweise_miMenuleiste = New System.Windows.Forms.ToolStripMenuItem()
        Me.panArtikelpreisStd = New System.Windows.Forms.Panel()
        Me.tcKundenpreise = New System.Windows.Forms.TabControl()
        Me.tpKundenpreis = New System.Windows.Forms.TabPage()
        Me.gbPreise = New System.Windows.Forms.GroupBox()
        Me.chbSperre = New System.Windows.Forms.CheckBox()
        Me.scGueltigVon__GueltigBis = New System.Windows.Forms.SplitContainer()
        Me.dtpGueltigVon = New System.Windows.Forms.DateTimePicker()
        Me.dtxbGueltigVon = New DateTextbox()
        Me.lblGueltigVon = New System.Windows.Forms.Label()
        Me.dtpGueltigBis = New System.Windows.Forms.DateTimePicker()
        Me.dtxbGueltigBis = New DateTextbox()
        Me.lblGueltigBis = New System.Windows.Forms.Label()
        Me.scMenge__Me_Preis = New System.Windows.Forms.SplitContainer()
        Me.nbMengeBis = New NumericBox.NumericBox()
        Me.lblMengeBis = New System.Windows.Forms.Label()
        Me.scVKNetto__Mwst = New System.Windows.Forms.SplitContainer()
        Me.nbVKPreisNetto = New NumericBox.NumericBox()
        Me.lblVKPreisNetto = New System.Windows.Forms.Label()
        Me.scMwst__VKBrutto = New System.Windows.Forms.SplitContainer()
        Me.nbVKMwst = New NumericBox.NumericBox()
        Me.lblVKMwst = New System.Windows.Forms.Label()
        Me.nbVKPreisBrutto = New NumericBox.NumericBox()
        Me.lblVKPreisBrutto = New System.Windows.Forms.Label()
        Me.panQualID = New System.Windows.Forms.Panel()
        Me.scQualID1__VKMe = New System.Windows.Forms.SplitContainer()
        Me.cbQualID1 = New System.Windows.Forms.ComboBox()
        Me.lblQualID1 = New System.Windows.Forms.Label()
        Me.cbMe = New System.Windows.Forms.ComboBox()
        Me.lblVKMe = New System.Windows.Forms.Label()
        Me.tpBemerkung = New System.Windows.Forms.TabPage()
        Me.gbBemerkung = New System.Windows.Forms.GroupBox()
        Me._10txbBemerkung = New System.Windows.Forms.TextBox()
        Me.hpNotizen = New System.Windows.Forms.HelpProvider()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.panSteuerung.SuspendLayout()
        Me.cmstKundenpreise.SuspendLayout()
        Me.panArtikelpreisStd.SuspendLayout()
        Me.tcKundenpreise.SuspendLayout()
        Me.tpKundenpreis.SuspendLayout()
        Me.gbPreise.SuspendLayout()
        CType(Me.scGueltigVon__GueltigBis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scGueltigVon__GueltigBis.Panel1.SuspendLayout()
        Me.scGueltigVon__GueltigBis.Panel2.SuspendLayout()
        Me.scGueltigVon__GueltigBis.SuspendLayout()
        CType(Me.scMenge__Me_Preis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scMenge__Me_Preis.Panel1.SuspendLayout()
        Me.scMenge__Me_Preis.Panel2.SuspendLayout()
        Me.scMenge__Me_Preis.SuspendLayout()
        CType(Me.scVKNetto__Mwst, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scVKNetto__Mwst.Panel1.SuspendLayout()
        Me.scVKNetto__Mwst.Panel2.SuspendLayout()
        Me.scVKNetto__Mwst.SuspendLayout()
        CType(Me.scMwst__VKBrutto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scMwst__VKBrutto.Panel1.SuspendLayout()
        Me.scMwst__VKBrutto.Panel2.SuspendLayout()
        Me.scMwst__VKBrutto.SuspendLayout()
        Me.panQualID.SuspendLayout()
        CType(Me.scQualID1__VKMe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scQualID1__VKMe.Panel1.SuspendLayout()
        Me.scQualID1__VKMe.Panel2.SuspendLayout()
        Me.scQualID1__VKMe.SuspendLayout()
        Me.tpBemerkung.SuspendLayout()
        Me.gbBemerkung.SuspendLayout()
        Me.SuspendLayout()
        '
        'panKopf
        '
        Me.panKopf.BackColor = System.Drawing.SystemColors.Control
        Me.panKopf.Dock = System.Windows.Forms.DockStyle.Top
        Me.panKopf.Enabled = False
        Me.panKopf.Location = New System.Drawing.Point(0, 0)
        Me.panKopf.Name = "panKopf"
        Me.panKopf.Size = New System.Drawing.Size(377, 44)
        Me.panKopf.TabIndex = 0
        Me.panKopf.Visible = False
        '
        'panSteuerung
        '
        Me.panSteuerung.BackColor = System.Drawing.Color.LightSteelBlue
        Me.panSteuerung.Controls.Add(Me.btnAbbrechen)
        Me.panSteuerung.Controls.Add(Me.btnOK)
        Me.panSteuerung.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panSteuerung.Location = New System.Drawing.Point(0, 276)
        Me.panSteuerung.Name = "panSteuerung"
        Me.panSteuerung.Size = New System.Drawing.Size(377, 35)
        Me.panSteuerung.TabIndex = 3
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Location = New System.Drawing.Point(205, 7)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(80, 24)
        Me.btnAbbrechen.TabIndex = 0
        Me.btnAbbrechen.Text = "Ab&brechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(289, 7)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 24)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'cmstKundenpreise
        '
        Me.cmstKundenpreise.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstKundenpreise_miNeu, Me.cmstKundenpreise_miBearbeiten, Me.cmstKundenpreise_miKopieren, Me.cmstKundenpreise_miLoeschen, Me.cmstVerweise_sep1, Me.cmstVerweise_miMenuleiste})
        Me.cmstKundenpreise.Name = "cmstDaten"
        Me.cmstKundenpreise.Size = New System.Drawing.Size(168, 120)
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
        Me.cmstKundenpreise_miKopieren.Name = "cmstKundenpreise_miKopieren"
        Me.cmstKundenpreise_miKopieren.ShortcutKeyDisplayString = ""
        Me.cmstKundenpreise_miKopieren.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.cmstKundenpreise_miKopieren.Size = New System.Drawing.Size(167, 22)
        Me.cmstKundenpreise_miKopieren.Text = "&Kopieren"
        Me.cmstKundenpreise_miKopieren.ToolTipText = "Stammsatz kopieren und " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "gleichzeitig bearbeiten"
        Me.cmstKundenpreise_miKopieren.Visible = False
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
        'panArtikelpreisStd
        '
        Me.panArtikelpreisStd.BackColor = System.Drawing.SystemColors.Control
        Me.panArtikelpreisStd.Controls.Add(Me.tcKundenpreise)
        Me.panArtikelpreisStd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panArtikelpreisStd.Location = New System.Drawing.Point(0, 44)
        Me.panArtikelpreisStd.Name = "panArtikelpreisStd"
        Me.panArtikelpreisStd.Padding = New System.Windows.Forms.Padding(3)
        Me.panArtikelpreisStd.Size = New System.Drawing.Size(377, 232)
        Me.panArtikelpreisStd.TabIndex = 2
        '
        'tcKundenpreise
        '
        Me.tcKundenpreise.Controls.Add(Me.tpKundenpreis)
        Me.tcKundenpreise.Controls.Add(Me.tpBemerkung)
        Me.tcKundenpreise.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcKundenpreise.Location = New System.Drawing.Point(3, 3)
        Me.tcKundenpreise.Name = "tcKundenpreise"
        Me.tcKundenpreise.SelectedIndex = 0
        Me.tcKundenpreise.Size = New System.Drawing.Size(371, 226)
        Me.tcKundenpreise.TabIndex = 0
        '
        'tpKundenpreis
        '
        Me.tpKundenpreis.Controls.Add(Me.gbPreise)
        Me.tpKundenpreis.Location = New System.Drawing.Point(4, 22)
        Me.tpKundenpreis.Name = "tpKundenpreis"
        Me.tpKundenpreis.Padding = New System.Windows.Forms.Padding(3)
        Me.tpKundenpreis.Size = New System.Drawing.Size(363, 200)
        Me.tpKundenpreis.TabIndex = 0
        Me.tpKundenpreis.Text = "Artikelpreis (Standard)"
        Me.tpKundenpreis.UseVisualStyleBackColor = True
        '
        'gbPreise
        '
        Me.gbPreise.Controls.Add(Me.chbSperre)
        Me.gbPreise.Controls.Add(Me.scGueltigVon__GueltigBis)
        Me.gbPreise.Controls.Add(Me.scMenge__Me_Preis)
        Me.gbPreise.Controls.Add(Me.panQualID)
        Me.gbPreise.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbPreise.Location = New System.Drawing.Point(3, 3)
        Me.gbPreise.Name = "gbPreise"
        Me.gbPreise.Size = New System.Drawing.Size(357, 194)
        Me.gbPreise.TabIndex = 1
        Me.gbPreise.TabStop = False
        Me.gbPreise.Text = "Artikelpreis (Standard)"
        '
        'chbSperre
        '
        Me.chbSperre.AutoSize = True
        Me.chbSperre.Location = New System.Drawing.Point(3, 154)
        Me.chbSperre.Name = "chbSperre"
        Me.chbSperre.Padding = New System.Windows.Forms.Padding(5, 10, 0, 0)
        Me.chbSperre.Size = New System.Drawing.Size(175, 27)
        Me.chbSperre.TabIndex = 6
        Me.chbSperre.Text = "Artikelpreis (Standard) ge&sperrt"
        Me.chbSperre.UseVisualStyleBackColor = True
        '
        'scGueltigVon__GueltigBis
        '
        Me.scGueltigVon__GueltigBis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.scGueltigVon__GueltigBis.Location = New System.Drawing.Point(3, 110)
        Me.scGueltigVon__GueltigBis.Name = "scGueltigVon__GueltigBis"
        '
        'scGueltigVon__GueltigBis.Panel1
        '
        Me.scGueltigVon__GueltigBis.Panel1.Controls.Add(Me.dtpGueltigVon)
        Me.scGueltigVon__GueltigBis.Panel1.Controls.Add(Me.dtxbGueltigVon)
        Me.scGueltigVon__GueltigBis.Panel1.Controls.Add(Me.lblGueltigVon)
        '
        'scGueltigVon__GueltigBis.Panel2
        '
        Me.scGueltigVon__GueltigBis.Panel2.Controls.Add(Me.dtpGueltigBis)
        Me.scGueltigVon__GueltigBis.Panel2.Controls.Add(Me.dtxbGueltigBis)
        Me.scGueltigVon__GueltigBis.Panel2.Controls.Add(Me.lblGueltigBis)
        Me.scGueltigVon__GueltigBis.Size = New System.Drawing.Size(351, 44)
        Me.scGueltigVon__GueltigBis.SplitterDistance = 172
        Me.scGueltigVon__GueltigBis.TabIndex = 5
        Me.scGueltigVon__GueltigBis.TabStop = False
        '
        'dtpGueltigVon
        '
        Me.dtpGueltigVon.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtpGueltigVon.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpGueltigVon.Location = New System.Drawing.Point(152, 20)
        Me.dtpGueltigVon.Name = "dtpGueltigVon"
        Me.dtpGueltigVon.Size = New System.Drawing.Size(18, 20)
        Me.dtpGueltigVon.TabIndex = 3
        Me.dtpGueltigVon.TabStop = False
        '
        'dtxbGueltigVon
        '
        Me.dtxbGueltigVon.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtxbGueltigVon.DBValue = CType(resources.GetObject("dtxbGueltigVon.DBValue"), Object)
        Me.dtxbGueltigVon.ErrorText = "Das eingegebene Datum ist ungültig !"
        Me.dtxbGueltigVon.Location = New System.Drawing.Point(2, 20)
        Me.dtxbGueltigVon.MaxLength = 10
        Me.dtxbGueltigVon.Name = "dtxbGueltigVon"
        Me.dtxbGueltigVon.NullText = "..."
        Me.dtxbGueltigVon.Size = New System.Drawing.Size(149, 20)
        Me.dtxbGueltigVon.TabIndex = 1
        Me.dtxbGueltigVon.Text = "..."
        Me.dtxbGueltigVon.Value = New Date(0L)
        '
        'lblGueltigVon
        '
        Me.lblGueltigVon.AutoSize = True
        Me.lblGueltigVon.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGueltigVon.Location = New System.Drawing.Point(2, 2)
        Me.lblGueltigVon.Name = "lblGueltigVon"
        Me.lblGueltigVon.Size = New System.Drawing.Size(55, 13)
        Me.lblGueltigVon.TabIndex = 0
        Me.lblGueltigVon.Text = "Gültig v&on"
        '
        'dtpGueltigBis
        '
        Me.dtpGueltigBis.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtpGueltigBis.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpGueltigBis.Location = New System.Drawing.Point(154, 20)
        Me.dtpGueltigBis.Name = "dtpGueltigBis"
        Me.dtpGueltigBis.Size = New System.Drawing.Size(18, 20)
        Me.dtpGueltigBis.TabIndex = 4
        Me.dtpGueltigBis.TabStop = False
        '
        'dtxbGueltigBis
        '
        Me.dtxbGueltigBis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtxbGueltigBis.DBValue = CType(resources.GetObject("dtxbGueltigBis.DBValue"), Object)
        Me.dtxbGueltigBis.ErrorText = "Das eingegebene Datum ist ungültig !!!"
        Me.dtxbGueltigBis.Location = New System.Drawing.Point(3, 20)
        Me.dtxbGueltigBis.MaxLength = 10
        Me.dtxbGueltigBis.Name = "dtxbGueltigBis"
        Me.dtxbGueltigBis.NullText = "..."
        Me.dtxbGueltigBis.Size = New System.Drawing.Size(150, 20)
        Me.dtxbGueltigBis.TabIndex = 3
        Me.dtxbGueltigBis.Text = "..."
        Me.dtxbGueltigBis.Value = New Date(0L)
        '
        'lblGueltigBis
        '
        Me.lblGueltigBis.AutoSize = True
        Me.lblGueltigBis.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGueltigBis.Location = New System.Drawing.Point(4, 2)
        Me.lblGueltigBis.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.lblGueltigBis.Name = "lblGueltigBis"
        Me.lblGueltigBis.Size = New System.Drawing.Size(50, 13)
        Me.lblGueltigBis.TabIndex = 2
        Me.lblGueltigBis.Text = "Gültig b&is"
        '
        'scMenge__Me_Preis
        '
        Me.scMenge__Me_Preis.Dock = System.Windows.Forms.DockStyle.Top
        Me.scMenge__Me_Preis.Location = New System.Drawing.Point(3, 63)
        Me.scMenge__Me_Preis.Name = "scMenge__Me_Preis"
        '
        'scMenge__Me_Preis.Panel1
        '
        Me.scMenge__Me_Preis.Panel1.Controls.Add(Me.nbMengeBis)
        Me.scMenge__Me_Preis.Panel1.Controls.Add(Me.lblMengeBis)
        Me.scMenge__Me_Preis.Panel1Collapsed = True
        '
        'scMenge__Me_Preis.Panel2
        '
        Me.scMenge__Me_Preis.Panel2.Controls.Add(Me.scVKNetto__Mwst)
        Me.scMenge__Me_Preis.Size = New System.Drawing.Size(351, 47)
        Me.scMenge__Me_Preis.SplitterDistance = 84
        Me.scMenge__Me_Preis.TabIndex = 4
        Me.scMenge__Me_Preis.TabStop = False
        '
        'nbMengeBis
        '
        Me.nbMengeBis.CalculateExact = False
        Me.nbMengeBis.Decimale = 3
        Me.nbMengeBis.ErrorColor = System.Drawing.Color.Empty
        Me.nbMengeBis.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbMengeBis.ErrorMsg = "Eingabe fehlerhaft!"
        Me.nbMengeBis.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbMengeBis.ErrorMsgTitle = "NumericBox"
        Me.nbMengeBis.ErrorNegativMsg = Nothing
        Me.nbMengeBis.Location = New System.Drawing.Point(182, -122)
        Me.nbMengeBis.MaximumValue = 0R
        Me.nbMengeBis.MinimumValue = 0R
        Me.nbMengeBis.Multiline = True
        Me.nbMengeBis.Name = "nbMengeBis"
        Me.nbMengeBis.NegativColor = System.Drawing.Color.Empty
        Me.nbMengeBis.NegativValue = False
        Me.nbMengeBis.NumValue = 0R
        Me.nbMengeBis.Size = New System.Drawing.Size(48, 24)
        Me.nbMengeBis.TabIndex = 3
        Me.nbMengeBis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbMengeBis.ToolTip = Nothing
        '
        'lblMengeBis
        '
        Me.lblMengeBis.AutoSize = True
        Me.lblMengeBis.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMengeBis.Location = New System.Drawing.Point(4, 4)
        Me.lblMengeBis.Name = "lblMengeBis"
        Me.lblMengeBis.Size = New System.Drawing.Size(55, 13)
        Me.lblMengeBis.TabIndex = 2
        Me.lblMengeBis.Text = "&Menge bis"
        '
        'scVKNetto__Mwst
        '
        Me.scVKNetto__Mwst.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scVKNetto__Mwst.Location = New System.Drawing.Point(0, 0)
        Me.scVKNetto__Mwst.Name = "scVKNetto__Mwst"
        '
        'scVKNetto__Mwst.Panel1
        '
        Me.scVKNetto__Mwst.Panel1.Controls.Add(Me.nbVKPreisNetto)
        Me.scVKNetto__Mwst.Panel1.Controls.Add(Me.lblVKPreisNetto)
        '
        'scVKNetto__Mwst.Panel2
        '
        Me.scVKNetto__Mwst.Panel2.Controls.Add(Me.scMwst__VKBrutto)
        Me.scVKNetto__Mwst.Size = New System.Drawing.Size(351, 47)
        Me.scVKNetto__Mwst.SplitterDistance = 84
        Me.scVKNetto__Mwst.TabIndex = 6
        Me.scVKNetto__Mwst.TabStop = False
        '
        'nbVKPreisNetto
        '
        Me.nbVKPreisNetto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbVKPreisNetto.CalculateExact = False
        Me.nbVKPreisNetto.Decimale = 4
        Me.nbVKPreisNetto.ErrorColor = System.Drawing.Color.Empty
        Me.nbVKPreisNetto.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbVKPreisNetto.ErrorMsg = "Eingabe fehlerhaft!"
        Me.nbVKPreisNetto.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbVKPreisNetto.ErrorMsgTitle = "NumericBox"
        Me.nbVKPreisNetto.ErrorNegativMsg = Nothing
        Me.nbVKPreisNetto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbVKPreisNetto.Location = New System.Drawing.Point(2, 19)
        Me.nbVKPreisNetto.MaximumValue = 0R
        Me.nbVKPreisNetto.MinimumValue = 0R
        Me.nbVKPreisNetto.Name = "nbVKPreisNetto"
        Me.nbVKPreisNetto.NegativColor = System.Drawing.Color.Empty
        Me.nbVKPreisNetto.NegativValue = False
        Me.nbVKPreisNetto.NumValue = 0R
        Me.nbVKPreisNetto.Size = New System.Drawing.Size(79, 21)
        Me.nbVKPreisNetto.TabIndex = 3
        Me.nbVKPreisNetto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbVKPreisNetto.ToolTip = Nothing
        '
        'lblVKPreisNetto
        '
        Me.lblVKPreisNetto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVKPreisNetto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVKPreisNetto.Location = New System.Drawing.Point(4, 4)
        Me.lblVKPreisNetto.Name = "lblVKPreisNetto"
        Me.lblVKPreisNetto.Size = New System.Drawing.Size(77, 13)
        Me.lblVKPreisNetto.TabIndex = 2
        Me.lblVKPreisNetto.Text = "VK-Preis (netto)"
        Me.lblVKPreisNetto.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'scMwst__VKBrutto
        '
        Me.scMwst__VKBrutto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scMwst__VKBrutto.Location = New System.Drawing.Point(0, 0)
        Me.scMwst__VKBrutto.Name = "scMwst__VKBrutto"
        '
        'scMwst__VKBrutto.Panel1
        '
        Me.scMwst__VKBrutto.Panel1.Controls.Add(Me.nbVKMwst)
        Me.scMwst__VKBrutto.Panel1.Controls.Add(Me.lblVKMwst)
        '
        'scMwst__VKBrutto.Panel2
        '
        Me.scMwst__VKBrutto.Panel2.Controls.Add(Me.nbVKPreisBrutto)
        Me.scMwst__VKBrutto.Panel2.Controls.Add(Me.lblVKPreisBrutto)
        Me.scMwst__VKBrutto.Size = New System.Drawing.Size(263, 47)
        Me.scMwst__VKBrutto.SplitterDistance = 123
        Me.scMwst__VKBrutto.TabIndex = 0
        Me.scMwst__VKBrutto.TabStop = False
        '
        'nbVKMwst
        '
        Me.nbVKMwst.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbVKMwst.CalculateExact = False
        Me.nbVKMwst.Decimale = 2
        Me.nbVKMwst.ErrorColor = System.Drawing.Color.Empty
        Me.nbVKMwst.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbVKMwst.ErrorMsg = "Eingabe fehlerhaft!"
        Me.nbVKMwst.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbVKMwst.ErrorMsgTitle = "NumericBox"
        Me.nbVKMwst.ErrorNegativMsg = Nothing
        Me.nbVKMwst.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbVKMwst.Location = New System.Drawing.Point(2, 19)
        Me.nbVKMwst.MaximumValue = 0R
        Me.nbVKMwst.MinimumValue = 0R
        Me.nbVKMwst.Name = "nbVKMwst"
        Me.nbVKMwst.NegativColor = System.Drawing.Color.Empty
        Me.nbVKMwst.NegativValue = False
        Me.nbVKMwst.NumValue = 0R
        Me.nbVKMwst.Size = New System.Drawing.Size(119, 21)
        Me.nbVKMwst.TabIndex = 11
        Me.nbVKMwst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbVKMwst.ToolTip = Nothing
        '
        'lblVKMwst
        '
        Me.lblVKMwst.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVKMwst.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblVKMwst.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVKMwst.Location = New System.Drawing.Point(6, 2)
        Me.lblVKMwst.Name = "lblVKMwst"
        Me.lblVKMwst.Size = New System.Drawing.Size(116, 14)
        Me.lblVKMwst.TabIndex = 10
        Me.lblVKMwst.Text = "Mwst."
        Me.lblVKMwst.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'nbVKPreisBrutto
        '
        Me.nbVKPreisBrutto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbVKPreisBrutto.CalculateExact = False
        Me.nbVKPreisBrutto.Decimale = 4
        Me.nbVKPreisBrutto.ErrorColor = System.Drawing.Color.Empty
        Me.nbVKPreisBrutto.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbVKPreisBrutto.ErrorMsg = "Eingabe fehlerhaft"
        Me.nbVKPreisBrutto.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbVKPreisBrutto.ErrorMsgTitle = "NumericBox"
        Me.nbVKPreisBrutto.ErrorNegativMsg = Nothing
        Me.nbVKPreisBrutto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbVKPreisBrutto.Location = New System.Drawing.Point(2, 19)
        Me.nbVKPreisBrutto.MaximumValue = 0R
        Me.nbVKPreisBrutto.MinimumValue = 0R
        Me.nbVKPreisBrutto.Name = "nbVKPreisBrutto"
        Me.nbVKPreisBrutto.NegativColor = System.Drawing.Color.Empty
        Me.nbVKPreisBrutto.NegativValue = False
        Me.nbVKPreisBrutto.NumValue = 0R
        Me.nbVKPreisBrutto.Size = New System.Drawing.Size(133, 21)
        Me.nbVKPreisBrutto.TabIndex = 5
        Me.nbVKPreisBrutto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbVKPreisBrutto.ToolTip = Nothing
        '
        'lblVKPreisBrutto
        '
        Me.lblVKPreisBrutto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVKPreisBrutto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVKPreisBrutto.Location = New System.Drawing.Point(1, 3)
        Me.lblVKPreisBrutto.Name = "lblVKPreisBrutto"
        Me.lblVKPreisBrutto.Size = New System.Drawing.Size(133, 13)
        Me.lblVKPreisBrutto.TabIndex = 4
        Me.lblVKPreisBrutto.Text = "VK-Preis (brutto)"
        Me.lblVKPreisBrutto.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'panQualID
        '
        Me.panQualID.Controls.Add(Me.scQualID1__VKMe)
        Me.panQualID.Dock = System.Windows.Forms.DockStyle.Top
        Me.panQualID.Location = New System.Drawing.Point(3, 16)
        Me.panQualID.Name = "panQualID"
        Me.panQualID.Size = New System.Drawing.Size(351, 47)
        Me.panQualID.TabIndex = 0
        '
        'scQualID1__VKMe
        '
        Me.scQualID1__VKMe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scQualID1__VKMe.Location = New System.Drawing.Point(0, 0)
        Me.scQualID1__VKMe.Name = "scQualID1__VKMe"
        '
        'scQualID1__VKMe.Panel1
        '
        Me.scQualID1__VKMe.Panel1.Controls.Add(Me.cbQualID1)
        Me.scQualID1__VKMe.Panel1.Controls.Add(Me.lblQualID1)
        '
        'scQualID1__VKMe.Panel2
        '
        Me.scQualID1__VKMe.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.scQualID1__VKMe.Panel2.Controls.Add(Me.cbMe)
        Me.scQualID1__VKMe.Panel2.Controls.Add(Me.lblVKMe)
        Me.scQualID1__VKMe.Size = New System.Drawing.Size(351, 47)
        Me.scQualID1__VKMe.SplitterDistance = 165
        Me.scQualID1__VKMe.TabIndex = 1
        Me.scQualID1__VKMe.TabStop = False
        '
        'cbQualID1
        '
        Me.cbQualID1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbQualID1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbQualID1.FormattingEnabled = True
        Me.cbQualID1.Location = New System.Drawing.Point(2, 21)
        Me.cbQualID1.MaxLength = 10
        Me.cbQualID1.Name = "cbQualID1"
        Me.cbQualID1.Size = New System.Drawing.Size(160, 21)
        Me.cbQualID1.TabIndex = 23
        '
        'lblQualID1
        '
        Me.lblQualID1.AutoSize = True
        Me.lblQualID1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQualID1.Location = New System.Drawing.Point(4, 4)
        Me.lblQualID1.Name = "lblQualID1"
        Me.lblQualID1.Size = New System.Drawing.Size(46, 13)
        Me.lblQualID1.TabIndex = 19
        Me.lblQualID1.Text = "QualID&1"
        '
        'cbMe
        '
        Me.cbMe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbMe.FormattingEnabled = True
        Me.cbMe.Location = New System.Drawing.Point(4, 21)
        Me.cbMe.Name = "cbMe"
        Me.cbMe.Size = New System.Drawing.Size(174, 21)
        Me.cbMe.TabIndex = 22
        '
        'lblVKMe
        '
        Me.lblVKMe.AutoSize = True
        Me.lblVKMe.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVKMe.Location = New System.Drawing.Point(4, 4)
        Me.lblVKMe.Name = "lblVKMe"
        Me.lblVKMe.Size = New System.Drawing.Size(67, 13)
        Me.lblVKMe.TabIndex = 21
        Me.lblVKMe.Text = "Verkaufs-Me"
        '
        'tpBemerkung
        '
        Me.tpBemerkung.Controls.Add(Me.gbBemerkung)
        Me.tpBemerkung.Location = New System.Drawing.Point(4, 22)
        Me.tpBemerkung.Name = "tpBemerkung"
        Me.tpBemerkung.Padding = New System.Windows.Forms.Padding(3)
        Me.tpBemerkung.Size = New System.Drawing.Size(363, 200)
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
        Me.gbBemerkung.Size = New System.Drawing.Size(357, 194)
        Me.gbBemerkung.TabIndex = 0
        Me.gbBemerkung.TabStop = False
        Me.gbBemerkung.Text = "Bemerkun&g"
        '
        '_10txbBemerkung
        '
        Me._10txbBemerkung.Dock = System.Windows.Forms.DockStyle.Fill
        Me._10txbBemerkung.Location = New System.Drawing.Point(5, 18)
        Me._10txbBemerkung.Multiline = True
        Me._10txbBemerkung.Name = "_10txbBemerkung"
        Me._10txbBemerkung.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me._10txbBemerkung.Size = New System.Drawing.Size(347, 171)
        Me._10txbBemerkung.TabIndex = 0
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(64, 26)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox1.TabIndex = 0
        '
        'frmArtikelPreiseStdSng
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(377, 311)
        Me.Controls.Add(Me.panArtikelpreisStd)
        Me.Controls.Add(Me.panSteuerung)
        Me.Controls.Add(Me.panKopf)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmArtikelPreiseStdSng"
        Me.Text = "Artikelpreis (Standard)"
        Me.panSteuerung.ResumeLayout(False)
        Me.cmstKundenpreise.ResumeLayout(False)
        Me.panArtikelpreisStd.ResumeLayout(False)
        Me.tcKundenpreise.ResumeLayout(False)
        Me.tpKundenpreis.ResumeLayout(False)
        Me.gbPreise.ResumeLayout(False)
        Me.gbPreise.PerformLayout()
        Me.scGueltigVon__GueltigBis.Panel1.ResumeLayout(False)
        Me.scGueltigVon__GueltigBis.Panel1.PerformLayout()
        Me.scGueltigVon__GueltigBis.Panel2.ResumeLayout(False)
        Me.scGueltigVon__GueltigBis.Panel2.PerformLayout()
        CType(Me.scGueltigVon__GueltigBis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scGueltigVon__GueltigBis.ResumeLayout(False)
        Me.scMenge__Me_Preis.Panel1.ResumeLayout(False)
        Me.scMenge__Me_Preis.Panel1.PerformLayout()
        Me.scMenge__Me_Preis.Panel2.ResumeLayout(False)
        CType(Me.scMenge__Me_Preis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scMenge__Me_Preis.ResumeLayout(False)
        Me.scVKNetto__Mwst.Panel1.ResumeLayout(False)
        Me.scVKNetto__Mwst.Panel1.PerformLayout()
        Me.scVKNetto__Mwst.Panel2.ResumeLayout(False)
        CType(Me.scVKNetto__Mwst, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scVKNetto__Mwst.ResumeLayout(False)
        Me.scMwst__VKBrutto.Panel1.ResumeLayout(False)
        Me.scMwst__VKBrutto.Panel1.PerformLayout()
        Me.scMwst__VKBrutto.Panel2.ResumeLayout(False)
        Me.scMwst__VKBrutto.Panel2.PerformLayout()
        CType(Me.scMwst__VKBrutto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scMwst__VKBrutto.ResumeLayout(False)
        Me.panQualID.ResumeLayout(False)
        Me.scQualID1__VKMe.Panel1.ResumeLayout(False)
        Me.scQualID1__VKMe.Panel1.PerformLayout()
        Me.scQualID1__VKMe.Panel2.ResumeLayout(False)
        Me.scQualID1__VKMe.Panel2.PerformLayout()
        CType(Me.scQualID1__VKMe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scQualID1__VKMe.ResumeLayout(False)
        Me.tpBemerkung.ResumeLayout(False)
        Me.gbBemerkung.ResumeLayout(False)
        Me.gbBemerkung.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panKopf As System.Windows.Forms.Panel
    Friend WithEvents panSteuerung As System.Windows.Forms.Panel
    Friend WithEvents panArtikelpreisStd As System.Windows.Forms.Panel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents hpNotizen As System.Windows.Forms.HelpProvider
    Friend WithEvents cmstKundenpreise As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmstKundenpreise_miNeu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstKundenpreise_miBearbeiten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstKundenpreise_miKopieren As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstKundenpreise_miLoeschen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstVerweise_sep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmstVerweise_miMenuleiste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tcKundenpreise As System.Windows.Forms.TabControl
    Friend WithEvents tpKundenpreis As System.Windows.Forms.TabPage
    Friend WithEvents tpBemerkung As System.Windows.Forms.TabPage
    Friend WithEvents gbPreise As System.Windows.Forms.GroupBox
    Friend WithEvents panQualID As System.Windows.Forms.Panel
    Friend WithEvents scQualID1__VKMe As System.Windows.Forms.SplitContainer
    Friend WithEvents gbBemerkung As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents scGueltigVon__GueltigBis As System.Windows.Forms.SplitContainer
    Friend WithEvents dtpGueltigVon As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtxbGueltigVon As DateTextbox
    Friend WithEvents lblGueltigVon As System.Windows.Forms.Label
    Friend WithEvents dtpGueltigBis As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtxbGueltigBis As DateTextbox
    Friend WithEvents lblGueltigBis As System.Windows.Forms.Label
    Friend WithEvents scMenge__Me_Preis As System.Windows.Forms.SplitContainer
    Friend WithEvents nbMengeBis As NumericBox.NumericBox
    Friend WithEvents lblMengeBis As System.Windows.Forms.Label
    Friend WithEvents lblQualID1 As System.Windows.Forms.Label
    Friend WithEvents lblVKMe As System.Windows.Forms.Label
    Friend WithEvents chbSperre As System.Windows.Forms.CheckBox
    Friend WithEvents scVKNetto__Mwst As System.Windows.Forms.SplitContainer
    Friend WithEvents nbVKPreisNetto As NumericBox.NumericBox
    Friend WithEvents lblVKPreisNetto As System.Windows.Forms.Label
    Friend WithEvents scMwst__VKBrutto As System.Windows.Forms.SplitContainer
    Friend WithEvents nbVKMwst As NumericBox.NumericBox
    Friend WithEvents lblVKMwst As System.Windows.Forms.Label
    Friend WithEvents nbVKPreisBrutto As NumericBox.NumericBox
    Friend WithEvents lblVKPreisBrutto As System.Windows.Forms.Label
    Friend WithEvents cbMe As System.Windows.Forms.ComboBox
    Friend WithEvents cbQualID1 As System.Windows.Forms.ComboBox
    Friend WithEvents _10txbBemerkung As System.Windows.Forms.TextBox
End Class
