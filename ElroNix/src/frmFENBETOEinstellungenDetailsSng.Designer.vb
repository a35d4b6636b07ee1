Partial Class frmFENBETOEinstellungenDetailsSng
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFENBETOEinstellungenDetailsSng))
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
        Me.tcFENBETOVersuch = New System.Windows.Forms.TabControl()
        Me.tpFENBETOEinstellungen = New System.Windows.Forms.TabPage()
        Me.chbAnzeigeDCSML = New System.Windows.Forms.CheckBox()
        Me.chbAnzeigeDC = New System.Windows.Forms.CheckBox()
        Me.nudSRF = New System.Windows.Forms.NumericUpDown()
        Me.lblSRF = New System.Windows.Forms.Label()
        Me.chbSperre = New System.Windows.Forms.CheckBox()
        Me.gbMe = New System.Windows.Forms.GroupBox()
        Me.scBoxtypMe__Kenner = New System.Windows.Forms.SplitContainer()
        Me.cbWertAusrichtungMe = New System.Windows.Forms.ComboBox()
        Me.lblWertAusrichtungMe = New System.Windows.Forms.Label()
        Me.cbBoxTypMe = New System.Windows.Forms.ComboBox()
        Me.lblBoxTypMe = New System.Windows.Forms.Label()
        Me.scKenner__Vorgabe = New System.Windows.Forms.SplitContainer()
        Me.txbBoxTypMeDefaultWert = New System.Windows.Forms.TextBox()
        Me.lblBoxTypMeDefaultWert = New System.Windows.Forms.Label()
        Me.chbLesendMe = New System.Windows.Forms.CheckBox()
        Me.chbBoxTypMeNurItemWerte = New System.Windows.Forms.CheckBox()
        Me.scVorgabe__HilfeMe = New System.Windows.Forms.SplitContainer()
        Me.gbVorgabewerteMe = New System.Windows.Forms.GroupBox()
        Me._10txbBoxTypMeItemWerte = New System.Windows.Forms.TextBox()
        Me.gbHilfeMe = New System.Windows.Forms.GroupBox()
        Me._10txbHilfeMe = New System.Windows.Forms.TextBox()
        Me.gbMerkmal = New System.Windows.Forms.GroupBox()
        Me.panDefault = New System.Windows.Forms.Panel()
        Me.scDefault__Vorgabe = New System.Windows.Forms.SplitContainer()
        Me.chbBoxTypNurItemWerte = New System.Windows.Forms.CheckBox()
        Me.txbBoxTypDefaultWert = New System.Windows.Forms.TextBox()
        Me.lblBoxTypDefaultWert = New System.Windows.Forms.Label()
        Me.scVorgabe__Hilfe = New System.Windows.Forms.SplitContainer()
        Me.gbVorgabe = New System.Windows.Forms.GroupBox()
        Me._10txbBoxTypItemWerte = New System.Windows.Forms.TextBox()
        Me.gbHilfe = New System.Windows.Forms.GroupBox()
        Me._10txbHilfe = New System.Windows.Forms.TextBox()
        Me.panMerkmal = New System.Windows.Forms.Panel()
        Me.scTyp__Anzahl = New System.Windows.Forms.SplitContainer()
        Me.cbWertAusrichtung = New System.Windows.Forms.ComboBox()
        Me.lblWertAusrichtung = New System.Windows.Forms.Label()
        Me.cbBoxTyp = New System.Windows.Forms.ComboBox()
        Me.lblBoxTyp = New System.Windows.Forms.Label()
        Me.scAnzahl__Werte = New System.Windows.Forms.SplitContainer()
        Me.nudAnzahlDezimalstellen = New System.Windows.Forms.NumericUpDown()
        Me.nudAnzahlStellen = New System.Windows.Forms.NumericUpDown()
        Me.lblAnzahlDezimalstellen = New System.Windows.Forms.Label()
        Me.lblAnzahlStellen = New System.Windows.Forms.Label()
        Me.scWerte__Kenner = New System.Windows.Forms.SplitContainer()
        Me.nbMaxWert = New NumericBox.NumericBox()
        Me.lblMaxWert = New System.Windows.Forms.Label()
        Me.nbMinWert = New NumericBox.NumericBox()
        Me.lblMinwert = New System.Windows.Forms.Label()
        Me.nudBoxHoehe = New System.Windows.Forms.NumericUpDown()
        Me.lblBoxHoehe = New System.Windows.Forms.Label()
        Me.chbNegativwert = New System.Windows.Forms.CheckBox()
        Me.chbLesend = New System.Windows.Forms.CheckBox()
        Me.gbBeschreibungen = New System.Windows.Forms.GroupBox()
        Me.txbGridLabelText = New System.Windows.Forms.TextBox()
        Me.txbRepLabelText = New System.Windows.Forms.TextBox()
        Me.txbLabelText = New System.Windows.Forms.TextBox()
        Me.cbGridLabelAusrichtung = New System.Windows.Forms.ComboBox()
        Me.lblGridLabelAusrichtung = New System.Windows.Forms.Label()
        Me.lblGridLabelText = New System.Windows.Forms.Label()
        Me.cbRepLabelAusrichtung = New System.Windows.Forms.ComboBox()
        Me.lblRepLabelAusrichtung = New System.Windows.Forms.Label()
        Me.lblRepLabelText = New System.Windows.Forms.Label()
        Me.cbLabelAusrichtung = New System.Windows.Forms.ComboBox()
        Me.lblLabelAusrichtung = New System.Windows.Forms.Label()
        Me.lblLabelText = New System.Windows.Forms.Label()
        Me.gbReferenzen = New System.Windows.Forms.GroupBox()
        Me.txbFENBETOMerkmalNummer = New System.Windows.Forms.TextBox()
        Me.cbFENBETO = New System.Windows.Forms.ComboBox()
        Me.lblMerkmalNr = New System.Windows.Forms.Label()
        Me.lblFENBETO = New System.Windows.Forms.Label()
        Me.tpBemerkung = New System.Windows.Forms.TabPage()
        Me.gbBemerkung = New System.Windows.Forms.GroupBox()
        Me._10txbBemerkung = New System.Windows.Forms.TextBox()
        Me.cbUnbekannt = New System.Windows.Forms.ComboBox()
        Me.ttFENBETO = New System.Windows.Forms.ToolTip(Me.components)
        Me.panSteuerung.SuspendLayout()
        Me.cmstKundenpreise.SuspendLayout()
        Me.panKundenpreise.SuspendLayout()
        Me.tcFENBETOVersuch.SuspendLayout()
        Me.tpFENBETOEinstellungen.SuspendLayout()
        CType(Me.nudSRF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbMe.SuspendLayout()
        CType(Me.scBoxtypMe__Kenner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scBoxtypMe__Kenner.Panel1.SuspendLayout()
        Me.scBoxtypMe__Kenner.Panel2.SuspendLayout()
        Me.scBoxtypMe__Kenner.SuspendLayout()
        CType(Me.scKenner__Vorgabe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scKenner__Vorgabe.Panel1.SuspendLayout()
        Me.scKenner__Vorgabe.Panel2.SuspendLayout()
        Me.scKenner__Vorgabe.SuspendLayout()
        CType(Me.scVorgabe__HilfeMe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scVorgabe__HilfeMe.Panel1.SuspendLayout()
        Me.scVorgabe__HilfeMe.Panel2.SuspendLayout()
        Me.scVorgabe__HilfeMe.SuspendLayout()
        Me.gbVorgabewerteMe.SuspendLayout()
        Me.gbHilfeMe.SuspendLayout()
        Me.gbMerkmal.SuspendLayout()
        Me.panDefault.SuspendLayout()
        CType(Me.scDefault__Vorgabe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scDefault__Vorgabe.Panel1.SuspendLayout()
        Me.scDefault__Vorgabe.Panel2.SuspendLayout()
        Me.scDefault__Vorgabe.SuspendLayout()
        CType(Me.scVorgabe__Hilfe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scVorgabe__Hilfe.Panel1.SuspendLayout()
        Me.scVorgabe__Hilfe.Panel2.SuspendLayout()
        Me.scVorgabe__Hilfe.SuspendLayout()
        Me.gbVorgabe.SuspendLayout()
        Me.gbHilfe.SuspendLayout()
        Me.panMerkmal.SuspendLayout()
        CType(Me.scTyp__Anzahl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scTyp__Anzahl.Panel1.SuspendLayout()
        Me.scTyp__Anzahl.Panel2.SuspendLayout()
        Me.scTyp__Anzahl.SuspendLayout()
        CType(Me.scAnzahl__Werte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scAnzahl__Werte.Panel1.SuspendLayout()
        Me.scAnzahl__Werte.Panel2.SuspendLayout()
        Me.scAnzahl__Werte.SuspendLayout()
        CType(Me.nudAnzahlDezimalstellen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudAnzahlStellen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.scWerte__Kenner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scWerte__Kenner.Panel1.SuspendLayout()
        Me.scWerte__Kenner.Panel2.SuspendLayout()
        Me.scWerte__Kenner.SuspendLayout()
        CType(Me.nudBoxHoehe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbBeschreibungen.SuspendLayout()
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
        Me.panKopf.Size = New System.Drawing.Size(499, 44)
        Me.panKopf.TabIndex = 0
        Me.panKopf.Visible = False
        '
        'panSteuerung
        '
        Me.panSteuerung.BackColor = System.Drawing.Color.LightSteelBlue
        Me.panSteuerung.Controls.Add(Me.btnAbbrechen)
        Me.panSteuerung.Controls.Add(Me.btnOK)
        Me.panSteuerung.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panSteuerung.Location = New System.Drawing.Point(0, 682)
        Me.panSteuerung.Name = "panSteuerung"
        Me.panSteuerung.Size = New System.Drawing.Size(499, 31)
        Me.panSteuerung.TabIndex = 3
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Location = New System.Drawing.Point(327, 3)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(80, 24)
        Me.btnAbbrechen.TabIndex = 0
        Me.btnAbbrechen.Text = "Ab&brechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(411, 3)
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
        Me.panKundenpreise.Controls.Add(Me.tcFENBETOVersuch)
        Me.panKundenpreise.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panKundenpreise.Location = New System.Drawing.Point(0, 44)
        Me.panKundenpreise.Name = "panKundenpreise"
        Me.panKundenpreise.Padding = New System.Windows.Forms.Padding(3)
        Me.panKundenpreise.Size = New System.Drawing.Size(499, 638)
        Me.panKundenpreise.TabIndex = 2
        '
        'tcFENBETOVersuch
        '
        Me.tcFENBETOVersuch.Controls.Add(Me.tpFENBETOEinstellungen)
        Me.tcFENBETOVersuch.Controls.Add(Me.tpBemerkung)
        Me.tcFENBETOVersuch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcFENBETOVersuch.HotTrack = True
        Me.tcFENBETOVersuch.Location = New System.Drawing.Point(3, 3)
        Me.tcFENBETOVersuch.Name = "tcFENBETOVersuch"
        Me.tcFENBETOVersuch.SelectedIndex = 0
        Me.tcFENBETOVersuch.Size = New System.Drawing.Size(493, 632)
        Me.tcFENBETOVersuch.TabIndex = 0
        '
        'tpFENBETOEinstellungen
        '
        Me.tpFENBETOEinstellungen.Controls.Add(Me.chbAnzeigeDCSML)
        Me.tpFENBETOEinstellungen.Controls.Add(Me.chbAnzeigeDC)
        Me.tpFENBETOEinstellungen.Controls.Add(Me.nudSRF)
        Me.tpFENBETOEinstellungen.Controls.Add(Me.lblSRF)
        Me.tpFENBETOEinstellungen.Controls.Add(Me.chbSperre)
        Me.tpFENBETOEinstellungen.Controls.Add(Me.gbMe)
        Me.tpFENBETOEinstellungen.Controls.Add(Me.gbMerkmal)
        Me.tpFENBETOEinstellungen.Controls.Add(Me.gbBeschreibungen)
        Me.tpFENBETOEinstellungen.Controls.Add(Me.gbReferenzen)
        Me.tpFENBETOEinstellungen.Location = New System.Drawing.Point(4, 22)
        Me.tpFENBETOEinstellungen.Name = "tpFENBETOEinstellungen"
        Me.tpFENBETOEinstellungen.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFENBETOEinstellungen.Size = New System.Drawing.Size(485, 606)
        Me.tpFENBETOEinstellungen.TabIndex = 0
        Me.tpFENBETOEinstellungen.Text = "FENBETO-Einstellungen"
        Me.tpFENBETOEinstellungen.UseVisualStyleBackColor = True
        '
        'chbAnzeigeDCSML
        '
        Me.chbAnzeigeDCSML.AutoSize = True
        Me.chbAnzeigeDCSML.Location = New System.Drawing.Point(139, 579)
        Me.chbAnzeigeDCSML.Name = "chbAnzeigeDCSML"
        Me.chbAnzeigeDCSML.Size = New System.Drawing.Size(183, 17)
        Me.chbAnzeigeDCSML.TabIndex = 23
        Me.chbAnzeigeDCSML.Text = "Ausgeben in Sachmerkmal-Leiste"
        Me.ttFENBETO.SetToolTip(Me.chbAnzeigeDCSML, resources.GetString("chbAnzeigeDCSML.ToolTip"))
        Me.chbAnzeigeDCSML.UseVisualStyleBackColor = True
        '
        'chbAnzeigeDC
        '
        Me.chbAnzeigeDC.AutoSize = True
        Me.chbAnzeigeDC.Location = New System.Drawing.Point(139, 546)
        Me.chbAnzeigeDC.Name = "chbAnzeigeDC"
        Me.chbAnzeigeDC.Size = New System.Drawing.Size(165, 17)
        Me.chbAnzeigeDC.TabIndex = 22
        Me.chbAnzeigeDC.Text = "Ausgeben in Artikel-Übersicht"
        Me.ttFENBETO.SetToolTip(Me.chbAnzeigeDC, resources.GetString("chbAnzeigeDC.ToolTip"))
        Me.chbAnzeigeDC.UseVisualStyleBackColor = True
        '
        'nudSRF
        '
        Me.nudSRF.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudSRF.Location = New System.Drawing.Point(8, 546)
        Me.nudSRF.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudSRF.Name = "nudSRF"
        Me.nudSRF.Size = New System.Drawing.Size(63, 22)
        Me.nudSRF.TabIndex = 20
        Me.nudSRF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ttFENBETO.SetToolTip(Me.nudSRF, "In der Regel werden die einzelnen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Merkmale sortiert nach der Merkmals-Nr. ausgegeben." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "S" & _
                "oll die Sortierung veränder werden, so kann eine Ziffer" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "vorgegeben werden")
        '
        'lblSRF
        '
        Me.lblSRF.AutoSize = True
        Me.lblSRF.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSRF.Location = New System.Drawing.Point(6, 529)
        Me.lblSRF.Name = "lblSRF"
        Me.lblSRF.Size = New System.Drawing.Size(93, 13)
        Me.lblSRF.TabIndex = 20
        Me.lblSRF.Text = "Sortierreihenfolge"
        '
        'chbSperre
        '
        Me.chbSperre.AutoSize = True
        Me.chbSperre.Location = New System.Drawing.Point(7, 579)
        Me.chbSperre.Name = "chbSperre"
        Me.chbSperre.Size = New System.Drawing.Size(100, 17)
        Me.chbSperre.TabIndex = 21
        Me.chbSperre.Text = "Merkmal-Sperre"
        Me.ttFENBETO.SetToolTip(Me.chbSperre, resources.GetString("chbSperre.ToolTip"))
        Me.chbSperre.UseVisualStyleBackColor = True
        '
        'gbMe
        '
        Me.gbMe.Controls.Add(Me.scBoxtypMe__Kenner)
        Me.gbMe.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbMe.Location = New System.Drawing.Point(3, 406)
        Me.gbMe.Name = "gbMe"
        Me.gbMe.Padding = New System.Windows.Forms.Padding(5)
        Me.gbMe.Size = New System.Drawing.Size(479, 122)
        Me.gbMe.TabIndex = 4
        Me.gbMe.TabStop = False
        Me.gbMe.Text = "Feldbeschreibung Mengeneinheit"
        '
        'scBoxtypMe__Kenner
        '
        Me.scBoxtypMe__Kenner.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scBoxtypMe__Kenner.Location = New System.Drawing.Point(5, 18)
        Me.scBoxtypMe__Kenner.Name = "scBoxtypMe__Kenner"
        '
        'scBoxtypMe__Kenner.Panel1
        '
        Me.scBoxtypMe__Kenner.Panel1.Controls.Add(Me.cbWertAusrichtungMe)
        Me.scBoxtypMe__Kenner.Panel1.Controls.Add(Me.lblWertAusrichtungMe)
        Me.scBoxtypMe__Kenner.Panel1.Controls.Add(Me.cbBoxTypMe)
        Me.scBoxtypMe__Kenner.Panel1.Controls.Add(Me.lblBoxTypMe)
        '
        'scBoxtypMe__Kenner.Panel2
        '
        Me.scBoxtypMe__Kenner.Panel2.Controls.Add(Me.scKenner__Vorgabe)
        Me.scBoxtypMe__Kenner.Size = New System.Drawing.Size(469, 99)
        Me.scBoxtypMe__Kenner.SplitterDistance = 102
        Me.scBoxtypMe__Kenner.TabIndex = 2
        Me.scBoxtypMe__Kenner.TabStop = False
        '
        'cbWertAusrichtungMe
        '
        Me.cbWertAusrichtungMe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbWertAusrichtungMe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbWertAusrichtungMe.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbWertAusrichtungMe.FormattingEnabled = True
        Me.cbWertAusrichtungMe.Location = New System.Drawing.Point(4, 68)
        Me.cbWertAusrichtungMe.Name = "cbWertAusrichtungMe"
        Me.cbWertAusrichtungMe.Size = New System.Drawing.Size(96, 22)
        Me.cbWertAusrichtungMe.TabIndex = 26
        Me.ttFENBETO.SetToolTip(Me.cbWertAusrichtungMe, "Die Informationen werden links- oder" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "rechtsbündig ausgerichtet." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "In der Regel linksbündig." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Hinweis:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bei numerischen Box-Typen sollten Sie immer" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "die Daten rechtsbünd" & _
                "ig ausrichten")
        '
        'lblWertAusrichtungMe
        '
        Me.lblWertAusrichtungMe.AutoSize = True
        Me.lblWertAusrichtungMe.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblWertAusrichtungMe.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWertAusrichtungMe.Location = New System.Drawing.Point(4, 51)
        Me.lblWertAusrichtungMe.Name = "lblWertAusrichtungMe"
        Me.lblWertAusrichtungMe.Size = New System.Drawing.Size(66, 14)
        Me.lblWertAusrichtungMe.TabIndex = 15
        Me.lblWertAusrichtungMe.Text = "Ausrichtung"
        '
        'cbBoxTypMe
        '
        Me.cbBoxTypMe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbBoxTypMe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBoxTypMe.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbBoxTypMe.FormattingEnabled = True
        Me.cbBoxTypMe.Location = New System.Drawing.Point(4, 24)
        Me.cbBoxTypMe.Name = "cbBoxTypMe"
        Me.cbBoxTypMe.Size = New System.Drawing.Size(96, 22)
        Me.cbBoxTypMe.TabIndex = 25
        Me.ttFENBETO.SetToolTip(Me.cbBoxTypMe, resources.GetString("cbBoxTypMe.ToolTip"))
        '
        'lblBoxTypMe
        '
        Me.lblBoxTypMe.AutoSize = True
        Me.lblBoxTypMe.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblBoxTypMe.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBoxTypMe.Location = New System.Drawing.Point(4, 7)
        Me.lblBoxTypMe.Name = "lblBoxTypMe"
        Me.lblBoxTypMe.Size = New System.Drawing.Size(47, 14)
        Me.lblBoxTypMe.TabIndex = 12
        Me.lblBoxTypMe.Text = "Box-Typ"
        '
        'scKenner__Vorgabe
        '
        Me.scKenner__Vorgabe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scKenner__Vorgabe.Location = New System.Drawing.Point(0, 0)
        Me.scKenner__Vorgabe.Name = "scKenner__Vorgabe"
        '
        'scKenner__Vorgabe.Panel1
        '
        Me.scKenner__Vorgabe.Panel1.Controls.Add(Me.txbBoxTypMeDefaultWert)
        Me.scKenner__Vorgabe.Panel1.Controls.Add(Me.lblBoxTypMeDefaultWert)
        Me.scKenner__Vorgabe.Panel1.Controls.Add(Me.chbLesendMe)
        Me.scKenner__Vorgabe.Panel1.Controls.Add(Me.chbBoxTypMeNurItemWerte)
        Me.scKenner__Vorgabe.Panel1MinSize = 110
        '
        'scKenner__Vorgabe.Panel2
        '
        Me.scKenner__Vorgabe.Panel2.Controls.Add(Me.scVorgabe__HilfeMe)
        Me.scKenner__Vorgabe.Size = New System.Drawing.Size(363, 99)
        Me.scKenner__Vorgabe.SplitterDistance = 113
        Me.scKenner__Vorgabe.TabIndex = 0
        Me.scKenner__Vorgabe.TabStop = False
        '
        'txbBoxTypMeDefaultWert
        '
        Me.txbBoxTypMeDefaultWert.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbBoxTypMeDefaultWert.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbBoxTypMeDefaultWert.Location = New System.Drawing.Point(6, 71)
        Me.txbBoxTypMeDefaultWert.MaxLength = 10
        Me.txbBoxTypMeDefaultWert.Name = "txbBoxTypMeDefaultWert"
        Me.txbBoxTypMeDefaultWert.Size = New System.Drawing.Size(102, 22)
        Me.txbBoxTypMeDefaultWert.TabIndex = 29
        Me.ttFENBETO.SetToolTip(Me.txbBoxTypMeDefaultWert, resources.GetString("txbBoxTypMeDefaultWert.ToolTip"))
        '
        'lblBoxTypMeDefaultWert
        '
        Me.lblBoxTypMeDefaultWert.AutoSize = True
        Me.lblBoxTypMeDefaultWert.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblBoxTypMeDefaultWert.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBoxTypMeDefaultWert.Location = New System.Drawing.Point(6, 52)
        Me.lblBoxTypMeDefaultWert.Name = "lblBoxTypMeDefaultWert"
        Me.lblBoxTypMeDefaultWert.Size = New System.Drawing.Size(68, 14)
        Me.lblBoxTypMeDefaultWert.TabIndex = 19
        Me.lblBoxTypMeDefaultWert.Text = "Default-Wert"
        '
        'chbLesendMe
        '
        Me.chbLesendMe.AutoSize = True
        Me.chbLesendMe.Location = New System.Drawing.Point(5, 8)
        Me.chbLesendMe.Name = "chbLesendMe"
        Me.chbLesendMe.Size = New System.Drawing.Size(77, 17)
        Me.chbLesendMe.TabIndex = 27
        Me.chbLesendMe.Text = "Nur lesend"
        Me.ttFENBETO.SetToolTip(Me.chbLesendMe, resources.GetString("chbLesendMe.ToolTip"))
        Me.chbLesendMe.UseVisualStyleBackColor = True
        Me.chbLesendMe.UseWaitCursor = True
        '
        'chbBoxTypMeNurItemWerte
        '
        Me.chbBoxTypMeNurItemWerte.AutoSize = True
        Me.chbBoxTypMeNurItemWerte.Location = New System.Drawing.Point(5, 28)
        Me.chbBoxTypMeNurItemWerte.Name = "chbBoxTypMeNurItemWerte"
        Me.chbBoxTypMeNurItemWerte.Size = New System.Drawing.Size(112, 17)
        Me.chbBoxTypMeNurItemWerte.TabIndex = 28
        Me.chbBoxTypMeNurItemWerte.Text = "Nur Vorgabewerte"
        Me.ttFENBETO.SetToolTip(Me.chbBoxTypMeNurItemWerte, "Nur Vorgabewerte bedeutet, dass Sie nicht frei" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "sind bei der Eiingabe von Daten, sondern nur die " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Vorgabewerte wählen können.")
        Me.chbBoxTypMeNurItemWerte.UseVisualStyleBackColor = True
        Me.chbBoxTypMeNurItemWerte.UseWaitCursor = True
        '
        'scVorgabe__HilfeMe
        '
        Me.scVorgabe__HilfeMe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scVorgabe__HilfeMe.Location = New System.Drawing.Point(0, 0)
        Me.scVorgabe__HilfeMe.Name = "scVorgabe__HilfeMe"
        '
        'scVorgabe__HilfeMe.Panel1
        '
        Me.scVorgabe__HilfeMe.Panel1.Controls.Add(Me.gbVorgabewerteMe)
        '
        'scVorgabe__HilfeMe.Panel2
        '
        Me.scVorgabe__HilfeMe.Panel2.Controls.Add(Me.gbHilfeMe)
        Me.scVorgabe__HilfeMe.Size = New System.Drawing.Size(246, 99)
        Me.scVorgabe__HilfeMe.SplitterDistance = 116
        Me.scVorgabe__HilfeMe.TabIndex = 0
        Me.scVorgabe__HilfeMe.TabStop = False
        '
        'gbVorgabewerteMe
        '
        Me.gbVorgabewerteMe.Controls.Add(Me._10txbBoxTypMeItemWerte)
        Me.gbVorgabewerteMe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbVorgabewerteMe.Location = New System.Drawing.Point(0, 0)
        Me.gbVorgabewerteMe.Name = "gbVorgabewerteMe"
        Me.gbVorgabewerteMe.Size = New System.Drawing.Size(116, 99)
        Me.gbVorgabewerteMe.TabIndex = 0
        Me.gbVorgabewerteMe.TabStop = False
        Me.gbVorgabewerteMe.Text = "Vorgabewerte Me"
        '
        '_10txbBoxTypMeItemWerte
        '
        Me._10txbBoxTypMeItemWerte.Dock = System.Windows.Forms.DockStyle.Fill
        Me._10txbBoxTypMeItemWerte.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._10txbBoxTypMeItemWerte.Location = New System.Drawing.Point(3, 16)
        Me._10txbBoxTypMeItemWerte.Multiline = True
        Me._10txbBoxTypMeItemWerte.Name = "_10txbBoxTypMeItemWerte"
        Me._10txbBoxTypMeItemWerte.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me._10txbBoxTypMeItemWerte.Size = New System.Drawing.Size(110, 80)
        Me._10txbBoxTypMeItemWerte.TabIndex = 30
        Me.ttFENBETO.SetToolTip(Me._10txbBoxTypMeItemWerte, resources.GetString("_10txbBoxTypMeItemWerte.ToolTip"))
        '
        'gbHilfeMe
        '
        Me.gbHilfeMe.Controls.Add(Me._10txbHilfeMe)
        Me.gbHilfeMe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbHilfeMe.Location = New System.Drawing.Point(0, 0)
        Me.gbHilfeMe.Name = "gbHilfeMe"
        Me.gbHilfeMe.Size = New System.Drawing.Size(126, 99)
        Me.gbHilfeMe.TabIndex = 0
        Me.gbHilfeMe.TabStop = False
        Me.gbHilfeMe.Text = "Hilfe Me"
        '
        '_10txbHilfeMe
        '
        Me._10txbHilfeMe.Dock = System.Windows.Forms.DockStyle.Fill
        Me._10txbHilfeMe.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._10txbHilfeMe.Location = New System.Drawing.Point(3, 16)
        Me._10txbHilfeMe.MaxLength = 2000
        Me._10txbHilfeMe.Multiline = True
        Me._10txbHilfeMe.Name = "_10txbHilfeMe"
        Me._10txbHilfeMe.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me._10txbHilfeMe.Size = New System.Drawing.Size(120, 80)
        Me._10txbHilfeMe.TabIndex = 31
        Me.ttFENBETO.SetToolTip(Me._10txbHilfeMe, resources.GetString("_10txbHilfeMe.ToolTip"))
        '
        'gbMerkmal
        '
        Me.gbMerkmal.Controls.Add(Me.panDefault)
        Me.gbMerkmal.Controls.Add(Me.panMerkmal)
        Me.gbMerkmal.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbMerkmal.Location = New System.Drawing.Point(3, 210)
        Me.gbMerkmal.Name = "gbMerkmal"
        Me.gbMerkmal.Padding = New System.Windows.Forms.Padding(0)
        Me.gbMerkmal.Size = New System.Drawing.Size(479, 196)
        Me.gbMerkmal.TabIndex = 3
        Me.gbMerkmal.TabStop = False
        Me.gbMerkmal.Text = "Feldbeschreibung für Merkmal"
        '
        'panDefault
        '
        Me.panDefault.Controls.Add(Me.scDefault__Vorgabe)
        Me.panDefault.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panDefault.Location = New System.Drawing.Point(0, 103)
        Me.panDefault.Name = "panDefault"
        Me.panDefault.Size = New System.Drawing.Size(479, 93)
        Me.panDefault.TabIndex = 1
        '
        'scDefault__Vorgabe
        '
        Me.scDefault__Vorgabe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scDefault__Vorgabe.Location = New System.Drawing.Point(0, 0)
        Me.scDefault__Vorgabe.Name = "scDefault__Vorgabe"
        '
        'scDefault__Vorgabe.Panel1
        '
        Me.scDefault__Vorgabe.Panel1.Controls.Add(Me.chbBoxTypNurItemWerte)
        Me.scDefault__Vorgabe.Panel1.Controls.Add(Me.txbBoxTypDefaultWert)
        Me.scDefault__Vorgabe.Panel1.Controls.Add(Me.lblBoxTypDefaultWert)
        '
        'scDefault__Vorgabe.Panel2
        '
        Me.scDefault__Vorgabe.Panel2.Controls.Add(Me.scVorgabe__Hilfe)
        Me.scDefault__Vorgabe.Size = New System.Drawing.Size(479, 93)
        Me.scDefault__Vorgabe.SplitterDistance = 140
        Me.scDefault__Vorgabe.TabIndex = 0
        Me.scDefault__Vorgabe.TabStop = False
        '
        'chbBoxTypNurItemWerte
        '
        Me.chbBoxTypNurItemWerte.AutoSize = True
        Me.chbBoxTypNurItemWerte.Location = New System.Drawing.Point(4, 49)
        Me.chbBoxTypNurItemWerte.Name = "chbBoxTypNurItemWerte"
        Me.chbBoxTypNurItemWerte.Size = New System.Drawing.Size(112, 17)
        Me.chbBoxTypNurItemWerte.TabIndex = 22
        Me.chbBoxTypNurItemWerte.Text = "Nur Vorgabewerte"
        Me.ttFENBETO.SetToolTip(Me.chbBoxTypNurItemWerte, "Nur Vorgabewerte bedeutet, dass Sie nicht frei" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "sind bei der Eiingabe von Daten, sondern nur die " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Vorgabewerte wählen können.")
        Me.chbBoxTypNurItemWerte.UseVisualStyleBackColor = True
        '
        'txbBoxTypDefaultWert
        '
        Me.txbBoxTypDefaultWert.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbBoxTypDefaultWert.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbBoxTypDefaultWert.Location = New System.Drawing.Point(4, 18)
        Me.txbBoxTypDefaultWert.Name = "txbBoxTypDefaultWert"
        Me.txbBoxTypDefaultWert.Size = New System.Drawing.Size(131, 22)
        Me.txbBoxTypDefaultWert.TabIndex = 21
        Me.ttFENBETO.SetToolTip(Me.txbBoxTypDefaultWert, "Es kann ein Default-Wert gesetzt werden." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Dieser Wert kann jederzeit überschrieben oder auch" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "entfernt werden." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Nehmen Sie keine Änderungen vor, so wird diese" & _
                "r Wert" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "automatisch gespeichert")
        '
        'lblBoxTypDefaultWert
        '
        Me.lblBoxTypDefaultWert.AutoSize = True
        Me.lblBoxTypDefaultWert.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblBoxTypDefaultWert.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBoxTypDefaultWert.Location = New System.Drawing.Point(4, 2)
        Me.lblBoxTypDefaultWert.Name = "lblBoxTypDefaultWert"
        Me.lblBoxTypDefaultWert.Size = New System.Drawing.Size(68, 14)
        Me.lblBoxTypDefaultWert.TabIndex = 10
        Me.lblBoxTypDefaultWert.Text = "Default-Wert"
        '
        'scVorgabe__Hilfe
        '
        Me.scVorgabe__Hilfe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scVorgabe__Hilfe.Location = New System.Drawing.Point(0, 0)
        Me.scVorgabe__Hilfe.Name = "scVorgabe__Hilfe"
        '
        'scVorgabe__Hilfe.Panel1
        '
        Me.scVorgabe__Hilfe.Panel1.Controls.Add(Me.gbVorgabe)
        '
        'scVorgabe__Hilfe.Panel2
        '
        Me.scVorgabe__Hilfe.Panel2.Controls.Add(Me.gbHilfe)
        Me.scVorgabe__Hilfe.Size = New System.Drawing.Size(335, 93)
        Me.scVorgabe__Hilfe.SplitterDistance = 161
        Me.scVorgabe__Hilfe.TabIndex = 0
        Me.scVorgabe__Hilfe.TabStop = False
        '
        'gbVorgabe
        '
        Me.gbVorgabe.Controls.Add(Me._10txbBoxTypItemWerte)
        Me.gbVorgabe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbVorgabe.Location = New System.Drawing.Point(0, 0)
        Me.gbVorgabe.Name = "gbVorgabe"
        Me.gbVorgabe.Size = New System.Drawing.Size(161, 93)
        Me.gbVorgabe.TabIndex = 0
        Me.gbVorgabe.TabStop = False
        Me.gbVorgabe.Text = "Vorgabewerte"
        '
        '_10txbBoxTypItemWerte
        '
        Me._10txbBoxTypItemWerte.AcceptsReturn = True
        Me._10txbBoxTypItemWerte.AcceptsTab = True
        Me._10txbBoxTypItemWerte.Dock = System.Windows.Forms.DockStyle.Fill
        Me._10txbBoxTypItemWerte.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._10txbBoxTypItemWerte.Location = New System.Drawing.Point(3, 16)
        Me._10txbBoxTypItemWerte.Multiline = True
        Me._10txbBoxTypItemWerte.Name = "_10txbBoxTypItemWerte"
        Me._10txbBoxTypItemWerte.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me._10txbBoxTypItemWerte.Size = New System.Drawing.Size(155, 74)
        Me._10txbBoxTypItemWerte.TabIndex = 23
        Me.ttFENBETO.SetToolTip(Me._10txbBoxTypItemWerte, resources.GetString("_10txbBoxTypItemWerte.ToolTip"))
        '
        'gbHilfe
        '
        Me.gbHilfe.Controls.Add(Me._10txbHilfe)
        Me.gbHilfe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbHilfe.Location = New System.Drawing.Point(0, 0)
        Me.gbHilfe.Name = "gbHilfe"
        Me.gbHilfe.Size = New System.Drawing.Size(170, 93)
        Me.gbHilfe.TabIndex = 0
        Me.gbHilfe.TabStop = False
        Me.gbHilfe.Text = "Hilfe"
        '
        '_10txbHilfe
        '
        Me._10txbHilfe.Dock = System.Windows.Forms.DockStyle.Fill
        Me._10txbHilfe.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._10txbHilfe.Location = New System.Drawing.Point(3, 16)
        Me._10txbHilfe.MaxLength = 2000
        Me._10txbHilfe.Multiline = True
        Me._10txbHilfe.Name = "_10txbHilfe"
        Me._10txbHilfe.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me._10txbHilfe.Size = New System.Drawing.Size(164, 74)
        Me._10txbHilfe.TabIndex = 24
        Me.ttFENBETO.SetToolTip(Me._10txbHilfe, resources.GetString("_10txbHilfe.ToolTip"))
        '
        'panMerkmal
        '
        Me.panMerkmal.Controls.Add(Me.scTyp__Anzahl)
        Me.panMerkmal.Dock = System.Windows.Forms.DockStyle.Top
        Me.panMerkmal.Location = New System.Drawing.Point(0, 13)
        Me.panMerkmal.Name = "panMerkmal"
        Me.panMerkmal.Size = New System.Drawing.Size(479, 90)
        Me.panMerkmal.TabIndex = 0
        '
        'scTyp__Anzahl
        '
        Me.scTyp__Anzahl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scTyp__Anzahl.Location = New System.Drawing.Point(0, 0)
        Me.scTyp__Anzahl.Name = "scTyp__Anzahl"
        '
        'scTyp__Anzahl.Panel1
        '
        Me.scTyp__Anzahl.Panel1.Controls.Add(Me.cbWertAusrichtung)
        Me.scTyp__Anzahl.Panel1.Controls.Add(Me.lblWertAusrichtung)
        Me.scTyp__Anzahl.Panel1.Controls.Add(Me.cbBoxTyp)
        Me.scTyp__Anzahl.Panel1.Controls.Add(Me.lblBoxTyp)
        '
        'scTyp__Anzahl.Panel2
        '
        Me.scTyp__Anzahl.Panel2.Controls.Add(Me.scAnzahl__Werte)
        Me.scTyp__Anzahl.Size = New System.Drawing.Size(479, 90)
        Me.scTyp__Anzahl.SplitterDistance = 104
        Me.scTyp__Anzahl.TabIndex = 1
        Me.scTyp__Anzahl.TabStop = False
        '
        'cbWertAusrichtung
        '
        Me.cbWertAusrichtung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbWertAusrichtung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbWertAusrichtung.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbWertAusrichtung.FormattingEnabled = True
        Me.cbWertAusrichtung.Location = New System.Drawing.Point(4, 64)
        Me.cbWertAusrichtung.Name = "cbWertAusrichtung"
        Me.cbWertAusrichtung.Size = New System.Drawing.Size(98, 22)
        Me.cbWertAusrichtung.TabIndex = 2
        Me.ttFENBETO.SetToolTip(Me.cbWertAusrichtung, "Die Informationen werden links- oder" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "rechtsbündig ausgerichtet." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Hinweis:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bei numerischen Box-Typen sollten Sie immer" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "die Daten rechtsbünd" & _
                "ig ausrichten")
        '
        'lblWertAusrichtung
        '
        Me.lblWertAusrichtung.AutoSize = True
        Me.lblWertAusrichtung.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblWertAusrichtung.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWertAusrichtung.Location = New System.Drawing.Point(4, 47)
        Me.lblWertAusrichtung.Name = "lblWertAusrichtung"
        Me.lblWertAusrichtung.Size = New System.Drawing.Size(66, 14)
        Me.lblWertAusrichtung.TabIndex = 15
        Me.lblWertAusrichtung.Text = "Ausrichtung"
        '
        'cbBoxTyp
        '
        Me.cbBoxTyp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbBoxTyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBoxTyp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbBoxTyp.FormattingEnabled = True
        Me.cbBoxTyp.IntegralHeight = False
        Me.cbBoxTyp.Location = New System.Drawing.Point(4, 18)
        Me.cbBoxTyp.Name = "cbBoxTyp"
        Me.cbBoxTyp.Size = New System.Drawing.Size(98, 22)
        Me.cbBoxTyp.TabIndex = 1
        Me.ttFENBETO.SetToolTip(Me.cbBoxTyp, resources.GetString("cbBoxTyp.ToolTip"))
        '
        'lblBoxTyp
        '
        Me.lblBoxTyp.AutoSize = True
        Me.lblBoxTyp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblBoxTyp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBoxTyp.Location = New System.Drawing.Point(4, 3)
        Me.lblBoxTyp.Name = "lblBoxTyp"
        Me.lblBoxTyp.Size = New System.Drawing.Size(47, 14)
        Me.lblBoxTyp.TabIndex = 12
        Me.lblBoxTyp.Text = "Box-Typ"
        '
        'scAnzahl__Werte
        '
        Me.scAnzahl__Werte.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scAnzahl__Werte.Location = New System.Drawing.Point(0, 0)
        Me.scAnzahl__Werte.Name = "scAnzahl__Werte"
        '
        'scAnzahl__Werte.Panel1
        '
        Me.scAnzahl__Werte.Panel1.Controls.Add(Me.nudAnzahlDezimalstellen)
        Me.scAnzahl__Werte.Panel1.Controls.Add(Me.nudAnzahlStellen)
        Me.scAnzahl__Werte.Panel1.Controls.Add(Me.lblAnzahlDezimalstellen)
        Me.scAnzahl__Werte.Panel1.Controls.Add(Me.lblAnzahlStellen)
        '
        'scAnzahl__Werte.Panel2
        '
        Me.scAnzahl__Werte.Panel2.Controls.Add(Me.scWerte__Kenner)
        Me.scAnzahl__Werte.Size = New System.Drawing.Size(371, 90)
        Me.scAnzahl__Werte.SplitterDistance = 96
        Me.scAnzahl__Werte.TabIndex = 0
        Me.scAnzahl__Werte.TabStop = False
        '
        'nudAnzahlDezimalstellen
        '
        Me.nudAnzahlDezimalstellen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudAnzahlDezimalstellen.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudAnzahlDezimalstellen.Location = New System.Drawing.Point(3, 64)
        Me.nudAnzahlDezimalstellen.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nudAnzahlDezimalstellen.Name = "nudAnzahlDezimalstellen"
        Me.nudAnzahlDezimalstellen.Size = New System.Drawing.Size(88, 22)
        Me.nudAnzahlDezimalstellen.TabIndex = 4
        Me.nudAnzahlDezimalstellen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ttFENBETO.SetToolTip(Me.nudAnzahlDezimalstellen, "Ist der Box-Typ numerisch, dann können sie in diesem Feld" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "die Anzahl der Dezimalstellen hinterlegen." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Max. Anzahl: 4")
        '
        'nudAnzahlStellen
        '
        Me.nudAnzahlStellen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudAnzahlStellen.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudAnzahlStellen.Location = New System.Drawing.Point(3, 18)
        Me.nudAnzahlStellen.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudAnzahlStellen.Name = "nudAnzahlStellen"
        Me.nudAnzahlStellen.Size = New System.Drawing.Size(88, 22)
        Me.nudAnzahlStellen.TabIndex = 3
        Me.nudAnzahlStellen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ttFENBETO.SetToolTip(Me.nudAnzahlStellen, "Ist das Feld nicht numerisch," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dann können Sie die Anzahl Zeichen vorgeben." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Max Anzahl: 50")
        Me.nudAnzahlStellen.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'lblAnzahlDezimalstellen
        '
        Me.lblAnzahlDezimalstellen.AutoSize = True
        Me.lblAnzahlDezimalstellen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnzahlDezimalstellen.Location = New System.Drawing.Point(3, 47)
        Me.lblAnzahlDezimalstellen.Name = "lblAnzahlDezimalstellen"
        Me.lblAnzahlDezimalstellen.Size = New System.Drawing.Size(65, 13)
        Me.lblAnzahlDezimalstellen.TabIndex = 6
        Me.lblAnzahlDezimalstellen.Text = "Dez.-Stellen"
        '
        'lblAnzahlStellen
        '
        Me.lblAnzahlStellen.AutoSize = True
        Me.lblAnzahlStellen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnzahlStellen.Location = New System.Drawing.Point(3, 2)
        Me.lblAnzahlStellen.Name = "lblAnzahlStellen"
        Me.lblAnzahlStellen.Size = New System.Drawing.Size(39, 13)
        Me.lblAnzahlStellen.TabIndex = 4
        Me.lblAnzahlStellen.Text = "Stellen"
        '
        'scWerte__Kenner
        '
        Me.scWerte__Kenner.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scWerte__Kenner.Location = New System.Drawing.Point(0, 0)
        Me.scWerte__Kenner.Name = "scWerte__Kenner"
        '
        'scWerte__Kenner.Panel1
        '
        Me.scWerte__Kenner.Panel1.Controls.Add(Me.nbMaxWert)
        Me.scWerte__Kenner.Panel1.Controls.Add(Me.lblMaxWert)
        Me.scWerte__Kenner.Panel1.Controls.Add(Me.nbMinWert)
        Me.scWerte__Kenner.Panel1.Controls.Add(Me.lblMinwert)
        '
        'scWerte__Kenner.Panel2
        '
        Me.scWerte__Kenner.Panel2.Controls.Add(Me.nudBoxHoehe)
        Me.scWerte__Kenner.Panel2.Controls.Add(Me.lblBoxHoehe)
        Me.scWerte__Kenner.Panel2.Controls.Add(Me.chbNegativwert)
        Me.scWerte__Kenner.Panel2.Controls.Add(Me.chbLesend)
        Me.scWerte__Kenner.Panel2MinSize = 120
        Me.scWerte__Kenner.Size = New System.Drawing.Size(271, 90)
        Me.scWerte__Kenner.SplitterDistance = 116
        Me.scWerte__Kenner.TabIndex = 0
        Me.scWerte__Kenner.TabStop = False
        '
        'nbMaxWert
        '
        Me.nbMaxWert.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbMaxWert.CalculateExact = False
        Me.nbMaxWert.Decimale = CType(0, Byte)
        Me.nbMaxWert.ErrorColor = System.Drawing.Color.Empty
        Me.nbMaxWert.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbMaxWert.ErrorMsg = "Eingabe fehlerhaft!"
        Me.nbMaxWert.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbMaxWert.ErrorMsgTitle = "NumericBox"
        Me.nbMaxWert.ErrorNegativMsg = "Keine Negativwerte möglich"
        Me.nbMaxWert.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbMaxWert.Location = New System.Drawing.Point(3, 64)
        Me.nbMaxWert.MaximumValue = 0R
        Me.nbMaxWert.MinimumValue = 0R
        Me.nbMaxWert.Name = "nbMaxWert"
        Me.nbMaxWert.NegativColor = System.Drawing.Color.Empty
        Me.nbMaxWert.NegativValue = False
        Me.nbMaxWert.NumValue = 0R
        Me.nbMaxWert.Size = New System.Drawing.Size(109, 22)
        Me.nbMaxWert.TabIndex = 6
        Me.nbMaxWert.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbMaxWert.ToolTip = Nothing
        Me.ttFENBETO.SetToolTip(Me.nbMaxWert, "Max. Wert gilt nur bei numerischen Box-Typen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ist ein Wert vorgegeben, dann muss die Box auch gefüllt werden")
        '
        'lblMaxWert
        '
        Me.lblMaxWert.AutoSize = True
        Me.lblMaxWert.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxWert.Location = New System.Drawing.Point(3, 48)
        Me.lblMaxWert.Name = "lblMaxWert"
        Me.lblMaxWert.Size = New System.Drawing.Size(58, 13)
        Me.lblMaxWert.TabIndex = 10
        Me.lblMaxWert.Text = "Max. Wert"
        '
        'nbMinWert
        '
        Me.nbMinWert.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbMinWert.CalculateExact = False
        Me.nbMinWert.Decimale = CType(0, Byte)
        Me.nbMinWert.ErrorColor = System.Drawing.Color.Empty
        Me.nbMinWert.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbMinWert.ErrorMsg = "Eingabe fehlerhaft!"
        Me.nbMinWert.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbMinWert.ErrorMsgTitle = "NumericBox"
        Me.nbMinWert.ErrorNegativMsg = "Keine Negativwerte möglich"
        Me.nbMinWert.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbMinWert.Location = New System.Drawing.Point(3, 18)
        Me.nbMinWert.MaximumValue = 0R
        Me.nbMinWert.MinimumValue = 0R
        Me.nbMinWert.Name = "nbMinWert"
        Me.nbMinWert.NegativColor = System.Drawing.Color.Empty
        Me.nbMinWert.NegativValue = False
        Me.nbMinWert.NumValue = 0R
        Me.nbMinWert.Size = New System.Drawing.Size(109, 22)
        Me.nbMinWert.TabIndex = 5
        Me.nbMinWert.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbMinWert.ToolTip = Nothing
        Me.ttFENBETO.SetToolTip(Me.nbMinWert, "Min. Wert gilt nur bei numerischen Box-Typen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ist ein Wert vorgegeben, dann muss die Box auch gefüllt werden")
        '
        'lblMinwert
        '
        Me.lblMinwert.AutoSize = True
        Me.lblMinwert.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinwert.Location = New System.Drawing.Point(3, 2)
        Me.lblMinwert.Name = "lblMinwert"
        Me.lblMinwert.Size = New System.Drawing.Size(54, 13)
        Me.lblMinwert.TabIndex = 8
        Me.lblMinwert.Text = "Min. Wert"
        '
        'nudBoxHoehe
        '
        Me.nudBoxHoehe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudBoxHoehe.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudBoxHoehe.Location = New System.Drawing.Point(3, 64)
        Me.nudBoxHoehe.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.nudBoxHoehe.Minimum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.nudBoxHoehe.Name = "nudBoxHoehe"
        Me.nudBoxHoehe.Size = New System.Drawing.Size(143, 22)
        Me.nudBoxHoehe.TabIndex = 9
        Me.nudBoxHoehe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ttFENBETO.SetToolTip(Me.nudBoxHoehe, "Ist die Box vom Typ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & """Formatierter Text"" oder ""Einfacher Text""" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dann kann die Höhe des Feldes vorgegeben werden." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Wird keine Vorgabe gemacht, dann gilt die " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Standard-Höhe von 30 Punkten")
        Me.nudBoxHoehe.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'lblBoxHoehe
        '
        Me.lblBoxHoehe.AutoSize = True
        Me.lblBoxHoehe.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBoxHoehe.Location = New System.Drawing.Point(4, 48)
        Me.lblBoxHoehe.Name = "lblBoxHoehe"
        Me.lblBoxHoehe.Size = New System.Drawing.Size(54, 13)
        Me.lblBoxHoehe.TabIndex = 10
        Me.lblBoxHoehe.Text = "Box-Höhe"
        '
        'chbNegativwert
        '
        Me.chbNegativwert.AutoSize = True
        Me.chbNegativwert.Location = New System.Drawing.Point(4, 28)
        Me.chbNegativwert.Name = "chbNegativwert"
        Me.chbNegativwert.Size = New System.Drawing.Size(125, 17)
        Me.chbNegativwert.TabIndex = 8
        Me.chbNegativwert.Text = "Neg.-Werte zulassen"
        Me.ttFENBETO.SetToolTip(Me.chbNegativwert, "Neg. Werte zulassen gilt nur bei einer numerischen Box" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bitte berücksichtigen, dass die Min.- und Max.-Werte negative" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Werte verhindern können")
        Me.chbNegativwert.UseVisualStyleBackColor = True
        '
        'chbLesend
        '
        Me.chbLesend.AutoSize = True
        Me.chbLesend.Location = New System.Drawing.Point(4, 5)
        Me.chbLesend.Name = "chbLesend"
        Me.chbLesend.Size = New System.Drawing.Size(77, 17)
        Me.chbLesend.TabIndex = 7
        Me.chbLesend.Text = "Nur lesend"
        Me.ttFENBETO.SetToolTip(Me.chbLesend, resources.GetString("chbLesend.ToolTip"))
        Me.chbLesend.UseVisualStyleBackColor = True
        '
        'gbBeschreibungen
        '
        Me.gbBeschreibungen.Controls.Add(Me.txbGridLabelText)
        Me.gbBeschreibungen.Controls.Add(Me.txbRepLabelText)
        Me.gbBeschreibungen.Controls.Add(Me.txbLabelText)
        Me.gbBeschreibungen.Controls.Add(Me.cbGridLabelAusrichtung)
        Me.gbBeschreibungen.Controls.Add(Me.lblGridLabelAusrichtung)
        Me.gbBeschreibungen.Controls.Add(Me.lblGridLabelText)
        Me.gbBeschreibungen.Controls.Add(Me.cbRepLabelAusrichtung)
        Me.gbBeschreibungen.Controls.Add(Me.lblRepLabelAusrichtung)
        Me.gbBeschreibungen.Controls.Add(Me.lblRepLabelText)
        Me.gbBeschreibungen.Controls.Add(Me.cbLabelAusrichtung)
        Me.gbBeschreibungen.Controls.Add(Me.lblLabelAusrichtung)
        Me.gbBeschreibungen.Controls.Add(Me.lblLabelText)
        Me.gbBeschreibungen.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbBeschreibungen.Location = New System.Drawing.Point(3, 68)
        Me.gbBeschreibungen.Name = "gbBeschreibungen"
        Me.gbBeschreibungen.Padding = New System.Windows.Forms.Padding(5)
        Me.gbBeschreibungen.Size = New System.Drawing.Size(479, 142)
        Me.gbBeschreibungen.TabIndex = 1
        Me.gbBeschreibungen.TabStop = False
        Me.gbBeschreibungen.Text = "Beschreibungen"
        '
        'txbGridLabelText
        '
        Me.txbGridLabelText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbGridLabelText.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbGridLabelText.Location = New System.Drawing.Point(5, 114)
        Me.txbGridLabelText.MaxLength = 40
        Me.txbGridLabelText.Name = "txbGridLabelText"
        Me.txbGridLabelText.Size = New System.Drawing.Size(311, 22)
        Me.txbGridLabelText.TabIndex = 3
        Me.ttFENBETO.SetToolTip(Me.txbGridLabelText, "Der Merkmalstext für das DatenCenter (Übersicht)")
        '
        'txbRepLabelText
        '
        Me.txbRepLabelText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbRepLabelText.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbRepLabelText.Location = New System.Drawing.Point(5, 73)
        Me.txbRepLabelText.MaxLength = 40
        Me.txbRepLabelText.Name = "txbRepLabelText"
        Me.txbRepLabelText.Size = New System.Drawing.Size(312, 22)
        Me.txbRepLabelText.TabIndex = 2
        Me.ttFENBETO.SetToolTip(Me.txbRepLabelText, "Der Merkmalstext in einem Bericht" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'txbLabelText
        '
        Me.txbLabelText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbLabelText.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbLabelText.Location = New System.Drawing.Point(5, 31)
        Me.txbLabelText.MaxLength = 40
        Me.txbLabelText.Name = "txbLabelText"
        Me.txbLabelText.Size = New System.Drawing.Size(311, 22)
        Me.txbLabelText.TabIndex = 1
        Me.ttFENBETO.SetToolTip(Me.txbLabelText, "Der Merkmals-Text " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Für die einzelnen Merkmale muss ein beschreibende" & _
                "r Name hinterlegt werden." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'cbGridLabelAusrichtung
        '
        Me.cbGridLabelAusrichtung.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbGridLabelAusrichtung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGridLabelAusrichtung.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbGridLabelAusrichtung.FormattingEnabled = True
        Me.cbGridLabelAusrichtung.Location = New System.Drawing.Point(320, 114)
        Me.cbGridLabelAusrichtung.Name = "cbGridLabelAusrichtung"
        Me.cbGridLabelAusrichtung.Size = New System.Drawing.Size(152, 22)
        Me.cbGridLabelAusrichtung.TabIndex = 6
        Me.ttFENBETO.SetToolTip(Me.cbGridLabelAusrichtung, "Der Merkmalstext im DatenCenter (Übersicht) " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "kann links- und rechtsbündig, sowie zentriert" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ausgegeben werden")
        '
        'lblGridLabelAusrichtung
        '
        Me.lblGridLabelAusrichtung.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGridLabelAusrichtung.AutoSize = True
        Me.lblGridLabelAusrichtung.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblGridLabelAusrichtung.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGridLabelAusrichtung.Location = New System.Drawing.Point(322, 97)
        Me.lblGridLabelAusrichtung.Name = "lblGridLabelAusrichtung"
        Me.lblGridLabelAusrichtung.Size = New System.Drawing.Size(66, 14)
        Me.lblGridLabelAusrichtung.TabIndex = 24
        Me.lblGridLabelAusrichtung.Text = "Ausrichtung"
        '
        'lblGridLabelText
        '
        Me.lblGridLabelText.AutoSize = True
        Me.lblGridLabelText.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblGridLabelText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGridLabelText.Location = New System.Drawing.Point(6, 97)
        Me.lblGridLabelText.Name = "lblGridLabelText"
        Me.lblGridLabelText.Size = New System.Drawing.Size(148, 14)
        Me.lblGridLabelText.TabIndex = 22
        Me.lblGridLabelText.Text = "Merkmal-Text für Übersichten"
        '
        'cbRepLabelAusrichtung
        '
        Me.cbRepLabelAusrichtung.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbRepLabelAusrichtung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRepLabelAusrichtung.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbRepLabelAusrichtung.FormattingEnabled = True
        Me.cbRepLabelAusrichtung.Location = New System.Drawing.Point(320, 73)
        Me.cbRepLabelAusrichtung.Name = "cbRepLabelAusrichtung"
        Me.cbRepLabelAusrichtung.Size = New System.Drawing.Size(152, 22)
        Me.cbRepLabelAusrichtung.TabIndex = 5
        Me.ttFENBETO.SetToolTip(Me.cbRepLabelAusrichtung, "Der Merkmalstext in Berichten" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "kann links- und rechtsbündig, sowie zentriert" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ausgegeben wer" & _
                "den")
        '
        'lblRepLabelAusrichtung
        '
        Me.lblRepLabelAusrichtung.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRepLabelAusrichtung.AutoSize = True
        Me.lblRepLabelAusrichtung.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblRepLabelAusrichtung.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRepLabelAusrichtung.Location = New System.Drawing.Point(322, 56)
        Me.lblRepLabelAusrichtung.Name = "lblRepLabelAusrichtung"
        Me.lblRepLabelAusrichtung.Size = New System.Drawing.Size(66, 14)
        Me.lblRepLabelAusrichtung.TabIndex = 20
        Me.lblRepLabelAusrichtung.Text = "Ausrichtung"
        '
        'lblRepLabelText
        '
        Me.lblRepLabelText.AutoSize = True
        Me.lblRepLabelText.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblRepLabelText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRepLabelText.Location = New System.Drawing.Point(4, 56)
        Me.lblRepLabelText.Name = "lblRepLabelText"
        Me.lblRepLabelText.Size = New System.Drawing.Size(130, 14)
        Me.lblRepLabelText.TabIndex = 18
        Me.lblRepLabelText.Text = "Merkmal-Text für Berichte"
        '
        'cbLabelAusrichtung
        '
        Me.cbLabelAusrichtung.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbLabelAusrichtung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbLabelAusrichtung.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbLabelAusrichtung.FormattingEnabled = True
        Me.cbLabelAusrichtung.Location = New System.Drawing.Point(320, 31)
        Me.cbLabelAusrichtung.Name = "cbLabelAusrichtung"
        Me.cbLabelAusrichtung.Size = New System.Drawing.Size(152, 22)
        Me.cbLabelAusrichtung.TabIndex = 4
        Me.ttFENBETO.SetToolTip(Me.cbLabelAusrichtung, "Der Merkmalstext für die Merkmals-Übersicht" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "kann links- und rechtsbündig, sowie zentriert" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ausgegeben werden")
        '
        'lblLabelAusrichtung
        '
        Me.lblLabelAusrichtung.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLabelAusrichtung.AutoSize = True
        Me.lblLabelAusrichtung.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblLabelAusrichtung.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLabelAusrichtung.Location = New System.Drawing.Point(322, 15)
        Me.lblLabelAusrichtung.Name = "lblLabelAusrichtung"
        Me.lblLabelAusrichtung.Size = New System.Drawing.Size(66, 14)
        Me.lblLabelAusrichtung.TabIndex = 16
        Me.lblLabelAusrichtung.Text = "Ausrichtung"
        '
        'lblLabelText
        '
        Me.lblLabelText.AutoSize = True
        Me.lblLabelText.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblLabelText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLabelText.Location = New System.Drawing.Point(5, 15)
        Me.lblLabelText.Name = "lblLabelText"
        Me.lblLabelText.Size = New System.Drawing.Size(70, 14)
        Me.lblLabelText.TabIndex = 14
        Me.lblLabelText.Text = "Merkmal-Text"
        '
        'gbReferenzen
        '
        Me.gbReferenzen.Controls.Add(Me.txbFENBETOMerkmalNummer)
        Me.gbReferenzen.Controls.Add(Me.cbFENBETO)
        Me.gbReferenzen.Controls.Add(Me.lblMerkmalNr)
        Me.gbReferenzen.Controls.Add(Me.lblFENBETO)
        Me.gbReferenzen.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbReferenzen.Location = New System.Drawing.Point(3, 3)
        Me.gbReferenzen.Name = "gbReferenzen"
        Me.gbReferenzen.Padding = New System.Windows.Forms.Padding(5)
        Me.gbReferenzen.Size = New System.Drawing.Size(479, 65)
        Me.gbReferenzen.TabIndex = 0
        Me.gbReferenzen.TabStop = False
        Me.gbReferenzen.Text = "Referenzen"
        '
        'txbFENBETOMerkmalNummer
        '
        Me.txbFENBETOMerkmalNummer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbFENBETOMerkmalNummer.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbFENBETOMerkmalNummer.Location = New System.Drawing.Point(406, 37)
        Me.txbFENBETOMerkmalNummer.MaxLength = 3
        Me.txbFENBETOMerkmalNummer.Name = "txbFENBETOMerkmalNummer"
        Me.txbFENBETOMerkmalNummer.Size = New System.Drawing.Size(65, 22)
        Me.txbFENBETOMerkmalNummer.TabIndex = 9
        Me.ttFENBETO.SetToolTip(Me.txbFENBETOMerkmalNummer, resources.GetString("txbFENBETOMerkmalNummer.ToolTip"))
        '
        'cbFENBETO
        '
        Me.cbFENBETO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbFENBETO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.cbFENBETO.Enabled = False
        Me.cbFENBETO.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFENBETO.FormattingEnabled = True
        Me.cbFENBETO.Location = New System.Drawing.Point(7, 38)
        Me.cbFENBETO.MaxLength = 70
        Me.cbFENBETO.Name = "cbFENBETO"
        Me.cbFENBETO.Size = New System.Drawing.Size(393, 22)
        Me.cbFENBETO.TabIndex = 7
        Me.ttFENBETO.SetToolTip(Me.cbFENBETO, "Der Name der kompletten Sachmerkmalleiste" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Kann hier nicht verändert werden")
        '
        'lblMerkmalNr
        '
        Me.lblMerkmalNr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMerkmalNr.AutoSize = True
        Me.lblMerkmalNr.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblMerkmalNr.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMerkmalNr.Location = New System.Drawing.Point(408, 20)
        Me.lblMerkmalNr.Name = "lblMerkmalNr"
        Me.lblMerkmalNr.Size = New System.Drawing.Size(63, 14)
        Me.lblMerkmalNr.TabIndex = 8
        Me.lblMerkmalNr.Text = "Merkmal-Nr."
        '
        'lblFENBETO
        '
        Me.lblFENBETO.AutoSize = True
        Me.lblFENBETO.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblFENBETO.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFENBETO.Location = New System.Drawing.Point(8, 20)
        Me.lblFENBETO.Name = "lblFENBETO"
        Me.lblFENBETO.Size = New System.Drawing.Size(147, 14)
        Me.lblFENBETO.TabIndex = 6
        Me.lblFENBETO.Text = "FENBETO-Bezeichnung / -Nummer"
        '
        'tpBemerkung
        '
        Me.tpBemerkung.Controls.Add(Me.gbBemerkung)
        Me.tpBemerkung.Location = New System.Drawing.Point(4, 22)
        Me.tpBemerkung.Name = "tpBemerkung"
        Me.tpBemerkung.Padding = New System.Windows.Forms.Padding(3)
        Me.tpBemerkung.Size = New System.Drawing.Size(485, 606)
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
        Me.gbBemerkung.Size = New System.Drawing.Size(479, 600)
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
        Me._10txbBemerkung.Size = New System.Drawing.Size(469, 577)
        Me._10txbBemerkung.TabIndex = 0
        '
        'cbUnbekannt
        '
        Me.cbUnbekannt.FormattingEnabled = True
        Me.cbUnbekannt.Location = New System.Drawing.Point(64, 26)
        Me.cbUnbekannt.Name = "cbUnbekannt"
        Me.cbUnbekannt.Size = New System.Drawing.Size(121, 21)
        Me.cbUnbekannt.TabIndex = 0
        '
        'ttFENBETO
        '
        Me.ttFENBETO.AutoPopDelay = 20000
        Me.ttFENBETO.InitialDelay = 500
        Me.ttFENBETO.IsBalloon = True
        Me.ttFENBETO.ReshowDelay = 100
        Me.ttFENBETO.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ttFENBETO.ToolTipTitle = "Merkmale (FENBETO)"
        '
        'frmFENBETOEinstellungenDetailsSng
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(499, 713)
        Me.Controls.Add(Me.panKundenpreise)
        Me.Controls.Add(Me.panSteuerung)
        Me.Controls.Add(Me.panKopf)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFENBETOEinstellungenDetailsSng"
        Me.Text = "FENBETO-Einstellungen für Details"
        Me.panSteuerung.ResumeLayout(False)
        Me.cmstKundenpreise.ResumeLayout(False)
        Me.panKundenpreise.ResumeLayout(False)
        Me.tcFENBETOVersuch.ResumeLayout(False)
        Me.tpFENBETOEinstellungen.ResumeLayout(False)
        Me.tpFENBETOEinstellungen.PerformLayout()
        CType(Me.nudSRF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbMe.ResumeLayout(False)
        Me.scBoxtypMe__Kenner.Panel1.ResumeLayout(False)
        Me.scBoxtypMe__Kenner.Panel1.PerformLayout()
        Me.scBoxtypMe__Kenner.Panel2.ResumeLayout(False)
        CType(Me.scBoxtypMe__Kenner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scBoxtypMe__Kenner.ResumeLayout(False)
        Me.scKenner__Vorgabe.Panel1.ResumeLayout(False)
        Me.scKenner__Vorgabe.Panel1.PerformLayout()
        Me.scKenner__Vorgabe.Panel2.ResumeLayout(False)
        CType(Me.scKenner__Vorgabe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scKenner__Vorgabe.ResumeLayout(False)
        Me.scVorgabe__HilfeMe.Panel1.ResumeLayout(False)
        Me.scVorgabe__HilfeMe.Panel2.ResumeLayout(False)
        CType(Me.scVorgabe__HilfeMe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scVorgabe__HilfeMe.ResumeLayout(False)
        Me.gbVorgabewerteMe.ResumeLayout(False)
        Me.gbVorgabewerteMe.PerformLayout()
        Me.gbHilfeMe.ResumeLayout(False)
        Me.gbHilfeMe.PerformLayout()
        Me.gbMerkmal.ResumeLayout(False)
        Me.panDefault.ResumeLayout(False)
        Me.scDefault__Vorgabe.Panel1.ResumeLayout(False)
        Me.scDefault__Vorgabe.Panel1.PerformLayout()
        Me.scDefault__Vorgabe.Panel2.ResumeLayout(False)
        CType(Me.scDefault__Vorgabe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scDefault__Vorgabe.ResumeLayout(False)
        Me.scVorgabe__Hilfe.Panel1.ResumeLayout(False)
        Me.scVorgabe__Hilfe.Panel2.ResumeLayout(False)
        CType(Me.scVorgabe__Hilfe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scVorgabe__Hilfe.ResumeLayout(False)
        Me.gbVorgabe.ResumeLayout(False)
        Me.gbVorgabe.PerformLayout()
        Me.gbHilfe.ResumeLayout(False)
        Me.gbHilfe.PerformLayout()
        Me.panMerkmal.ResumeLayout(False)
        Me.scTyp__Anzahl.Panel1.ResumeLayout(False)
        Me.scTyp__Anzahl.Panel1.PerformLayout()
        Me.scTyp__Anzahl.Panel2.ResumeLayout(False)
        CType(Me.scTyp__Anzahl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scTyp__Anzahl.ResumeLayout(False)
        Me.scAnzahl__Werte.Panel1.ResumeLayout(False)
        Me.scAnzahl__Werte.Panel1.PerformLayout()
        Me.scAnzahl__Werte.Panel2.ResumeLayout(False)
        CType(Me.scAnzahl__Werte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scAnzahl__Werte.ResumeLayout(False)
        CType(Me.nudAnzahlDezimalstellen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudAnzahlStellen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scWerte__Kenner.Panel1.ResumeLayout(False)
        Me.scWerte__Kenner.Panel1.PerformLayout()
        Me.scWerte__Kenner.Panel2.ResumeLayout(False)
        Me.scWerte__Kenner.Panel2.PerformLayout()
        CType(Me.scWerte__Kenner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scWerte__Kenner.ResumeLayout(False)
        CType(Me.nudBoxHoehe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbBeschreibungen.ResumeLayout(False)
        Me.gbBeschreibungen.PerformLayout()
        Me.gbReferenzen.ResumeLayout(False)
        Me.gbReferenzen.PerformLayout()
        Me.tpBemerkung.ResumeLayout(False)
        Me.gbBemerkung.ResumeLayout(False)
        Me.gbBemerkung.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
