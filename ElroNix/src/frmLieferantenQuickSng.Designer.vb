<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLieferantenQuickSng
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
		Me.tcAlternativAdressen = New System.Windows.Forms.TabControl()
		Me.tpAdresse = New System.Windows.Forms.TabPage()
		Me.scKopf__Links_Rechts = New System.Windows.Forms.SplitContainer()
		Me.scKopf__AdrNr_MatchCode = New System.Windows.Forms.SplitContainer()
		Me.gbAdressennummer = New System.Windows.Forms.GroupBox()
		Me._01txbAdressennummer = New System.Windows.Forms.TextBox()
		Me.gbMatchCode = New System.Windows.Forms.GroupBox()
		Me._01txbMatchCode = New System.Windows.Forms.TextBox()
		Me.gbKlassifikation = New System.Windows.Forms.GroupBox()
		Me.gbTyp = New System.Windows.Forms.GroupBox()
		Me.rbFirma = New System.Windows.Forms.RadioButton()
		Me.rbPrivat = New System.Windows.Forms.RadioButton()
		Me.gbAnredeGruss = New System.Windows.Forms.GroupBox()
		Me.cbBriefgruss = New System.Windows.Forms.ComboBox()
		Me.lblBriefgruss = New System.Windows.Forms.Label()
		Me.cbBriefanrede = New System.Windows.Forms.ComboBox()
		Me.lblBriefanrede = New System.Windows.Forms.Label()
		Me.gbAdresse = New System.Windows.Forms.GroupBox()
		Me._05cbLand = New System.Windows.Forms.ComboBox()
		Me.lblLand = New System.Windows.Forms.Label()
		Me.scPlzOrt = New System.Windows.Forms.SplitContainer()
		Me.cbPFPostleitzahl = New System.Windows.Forms.ComboBox()
		Me.lblPFPostleitzahl = New System.Windows.Forms.Label()
		Me.cbPostleitzahl = New System.Windows.Forms.ComboBox()
		Me.lblPlz = New System.Windows.Forms.Label()
		Me.chbPFPrivileg = New System.Windows.Forms.CheckBox()
		Me.txbPostfach = New System.Windows.Forms.TextBox()
		Me.lblPostfach = New System.Windows.Forms.Label()
		Me.cbOrt = New System.Windows.Forms.ComboBox()
		Me.lblOrt = New System.Windows.Forms.Label()
		Me.txbStrasse = New System.Windows.Forms.TextBox()
		Me.lblStrasse = New System.Windows.Forms.Label()
		Me.txbAdressenzusatz = New System.Windows.Forms.TextBox()
		Me.lblAdressenzusatz = New System.Windows.Forms.Label()
		Me.txbName2 = New System.Windows.Forms.TextBox()
		Me.lblName2 = New System.Windows.Forms.Label()
		Me.txbName = New System.Windows.Forms.TextBox()
		Me.lblName = New System.Windows.Forms.Label()
		Me.scAnrede__BB = New System.Windows.Forms.SplitContainer()
		Me.cbAnrede = New System.Windows.Forms.ComboBox()
		Me.lblAnrede = New System.Windows.Forms.Label()
		Me.scBB__Titel = New System.Windows.Forms.SplitContainer()
		Me.cbBB = New System.Windows.Forms.ComboBox()
		Me.lblBB = New System.Windows.Forms.Label()
		Me.cbTitel = New System.Windows.Forms.ComboBox()
		Me.lblTitel = New System.Windows.Forms.Label()
		Me.tpKommunikation = New System.Windows.Forms.TabPage()
		Me.gbKommunikation = New System.Windows.Forms.GroupBox()
		Me.txbeMailAdresse = New System.Windows.Forms.TextBox()
		Me.lbleMailAdresse = New System.Windows.Forms.Label()
		Me.txbMobilTelefon = New System.Windows.Forms.TextBox()
		Me.lblMobilTelefon = New System.Windows.Forms.Label()
		Me.txbFax = New System.Windows.Forms.TextBox()
		Me.lblFax = New System.Windows.Forms.Label()
		Me.txbTelefon = New System.Windows.Forms.TextBox()
		Me.lblTelefon = New System.Windows.Forms.Label()
		Me.tpBemerkung = New System.Windows.Forms.TabPage()
		Me.gbBemerkung = New System.Windows.Forms.GroupBox()
		Me._10txbBemerkung = New System.Windows.Forms.TextBox()
		Me.hpNotizen = New System.Windows.Forms.HelpProvider()
		Me.panSteuerung.SuspendLayout()
		Me.cmstVerweise.SuspendLayout()
		Me.panNotiz.SuspendLayout()
		Me.tcAlternativAdressen.SuspendLayout()
		Me.tpAdresse.SuspendLayout()
		CType(Me.scKopf__Links_Rechts, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.scKopf__Links_Rechts.Panel1.SuspendLayout()
		Me.scKopf__Links_Rechts.Panel2.SuspendLayout()
		Me.scKopf__Links_Rechts.SuspendLayout()
		CType(Me.scKopf__AdrNr_MatchCode, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.scKopf__AdrNr_MatchCode.Panel1.SuspendLayout()
		Me.scKopf__AdrNr_MatchCode.Panel2.SuspendLayout()
		Me.scKopf__AdrNr_MatchCode.SuspendLayout()
		Me.gbAdressennummer.SuspendLayout()
		Me.gbMatchCode.SuspendLayout()
		Me.gbKlassifikation.SuspendLayout()
		Me.gbTyp.SuspendLayout()
		Me.gbAnredeGruss.SuspendLayout()
		Me.gbAdresse.SuspendLayout()
		CType(Me.scPlzOrt, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.scPlzOrt.Panel1.SuspendLayout()
		Me.scPlzOrt.Panel2.SuspendLayout()
		Me.scPlzOrt.SuspendLayout()
		CType(Me.scAnrede__BB, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.scAnrede__BB.Panel1.SuspendLayout()
		Me.scAnrede__BB.Panel2.SuspendLayout()
		Me.scAnrede__BB.SuspendLayout()
		CType(Me.scBB__Titel, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.scBB__Titel.Panel1.SuspendLayout()
		Me.scBB__Titel.Panel2.SuspendLayout()
		Me.scBB__Titel.SuspendLayout()
		Me.tpKommunikation.SuspendLayout()
		Me.gbKommunikation.SuspendLayout()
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
		Me.panKopf.Size = New System.Drawing.Size(539, 44)
		Me.panKopf.TabIndex = 0
		Me.panKopf.Visible = False
		'
		'panSteuerung
		'
		Me.panSteuerung.BackColor = System.Drawing.Color.LightSteelBlue
		Me.panSteuerung.Controls.Add(Me.btnAbbrechen)
		Me.panSteuerung.Controls.Add(Me.btnOK)
		Me.panSteuerung.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.panSteuerung.Location = New System.Drawing.Point(0, 607)
		Me.panSteuerung.Name = "panSteuerung"
		Me.panSteuerung.Size = New System.Drawing.Size(539, 33)
		Me.panSteuerung.TabIndex = 3
		'
		'btnAbbrechen
		'
		Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnAbbrechen.Location = New System.Drawing.Point(367, 5)
		Me.btnAbbrechen.Name = "btnAbbrechen"
		Me.btnAbbrechen.Size = New System.Drawing.Size(80, 24)
		Me.btnAbbrechen.TabIndex = 0
		Me.btnAbbrechen.Text = "Ab&brechen"
		Me.btnAbbrechen.UseVisualStyleBackColor = True
		'
		'btnOK
		'
		Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnOK.Location = New System.Drawing.Point(451, 5)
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
		Me.panNotiz.Controls.Add(Me.tcAlternativAdressen)
		Me.panNotiz.Dock = System.Windows.Forms.DockStyle.Fill
		Me.panNotiz.Location = New System.Drawing.Point(0, 44)
		Me.panNotiz.Name = "panNotiz"
		Me.panNotiz.Padding = New System.Windows.Forms.Padding(3)
		Me.panNotiz.Size = New System.Drawing.Size(539, 563)
		Me.panNotiz.TabIndex = 2
		'
		'tcAlternativAdressen
		'
		Me.tcAlternativAdressen.Controls.Add(Me.tpAdresse)
		Me.tcAlternativAdressen.Controls.Add(Me.tpKommunikation)
		Me.tcAlternativAdressen.Controls.Add(Me.tpBemerkung)
		Me.tcAlternativAdressen.Dock = System.Windows.Forms.DockStyle.Fill
		Me.tcAlternativAdressen.Location = New System.Drawing.Point(3, 3)
		Me.tcAlternativAdressen.Name = "tcAlternativAdressen"
		Me.tcAlternativAdressen.SelectedIndex = 0
		Me.tcAlternativAdressen.Size = New System.Drawing.Size(533, 557)
		Me.tcAlternativAdressen.TabIndex = 0
		'
		'tpAdresse
		'
		Me.tpAdresse.Controls.Add(Me.scKopf__Links_Rechts)
		Me.tpAdresse.Controls.Add(Me.gbAnredeGruss)
		Me.tpAdresse.Controls.Add(Me.gbAdresse)
		Me.tpAdresse.Location = New System.Drawing.Point(4, 22)
		Me.tpAdresse.Name = "tpAdresse"
		Me.tpAdresse.Padding = New System.Windows.Forms.Padding(3)
		Me.tpAdresse.Size = New System.Drawing.Size(525, 531)
		Me.tpAdresse.TabIndex = 0
		Me.tpAdresse.Text = "Adresse"
		Me.tpAdresse.UseVisualStyleBackColor = True
		'
		'scKopf__Links_Rechts
		'
		Me.scKopf__Links_Rechts.Dock = System.Windows.Forms.DockStyle.Top
		Me.scKopf__Links_Rechts.Location = New System.Drawing.Point(3, 3)
		Me.scKopf__Links_Rechts.Name = "scKopf__Links_Rechts"
		'
		'scKopf__Links_Rechts.Panel1
		'
		Me.scKopf__Links_Rechts.Panel1.Controls.Add(Me.scKopf__AdrNr_MatchCode)
		'
		'scKopf__Links_Rechts.Panel2
		'
		Me.scKopf__Links_Rechts.Panel2.Controls.Add(Me.gbKlassifikation)
		Me.scKopf__Links_Rechts.Panel2MinSize = 140
		Me.hpNotizen.SetShowHelp(Me.scKopf__Links_Rechts, True)
		Me.scKopf__Links_Rechts.Size = New System.Drawing.Size(519, 57)
		Me.scKopf__Links_Rechts.SplitterDistance = 352
		Me.scKopf__Links_Rechts.TabIndex = 31
		'
		'scKopf__AdrNr_MatchCode
		'
		Me.scKopf__AdrNr_MatchCode.Dock = System.Windows.Forms.DockStyle.Fill
		Me.scKopf__AdrNr_MatchCode.Location = New System.Drawing.Point(0, 0)
		Me.scKopf__AdrNr_MatchCode.Name = "scKopf__AdrNr_MatchCode"
		'
		'scKopf__AdrNr_MatchCode.Panel1
		'
		Me.scKopf__AdrNr_MatchCode.Panel1.Controls.Add(Me.gbAdressennummer)
		'
		'scKopf__AdrNr_MatchCode.Panel2
		'
		Me.scKopf__AdrNr_MatchCode.Panel2.Controls.Add(Me.gbMatchCode)
		Me.scKopf__AdrNr_MatchCode.Size = New System.Drawing.Size(352, 57)
		Me.scKopf__AdrNr_MatchCode.SplitterDistance = 169
		Me.scKopf__AdrNr_MatchCode.TabIndex = 0
		'
		'gbAdressennummer
		'
		Me.gbAdressennummer.Controls.Add(Me._01txbAdressennummer)
		Me.gbAdressennummer.Dock = System.Windows.Forms.DockStyle.Fill
		Me.gbAdressennummer.Location = New System.Drawing.Point(0, 0)
		Me.gbAdressennummer.Name = "gbAdressennummer"
		Me.gbAdressennummer.Size = New System.Drawing.Size(169, 57)
		Me.gbAdressennummer.TabIndex = 0
		Me.gbAdressennummer.TabStop = False
		Me.gbAdressennummer.Text = "Lieferantennummer"
		'
		'_01txbAdressennummer
		'
		Me._01txbAdressennummer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me._01txbAdressennummer.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._01txbAdressennummer.Location = New System.Drawing.Point(5, 20)
		Me._01txbAdressennummer.Name = "_01txbAdressennummer"
		Me._01txbAdressennummer.Size = New System.Drawing.Size(159, 26)
		Me._01txbAdressennummer.TabIndex = 0
		'
		'gbMatchCode
		'
		Me.gbMatchCode.Controls.Add(Me._01txbMatchCode)
		Me.gbMatchCode.Dock = System.Windows.Forms.DockStyle.Fill
		Me.gbMatchCode.Location = New System.Drawing.Point(0, 0)
		Me.gbMatchCode.Name = "gbMatchCode"
		Me.gbMatchCode.Size = New System.Drawing.Size(179, 57)
		Me.gbMatchCode.TabIndex = 0
		Me.gbMatchCode.TabStop = False
		Me.gbMatchCode.Text = "MatchCode"
		'
		'_01txbMatchCode
		'
		Me._01txbMatchCode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me._01txbMatchCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._01txbMatchCode.Location = New System.Drawing.Point(5, 20)
		Me._01txbMatchCode.Name = "_01txbMatchCode"
		Me._01txbMatchCode.Size = New System.Drawing.Size(166, 26)
		Me._01txbMatchCode.TabIndex = 0
		'
		'gbKlassifikation
		'
		Me.gbKlassifikation.Controls.Add(Me.gbTyp)
		Me.gbKlassifikation.Dock = System.Windows.Forms.DockStyle.Fill
		Me.gbKlassifikation.Location = New System.Drawing.Point(0, 0)
		Me.gbKlassifikation.Name = "gbKlassifikation"
		Me.gbKlassifikation.Padding = New System.Windows.Forms.Padding(5, 0, 5, 5)
		Me.gbKlassifikation.Size = New System.Drawing.Size(163, 57)
		Me.gbKlassifikation.TabIndex = 30
		Me.gbKlassifikation.TabStop = False
		Me.gbKlassifikation.Text = "Klassifikation"
		'
		'gbTyp
		'
		Me.gbTyp.Controls.Add(Me.rbFirma)
		Me.gbTyp.Controls.Add(Me.rbPrivat)
		Me.gbTyp.Dock = System.Windows.Forms.DockStyle.Fill
		Me.gbTyp.Location = New System.Drawing.Point(5, 13)
		Me.gbTyp.Name = "gbTyp"
		Me.gbTyp.Size = New System.Drawing.Size(153, 39)
		Me.gbTyp.TabIndex = 0
		Me.gbTyp.TabStop = False
		Me.gbTyp.Text = "Typ"
		'
		'rbFirma
		'
		Me.rbFirma.AutoSize = True
		Me.rbFirma.Location = New System.Drawing.Point(72, 19)
		Me.rbFirma.Name = "rbFirma"
		Me.rbFirma.Size = New System.Drawing.Size(50, 17)
		Me.rbFirma.TabIndex = 1
		Me.rbFirma.Text = "Firma"
		Me.rbFirma.UseVisualStyleBackColor = True
		'
		'rbPrivat
		'
		Me.rbPrivat.AutoSize = True
		Me.rbPrivat.Checked = True
		Me.rbPrivat.Location = New System.Drawing.Point(13, 19)
		Me.rbPrivat.Name = "rbPrivat"
		Me.rbPrivat.Size = New System.Drawing.Size(52, 17)
		Me.rbPrivat.TabIndex = 0
		Me.rbPrivat.TabStop = True
		Me.rbPrivat.Text = "Privat"
		Me.rbPrivat.UseVisualStyleBackColor = True
		'
		'gbAnredeGruss
		'
		Me.gbAnredeGruss.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.gbAnredeGruss.Controls.Add(Me.cbBriefgruss)
		Me.gbAnredeGruss.Controls.Add(Me.lblBriefgruss)
		Me.gbAnredeGruss.Controls.Add(Me.cbBriefanrede)
		Me.gbAnredeGruss.Controls.Add(Me.lblBriefanrede)
		Me.gbAnredeGruss.Location = New System.Drawing.Point(5, 429)
		Me.gbAnredeGruss.Name = "gbAnredeGruss"
		Me.gbAnredeGruss.Size = New System.Drawing.Size(516, 117)
		Me.gbAnredeGruss.TabIndex = 29
		Me.gbAnredeGruss.TabStop = False
		Me.gbAnredeGruss.Text = "Brief mit Anrede und Gruß"
		'
		'cbBriefgruss
		'
		Me.cbBriefgruss.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cbBriefgruss.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
		Me.cbBriefgruss.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.cbBriefgruss.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbBriefgruss.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbBriefgruss.FormattingEnabled = True
		Me.cbBriefgruss.Location = New System.Drawing.Point(7, 72)
		Me.cbBriefgruss.Name = "cbBriefgruss"
		Me.cbBriefgruss.Size = New System.Drawing.Size(500, 24)
		Me.cbBriefgruss.TabIndex = 12
		'
		'lblBriefgruss
		'
		Me.lblBriefgruss.AutoSize = True
		Me.lblBriefgruss.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblBriefgruss.Location = New System.Drawing.Point(8, 57)
		Me.lblBriefgruss.Name = "lblBriefgruss"
		Me.lblBriefgruss.Size = New System.Drawing.Size(51, 13)
		Me.lblBriefgruss.TabIndex = 11
		Me.lblBriefgruss.Text = "Briefgruß"
		'
		'cbBriefanrede
		'
		Me.cbBriefanrede.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cbBriefanrede.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
		Me.cbBriefanrede.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.cbBriefanrede.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbBriefanrede.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbBriefanrede.FormattingEnabled = True
		Me.cbBriefanrede.Location = New System.Drawing.Point(7, 32)
		Me.cbBriefanrede.Name = "cbBriefanrede"
		Me.cbBriefanrede.Size = New System.Drawing.Size(500, 24)
		Me.cbBriefanrede.TabIndex = 9
		'
		'lblBriefanrede
		'
		Me.lblBriefanrede.AutoSize = True
		Me.lblBriefanrede.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblBriefanrede.Location = New System.Drawing.Point(8, 17)
		Me.lblBriefanrede.Name = "lblBriefanrede"
		Me.lblBriefanrede.Size = New System.Drawing.Size(63, 13)
		Me.lblBriefanrede.TabIndex = 8
		Me.lblBriefanrede.Text = "Briefanrede"
		'
		'gbAdresse
		'
		Me.gbAdresse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.gbAdresse.Controls.Add(Me._05cbLand)
		Me.gbAdresse.Controls.Add(Me.lblLand)
		Me.gbAdresse.Controls.Add(Me.scPlzOrt)
		Me.gbAdresse.Controls.Add(Me.txbStrasse)
		Me.gbAdresse.Controls.Add(Me.lblStrasse)
		Me.gbAdresse.Controls.Add(Me.txbAdressenzusatz)
		Me.gbAdresse.Controls.Add(Me.lblAdressenzusatz)
		Me.gbAdresse.Controls.Add(Me.txbName2)
		Me.gbAdresse.Controls.Add(Me.lblName2)
		Me.gbAdresse.Controls.Add(Me.txbName)
		Me.gbAdresse.Controls.Add(Me.lblName)
		Me.gbAdresse.Controls.Add(Me.scAnrede__BB)
		Me.gbAdresse.Location = New System.Drawing.Point(4, 66)
		Me.gbAdresse.Name = "gbAdresse"
		Me.gbAdresse.Size = New System.Drawing.Size(516, 355)
		Me.gbAdresse.TabIndex = 0
		Me.gbAdresse.TabStop = False
		Me.gbAdresse.Text = "Adresse"
		'
		'_05cbLand
		'
		Me._05cbLand.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me._05cbLand.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
		Me._05cbLand.DropDownWidth = 150
		Me._05cbLand.Enabled = False
		Me._05cbLand.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._05cbLand.FormattingEnabled = True
		Me._05cbLand.Location = New System.Drawing.Point(8, 327)
		Me._05cbLand.Name = "_05cbLand"
		Me._05cbLand.Size = New System.Drawing.Size(500, 24)
		Me._05cbLand.TabIndex = 28
		Me._05cbLand.TabStop = False
		'
		'lblLand
		'
		Me.lblLand.AutoSize = True
		Me.lblLand.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLand.Location = New System.Drawing.Point(9, 309)
		Me.lblLand.Name = "lblLand"
		Me.lblLand.Size = New System.Drawing.Size(30, 13)
		Me.lblLand.TabIndex = 27
		Me.lblLand.Text = "&Land"
		'
		'scPlzOrt
		'
		Me.scPlzOrt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.scPlzOrt.Location = New System.Drawing.Point(3, 221)
		Me.scPlzOrt.Name = "scPlzOrt"
		'
		'scPlzOrt.Panel1
		'
		Me.scPlzOrt.Panel1.Controls.Add(Me.cbPFPostleitzahl)
		Me.scPlzOrt.Panel1.Controls.Add(Me.lblPFPostleitzahl)
		Me.scPlzOrt.Panel1.Controls.Add(Me.cbPostleitzahl)
		Me.scPlzOrt.Panel1.Controls.Add(Me.lblPlz)
		'
		'scPlzOrt.Panel2
		'
		Me.scPlzOrt.Panel2.Controls.Add(Me.chbPFPrivileg)
		Me.scPlzOrt.Panel2.Controls.Add(Me.txbPostfach)
		Me.scPlzOrt.Panel2.Controls.Add(Me.lblPostfach)
		Me.scPlzOrt.Panel2.Controls.Add(Me.cbOrt)
		Me.scPlzOrt.Panel2.Controls.Add(Me.lblOrt)
		Me.scPlzOrt.Size = New System.Drawing.Size(508, 85)
		Me.scPlzOrt.SplitterDistance = 232
		Me.scPlzOrt.TabIndex = 26
		Me.scPlzOrt.TabStop = False
		'
		'cbPFPostleitzahl
		'
		Me.cbPFPostleitzahl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cbPFPostleitzahl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbPFPostleitzahl.DropDownWidth = 191
		Me.cbPFPostleitzahl.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbPFPostleitzahl.FormattingEnabled = True
		Me.cbPFPostleitzahl.Location = New System.Drawing.Point(5, 60)
		Me.cbPFPostleitzahl.Name = "cbPFPostleitzahl"
		Me.cbPFPostleitzahl.Size = New System.Drawing.Size(224, 24)
		Me.cbPFPostleitzahl.TabIndex = 9
		Me.cbPFPostleitzahl.TabStop = False
		'
		'lblPFPostleitzahl
		'
		Me.lblPFPostleitzahl.AutoSize = True
		Me.lblPFPostleitzahl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPFPostleitzahl.Location = New System.Drawing.Point(6, 44)
		Me.lblPFPostleitzahl.Name = "lblPFPostleitzahl"
		Me.lblPFPostleitzahl.Size = New System.Drawing.Size(35, 13)
		Me.lblPFPostleitzahl.TabIndex = 8
		Me.lblPFPostleitzahl.Text = "PF Pl&z"
		'
		'cbPostleitzahl
		'
		Me.cbPostleitzahl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cbPostleitzahl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbPostleitzahl.DropDownWidth = 150
		Me.cbPostleitzahl.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbPostleitzahl.FormattingEnabled = True
		Me.cbPostleitzahl.Location = New System.Drawing.Point(5, 17)
		Me.cbPostleitzahl.Name = "cbPostleitzahl"
		Me.cbPostleitzahl.Size = New System.Drawing.Size(224, 24)
		Me.cbPostleitzahl.TabIndex = 6
		'
		'lblPlz
		'
		Me.lblPlz.AutoSize = True
		Me.lblPlz.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPlz.Location = New System.Drawing.Point(5, 2)
		Me.lblPlz.Name = "lblPlz"
		Me.lblPlz.Size = New System.Drawing.Size(20, 13)
		Me.lblPlz.TabIndex = 5
		Me.lblPlz.Text = "&Plz"
		'
		'chbPFPrivileg
		'
		Me.chbPFPrivileg.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.chbPFPrivileg.AutoSize = True
		Me.chbPFPrivileg.BackColor = System.Drawing.Color.Transparent
		Me.chbPFPrivileg.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.chbPFPrivileg.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chbPFPrivileg.Location = New System.Drawing.Point(160, 47)
		Me.chbPFPrivileg.Name = "chbPFPrivileg"
		Me.chbPFPrivileg.Size = New System.Drawing.Size(78, 31)
		Me.chbPFPrivileg.TabIndex = 19
		Me.chbPFPrivileg.TabStop = False
		Me.chbPFPrivileg.Text = "Postf.-Privile&g"
		Me.chbPFPrivileg.UseVisualStyleBackColor = False
		'
		'txbPostfach
		'
		Me.txbPostfach.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txbPostfach.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txbPostfach.Location = New System.Drawing.Point(4, 62)
		Me.txbPostfach.MaxLength = 10
		Me.txbPostfach.Name = "txbPostfach"
		Me.txbPostfach.Size = New System.Drawing.Size(150, 22)
		Me.txbPostfach.TabIndex = 18
		'
		'lblPostfach
		'
		Me.lblPostfach.AutoSize = True
		Me.lblPostfach.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPostfach.Location = New System.Drawing.Point(5, 46)
		Me.lblPostfach.Name = "lblPostfach"
		Me.lblPostfach.Size = New System.Drawing.Size(49, 13)
		Me.lblPostfach.TabIndex = 8
		Me.lblPostfach.Text = "Pos&tfach"
		'
		'cbOrt
		'
		Me.cbOrt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cbOrt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
		Me.cbOrt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.cbOrt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbOrt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbOrt.FormattingEnabled = True
		Me.cbOrt.Location = New System.Drawing.Point(4, 17)
		Me.cbOrt.Name = "cbOrt"
		Me.cbOrt.Size = New System.Drawing.Size(265, 24)
		Me.cbOrt.TabIndex = 6
		'
		'lblOrt
		'
		Me.lblOrt.AutoSize = True
		Me.lblOrt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOrt.Location = New System.Drawing.Point(5, 2)
		Me.lblOrt.Name = "lblOrt"
		Me.lblOrt.Size = New System.Drawing.Size(23, 13)
		Me.lblOrt.TabIndex = 5
		Me.lblOrt.Text = "&Ort"
		'
		'txbStrasse
		'
		Me.txbStrasse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txbStrasse.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txbStrasse.Location = New System.Drawing.Point(7, 198)
		Me.txbStrasse.MaxLength = 50
		Me.txbStrasse.Name = "txbStrasse"
		Me.txbStrasse.Size = New System.Drawing.Size(501, 22)
		Me.txbStrasse.TabIndex = 25
		'
		'lblStrasse
		'
		Me.lblStrasse.AutoSize = True
		Me.lblStrasse.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblStrasse.Location = New System.Drawing.Point(8, 182)
		Me.lblStrasse.Name = "lblStrasse"
		Me.lblStrasse.Size = New System.Drawing.Size(88, 13)
		Me.lblStrasse.TabIndex = 24
		Me.lblStrasse.Text = "Stra&ße - HausNr."
		'
		'txbAdressenzusatz
		'
		Me.txbAdressenzusatz.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txbAdressenzusatz.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txbAdressenzusatz.Location = New System.Drawing.Point(7, 156)
		Me.txbAdressenzusatz.MaxLength = 50
		Me.txbAdressenzusatz.Name = "txbAdressenzusatz"
		Me.txbAdressenzusatz.Size = New System.Drawing.Size(501, 22)
		Me.txbAdressenzusatz.TabIndex = 23
		'
		'lblAdressenzusatz
		'
		Me.lblAdressenzusatz.AutoSize = True
		Me.lblAdressenzusatz.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblAdressenzusatz.Location = New System.Drawing.Point(8, 140)
		Me.lblAdressenzusatz.Name = "lblAdressenzusatz"
		Me.lblAdressenzusatz.Size = New System.Drawing.Size(39, 13)
		Me.lblAdressenzusatz.TabIndex = 22
		Me.lblAdressenzusatz.Text = "&Zusatz"
		'
		'txbName2
		'
		Me.txbName2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txbName2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txbName2.Location = New System.Drawing.Point(7, 114)
		Me.txbName2.MaxLength = 50
		Me.txbName2.Name = "txbName2"
		Me.txbName2.Size = New System.Drawing.Size(501, 22)
		Me.txbName2.TabIndex = 21
		'
		'lblName2
		'
		Me.lblName2.AutoSize = True
		Me.lblName2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblName2.ForeColor = System.Drawing.Color.Black
		Me.lblName2.Location = New System.Drawing.Point(8, 98)
		Me.lblName2.Name = "lblName2"
		Me.lblName2.Size = New System.Drawing.Size(49, 13)
		Me.lblName2.TabIndex = 20
		Me.lblName2.Text = "&Vorname"
		'
		'txbName
		'
		Me.txbName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txbName.BackColor = System.Drawing.SystemColors.Window
		Me.txbName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txbName.HideSelection = False
		Me.txbName.Location = New System.Drawing.Point(7, 72)
		Me.txbName.Margin = New System.Windows.Forms.Padding(0)
		Me.txbName.MaxLength = 50
		Me.txbName.Name = "txbName"
		Me.txbName.Size = New System.Drawing.Size(501, 22)
		Me.txbName.TabIndex = 19
		'
		'lblName
		'
		Me.lblName.AutoSize = True
		Me.lblName.BackColor = System.Drawing.Color.Transparent
		Me.lblName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblName.Location = New System.Drawing.Point(7, 58)
		Me.lblName.Margin = New System.Windows.Forms.Padding(0)
		Me.lblName.Name = "lblName"
		Me.lblName.Size = New System.Drawing.Size(57, 13)
		Me.lblName.TabIndex = 18
		Me.lblName.Text = "&Nachname"
		'
		'scAnrede__BB
		'
		Me.scAnrede__BB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.scAnrede__BB.Location = New System.Drawing.Point(3, 11)
		Me.scAnrede__BB.Name = "scAnrede__BB"
		'
		'scAnrede__BB.Panel1
		'
		Me.scAnrede__BB.Panel1.Controls.Add(Me.cbAnrede)
		Me.scAnrede__BB.Panel1.Controls.Add(Me.lblAnrede)
		'
		'scAnrede__BB.Panel2
		'
		Me.scAnrede__BB.Panel2.Controls.Add(Me.scBB__Titel)
		Me.scAnrede__BB.Size = New System.Drawing.Size(509, 46)
		Me.scAnrede__BB.SplitterDistance = 147
		Me.scAnrede__BB.TabIndex = 6
		'
		'cbAnrede
		'
		Me.cbAnrede.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cbAnrede.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.cbAnrede.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbAnrede.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbAnrede.FormattingEnabled = True
		Me.cbAnrede.Location = New System.Drawing.Point(3, 18)
		Me.cbAnrede.Name = "cbAnrede"
		Me.cbAnrede.Size = New System.Drawing.Size(141, 24)
		Me.cbAnrede.TabIndex = 4
		'
		'lblAnrede
		'
		Me.lblAnrede.AutoSize = True
		Me.lblAnrede.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblAnrede.Location = New System.Drawing.Point(4, 3)
		Me.lblAnrede.Name = "lblAnrede"
		Me.lblAnrede.Size = New System.Drawing.Size(42, 13)
		Me.lblAnrede.TabIndex = 3
		Me.lblAnrede.Text = "An&rede"
		'
		'scBB__Titel
		'
		Me.scBB__Titel.Dock = System.Windows.Forms.DockStyle.Fill
		Me.scBB__Titel.Location = New System.Drawing.Point(0, 0)
		Me.scBB__Titel.Name = "scBB__Titel"
		'
		'scBB__Titel.Panel1
		'
		Me.scBB__Titel.Panel1.Controls.Add(Me.cbBB)
		Me.scBB__Titel.Panel1.Controls.Add(Me.lblBB)
		'
		'scBB__Titel.Panel2
		'
		Me.scBB__Titel.Panel2.Controls.Add(Me.cbTitel)
		Me.scBB__Titel.Panel2.Controls.Add(Me.lblTitel)
		Me.scBB__Titel.Size = New System.Drawing.Size(358, 46)
		Me.scBB__Titel.SplitterDistance = 172
		Me.scBB__Titel.TabIndex = 0
		'
		'cbBB
		'
		Me.cbBB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cbBB.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.cbBB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbBB.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbBB.FormattingEnabled = True
		Me.cbBB.Location = New System.Drawing.Point(2, 18)
		Me.cbBB.Name = "cbBB"
		Me.cbBB.Size = New System.Drawing.Size(167, 24)
		Me.cbBB.TabIndex = 7
		'
		'lblBB
		'
		Me.lblBB.AutoSize = True
		Me.lblBB.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblBB.Location = New System.Drawing.Point(4, 3)
		Me.lblBB.Name = "lblBB"
		Me.lblBB.Size = New System.Drawing.Size(98, 13)
		Me.lblBB.TabIndex = 6
		Me.lblBB.Text = "Berufsbezeichnung"
		'
		'cbTitel
		'
		Me.cbTitel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cbTitel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbTitel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbTitel.FormattingEnabled = True
		Me.cbTitel.Location = New System.Drawing.Point(3, 18)
		Me.cbTitel.Name = "cbTitel"
		Me.cbTitel.Size = New System.Drawing.Size(175, 24)
		Me.cbTitel.TabIndex = 6
		'
		'lblTitel
		'
		Me.lblTitel.AutoSize = True
		Me.lblTitel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTitel.Location = New System.Drawing.Point(5, 3)
		Me.lblTitel.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
		Me.lblTitel.Name = "lblTitel"
		Me.lblTitel.Size = New System.Drawing.Size(27, 13)
		Me.lblTitel.TabIndex = 5
		Me.lblTitel.Text = "T&itel"
		'
		'tpKommunikation
		'
		Me.tpKommunikation.Controls.Add(Me.gbKommunikation)
		Me.tpKommunikation.Location = New System.Drawing.Point(4, 22)
		Me.tpKommunikation.Name = "tpKommunikation"
		Me.tpKommunikation.Size = New System.Drawing.Size(525, 531)
		Me.tpKommunikation.TabIndex = 2
		Me.tpKommunikation.Text = "Kommunikation"
		Me.tpKommunikation.UseVisualStyleBackColor = True
		'
		'gbKommunikation
		'
		Me.gbKommunikation.Controls.Add(Me.txbeMailAdresse)
		Me.gbKommunikation.Controls.Add(Me.lbleMailAdresse)
		Me.gbKommunikation.Controls.Add(Me.txbMobilTelefon)
		Me.gbKommunikation.Controls.Add(Me.lblMobilTelefon)
		Me.gbKommunikation.Controls.Add(Me.txbFax)
		Me.gbKommunikation.Controls.Add(Me.lblFax)
		Me.gbKommunikation.Controls.Add(Me.txbTelefon)
		Me.gbKommunikation.Controls.Add(Me.lblTelefon)
		Me.gbKommunikation.Dock = System.Windows.Forms.DockStyle.Fill
		Me.gbKommunikation.Location = New System.Drawing.Point(0, 0)
		Me.gbKommunikation.Name = "gbKommunikation"
		Me.gbKommunikation.Size = New System.Drawing.Size(525, 531)
		Me.gbKommunikation.TabIndex = 0
		Me.gbKommunikation.TabStop = False
		Me.gbKommunikation.Text = "Kommunikation"
		'
		'txbeMailAdresse
		'
		Me.txbeMailAdresse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txbeMailAdresse.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txbeMailAdresse.Location = New System.Drawing.Point(7, 158)
		Me.txbeMailAdresse.MaxLength = 50
		Me.txbeMailAdresse.Name = "txbeMailAdresse"
		Me.txbeMailAdresse.Size = New System.Drawing.Size(512, 22)
		Me.txbeMailAdresse.TabIndex = 33
		'
		'lbleMailAdresse
		'
		Me.lbleMailAdresse.AutoSize = True
		Me.lbleMailAdresse.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbleMailAdresse.Location = New System.Drawing.Point(8, 142)
		Me.lbleMailAdresse.Name = "lbleMailAdresse"
		Me.lbleMailAdresse.Size = New System.Drawing.Size(74, 13)
		Me.lbleMailAdresse.TabIndex = 32
		Me.lbleMailAdresse.Text = "eMail-Adresse"
		'
		'txbMobilTelefon
		'
		Me.txbMobilTelefon.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txbMobilTelefon.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txbMobilTelefon.Location = New System.Drawing.Point(7, 116)
		Me.txbMobilTelefon.MaxLength = 50
		Me.txbMobilTelefon.Name = "txbMobilTelefon"
		Me.txbMobilTelefon.Size = New System.Drawing.Size(512, 22)
		Me.txbMobilTelefon.TabIndex = 31
		'
		'lblMobilTelefon
		'
		Me.lblMobilTelefon.AutoSize = True
		Me.lblMobilTelefon.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMobilTelefon.Location = New System.Drawing.Point(8, 100)
		Me.lblMobilTelefon.Name = "lblMobilTelefon"
		Me.lblMobilTelefon.Size = New System.Drawing.Size(67, 13)
		Me.lblMobilTelefon.TabIndex = 30
		Me.lblMobilTelefon.Text = "MobilTelefon"
		'
		'txbFax
		'
		Me.txbFax.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txbFax.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txbFax.Location = New System.Drawing.Point(7, 74)
		Me.txbFax.MaxLength = 50
		Me.txbFax.Name = "txbFax"
		Me.txbFax.Size = New System.Drawing.Size(512, 22)
		Me.txbFax.TabIndex = 29
		'
		'lblFax
		'
		Me.lblFax.AutoSize = True
		Me.lblFax.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblFax.ForeColor = System.Drawing.Color.Black
		Me.lblFax.Location = New System.Drawing.Point(8, 58)
		Me.lblFax.Name = "lblFax"
		Me.lblFax.Size = New System.Drawing.Size(25, 13)
		Me.lblFax.TabIndex = 28
		Me.lblFax.Text = "Fax"
		'
		'txbTelefon
		'
		Me.txbTelefon.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txbTelefon.BackColor = System.Drawing.SystemColors.Window
		Me.txbTelefon.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txbTelefon.HideSelection = False
		Me.txbTelefon.Location = New System.Drawing.Point(7, 32)
		Me.txbTelefon.Margin = New System.Windows.Forms.Padding(0)
		Me.txbTelefon.MaxLength = 50
		Me.txbTelefon.Name = "txbTelefon"
		Me.txbTelefon.Size = New System.Drawing.Size(513, 22)
		Me.txbTelefon.TabIndex = 27
		'
		'lblTelefon
		'
		Me.lblTelefon.AutoSize = True
		Me.lblTelefon.BackColor = System.Drawing.Color.Transparent
		Me.lblTelefon.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTelefon.Location = New System.Drawing.Point(7, 18)
		Me.lblTelefon.Margin = New System.Windows.Forms.Padding(0)
		Me.lblTelefon.Name = "lblTelefon"
		Me.lblTelefon.Size = New System.Drawing.Size(43, 13)
		Me.lblTelefon.TabIndex = 26
		Me.lblTelefon.Text = "Telefon"
		'
		'tpBemerkung
		'
		Me.tpBemerkung.Controls.Add(Me.gbBemerkung)
		Me.tpBemerkung.Location = New System.Drawing.Point(4, 22)
		Me.tpBemerkung.Name = "tpBemerkung"
		Me.tpBemerkung.Padding = New System.Windows.Forms.Padding(3)
		Me.tpBemerkung.Size = New System.Drawing.Size(525, 531)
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
		Me.gbBemerkung.Size = New System.Drawing.Size(519, 525)
		Me.gbBemerkung.TabIndex = 0
		Me.gbBemerkung.TabStop = False
		Me.gbBemerkung.Text = "Bemerkung"
		'
		'_10txbBemerkung
		'
		Me._10txbBemerkung.Dock = System.Windows.Forms.DockStyle.Fill
		Me._10txbBemerkung.Location = New System.Drawing.Point(3, 16)
		Me._10txbBemerkung.Multiline = True
		Me._10txbBemerkung.Name = "_10txbBemerkung"
		Me._10txbBemerkung.ScrollBars = System.Windows.Forms.ScrollBars.Both
		Me._10txbBemerkung.Size = New System.Drawing.Size(513, 506)
		Me._10txbBemerkung.TabIndex = 0
		'
		'frmLieferantenQuickSng
		'
		Me.AcceptButton = Me.btnOK
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.btnAbbrechen
		Me.ClientSize = New System.Drawing.Size(539, 640)
		Me.Controls.Add(Me.panNotiz)
		Me.Controls.Add(Me.panSteuerung)
		Me.Controls.Add(Me.panKopf)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmLieferantenQuickSng"
		Me.Text = "frmAdressenQuick"
		Me.panSteuerung.ResumeLayout(False)
		Me.cmstVerweise.ResumeLayout(False)
		Me.panNotiz.ResumeLayout(False)
		Me.tcAlternativAdressen.ResumeLayout(False)
		Me.tpAdresse.ResumeLayout(False)
		Me.scKopf__Links_Rechts.Panel1.ResumeLayout(False)
		Me.scKopf__Links_Rechts.Panel2.ResumeLayout(False)
		CType(Me.scKopf__Links_Rechts, System.ComponentModel.ISupportInitialize).EndInit()
		Me.scKopf__Links_Rechts.ResumeLayout(False)
		Me.scKopf__AdrNr_MatchCode.Panel1.ResumeLayout(False)
		Me.scKopf__AdrNr_MatchCode.Panel2.ResumeLayout(False)
		CType(Me.scKopf__AdrNr_MatchCode, System.ComponentModel.ISupportInitialize).EndInit()
		Me.scKopf__AdrNr_MatchCode.ResumeLayout(False)
		Me.gbAdressennummer.ResumeLayout(False)
		Me.gbAdressennummer.PerformLayout()
		Me.gbMatchCode.ResumeLayout(False)
		Me.gbMatchCode.PerformLayout()
		Me.gbKlassifikation.ResumeLayout(False)
		Me.gbTyp.ResumeLayout(False)
		Me.gbTyp.PerformLayout()
		Me.gbAnredeGruss.ResumeLayout(False)
		Me.gbAnredeGruss.PerformLayout()
		Me.gbAdresse.ResumeLayout(False)
		Me.gbAdresse.PerformLayout()
		Me.scPlzOrt.Panel1.ResumeLayout(False)
		Me.scPlzOrt.Panel1.PerformLayout()
		Me.scPlzOrt.Panel2.ResumeLayout(False)
		Me.scPlzOrt.Panel2.PerformLayout()
		CType(Me.scPlzOrt, System.ComponentModel.ISupportInitialize).EndInit()
		Me.scPlzOrt.ResumeLayout(False)
		Me.scAnrede__BB.Panel1.ResumeLayout(False)
		Me.scAnrede__BB.Panel1.PerformLayout()
		Me.scAnrede__BB.Panel2.ResumeLayout(False)
		CType(Me.scAnrede__BB, System.ComponentModel.ISupportInitialize).EndInit()
		Me.scAnrede__BB.ResumeLayout(False)
		Me.scBB__Titel.Panel1.ResumeLayout(False)
		Me.scBB__Titel.Panel1.PerformLayout()
		Me.scBB__Titel.Panel2.ResumeLayout(False)
		Me.scBB__Titel.Panel2.PerformLayout()
		CType(Me.scBB__Titel, System.ComponentModel.ISupportInitialize).EndInit()
		Me.scBB__Titel.ResumeLayout(False)
		Me.tpKommunikation.ResumeLayout(False)
		Me.gbKommunikation.ResumeLayout(False)
		Me.gbKommunikation.PerformLayout()
		Me.tpBemerkung.ResumeLayout(False)
		Me.gbBemerkung.ResumeLayout(False)
		Me.gbBemerkung.PerformLayout()
		Me.ResumeLayout(False)

	End Sub

	Friend WithEvents panKopf As System.Windows.Forms.Panel
	Friend WithEvents panSteuerung As System.Windows.Forms.Panel
	Friend WithEvents panNotiz As System.Windows.Forms.Panel
	Friend WithEvents btnOK As System.Windows.Forms.Button
	Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
	Friend WithEvents hpNotizen As System.Windows.Forms.HelpProvider
	Friend WithEvents cmstVerweise As System.Windows.Forms.ContextMenuStrip
	Friend WithEvents cmstVerweise_miNeu As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents cmstVerweise_miBearbeiten As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents cmstVerweise_miKopieren As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents cmstVerweise_miLoeschen As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents cmstVerweise_sep1 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents cmstVerweise_miMenuleiste As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents tcAlternativAdressen As System.Windows.Forms.TabControl
	Friend WithEvents tpAdresse As System.Windows.Forms.TabPage
	Friend WithEvents tpBemerkung As System.Windows.Forms.TabPage
	Friend WithEvents gbAdresse As System.Windows.Forms.GroupBox
	Friend WithEvents scAnrede__BB As System.Windows.Forms.SplitContainer
	Friend WithEvents cbAnrede As System.Windows.Forms.ComboBox
	Friend WithEvents lblAnrede As System.Windows.Forms.Label
	Friend WithEvents cbTitel As System.Windows.Forms.ComboBox
	Friend WithEvents lblTitel As System.Windows.Forms.Label
	Friend WithEvents txbStrasse As System.Windows.Forms.TextBox
	Friend WithEvents lblStrasse As System.Windows.Forms.Label
	Friend WithEvents txbAdressenzusatz As System.Windows.Forms.TextBox
	Friend WithEvents lblAdressenzusatz As System.Windows.Forms.Label
	Friend WithEvents txbName2 As System.Windows.Forms.TextBox
	Friend WithEvents lblName2 As System.Windows.Forms.Label
	Friend WithEvents txbName As System.Windows.Forms.TextBox
	Friend WithEvents lblName As System.Windows.Forms.Label
	Friend WithEvents scPlzOrt As System.Windows.Forms.SplitContainer
	Friend WithEvents cbPFPostleitzahl As System.Windows.Forms.ComboBox
	Friend WithEvents lblPFPostleitzahl As System.Windows.Forms.Label
	Friend WithEvents cbPostleitzahl As System.Windows.Forms.ComboBox
	Friend WithEvents lblPlz As System.Windows.Forms.Label
	Friend WithEvents chbPFPrivileg As System.Windows.Forms.CheckBox
	Friend WithEvents txbPostfach As System.Windows.Forms.TextBox
	Friend WithEvents lblPostfach As System.Windows.Forms.Label
	Friend WithEvents cbOrt As System.Windows.Forms.ComboBox
	Friend WithEvents lblOrt As System.Windows.Forms.Label
	Friend WithEvents lblLand As System.Windows.Forms.Label
	Friend WithEvents gbBemerkung As System.Windows.Forms.GroupBox
	Friend WithEvents _05cbLand As System.Windows.Forms.ComboBox
	Friend WithEvents gbAnredeGruss As System.Windows.Forms.GroupBox
	Friend WithEvents cbBriefgruss As System.Windows.Forms.ComboBox
	Friend WithEvents lblBriefgruss As System.Windows.Forms.Label
	Friend WithEvents cbBriefanrede As System.Windows.Forms.ComboBox
	Friend WithEvents lblBriefanrede As System.Windows.Forms.Label
	Friend WithEvents gbKlassifikation As System.Windows.Forms.GroupBox
	Friend WithEvents gbTyp As System.Windows.Forms.GroupBox
	Friend WithEvents rbPrivat As System.Windows.Forms.RadioButton
	Friend WithEvents rbFirma As System.Windows.Forms.RadioButton
	Friend WithEvents scKopf__Links_Rechts As System.Windows.Forms.SplitContainer
	Friend WithEvents scKopf__AdrNr_MatchCode As System.Windows.Forms.SplitContainer
	Friend WithEvents tpKommunikation As System.Windows.Forms.TabPage
	Friend WithEvents gbKommunikation As System.Windows.Forms.GroupBox
	Friend WithEvents txbeMailAdresse As System.Windows.Forms.TextBox
	Friend WithEvents lbleMailAdresse As System.Windows.Forms.Label
	Friend WithEvents txbMobilTelefon As System.Windows.Forms.TextBox
	Friend WithEvents lblMobilTelefon As System.Windows.Forms.Label
	Friend WithEvents txbFax As System.Windows.Forms.TextBox
	Friend WithEvents lblFax As System.Windows.Forms.Label
	Friend WithEvents txbTelefon As System.Windows.Forms.TextBox
	Friend WithEvents lblTelefon As System.Windows.Forms.Label
	Friend WithEvents gbAdressennummer As System.Windows.Forms.GroupBox
	Friend WithEvents gbMatchCode As System.Windows.Forms.GroupBox
	Friend WithEvents _01txbAdressennummer As System.Windows.Forms.TextBox
	Friend WithEvents _01txbMatchCode As System.Windows.Forms.TextBox
	Friend WithEvents scBB__Titel As System.Windows.Forms.SplitContainer
	Friend WithEvents cbBB As System.Windows.Forms.ComboBox
	Friend WithEvents lblBB As System.Windows.Forms.Label
	Friend WithEvents _10txbBemerkung As System.Windows.Forms.TextBox
End Class
