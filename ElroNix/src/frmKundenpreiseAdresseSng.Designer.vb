<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKundenpreiseAdresseSng
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKundenpreiseAdresseSng))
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
        Me.panKundenpreise = New System.Windows.Forms.Panel()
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
        Me.scMe__Preis = New System.Windows.Forms.SplitContainer()
        Me.cbMe = New System.Windows.Forms.ComboBox()
        Me.lblMe = New System.Windows.Forms.Label()
        Me.nbKundenpreis = New NumericBox.NumericBox()
        Me.lblKundenpreis = New System.Windows.Forms.Label()
        Me.panQualID = New System.Windows.Forms.Panel()
        Me.scQualID1__QualID2 = New System.Windows.Forms.SplitContainer()
        Me.cbQualID1 = New System.Windows.Forms.ComboBox()
        Me.lblQualID1 = New System.Windows.Forms.Label()
        Me.txbQualID2 = New System.Windows.Forms.TextBox()
        Me.lblQualID2 = New System.Windows.Forms.Label()
        Me.gbReferenzen = New System.Windows.Forms.GroupBox()
        Me.cbAdressennummer = New System.Windows.Forms.ComboBox()
        Me.cbArtikelnummer = New System.Windows.Forms.ComboBox()
        Me.lblAdressennummer = New System.Windows.Forms.Label()
        Me.lblArtikelnummer = New System.Windows.Forms.Label()
        Me.tpBemerkung = New System.Windows.Forms.TabPage()
        Me.gbBemerkung = New System.Windows.Forms.GroupBox()
        Me._10txbBemerkung = New System.Windows.Forms.TextBox()
        Me.hpNotizen = New System.Windows.Forms.HelpProvider()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.panSteuerung.SuspendLayout()
        Me.cmstKundenpreise.SuspendLayout()
        Me.panKundenpreise.SuspendLayout()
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
        CType(Me.scMe__Preis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scMe__Preis.Panel1.SuspendLayout()
        Me.scMe__Preis.Panel2.SuspendLayout()
        Me.scMe__Preis.SuspendLayout()
        Me.panQualID.SuspendLayout()
        CType(Me.scQualID1__QualID2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scQualID1__QualID2.Panel1.SuspendLayout()
        Me.scQualID1__QualID2.Panel2.SuspendLayout()
        Me.scQualID1__QualID2.SuspendLayout()
        Me.gbReferenzen.SuspendLayout()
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
        Me.panSteuerung.Location = New System.Drawing.Point(0, 397)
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
        'panKundenpreise
        '
        Me.panKundenpreise.BackColor = System.Drawing.SystemColors.Control
        Me.panKundenpreise.Controls.Add(Me.tcKundenpreise)
        Me.panKundenpreise.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panKundenpreise.Location = New System.Drawing.Point(0, 44)
        Me.panKundenpreise.Name = "panKundenpreise"
        Me.panKundenpreise.Padding = New System.Windows.Forms.Padding(3)
        Me.panKundenpreise.Size = New System.Drawing.Size(377, 353)
        Me.panKundenpreise.TabIndex = 2
        '
        'tcKundenpreise
        '
        Me.tcKundenpreise.Controls.Add(Me.tpKundenpreis)
        Me.tcKundenpreise.Controls.Add(Me.tpBemerkung)
        Me.tcKundenpreise.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcKundenpreise.Location = New System.Drawing.Point(3, 3)
        Me.tcKundenpreise.Name = "tcKundenpreise"
        Me.tcKundenpreise.SelectedIndex = 0
        Me.tcKundenpreise.Size = New System.Drawing.Size(371, 347)
        Me.tcKundenpreise.TabIndex = 0
        '
        'tpKundenpreis
        '
        Me.tpKundenpreis.Controls.Add(Me.gbPreise)
        Me.tpKundenpreis.Controls.Add(Me.gbReferenzen)
        Me.tpKundenpreis.Location = New System.Drawing.Point(4, 22)
        Me.tpKundenpreis.Name = "tpKundenpreis"
        Me.tpKundenpreis.Padding = New System.Windows.Forms.Padding(3)
        Me.tpKundenpreis.Size = New System.Drawing.Size(363, 321)
        Me.tpKundenpreis.TabIndex = 0
        Me.tpKundenpreis.Text = "Kundenpreis"
        Me.tpKundenpreis.UseVisualStyleBackColor = True
        '
        'gbPreise
        '
        Me.gbPreise.Controls.Add(Me.chbSperre)
        Me.gbPreise.Controls.Add(Me.scGueltigVon__GueltigBis)
        Me.gbPreise.Controls.Add(Me.scMenge__Me_Preis)
        Me.gbPreise.Controls.Add(Me.panQualID)
        Me.gbPreise.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbPreise.Location = New System.Drawing.Point(3, 119)
        Me.gbPreise.Name = "gbPreise"
        Me.gbPreise.Size = New System.Drawing.Size(357, 199)
        Me.gbPreise.TabIndex = 1
        Me.gbPreise.TabStop = False
        Me.gbPreise.Text = "Mengen und Preise"
        '
        'chbSperre
        '
        Me.chbSperre.AutoSize = True
        Me.chbSperre.Dock = System.Windows.Forms.DockStyle.Top
        Me.chbSperre.Location = New System.Drawing.Point(3, 154)
        Me.chbSperre.Name = "chbSperre"
        Me.chbSperre.Padding = New System.Windows.Forms.Padding(5, 10, 0, 0)
        Me.chbSperre.Size = New System.Drawing.Size(351, 27)
        Me.chbSperre.TabIndex = 6
        Me.chbSperre.Text = "Kundenpreis ge&sperrt"
        Me.chbSperre.UseVisualStyleBackColor = True
        '
        'scGueltigVon__GueltigBis
        '
        Me.scGueltigVon__GueltigBis.Dock = System.Windows.Forms.DockStyle.Top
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
        Me.dtpGueltigVon.Location = New System.Drawing.Point(149, 20)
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
        Me.dtxbGueltigVon.Size = New System.Drawing.Size(146, 20)
        Me.dtxbGueltigVon.TabIndex = 1
        Me.dtxbGueltigVon.Text = "..."
        Me.dtxbGueltigVon.Value = New Date(CType(0, Long))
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
        Me.dtpGueltigBis.Location = New System.Drawing.Point(153, 20)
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
        Me.dtxbGueltigBis.Size = New System.Drawing.Size(149, 20)
        Me.dtxbGueltigBis.TabIndex = 3
        Me.dtxbGueltigBis.Text = "..."
        Me.dtxbGueltigBis.Value = New Date(CType(0, Long))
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
        '
        'scMenge__Me_Preis.Panel2
        '
        Me.scMenge__Me_Preis.Panel2.Controls.Add(Me.scMe__Preis)
        Me.scMenge__Me_Preis.Size = New System.Drawing.Size(351, 47)
        Me.scMenge__Me_Preis.SplitterDistance = 84
        Me.scMenge__Me_Preis.TabIndex = 4
        Me.scMenge__Me_Preis.TabStop = False
        '
        'nbMengeBis
        '
        Me.nbMengeBis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbMengeBis.CalculateExact = False
        Me.nbMengeBis.Decimale = 3
        Me.nbMengeBis.ErrorColor = System.Drawing.Color.Empty
        Me.nbMengeBis.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbMengeBis.ErrorMsg = "Eingabe fehlerhaft!"
        Me.nbMengeBis.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbMengeBis.ErrorMsgTitle = "NumericBox"
        Me.nbMengeBis.ErrorNegativMsg = Nothing
        Me.nbMengeBis.Location = New System.Drawing.Point(4, 21)
        Me.nbMengeBis.MaximumValue = 0.0R
        Me.nbMengeBis.MinimumValue = 0.0R
        Me.nbMengeBis.Name = "nbMengeBis"
        Me.nbMengeBis.NegativColor = System.Drawing.Color.Empty
        Me.nbMengeBis.NegativValue = False
        Me.nbMengeBis.NumValue = 0.0R
        Me.nbMengeBis.Size = New System.Drawing.Size(75, 20)
        Me.nbMengeBis.TabIndex = 3
        Me.nbMengeBis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbMengeBis.ToolTip = Nothing
        '
        'lblMengeBis
        '
        Me.lblMengeBis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMengeBis.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMengeBis.Location = New System.Drawing.Point(4, 4)
        Me.lblMengeBis.Name = "lblMengeBis"
        Me.lblMengeBis.Size = New System.Drawing.Size(76, 13)
        Me.lblMengeBis.TabIndex = 2
        Me.lblMengeBis.Text = "&Menge bis"
        Me.lblMengeBis.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'scMe__Preis
        '
        Me.scMe__Preis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scMe__Preis.Location = New System.Drawing.Point(0, 0)
        Me.scMe__Preis.Name = "scMe__Preis"
        '
        'scMe__Preis.Panel1
        '
        Me.scMe__Preis.Panel1.Controls.Add(Me.cbMe)
        Me.scMe__Preis.Panel1.Controls.Add(Me.lblMe)
        '
        'scMe__Preis.Panel2
        '
        Me.scMe__Preis.Panel2.Controls.Add(Me.nbKundenpreis)
        Me.scMe__Preis.Panel2.Controls.Add(Me.lblKundenpreis)
        Me.scMe__Preis.Size = New System.Drawing.Size(263, 47)
        Me.scMe__Preis.SplitterDistance = 124
        Me.scMe__Preis.TabIndex = 0
        Me.scMe__Preis.TabStop = False
        '
        'cbMe
        '
        Me.cbMe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbMe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMe.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbMe.FormattingEnabled = True
        Me.cbMe.Location = New System.Drawing.Point(2, 20)
        Me.cbMe.Name = "cbMe"
        Me.cbMe.Size = New System.Drawing.Size(119, 22)
        Me.cbMe.TabIndex = 11
        '
        'lblMe
        '
        Me.lblMe.AutoSize = True
        Me.lblMe.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblMe.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMe.Location = New System.Drawing.Point(3, 2)
        Me.lblMe.Name = "lblMe"
        Me.lblMe.Size = New System.Drawing.Size(76, 14)
        Me.lblMe.TabIndex = 10
        Me.lblMe.Text = "Mengen&einheit"
        '
        'nbKundenpreis
        '
        Me.nbKundenpreis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbKundenpreis.CalculateExact = False
        Me.nbKundenpreis.Decimale = 4
        Me.nbKundenpreis.ErrorColor = System.Drawing.Color.Empty
        Me.nbKundenpreis.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbKundenpreis.ErrorMsg = "Eingabe fehlerhaft"
        Me.nbKundenpreis.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbKundenpreis.ErrorMsgTitle = "NumericBox"
        Me.nbKundenpreis.ErrorNegativMsg = Nothing
        Me.nbKundenpreis.Location = New System.Drawing.Point(4, 20)
        Me.nbKundenpreis.MaximumValue = 0.0R
        Me.nbKundenpreis.MinimumValue = 0.0R
        Me.nbKundenpreis.Name = "nbKundenpreis"
        Me.nbKundenpreis.NegativColor = System.Drawing.Color.Empty
        Me.nbKundenpreis.NegativValue = False
        Me.nbKundenpreis.NumValue = 0.0R
        Me.nbKundenpreis.Size = New System.Drawing.Size(128, 20)
        Me.nbKundenpreis.TabIndex = 5
        Me.nbKundenpreis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbKundenpreis.ToolTip = Nothing
        '
        'lblKundenpreis
        '
        Me.lblKundenpreis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblKundenpreis.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKundenpreis.Location = New System.Drawing.Point(4, 3)
        Me.lblKundenpreis.Name = "lblKundenpreis"
        Me.lblKundenpreis.Size = New System.Drawing.Size(129, 13)
        Me.lblKundenpreis.TabIndex = 4
        Me.lblKundenpreis.Text = "&Kundenpreis (netto)"
        Me.lblKundenpreis.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'panQualID
        '
        Me.panQualID.Controls.Add(Me.scQualID1__QualID2)
        Me.panQualID.Dock = System.Windows.Forms.DockStyle.Top
        Me.panQualID.Location = New System.Drawing.Point(3, 16)
        Me.panQualID.Name = "panQualID"
        Me.panQualID.Size = New System.Drawing.Size(351, 47)
        Me.panQualID.TabIndex = 0
        '
        'scQualID1__QualID2
        '
        Me.scQualID1__QualID2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scQualID1__QualID2.Location = New System.Drawing.Point(0, 0)
        Me.scQualID1__QualID2.Name = "scQualID1__QualID2"
        '
        'scQualID1__QualID2.Panel1
        '
        Me.scQualID1__QualID2.Panel1.Controls.Add(Me.cbQualID1)
        Me.scQualID1__QualID2.Panel1.Controls.Add(Me.lblQualID1)
        '
        'scQualID1__QualID2.Panel2
        '
        Me.scQualID1__QualID2.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.scQualID1__QualID2.Panel2.Controls.Add(Me.txbQualID2)
        Me.scQualID1__QualID2.Panel2.Controls.Add(Me.lblQualID2)
        Me.scQualID1__QualID2.Size = New System.Drawing.Size(351, 47)
        Me.scQualID1__QualID2.SplitterDistance = 165
        Me.scQualID1__QualID2.TabIndex = 1
        Me.scQualID1__QualID2.TabStop = False
        '
        'cbQualID1
        '
        Me.cbQualID1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbQualID1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbQualID1.FormattingEnabled = True
        Me.cbQualID1.Location = New System.Drawing.Point(2, 21)
        Me.cbQualID1.Name = "cbQualID1"
        Me.cbQualID1.Size = New System.Drawing.Size(160, 21)
        Me.cbQualID1.TabIndex = 20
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
        'txbQualID2
        '
        Me.txbQualID2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbQualID2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbQualID2.Location = New System.Drawing.Point(2, 21)
        Me.txbQualID2.MaxLength = 10
        Me.txbQualID2.Name = "txbQualID2"
        Me.txbQualID2.Size = New System.Drawing.Size(176, 22)
        Me.txbQualID2.TabIndex = 22
        '
        'lblQualID2
        '
        Me.lblQualID2.AutoSize = True
        Me.lblQualID2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQualID2.Location = New System.Drawing.Point(4, 4)
        Me.lblQualID2.Name = "lblQualID2"
        Me.lblQualID2.Size = New System.Drawing.Size(46, 13)
        Me.lblQualID2.TabIndex = 21
        Me.lblQualID2.Text = "QualID&2"
        '
        'gbReferenzen
        '
        Me.gbReferenzen.Controls.Add(Me.cbAdressennummer)
        Me.gbReferenzen.Controls.Add(Me.cbArtikelnummer)
        Me.gbReferenzen.Controls.Add(Me.lblAdressennummer)
        Me.gbReferenzen.Controls.Add(Me.lblArtikelnummer)
        Me.gbReferenzen.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbReferenzen.Location = New System.Drawing.Point(3, 3)
        Me.gbReferenzen.Name = "gbReferenzen"
        Me.gbReferenzen.Size = New System.Drawing.Size(357, 116)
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
        Me.cbAdressennummer.Location = New System.Drawing.Point(5, 80)
        Me.cbAdressennummer.Name = "cbAdressennummer"
        Me.cbAdressennummer.Size = New System.Drawing.Size(346, 22)
        Me.cbAdressennummer.TabIndex = 9
        '
        'cbArtikelnummer
        '
        Me.cbArtikelnummer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbArtikelnummer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbArtikelnummer.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbArtikelnummer.FormattingEnabled = True
        Me.cbArtikelnummer.Location = New System.Drawing.Point(5, 36)
        Me.cbArtikelnummer.Name = "cbArtikelnummer"
        Me.cbArtikelnummer.Size = New System.Drawing.Size(346, 22)
        Me.cbArtikelnummer.TabIndex = 7
        '
        'lblAdressennummer
        '
        Me.lblAdressennummer.AutoSize = True
        Me.lblAdressennummer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblAdressennummer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdressennummer.Location = New System.Drawing.Point(6, 62)
        Me.lblAdressennummer.Name = "lblAdressennummer"
        Me.lblAdressennummer.Size = New System.Drawing.Size(143, 14)
        Me.lblAdressennummer.TabIndex = 8
        Me.lblAdressennummer.Text = "A&dresse bzw. Adressen-Nr."
        '
        'lblArtikelnummer
        '
        Me.lblArtikelnummer.AutoSize = True
        Me.lblArtikelnummer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblArtikelnummer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArtikelnummer.Location = New System.Drawing.Point(6, 18)
        Me.lblArtikelnummer.Name = "lblArtikelnummer"
        Me.lblArtikelnummer.Size = New System.Drawing.Size(113, 14)
        Me.lblArtikelnummer.TabIndex = 6
        Me.lblArtikelnummer.Text = "Ar&tikel bzw. Artikel-Nr."
        '
        'tpBemerkung
        '
        Me.tpBemerkung.Controls.Add(Me.gbBemerkung)
        Me.tpBemerkung.Location = New System.Drawing.Point(4, 22)
        Me.tpBemerkung.Name = "tpBemerkung"
        Me.tpBemerkung.Padding = New System.Windows.Forms.Padding(3)
        Me.tpBemerkung.Size = New System.Drawing.Size(363, 321)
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
        Me.gbBemerkung.Size = New System.Drawing.Size(357, 315)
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
        Me._10txbBemerkung.Size = New System.Drawing.Size(347, 292)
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
        'frmKundenpreiseAdresseSng
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(377, 432)
        Me.Controls.Add(Me.panKundenpreise)
        Me.Controls.Add(Me.panSteuerung)
        Me.Controls.Add(Me.panKopf)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmKundenpreiseAdresseSng"
        Me.Text = "Kundenpreis"
        Me.panSteuerung.ResumeLayout(False)
        Me.cmstKundenpreise.ResumeLayout(False)
        Me.panKundenpreise.ResumeLayout(False)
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
        Me.scMe__Preis.Panel1.ResumeLayout(False)
        Me.scMe__Preis.Panel1.PerformLayout()
        Me.scMe__Preis.Panel2.ResumeLayout(False)
        Me.scMe__Preis.Panel2.PerformLayout()
        CType(Me.scMe__Preis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scMe__Preis.ResumeLayout(False)
        Me.panQualID.ResumeLayout(False)
        Me.scQualID1__QualID2.Panel1.ResumeLayout(False)
        Me.scQualID1__QualID2.Panel1.PerformLayout()
        Me.scQualID1__QualID2.Panel2.ResumeLayout(False)
        Me.scQualID1__QualID2.Panel2.PerformLayout()
        CType(Me.scQualID1__QualID2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scQualID1__QualID2.ResumeLayout(False)
        Me.gbReferenzen.ResumeLayout(False)
        Me.gbReferenzen.PerformLayout()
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
    Friend WithEvents gbReferenzen As System.Windows.Forms.GroupBox
    Friend WithEvents tpBemerkung As System.Windows.Forms.TabPage
    Friend WithEvents gbPreise As System.Windows.Forms.GroupBox
    Friend WithEvents cbAdressennummer As System.Windows.Forms.ComboBox
    Friend WithEvents cbArtikelnummer As System.Windows.Forms.ComboBox
    Friend WithEvents lblAdressennummer As System.Windows.Forms.Label
    Friend WithEvents lblArtikelnummer As System.Windows.Forms.Label
    Friend WithEvents panQualID As System.Windows.Forms.Panel
    Friend WithEvents scQualID1__QualID2 As System.Windows.Forms.SplitContainer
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
    Friend WithEvents scMe__Preis As System.Windows.Forms.SplitContainer
    Friend WithEvents cbMe As System.Windows.Forms.ComboBox
    Friend WithEvents lblMe As System.Windows.Forms.Label
    Friend WithEvents nbKundenpreis As NumericBox.NumericBox
    Friend WithEvents lblKundenpreis As System.Windows.Forms.Label
    Friend WithEvents lblQualID1 As System.Windows.Forms.Label
    Friend WithEvents txbQualID2 As System.Windows.Forms.TextBox
    Friend WithEvents lblQualID2 As System.Windows.Forms.Label
    Friend WithEvents chbSperre As System.Windows.Forms.CheckBox
    Friend WithEvents cbQualID1 As System.Windows.Forms.ComboBox
    Friend WithEvents _10txbBemerkung As System.Windows.Forms.TextBox
End Class
