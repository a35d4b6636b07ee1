<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArtikelRabatteSng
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmArtikelRabatteSng))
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
        Me.tcArtikelRabatte = New System.Windows.Forms.TabControl()
        Me.tpArtikelrabatt = New System.Windows.Forms.TabPage()
        Me.gbPreise = New System.Windows.Forms.GroupBox()
        Me.chbSperre = New System.Windows.Forms.CheckBox()
        Me.scGueltigVon__GueltigBis = New System.Windows.Forms.SplitContainer()
        Me.dtpGueltigVon = New System.Windows.Forms.DateTimePicker()
        Me.dtxbGueltigVon = New ElroNix.DateTextbox()
        Me.lblGueltigVon = New System.Windows.Forms.Label()
        Me.dtpGueltigBis = New System.Windows.Forms.DateTimePicker()
        Me.dtxbGueltigBis = New ElroNix.DateTextbox()
        Me.lblGueltigBis = New System.Windows.Forms.Label()
        Me.scMenge__Me_Preis = New System.Windows.Forms.SplitContainer()
        Me.nbWertBis = New NumericBox.NumericBox()
        Me.lblWertBis = New System.Windows.Forms.Label()
        Me.scMe__Preis = New System.Windows.Forms.SplitContainer()
        Me.cbMe = New System.Windows.Forms.ComboBox()
        Me.lblMe = New System.Windows.Forms.Label()
        Me.nbArtikelRabatt = New NumericBox.NumericBox()
        Me.lblArtikelrabatt = New System.Windows.Forms.Label()
        Me.panQualID = New System.Windows.Forms.Panel()
        Me.scQualID1__QualID2 = New System.Windows.Forms.SplitContainer()
        Me.cbQualID1 = New System.Windows.Forms.ComboBox()
        Me.lblQualID1 = New System.Windows.Forms.Label()
        Me.txbQualID2 = New System.Windows.Forms.TextBox()
        Me.lblQualID2 = New System.Windows.Forms.Label()
        Me.tpBemerkung = New System.Windows.Forms.TabPage()
        Me.gbBemerkung = New System.Windows.Forms.GroupBox()
        Me._10txbBemerkung = New System.Windows.Forms.TextBox()
        Me.hpNotizen = New System.Windows.Forms.HelpProvider()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.panSteuerung.SuspendLayout()
        Me.cmstKundenpreise.SuspendLayout()
        Me.panKundenpreise.SuspendLayout()
        Me.tcArtikelRabatte.SuspendLayout()
        Me.tpArtikelrabatt.SuspendLayout()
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
        'panKundenpreise
        '
        Me.panKundenpreise.BackColor = System.Drawing.SystemColors.Control
        Me.panKundenpreise.Controls.Add(Me.tcArtikelRabatte)
        Me.panKundenpreise.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panKundenpreise.Location = New System.Drawing.Point(0, 44)
        Me.panKundenpreise.Name = "panKundenpreise"
        Me.panKundenpreise.Padding = New System.Windows.Forms.Padding(3)
        Me.panKundenpreise.Size = New System.Drawing.Size(377, 232)
        Me.panKundenpreise.TabIndex = 2
        '
        'tcArtikelRabatte
        '
        Me.tcArtikelRabatte.Controls.Add(Me.tpArtikelrabatt)
        Me.tcArtikelRabatte.Controls.Add(Me.tpBemerkung)
        Me.tcArtikelRabatte.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcArtikelRabatte.Location = New System.Drawing.Point(3, 3)
        Me.tcArtikelRabatte.Name = "tcArtikelRabatte"
        Me.tcArtikelRabatte.SelectedIndex = 0
        Me.tcArtikelRabatte.Size = New System.Drawing.Size(371, 226)
        Me.tcArtikelRabatte.TabIndex = 0
        '
        'tpArtikelrabatt
        '
        Me.tpArtikelrabatt.Controls.Add(Me.gbPreise)
        Me.tpArtikelrabatt.Location = New System.Drawing.Point(4, 22)
        Me.tpArtikelrabatt.Name = "tpArtikelrabatt"
        Me.tpArtikelrabatt.Padding = New System.Windows.Forms.Padding(3)
        Me.tpArtikelrabatt.Size = New System.Drawing.Size(363, 200)
        Me.tpArtikelrabatt.TabIndex = 0
        Me.tpArtikelrabatt.Text = "Artikelrabatt"
        Me.tpArtikelrabatt.UseVisualStyleBackColor = True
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
        Me.gbPreise.Text = "Artikelrabatt"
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
        Me.chbSperre.Text = "Artikelrabatt ge&sperrt"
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
        Me.dtpGueltigVon.Location = New System.Drawing.Point(151, 20)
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
        Me.dtxbGueltigVon.Size = New System.Drawing.Size(148, 20)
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
        Me.scMenge__Me_Preis.Panel1.Controls.Add(Me.nbWertBis)
        Me.scMenge__Me_Preis.Panel1.Controls.Add(Me.lblWertBis)
        '
        'scMenge__Me_Preis.Panel2
        '
        Me.scMenge__Me_Preis.Panel2.Controls.Add(Me.scMe__Preis)
        Me.scMenge__Me_Preis.Size = New System.Drawing.Size(351, 47)
        Me.scMenge__Me_Preis.SplitterDistance = 84
        Me.scMenge__Me_Preis.TabIndex = 4
        Me.scMenge__Me_Preis.TabStop = False
        '
        'nbWertBis
        '
        Me.nbWertBis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbWertBis.CalculateExact = False
        Me.nbWertBis.Decimale = 3
        Me.nbWertBis.ErrorColor = System.Drawing.Color.Empty
        Me.nbWertBis.ErrorMinMaxMsg = "Max.-Wert: 999999,999 Min.Wert: 0,000"
        Me.nbWertBis.ErrorMsg = "Eingabe fehlerhaft!"
        Me.nbWertBis.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbWertBis.ErrorMsgTitle = "NumericBox"
        Me.nbWertBis.ErrorNegativMsg = Nothing
        Me.nbWertBis.Location = New System.Drawing.Point(4, 21)
        Me.nbWertBis.MaximumValue = 999999.999R
        Me.nbWertBis.MinimumValue = 0R
        Me.nbWertBis.Name = "nbWertBis"
        Me.nbWertBis.NegativColor = System.Drawing.Color.Empty
        Me.nbWertBis.NegativValue = False
        Me.nbWertBis.NumValue = 0R
        Me.nbWertBis.Size = New System.Drawing.Size(75, 20)
        Me.nbWertBis.TabIndex = 3
        Me.nbWertBis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbWertBis.ToolTip = Nothing
        '
        'lblWertBis
        '
        Me.lblWertBis.AutoSize = True
        Me.lblWertBis.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWertBis.Location = New System.Drawing.Point(4, 4)
        Me.lblWertBis.Name = "lblWertBis"
        Me.lblWertBis.Size = New System.Drawing.Size(55, 13)
        Me.lblWertBis.TabIndex = 2
        Me.lblWertBis.Text = "&Menge bis"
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
        Me.scMe__Preis.Panel2.Controls.Add(Me.nbArtikelRabatt)
        Me.scMe__Preis.Panel2.Controls.Add(Me.lblArtikelrabatt)
        Me.scMe__Preis.Size = New System.Drawing.Size(263, 47)
        Me.scMe__Preis.SplitterDistance = 123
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
        Me.cbMe.Size = New System.Drawing.Size(118, 22)
        Me.cbMe.TabIndex = 11
        '
        'lblMe
        '
        Me.lblMe.AutoSize = True
        Me.lblMe.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblMe.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMe.Location = New System.Drawing.Point(6, 2)
        Me.lblMe.Name = "lblMe"
        Me.lblMe.Size = New System.Drawing.Size(76, 14)
        Me.lblMe.TabIndex = 10
        Me.lblMe.Text = "Mengen&einheit"
        '
        'nbArtikelRabatt
        '
        Me.nbArtikelRabatt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbArtikelRabatt.CalculateExact = False
        Me.nbArtikelRabatt.Decimale = 2
        Me.nbArtikelRabatt.ErrorColor = System.Drawing.Color.Empty
        Me.nbArtikelRabatt.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbArtikelRabatt.ErrorMsg = "Eingabe fehlerhaft"
        Me.nbArtikelRabatt.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbArtikelRabatt.ErrorMsgTitle = "NumericBox"
        Me.nbArtikelRabatt.ErrorNegativMsg = Nothing
        Me.nbArtikelRabatt.Location = New System.Drawing.Point(4, 20)
        Me.nbArtikelRabatt.MaximumValue = 0R
        Me.nbArtikelRabatt.MinimumValue = 0R
        Me.nbArtikelRabatt.Name = "nbArtikelRabatt"
        Me.nbArtikelRabatt.NegativColor = System.Drawing.Color.Empty
        Me.nbArtikelRabatt.NegativValue = False
        Me.nbArtikelRabatt.NumValue = 0R
        Me.nbArtikelRabatt.Size = New System.Drawing.Size(129, 20)
        Me.nbArtikelRabatt.TabIndex = 5
        Me.nbArtikelRabatt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbArtikelRabatt.ToolTip = Nothing
        '
        'lblArtikelrabatt
        '
        Me.lblArtikelrabatt.AutoSize = True
        Me.lblArtikelrabatt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArtikelrabatt.Location = New System.Drawing.Point(4, 3)
        Me.lblArtikelrabatt.Name = "lblArtikelrabatt"
        Me.lblArtikelrabatt.Size = New System.Drawing.Size(67, 13)
        Me.lblArtikelrabatt.TabIndex = 4
        Me.lblArtikelrabatt.Text = "Artikelrabatt"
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
        Me.scQualID1__QualID2.Panel2Collapsed = True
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
        Me.cbQualID1.Location = New System.Drawing.Point(4, 20)
        Me.cbQualID1.MaxLength = 10
        Me.cbQualID1.Name = "cbQualID1"
        Me.cbQualID1.Size = New System.Drawing.Size(344, 21)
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
        Me.txbQualID2.Location = New System.Drawing.Point(3, 20)
        Me.txbQualID2.MaxLength = 10
        Me.txbQualID2.Name = "txbQualID2"
        Me.txbQualID2.Size = New System.Drawing.Size(262, 22)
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
        'frmArtikelRabatteSng
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(377, 311)
        Me.Controls.Add(Me.panKundenpreise)
        Me.Controls.Add(Me.panSteuerung)
        Me.Controls.Add(Me.panKopf)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmArtikelRabatteSng"
        Me.Text = "Artikelrabatt"
        Me.panSteuerung.ResumeLayout(False)
        Me.cmstKundenpreise.ResumeLayout(False)
        Me.panKundenpreise.ResumeLayout(False)
        Me.tcArtikelRabatte.ResumeLayout(False)
        Me.tpArtikelrabatt.ResumeLayout(False)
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
    Friend WithEvents tcArtikelRabatte As System.Windows.Forms.TabControl
    Friend WithEvents tpArtikelrabatt As System.Windows.Forms.TabPage
    Friend WithEvents tpBemerkung As System.Windows.Forms.TabPage
    Friend WithEvents gbPreise As System.Windows.Forms.GroupBox
    Friend WithEvents panQualID As System.Windows.Forms.Panel
    Friend WithEvents scQualID1__QualID2 As System.Windows.Forms.SplitContainer
    Friend WithEvents gbBemerkung As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents scGueltigVon__GueltigBis As System.Windows.Forms.SplitContainer
    Friend WithEvents dtpGueltigVon As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtxbGueltigVon As ElroNix.DateTextbox
    Friend WithEvents lblGueltigVon As System.Windows.Forms.Label
    Friend WithEvents dtpGueltigBis As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtxbGueltigBis As ElroNix.DateTextbox
    Friend WithEvents lblGueltigBis As System.Windows.Forms.Label
    Friend WithEvents scMenge__Me_Preis As System.Windows.Forms.SplitContainer
    Friend WithEvents nbWertBis As NumericBox.NumericBox
    Friend WithEvents lblWertBis As System.Windows.Forms.Label
    Friend WithEvents scMe__Preis As System.Windows.Forms.SplitContainer
    Friend WithEvents cbMe As System.Windows.Forms.ComboBox
    Friend WithEvents lblMe As System.Windows.Forms.Label
    Friend WithEvents nbArtikelRabatt As NumericBox.NumericBox
    Friend WithEvents lblArtikelrabatt As System.Windows.Forms.Label
    Friend WithEvents lblQualID1 As System.Windows.Forms.Label
    Friend WithEvents txbQualID2 As System.Windows.Forms.TextBox
    Friend WithEvents lblQualID2 As System.Windows.Forms.Label
    Friend WithEvents chbSperre As System.Windows.Forms.CheckBox
    Friend WithEvents cbQualID1 As System.Windows.Forms.ComboBox
    Friend WithEvents _10txbBemerkung As System.Windows.Forms.TextBox

End Class
