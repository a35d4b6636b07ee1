<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArtikelRabatte_PreisVorschauSng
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
        Me.cmstKundenpreise = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmstKundenpreise_miNeu = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstKundenpreise_miBearbeiten = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstKundenpreise_miKopieren = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstKundenpreise_miLoeschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmstVerweise_sep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmstVerweise_miMenuleiste = New System.Windows.Forms.ToolStripMenuItem()
        Me.panKundenpreise = New System.Windows.Forms.Panel()
        Me.cbQualID1 = New System.Windows.Forms.ComboBox()
        Me.scPreisMenge = New System.Windows.Forms.SplitContainer()
        Me.lblStandardpreisNetto = New System.Windows.Forms.Label()
        Me.nbStandardpreisNetto = New NumericBox.NumericBox()
        Me.lblGesamtpreisNetto = New System.Windows.Forms.Label()
        Me.nbGesamtpreisNetto = New NumericBox.NumericBox()
        Me.lblEinzelpreisNetto = New System.Windows.Forms.Label()
        Me.nbEinzelpreisNetto = New NumericBox.NumericBox()
        Me.lblMenge = New System.Windows.Forms.Label()
        Me.nbMenge = New NumericBox.NumericBox()
        Me.lblStandardpreisBrutto = New System.Windows.Forms.Label()
        Me.nbStandardpreisBrutto = New NumericBox.NumericBox()
        Me.LblMe = New System.Windows.Forms.Label()
        Me.lblGesamtpreisBrutto = New System.Windows.Forms.Label()
        Me.nbGesamtpreisBrutto = New NumericBox.NumericBox()
        Me.lblEinzelpreisBrutto = New System.Windows.Forms.Label()
        Me.nbEinzelpreisBrutto = New NumericBox.NumericBox()
        Me.cbMe = New System.Windows.Forms.ComboBox()
        Me.lblQualID1 = New System.Windows.Forms.Label()
        Me.cbRabattVerfahren = New System.Windows.Forms.ComboBox()
        Me.lblRabattVerfahren = New System.Windows.Forms.Label()
        Me.cbRabattArt = New System.Windows.Forms.ComboBox()
        Me.lbRabattArt = New System.Windows.Forms.Label()
        Me.cbRabattBasis = New System.Windows.Forms.ComboBox()
        Me.lblRabattBasis = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ttVorschau = New System.Windows.Forms.ToolTip(Me.components)
        Me.panSteuerung.SuspendLayout()
        Me.cmstKundenpreise.SuspendLayout()
        Me.panKundenpreise.SuspendLayout()
        CType(Me.scPreisMenge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scPreisMenge.Panel1.SuspendLayout()
        Me.scPreisMenge.Panel2.SuspendLayout()
        Me.scPreisMenge.SuspendLayout()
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
        Me.panSteuerung.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panSteuerung.Location = New System.Drawing.Point(0, 424)
        Me.panSteuerung.Name = "panSteuerung"
        Me.panSteuerung.Size = New System.Drawing.Size(377, 32)
        Me.panSteuerung.TabIndex = 3
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Location = New System.Drawing.Point(285, 4)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(80, 24)
        Me.btnAbbrechen.TabIndex = 14
        Me.btnAbbrechen.Text = "Schließen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'cmstKundenpreise
        '
        Me.cmstKundenpreise.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmstKundenpreise_miNeu, Me.cmstKundenpreise_miBearbeiten, Me.cmstKundenpreise_miKopieren, Me.cmstKundenpreise_miLoeschen, Me.cmstVerweise_sep1, Me.cmstVerweise_miMenuleiste})
        Me.cmstKundenpreise.Name = "cmstDaten"
        Me.cmstKundenpreise.Size = New System.Drawing.Size(168, 120)
        '
        'cmstKundenpreise_miNeu
        '
        Me.cmstKundenpreise_miNeu.Image = Global.ElroNix.My.Resources.Resources.Neu2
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
        Me.panKundenpreise.Controls.Add(Me.cbQualID1)
        Me.panKundenpreise.Controls.Add(Me.scPreisMenge)
        Me.panKundenpreise.Controls.Add(Me.lblQualID1)
        Me.panKundenpreise.Controls.Add(Me.cbRabattVerfahren)
        Me.panKundenpreise.Controls.Add(Me.lblRabattVerfahren)
        Me.panKundenpreise.Controls.Add(Me.cbRabattArt)
        Me.panKundenpreise.Controls.Add(Me.lbRabattArt)
        Me.panKundenpreise.Controls.Add(Me.cbRabattBasis)
        Me.panKundenpreise.Controls.Add(Me.lblRabattBasis)
        Me.panKundenpreise.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panKundenpreise.Location = New System.Drawing.Point(0, 44)
        Me.panKundenpreise.Name = "panKundenpreise"
        Me.panKundenpreise.Padding = New System.Windows.Forms.Padding(3)
        Me.panKundenpreise.Size = New System.Drawing.Size(377, 380)
        Me.panKundenpreise.TabIndex = 2
        '
        'cbQualID1
        '
        Me.cbQualID1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbQualID1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cbQualID1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbQualID1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbQualID1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbQualID1.FormattingEnabled = True
        Me.cbQualID1.Location = New System.Drawing.Point(6, 149)
        Me.cbQualID1.Name = "cbQualID1"
        Me.cbQualID1.Size = New System.Drawing.Size(365, 22)
        Me.cbQualID1.TabIndex = 25
        '
        'scPreisMenge
        '
        Me.scPreisMenge.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.scPreisMenge.Location = New System.Drawing.Point(3, 177)
        Me.scPreisMenge.Name = "scPreisMenge"
        '
        'scPreisMenge.Panel1
        '
        Me.scPreisMenge.Panel1.Controls.Add(Me.lblStandardpreisNetto)
        Me.scPreisMenge.Panel1.Controls.Add(Me.nbStandardpreisNetto)
        Me.scPreisMenge.Panel1.Controls.Add(Me.lblGesamtpreisNetto)
        Me.scPreisMenge.Panel1.Controls.Add(Me.nbGesamtpreisNetto)
        Me.scPreisMenge.Panel1.Controls.Add(Me.lblEinzelpreisNetto)
        Me.scPreisMenge.Panel1.Controls.Add(Me.nbEinzelpreisNetto)
        Me.scPreisMenge.Panel1.Controls.Add(Me.lblMenge)
        Me.scPreisMenge.Panel1.Controls.Add(Me.nbMenge)
        '
        'scPreisMenge.Panel2
        '
        Me.scPreisMenge.Panel2.Controls.Add(Me.lblStandardpreisBrutto)
        Me.scPreisMenge.Panel2.Controls.Add(Me.nbStandardpreisBrutto)
        Me.scPreisMenge.Panel2.Controls.Add(Me.LblMe)
        Me.scPreisMenge.Panel2.Controls.Add(Me.lblGesamtpreisBrutto)
        Me.scPreisMenge.Panel2.Controls.Add(Me.nbGesamtpreisBrutto)
        Me.scPreisMenge.Panel2.Controls.Add(Me.lblEinzelpreisBrutto)
        Me.scPreisMenge.Panel2.Controls.Add(Me.nbEinzelpreisBrutto)
        Me.scPreisMenge.Panel2.Controls.Add(Me.cbMe)
        Me.scPreisMenge.Size = New System.Drawing.Size(371, 200)
        Me.scPreisMenge.SplitterDistance = 177
        Me.scPreisMenge.TabIndex = 5
        Me.scPreisMenge.TabStop = False
        '
        'lblStandardpreisNetto
        '
        Me.lblStandardpreisNetto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStandardpreisNetto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStandardpreisNetto.Location = New System.Drawing.Point(3, 9)
        Me.lblStandardpreisNetto.Name = "lblStandardpreisNetto"
        Me.lblStandardpreisNetto.Size = New System.Drawing.Size(169, 13)
        Me.lblStandardpreisNetto.TabIndex = 31
        Me.lblStandardpreisNetto.Text = "Standardpreis (Netto) €uro"
        Me.lblStandardpreisNetto.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'nbStandardpreisNetto
        '
        Me.nbStandardpreisNetto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbStandardpreisNetto.CalculateExact = False
        Me.nbStandardpreisNetto.Decimale = 3
        Me.nbStandardpreisNetto.ErrorColor = System.Drawing.Color.Empty
        Me.nbStandardpreisNetto.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbStandardpreisNetto.ErrorMsg = "Eingabe fehlerhaft!"
        Me.nbStandardpreisNetto.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbStandardpreisNetto.ErrorMsgTitle = "NumericBox"
        Me.nbStandardpreisNetto.ErrorNegativMsg = Nothing
        Me.nbStandardpreisNetto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbStandardpreisNetto.Location = New System.Drawing.Point(6, 25)
        Me.nbStandardpreisNetto.MaximumValue = 214748.0R
        Me.nbStandardpreisNetto.MinimumValue = -214748.0R
        Me.nbStandardpreisNetto.Name = "nbStandardpreisNetto"
        Me.nbStandardpreisNetto.NegativColor = System.Drawing.Color.Empty
        Me.nbStandardpreisNetto.NegativValue = False
        Me.nbStandardpreisNetto.NumValue = CType(0, Long)
        Me.nbStandardpreisNetto.Size = New System.Drawing.Size(166, 21)
        Me.nbStandardpreisNetto.TabIndex = 6
        Me.nbStandardpreisNetto.Text = "0,000"
        Me.nbStandardpreisNetto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbStandardpreisNetto.ToolTip = Nothing
        '
        'lblGesamtpreisNetto
        '
        Me.lblGesamtpreisNetto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGesamtpreisNetto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGesamtpreisNetto.Location = New System.Drawing.Point(3, 135)
        Me.lblGesamtpreisNetto.Name = "lblGesamtpreisNetto"
        Me.lblGesamtpreisNetto.Size = New System.Drawing.Size(167, 13)
        Me.lblGesamtpreisNetto.TabIndex = 29
        Me.lblGesamtpreisNetto.Text = "Gesamtpreis (Netto) €uro"
        Me.lblGesamtpreisNetto.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'nbGesamtpreisNetto
        '
        Me.nbGesamtpreisNetto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbGesamtpreisNetto.CalculateExact = False
        Me.nbGesamtpreisNetto.Decimale = 2
        Me.nbGesamtpreisNetto.ErrorColor = System.Drawing.Color.Empty
        Me.nbGesamtpreisNetto.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbGesamtpreisNetto.ErrorMsg = "Eingabe fehlerhaft!"
        Me.nbGesamtpreisNetto.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbGesamtpreisNetto.ErrorMsgTitle = "NumericBox"
        Me.nbGesamtpreisNetto.ErrorNegativMsg = Nothing
        Me.nbGesamtpreisNetto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbGesamtpreisNetto.Location = New System.Drawing.Point(6, 151)
        Me.nbGesamtpreisNetto.MaximumValue = 0R
        Me.nbGesamtpreisNetto.MinimumValue = 0R
        Me.nbGesamtpreisNetto.Name = "nbGesamtpreisNetto"
        Me.nbGesamtpreisNetto.NegativColor = System.Drawing.Color.Empty
        Me.nbGesamtpreisNetto.NegativValue = False
        Me.nbGesamtpreisNetto.NumValue = CType(0, Long)
        Me.nbGesamtpreisNetto.Size = New System.Drawing.Size(166, 21)
        Me.nbGesamtpreisNetto.TabIndex = 12
        Me.nbGesamtpreisNetto.Text = "0,000"
        Me.nbGesamtpreisNetto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbGesamtpreisNetto.ToolTip = Nothing
        '
        'lblEinzelpreisNetto
        '
        Me.lblEinzelpreisNetto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEinzelpreisNetto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEinzelpreisNetto.Location = New System.Drawing.Point(5, 92)
        Me.lblEinzelpreisNetto.Name = "lblEinzelpreisNetto"
        Me.lblEinzelpreisNetto.Size = New System.Drawing.Size(167, 13)
        Me.lblEinzelpreisNetto.TabIndex = 27
        Me.lblEinzelpreisNetto.Text = "Einzelpreis (Netto) €uro"
        Me.lblEinzelpreisNetto.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'nbEinzelpreisNetto
        '
        Me.nbEinzelpreisNetto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbEinzelpreisNetto.CalculateExact = False
        Me.nbEinzelpreisNetto.Decimale = 2
        Me.nbEinzelpreisNetto.ErrorColor = System.Drawing.Color.Empty
        Me.nbEinzelpreisNetto.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbEinzelpreisNetto.ErrorMsg = "Eingabe fehlerhaft!"
        Me.nbEinzelpreisNetto.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbEinzelpreisNetto.ErrorMsgTitle = "NumericBox"
        Me.nbEinzelpreisNetto.ErrorNegativMsg = Nothing
        Me.nbEinzelpreisNetto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbEinzelpreisNetto.Location = New System.Drawing.Point(6, 108)
        Me.nbEinzelpreisNetto.MaximumValue = 0R
        Me.nbEinzelpreisNetto.MinimumValue = 0R
        Me.nbEinzelpreisNetto.Name = "nbEinzelpreisNetto"
        Me.nbEinzelpreisNetto.NegativColor = System.Drawing.Color.Empty
        Me.nbEinzelpreisNetto.NegativValue = False
        Me.nbEinzelpreisNetto.NumValue = CType(0, Long)
        Me.nbEinzelpreisNetto.Size = New System.Drawing.Size(166, 21)
        Me.nbEinzelpreisNetto.TabIndex = 10
        Me.nbEinzelpreisNetto.Text = "0,000"
        Me.nbEinzelpreisNetto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbEinzelpreisNetto.ToolTip = Nothing
        '
        'lblMenge
        '
        Me.lblMenge.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMenge.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMenge.Location = New System.Drawing.Point(3, 49)
        Me.lblMenge.Name = "lblMenge"
        Me.lblMenge.Size = New System.Drawing.Size(169, 13)
        Me.lblMenge.TabIndex = 25
        Me.lblMenge.Text = "Menge"
        Me.lblMenge.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'nbMenge
        '
        Me.nbMenge.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbMenge.CalculateExact = False
        Me.nbMenge.Decimale = 3
        Me.nbMenge.ErrorColor = System.Drawing.Color.Empty
        Me.nbMenge.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbMenge.ErrorMsg = "Eingabe fehlerhaft!"
        Me.nbMenge.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbMenge.ErrorMsgTitle = "NumericBox"
        Me.nbMenge.ErrorNegativMsg = Nothing
        Me.nbMenge.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbMenge.Location = New System.Drawing.Point(6, 65)
        Me.nbMenge.MaximumValue = 999999.999R
        Me.nbMenge.MaxLength = 10
        Me.nbMenge.MinimumValue = 0R
        Me.nbMenge.Name = "nbMenge"
        Me.nbMenge.NegativColor = System.Drawing.Color.Empty
        Me.nbMenge.NegativValue = False
        Me.nbMenge.NumValue = CType(0, Long)
        Me.nbMenge.Size = New System.Drawing.Size(166, 21)
        Me.nbMenge.TabIndex = 8
        Me.nbMenge.Text = "0,000"
        Me.nbMenge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbMenge.ToolTip = Nothing
        Me.ttVorschau.SetToolTip(Me.nbMenge, "Folgende Felder bestimmen den Preis:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " - Menge" &
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " - Rabatt-Basis" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                " - Rabatt-Art" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " - Rabatt-Verfahren und" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " - die unterschiedlichen Kennungen für die Varianten")
        '
        'lblStandardpreisBrutto
        '
        Me.lblStandardpreisBrutto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStandardpreisBrutto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStandardpreisBrutto.Location = New System.Drawing.Point(6, 9)
        Me.lblStandardpreisBrutto.Name = "lblStandardpreisBrutto"
        Me.lblStandardpreisBrutto.Size = New System.Drawing.Size(179, 13)
        Me.lblStandardpreisBrutto.TabIndex = 36
        Me.lblStandardpreisBrutto.Text = "Standardpreis (Brutto) €uro"
        Me.lblStandardpreisBrutto.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'nbStandardpreisBrutto
        '
        Me.nbStandardpreisBrutto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbStandardpreisBrutto.CalculateExact = False
        Me.nbStandardpreisBrutto.Decimale = 2
        Me.nbStandardpreisBrutto.ErrorColor = System.Drawing.Color.Empty
        Me.nbStandardpreisBrutto.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbStandardpreisBrutto.ErrorMsg = "Eingabe fehlerhaft!"
        Me.nbStandardpreisBrutto.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbStandardpreisBrutto.ErrorMsgTitle = "NumericBox"
        Me.nbStandardpreisBrutto.ErrorNegativMsg = Nothing
        Me.nbStandardpreisBrutto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbStandardpreisBrutto.Location = New System.Drawing.Point(3, 25)
        Me.nbStandardpreisBrutto.MaximumValue = 0R
        Me.nbStandardpreisBrutto.MinimumValue = 0R
        Me.nbStandardpreisBrutto.Name = "nbStandardpreisBrutto"
        Me.nbStandardpreisBrutto.NegativColor = System.Drawing.Color.Empty
        Me.nbStandardpreisBrutto.NegativValue = False
        Me.nbStandardpreisBrutto.NumValue = CType(0, Long)
        Me.nbStandardpreisBrutto.Size = New System.Drawing.Size(184, 21)
        Me.nbStandardpreisBrutto.TabIndex = 7
        Me.nbStandardpreisBrutto.Text = "0,000"
        Me.nbStandardpreisBrutto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbStandardpreisBrutto.ToolTip = Nothing
        '
        'LblMe
        '
        Me.LblMe.AutoSize = True
        Me.LblMe.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMe.Location = New System.Drawing.Point(3, 49)
        Me.LblMe.Name = "LblMe"
        Me.LblMe.Size = New System.Drawing.Size(77, 13)
        Me.LblMe.TabIndex = 34
        Me.LblMe.Text = "Mengeneinheit"
        '
        'lblGesamtpreisBrutto
        '
        Me.lblGesamtpreisBrutto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGesamtpreisBrutto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGesamtpreisBrutto.Location = New System.Drawing.Point(6, 135)
        Me.lblGesamtpreisBrutto.Name = "lblGesamtpreisBrutto"
        Me.lblGesamtpreisBrutto.Size = New System.Drawing.Size(179, 13)
        Me.lblGesamtpreisBrutto.TabIndex = 33
        Me.lblGesamtpreisBrutto.Text = "Gesamtpreis (Brutto) €uro"
        Me.lblGesamtpreisBrutto.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'nbGesamtpreisBrutto
        '
        Me.nbGesamtpreisBrutto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbGesamtpreisBrutto.CalculateExact = False
        Me.nbGesamtpreisBrutto.Decimale = 2
        Me.nbGesamtpreisBrutto.ErrorColor = System.Drawing.Color.Empty
        Me.nbGesamtpreisBrutto.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbGesamtpreisBrutto.ErrorMsg = "Eingabe fehlerhaft!"
        Me.nbGesamtpreisBrutto.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbGesamtpreisBrutto.ErrorMsgTitle = "NumericBox"
        Me.nbGesamtpreisBrutto.ErrorNegativMsg = Nothing
        Me.nbGesamtpreisBrutto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbGesamtpreisBrutto.Location = New System.Drawing.Point(3, 151)
        Me.nbGesamtpreisBrutto.MaximumValue = 0R
        Me.nbGesamtpreisBrutto.MinimumValue = 0R
        Me.nbGesamtpreisBrutto.Name = "nbGesamtpreisBrutto"
        Me.nbGesamtpreisBrutto.NegativColor = System.Drawing.Color.Empty
        Me.nbGesamtpreisBrutto.NegativValue = False
        Me.nbGesamtpreisBrutto.NumValue = CType(0, Long)
        Me.nbGesamtpreisBrutto.Size = New System.Drawing.Size(184, 21)
        Me.nbGesamtpreisBrutto.TabIndex = 13
        Me.nbGesamtpreisBrutto.Text = "0,000"
        Me.nbGesamtpreisBrutto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbGesamtpreisBrutto.ToolTip = Nothing
        '
        'lblEinzelpreisBrutto
        '
        Me.lblEinzelpreisBrutto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEinzelpreisBrutto.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEinzelpreisBrutto.Location = New System.Drawing.Point(6, 92)
        Me.lblEinzelpreisBrutto.Name = "lblEinzelpreisBrutto"
        Me.lblEinzelpreisBrutto.Size = New System.Drawing.Size(179, 13)
        Me.lblEinzelpreisBrutto.TabIndex = 32
        Me.lblEinzelpreisBrutto.Text = "Einzelpreis (Brutto) €uro"
        Me.lblEinzelpreisBrutto.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'nbEinzelpreisBrutto
        '
        Me.nbEinzelpreisBrutto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbEinzelpreisBrutto.CalculateExact = False
        Me.nbEinzelpreisBrutto.Decimale = 2
        Me.nbEinzelpreisBrutto.ErrorColor = System.Drawing.Color.Empty
        Me.nbEinzelpreisBrutto.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbEinzelpreisBrutto.ErrorMsg = "Eingabe fehlerhaft!"
        Me.nbEinzelpreisBrutto.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbEinzelpreisBrutto.ErrorMsgTitle = "NumericBox"
        Me.nbEinzelpreisBrutto.ErrorNegativMsg = Nothing
        Me.nbEinzelpreisBrutto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbEinzelpreisBrutto.Location = New System.Drawing.Point(3, 108)
        Me.nbEinzelpreisBrutto.MaximumValue = 0R
        Me.nbEinzelpreisBrutto.MinimumValue = 0R
        Me.nbEinzelpreisBrutto.Name = "nbEinzelpreisBrutto"
        Me.nbEinzelpreisBrutto.NegativColor = System.Drawing.Color.Empty
        Me.nbEinzelpreisBrutto.NegativValue = False
        Me.nbEinzelpreisBrutto.NumValue = CType(0, Long)
        Me.nbEinzelpreisBrutto.Size = New System.Drawing.Size(184, 21)
        Me.nbEinzelpreisBrutto.TabIndex = 11
        Me.nbEinzelpreisBrutto.Text = "0,000"
        Me.nbEinzelpreisBrutto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbEinzelpreisBrutto.ToolTip = Nothing
        '
        'cbMe
        '
        Me.cbMe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbMe.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cbMe.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbMe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMe.Enabled = False
        Me.cbMe.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbMe.FormattingEnabled = True
        Me.cbMe.Location = New System.Drawing.Point(3, 65)
        Me.cbMe.MaxLength = 10
        Me.cbMe.Name = "cbMe"
        Me.cbMe.Size = New System.Drawing.Size(184, 22)
        Me.cbMe.TabIndex = 9
        '
        'lblQualID1
        '
        Me.lblQualID1.AutoSize = True
        Me.lblQualID1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQualID1.Location = New System.Drawing.Point(6, 134)
        Me.lblQualID1.Name = "lblQualID1"
        Me.lblQualID1.Size = New System.Drawing.Size(46, 13)
        Me.lblQualID1.TabIndex = 24
        Me.lblQualID1.Text = "QualID1"
        '
        'cbRabattVerfahren
        '
        Me.cbRabattVerfahren.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbRabattVerfahren.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cbRabattVerfahren.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbRabattVerfahren.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRabattVerfahren.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbRabattVerfahren.FormattingEnabled = True
        Me.cbRabattVerfahren.Location = New System.Drawing.Point(6, 107)
        Me.cbRabattVerfahren.Name = "cbRabattVerfahren"
        Me.cbRabattVerfahren.Size = New System.Drawing.Size(365, 22)
        Me.cbRabattVerfahren.TabIndex = 3
        '
        'lblRabattVerfahren
        '
        Me.lblRabattVerfahren.AutoSize = True
        Me.lblRabattVerfahren.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRabattVerfahren.Location = New System.Drawing.Point(6, 92)
        Me.lblRabattVerfahren.Name = "lblRabattVerfahren"
        Me.lblRabattVerfahren.Size = New System.Drawing.Size(92, 13)
        Me.lblRabattVerfahren.TabIndex = 22
        Me.lblRabattVerfahren.Text = "Rabatt-Verfahren"
        '
        'cbRabattArt
        '
        Me.cbRabattArt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbRabattArt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cbRabattArt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbRabattArt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRabattArt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbRabattArt.FormattingEnabled = True
        Me.cbRabattArt.Location = New System.Drawing.Point(6, 67)
        Me.cbRabattArt.Name = "cbRabattArt"
        Me.cbRabattArt.Size = New System.Drawing.Size(365, 22)
        Me.cbRabattArt.TabIndex = 2
        '
        'lbRabattArt
        '
        Me.lbRabattArt.AutoSize = True
        Me.lbRabattArt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRabattArt.Location = New System.Drawing.Point(6, 52)
        Me.lbRabattArt.Name = "lbRabattArt"
        Me.lbRabattArt.Size = New System.Drawing.Size(59, 13)
        Me.lbRabattArt.TabIndex = 20
        Me.lbRabattArt.Text = "Rabatt-Art"
        '
        'cbRabattBasis
        '
        Me.cbRabattBasis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbRabattBasis.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cbRabattBasis.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbRabattBasis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRabattBasis.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbRabattBasis.FormattingEnabled = True
        Me.cbRabattBasis.Location = New System.Drawing.Point(6, 27)
        Me.cbRabattBasis.Name = "cbRabattBasis"
        Me.cbRabattBasis.Size = New System.Drawing.Size(365, 22)
        Me.cbRabattBasis.TabIndex = 1
        '
        'lblRabattBasis
        '
        Me.lblRabattBasis.AutoSize = True
        Me.lblRabattBasis.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRabattBasis.Location = New System.Drawing.Point(6, 12)
        Me.lblRabattBasis.Name = "lblRabattBasis"
        Me.lblRabattBasis.Size = New System.Drawing.Size(68, 13)
        Me.lblRabattBasis.TabIndex = 18
        Me.lblRabattBasis.Text = "Rabatt-Basis"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(64, 26)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox1.TabIndex = 0
        '
        'ttVorschau
        '
        Me.ttVorschau.AutoPopDelay = 15000
        Me.ttVorschau.InitialDelay = 500
        Me.ttVorschau.IsBalloon = True
        Me.ttVorschau.ReshowDelay = 100
        '
        'frmArtikelRabatte_PreisVorschauSng
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(377, 456)
        Me.Controls.Add(Me.panKundenpreise)
        Me.Controls.Add(Me.panSteuerung)
        Me.Controls.Add(Me.panKopf)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmArtikelRabatte_PreisVorschauSng"
        Me.Text = "Preis-Vorschau"
        Me.panSteuerung.ResumeLayout(False)
        Me.cmstKundenpreise.ResumeLayout(False)
        Me.panKundenpreise.ResumeLayout(False)
        Me.panKundenpreise.PerformLayout()
        Me.scPreisMenge.Panel1.ResumeLayout(False)
        Me.scPreisMenge.Panel1.PerformLayout()
        Me.scPreisMenge.Panel2.ResumeLayout(False)
        Me.scPreisMenge.Panel2.PerformLayout()
        CType(Me.scPreisMenge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scPreisMenge.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panKopf As System.Windows.Forms.Panel
    Friend WithEvents panSteuerung As System.Windows.Forms.Panel
    Friend WithEvents panKundenpreise As System.Windows.Forms.Panel
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents cmstKundenpreise As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmstKundenpreise_miNeu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstKundenpreise_miBearbeiten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstKundenpreise_miKopieren As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstKundenpreise_miLoeschen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmstVerweise_sep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmstVerweise_miMenuleiste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents cbRabattBasis As System.Windows.Forms.ComboBox
    Friend WithEvents lblRabattBasis As System.Windows.Forms.Label
    Friend WithEvents cbRabattArt As System.Windows.Forms.ComboBox
    Friend WithEvents lbRabattArt As System.Windows.Forms.Label
    Friend WithEvents scPreisMenge As System.Windows.Forms.SplitContainer
    Friend WithEvents lblQualID1 As System.Windows.Forms.Label
    Friend WithEvents cbRabattVerfahren As System.Windows.Forms.ComboBox
    Friend WithEvents lblRabattVerfahren As System.Windows.Forms.Label
    Friend WithEvents lblEinzelpreisNetto As System.Windows.Forms.Label
    Friend WithEvents nbEinzelpreisNetto As NumericBox.NumericBox
    Friend WithEvents lblMenge As System.Windows.Forms.Label
    Friend WithEvents nbMenge As NumericBox.NumericBox
    Friend WithEvents lblGesamtpreisNetto As System.Windows.Forms.Label
    Friend WithEvents nbGesamtpreisNetto As NumericBox.NumericBox
    Friend WithEvents cbMe As System.Windows.Forms.ComboBox
    Friend WithEvents lblGesamtpreisBrutto As System.Windows.Forms.Label
    Friend WithEvents nbGesamtpreisBrutto As NumericBox.NumericBox
    Friend WithEvents lblEinzelpreisBrutto As System.Windows.Forms.Label
    Friend WithEvents nbEinzelpreisBrutto As NumericBox.NumericBox
    Friend WithEvents LblMe As System.Windows.Forms.Label
    Friend WithEvents lblStandardpreisNetto As System.Windows.Forms.Label
    Friend WithEvents nbStandardpreisNetto As NumericBox.NumericBox
    Friend WithEvents lblStandardpreisBrutto As System.Windows.Forms.Label
    Friend WithEvents nbStandardpreisBrutto As NumericBox.NumericBox
    Friend WithEvents cbQualID1 As System.Windows.Forms.ComboBox
    Friend WithEvents ttVorschau As System.Windows.Forms.ToolTip
End Class
