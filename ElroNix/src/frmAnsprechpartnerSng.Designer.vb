<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAnsprechpartnerSng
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAnsprechpartnerSng))
        Me.panKopf = New System.Windows.Forms.Panel()
        Me.panSteuerung = New System.Windows.Forms.Panel()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.tcAnsprechpartner = New System.Windows.Forms.TabControl()
        Me.tpName = New System.Windows.Forms.TabPage()
        Me.gbBrief = New System.Windows.Forms.GroupBox()
        Me.btnBriefgruss = New System.Windows.Forms.Button()
        Me.cbBriefgruss = New System.Windows.Forms.ComboBox()
        Me.lblBriefgruss = New System.Windows.Forms.Label()
        Me.btnBriefanrede = New System.Windows.Forms.Button()
        Me.cbBriefanrede = New System.Windows.Forms.ComboBox()
        Me.lblBriefanrede = New System.Windows.Forms.Label()
        Me.gbKommunikation = New System.Windows.Forms.GroupBox()
        Me.txbeMailAdresse = New System.Windows.Forms.TextBox()
        Me.panTelMobiFax = New System.Windows.Forms.Panel()
        Me.scTelMobilFax = New System.Windows.Forms.SplitContainer()
        Me.llblTelefon = New System.Windows.Forms.LinkLabel()
        Me.llblMobiltelefon = New System.Windows.Forms.LinkLabel()
        Me.txbMobilTelefon = New System.Windows.Forms.TextBox()
        Me.txbTelefon = New System.Windows.Forms.TextBox()
        Me.llblTelefon2 = New System.Windows.Forms.LinkLabel()
        Me.llblFax = New System.Windows.Forms.LinkLabel()
        Me.txbFax = New System.Windows.Forms.TextBox()
        Me.txbTelefon2 = New System.Windows.Forms.TextBox()
        Me.llbeMail = New System.Windows.Forms.LinkLabel()
        Me.gbName = New System.Windows.Forms.GroupBox()
        Me.txbVorname = New System.Windows.Forms.TextBox()
        Me.lblName2 = New System.Windows.Forms.Label()
        Me.txbNachname = New System.Windows.Forms.TextBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.scAnrede__BB = New System.Windows.Forms.SplitContainer()
        Me.btnAnrede = New System.Windows.Forms.Button()
        Me.cbAnrede = New System.Windows.Forms.ComboBox()
        Me.lblAnrede = New System.Windows.Forms.Label()
        Me.scBB__Titel = New System.Windows.Forms.SplitContainer()
        Me.btnBB = New System.Windows.Forms.Button()
        Me.cbBB = New System.Windows.Forms.ComboBox()
        Me.lblBB = New System.Windows.Forms.Label()
        Me.btnTitel = New System.Windows.Forms.Button()
        Me.cbTitel = New System.Windows.Forms.ComboBox()
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.tpBuero = New System.Windows.Forms.TabPage()
        Me.gbBuero = New System.Windows.Forms.GroupBox()
        Me.dtxbGeburtstag = New ElroNix.DateTextbox()
        Me.lblGeburtstag = New System.Windows.Forms.Label()
        Me.chbDruckenAbteilung = New System.Windows.Forms.CheckBox()
        Me.txbFunktion = New System.Windows.Forms.TextBox()
        Me.llblFunktion = New System.Windows.Forms.LinkLabel()
        Me.txbAbteilung = New System.Windows.Forms.TextBox()
        Me.llblAbteilung = New System.Windows.Forms.LinkLabel()
        Me.txbPosition = New System.Windows.Forms.TextBox()
        Me.llblPosition = New System.Windows.Forms.LinkLabel()
        Me.tpBemerkung = New System.Windows.Forms.TabPage()
        Me.gbBemerkung = New System.Windows.Forms.GroupBox()
        Me._10txbBemerkung = New System.Windows.Forms.TextBox()
        Me.panSteuerung.SuspendLayout()
        Me.tcAnsprechpartner.SuspendLayout()
        Me.tpName.SuspendLayout()
        Me.gbBrief.SuspendLayout()
        Me.gbKommunikation.SuspendLayout()
        Me.panTelMobiFax.SuspendLayout()
        CType(Me.scTelMobilFax, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scTelMobilFax.Panel1.SuspendLayout()
        Me.scTelMobilFax.Panel2.SuspendLayout()
        Me.scTelMobilFax.SuspendLayout()
        Me.gbName.SuspendLayout()
        CType(Me.scAnrede__BB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scAnrede__BB.Panel1.SuspendLayout()
        Me.scAnrede__BB.Panel2.SuspendLayout()
        Me.scAnrede__BB.SuspendLayout()
        CType(Me.scBB__Titel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scBB__Titel.Panel1.SuspendLayout()
        Me.scBB__Titel.Panel2.SuspendLayout()
        Me.scBB__Titel.SuspendLayout()
        Me.tpBuero.SuspendLayout()
        Me.gbBuero.SuspendLayout()
        Me.tpBemerkung.SuspendLayout()
        Me.gbBemerkung.SuspendLayout()
        Me.SuspendLayout()
        '
        'panKopf
        '
        Me.panKopf.Dock = System.Windows.Forms.DockStyle.Top
        Me.panKopf.Location = New System.Drawing.Point(3, 3)
        Me.panKopf.Name = "panKopf"
        Me.panKopf.Size = New System.Drawing.Size(401, 41)
        Me.panKopf.TabIndex = 0
        Me.panKopf.Visible = False
        '
        'panSteuerung
        '
        Me.panSteuerung.BackColor = System.Drawing.Color.LightSteelBlue
        Me.panSteuerung.Controls.Add(Me.btnAbbrechen)
        Me.panSteuerung.Controls.Add(Me.btnOK)
        Me.panSteuerung.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panSteuerung.Location = New System.Drawing.Point(3, 474)
        Me.panSteuerung.Name = "panSteuerung"
        Me.panSteuerung.Size = New System.Drawing.Size(401, 32)
        Me.panSteuerung.TabIndex = 1
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Location = New System.Drawing.Point(230, 4)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(80, 24)
        Me.btnAbbrechen.TabIndex = 2
        Me.btnAbbrechen.Text = "Ab&brechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(314, 4)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 24)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'tcAnsprechpartner
        '
        Me.tcAnsprechpartner.Controls.Add(Me.tpName)
        Me.tcAnsprechpartner.Controls.Add(Me.tpBuero)
        Me.tcAnsprechpartner.Controls.Add(Me.tpBemerkung)
        Me.tcAnsprechpartner.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcAnsprechpartner.Location = New System.Drawing.Point(3, 44)
        Me.tcAnsprechpartner.Name = "tcAnsprechpartner"
        Me.tcAnsprechpartner.SelectedIndex = 0
        Me.tcAnsprechpartner.Size = New System.Drawing.Size(401, 430)
        Me.tcAnsprechpartner.TabIndex = 2
        '
        'tpName
        '
        Me.tpName.Controls.Add(Me.gbBrief)
        Me.tpName.Controls.Add(Me.gbKommunikation)
        Me.tpName.Controls.Add(Me.gbName)
        Me.tpName.Location = New System.Drawing.Point(4, 22)
        Me.tpName.Name = "tpName"
        Me.tpName.Size = New System.Drawing.Size(393, 404)
        Me.tpName.TabIndex = 2
        Me.tpName.Text = "Name"
        Me.tpName.UseVisualStyleBackColor = True
        '
        'gbBrief
        '
        Me.gbBrief.Controls.Add(Me.btnBriefgruss)
        Me.gbBrief.Controls.Add(Me.cbBriefgruss)
        Me.gbBrief.Controls.Add(Me.lblBriefgruss)
        Me.gbBrief.Controls.Add(Me.btnBriefanrede)
        Me.gbBrief.Controls.Add(Me.cbBriefanrede)
        Me.gbBrief.Controls.Add(Me.lblBriefanrede)
        Me.gbBrief.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbBrief.Location = New System.Drawing.Point(0, 300)
        Me.gbBrief.Name = "gbBrief"
        Me.gbBrief.Size = New System.Drawing.Size(393, 100)
        Me.gbBrief.TabIndex = 2
        Me.gbBrief.TabStop = False
        Me.gbBrief.Text = "Brief mit Anrede und Gruß"
        '
        'btnBriefgruss
        '
        Me.btnBriefgruss.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBriefgruss.Location = New System.Drawing.Point(363, 74)
        Me.btnBriefgruss.Name = "btnBriefgruss"
        Me.btnBriefgruss.Size = New System.Drawing.Size(24, 24)
        Me.btnBriefgruss.TabIndex = 19
        Me.btnBriefgruss.TabStop = False
        Me.btnBriefgruss.Text = "..."
        Me.btnBriefgruss.UseVisualStyleBackColor = True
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
        Me.cbBriefgruss.Location = New System.Drawing.Point(5, 75)
        Me.cbBriefgruss.Name = "cbBriefgruss"
        Me.cbBriefgruss.Size = New System.Drawing.Size(357, 24)
        Me.cbBriefgruss.TabIndex = 18
        '
        'lblBriefgruss
        '
        Me.lblBriefgruss.AutoSize = True
        Me.lblBriefgruss.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBriefgruss.Location = New System.Drawing.Point(6, 60)
        Me.lblBriefgruss.Name = "lblBriefgruss"
        Me.lblBriefgruss.Size = New System.Drawing.Size(51, 13)
        Me.lblBriefgruss.TabIndex = 17
        Me.lblBriefgruss.Text = "Briefgruß"
        '
        'btnBriefanrede
        '
        Me.btnBriefanrede.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBriefanrede.Location = New System.Drawing.Point(363, 29)
        Me.btnBriefanrede.Name = "btnBriefanrede"
        Me.btnBriefanrede.Size = New System.Drawing.Size(24, 24)
        Me.btnBriefanrede.TabIndex = 16
        Me.btnBriefanrede.TabStop = False
        Me.btnBriefanrede.Text = "..."
        Me.btnBriefanrede.UseVisualStyleBackColor = True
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
        Me.cbBriefanrede.Location = New System.Drawing.Point(5, 30)
        Me.cbBriefanrede.Name = "cbBriefanrede"
        Me.cbBriefanrede.Size = New System.Drawing.Size(357, 24)
        Me.cbBriefanrede.TabIndex = 15
        '
        'lblBriefanrede
        '
        Me.lblBriefanrede.AutoSize = True
        Me.lblBriefanrede.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBriefanrede.Location = New System.Drawing.Point(6, 15)
        Me.lblBriefanrede.Name = "lblBriefanrede"
        Me.lblBriefanrede.Size = New System.Drawing.Size(63, 13)
        Me.lblBriefanrede.TabIndex = 14
        Me.lblBriefanrede.Text = "Briefanrede"
        '
        'gbKommunikation
        '
        Me.gbKommunikation.Controls.Add(Me.txbeMailAdresse)
        Me.gbKommunikation.Controls.Add(Me.panTelMobiFax)
        Me.gbKommunikation.Controls.Add(Me.llbeMail)
        Me.gbKommunikation.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbKommunikation.Location = New System.Drawing.Point(0, 151)
        Me.gbKommunikation.Name = "gbKommunikation"
        Me.gbKommunikation.Size = New System.Drawing.Size(393, 149)
        Me.gbKommunikation.TabIndex = 1
        Me.gbKommunikation.TabStop = False
        Me.gbKommunikation.Text = "Kommunikation"
        '
        'txbeMailAdresse
        '
        Me.txbeMailAdresse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbeMailAdresse.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbeMailAdresse.Location = New System.Drawing.Point(5, 122)
        Me.txbeMailAdresse.MaxLength = 50
        Me.txbeMailAdresse.Name = "txbeMailAdresse"
        Me.txbeMailAdresse.Size = New System.Drawing.Size(380, 22)
        Me.txbeMailAdresse.TabIndex = 20
        '
        'panTelMobiFax
        '
        Me.panTelMobiFax.Controls.Add(Me.scTelMobilFax)
        Me.panTelMobiFax.Dock = System.Windows.Forms.DockStyle.Top
        Me.panTelMobiFax.Location = New System.Drawing.Point(3, 16)
        Me.panTelMobiFax.Name = "panTelMobiFax"
        Me.panTelMobiFax.Size = New System.Drawing.Size(387, 87)
        Me.panTelMobiFax.TabIndex = 19
        '
        'scTelMobilFax
        '
        Me.scTelMobilFax.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scTelMobilFax.Location = New System.Drawing.Point(0, 0)
        Me.scTelMobilFax.Name = "scTelMobilFax"
        '
        'scTelMobilFax.Panel1
        '
        Me.scTelMobilFax.Panel1.Controls.Add(Me.llblTelefon)
        Me.scTelMobilFax.Panel1.Controls.Add(Me.llblMobiltelefon)
        Me.scTelMobilFax.Panel1.Controls.Add(Me.txbMobilTelefon)
        Me.scTelMobilFax.Panel1.Controls.Add(Me.txbTelefon)
        '
        'scTelMobilFax.Panel2
        '
        Me.scTelMobilFax.Panel2.Controls.Add(Me.llblTelefon2)
        Me.scTelMobilFax.Panel2.Controls.Add(Me.llblFax)
        Me.scTelMobilFax.Panel2.Controls.Add(Me.txbFax)
        Me.scTelMobilFax.Panel2.Controls.Add(Me.txbTelefon2)
        Me.scTelMobilFax.Size = New System.Drawing.Size(387, 87)
        Me.scTelMobilFax.SplitterDistance = 184
        Me.scTelMobilFax.TabIndex = 0
        Me.scTelMobilFax.TabStop = False
        '
        'llblTelefon
        '
        Me.llblTelefon.AutoSize = True
        Me.llblTelefon.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llblTelefon.LinkArea = New System.Windows.Forms.LinkArea(0, 0)
        Me.llblTelefon.LinkColor = System.Drawing.Color.Navy
        Me.llblTelefon.Location = New System.Drawing.Point(2, 2)
        Me.llblTelefon.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.llblTelefon.Name = "llblTelefon"
        Me.llblTelefon.Size = New System.Drawing.Size(71, 13)
        Me.llblTelefon.TabIndex = 14
        Me.llblTelefon.Text = "Festnetz-Nr. "
        Me.llblTelefon.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'llblMobiltelefon
        '
        Me.llblMobiltelefon.AutoSize = True
        Me.llblMobiltelefon.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llblMobiltelefon.LinkArea = New System.Windows.Forms.LinkArea(0, 0)
        Me.llblMobiltelefon.LinkColor = System.Drawing.Color.Navy
        Me.llblMobiltelefon.Location = New System.Drawing.Point(2, 44)
        Me.llblMobiltelefon.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.llblMobiltelefon.Name = "llblMobiltelefon"
        Me.llblMobiltelefon.Size = New System.Drawing.Size(50, 13)
        Me.llblMobiltelefon.TabIndex = 13
        Me.llblMobiltelefon.Text = "Mobil-Nr."
        Me.llblMobiltelefon.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txbMobilTelefon
        '
        Me.txbMobilTelefon.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbMobilTelefon.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbMobilTelefon.Location = New System.Drawing.Point(2, 60)
        Me.txbMobilTelefon.MaxLength = 20
        Me.txbMobilTelefon.Name = "txbMobilTelefon"
        Me.txbMobilTelefon.Size = New System.Drawing.Size(178, 22)
        Me.txbMobilTelefon.TabIndex = 9
        '
        'txbTelefon
        '
        Me.txbTelefon.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbTelefon.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbTelefon.Location = New System.Drawing.Point(2, 18)
        Me.txbTelefon.MaxLength = 30
        Me.txbTelefon.Name = "txbTelefon"
        Me.txbTelefon.Size = New System.Drawing.Size(178, 22)
        Me.txbTelefon.TabIndex = 7
        '
        'llblTelefon2
        '
        Me.llblTelefon2.AutoSize = True
        Me.llblTelefon2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llblTelefon2.LinkArea = New System.Windows.Forms.LinkArea(0, 0)
        Me.llblTelefon2.LinkColor = System.Drawing.Color.Navy
        Me.llblTelefon2.Location = New System.Drawing.Point(2, 2)
        Me.llblTelefon2.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.llblTelefon2.Name = "llblTelefon2"
        Me.llblTelefon2.Size = New System.Drawing.Size(80, 13)
        Me.llblTelefon2.TabIndex = 20
        Me.llblTelefon2.Text = "Festnetz-Nr. 2 "
        Me.llblTelefon2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'llblFax
        '
        Me.llblFax.AutoSize = True
        Me.llblFax.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llblFax.LinkArea = New System.Windows.Forms.LinkArea(0, 0)
        Me.llblFax.LinkColor = System.Drawing.Color.Navy
        Me.llblFax.Location = New System.Drawing.Point(2, 44)
        Me.llblFax.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.llblFax.Name = "llblFax"
        Me.llblFax.Size = New System.Drawing.Size(25, 13)
        Me.llblFax.TabIndex = 19
        Me.llblFax.Text = "Fax"
        Me.llblFax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txbFax
        '
        Me.txbFax.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbFax.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbFax.Location = New System.Drawing.Point(2, 60)
        Me.txbFax.MaxLength = 20
        Me.txbFax.Name = "txbFax"
        Me.txbFax.Size = New System.Drawing.Size(194, 22)
        Me.txbFax.TabIndex = 16
        '
        'txbTelefon2
        '
        Me.txbTelefon2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbTelefon2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbTelefon2.Location = New System.Drawing.Point(2, 18)
        Me.txbTelefon2.MaxLength = 30
        Me.txbTelefon2.Name = "txbTelefon2"
        Me.txbTelefon2.Size = New System.Drawing.Size(194, 22)
        Me.txbTelefon2.TabIndex = 15
        '
        'llbeMail
        '
        Me.llbeMail.AutoSize = True
        Me.llbeMail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llbeMail.LinkArea = New System.Windows.Forms.LinkArea(0, 0)
        Me.llbeMail.LinkColor = System.Drawing.Color.Navy
        Me.llbeMail.Location = New System.Drawing.Point(5, 106)
        Me.llbeMail.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.llbeMail.Name = "llbeMail"
        Me.llbeMail.Size = New System.Drawing.Size(34, 13)
        Me.llbeMail.TabIndex = 12
        Me.llbeMail.Text = "eMail "
        Me.llbeMail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbName
        '
        Me.gbName.Controls.Add(Me.txbVorname)
        Me.gbName.Controls.Add(Me.lblName2)
        Me.gbName.Controls.Add(Me.txbNachname)
        Me.gbName.Controls.Add(Me.lblName)
        Me.gbName.Controls.Add(Me.scAnrede__BB)
        Me.gbName.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbName.Location = New System.Drawing.Point(0, 0)
        Me.gbName.Name = "gbName"
        Me.gbName.Size = New System.Drawing.Size(393, 151)
        Me.gbName.TabIndex = 0
        Me.gbName.TabStop = False
        Me.gbName.Text = "Name"
        '
        'txbVorname
        '
        Me.txbVorname.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbVorname.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbVorname.Location = New System.Drawing.Point(5, 121)
        Me.txbVorname.MaxLength = 50
        Me.txbVorname.Name = "txbVorname"
        Me.txbVorname.Size = New System.Drawing.Size(356, 22)
        Me.txbVorname.TabIndex = 29
        '
        'lblName2
        '
        Me.lblName2.AutoSize = True
        Me.lblName2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName2.ForeColor = System.Drawing.Color.Black
        Me.lblName2.Location = New System.Drawing.Point(6, 105)
        Me.lblName2.Name = "lblName2"
        Me.lblName2.Size = New System.Drawing.Size(49, 13)
        Me.lblName2.TabIndex = 28
        Me.lblName2.Text = "&Vorname"
        '
        'txbNachname
        '
        Me.txbNachname.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbNachname.BackColor = System.Drawing.SystemColors.Window
        Me.txbNachname.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbNachname.HideSelection = False
        Me.txbNachname.Location = New System.Drawing.Point(5, 79)
        Me.txbNachname.Margin = New System.Windows.Forms.Padding(0)
        Me.txbNachname.MaxLength = 50
        Me.txbNachname.Name = "txbNachname"
        Me.txbNachname.Size = New System.Drawing.Size(355, 22)
        Me.txbNachname.TabIndex = 27
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(5, 65)
        Me.lblName.Margin = New System.Windows.Forms.Padding(0)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(57, 13)
        Me.lblName.TabIndex = 26
        Me.lblName.Text = "&Nachname"
        '
        'scAnrede__BB
        '
        Me.scAnrede__BB.Dock = System.Windows.Forms.DockStyle.Top
        Me.scAnrede__BB.Location = New System.Drawing.Point(3, 16)
        Me.scAnrede__BB.Name = "scAnrede__BB"
        '
        'scAnrede__BB.Panel1
        '
        Me.scAnrede__BB.Panel1.Controls.Add(Me.btnAnrede)
        Me.scAnrede__BB.Panel1.Controls.Add(Me.cbAnrede)
        Me.scAnrede__BB.Panel1.Controls.Add(Me.lblAnrede)
        '
        'scAnrede__BB.Panel2
        '
        Me.scAnrede__BB.Panel2.Controls.Add(Me.scBB__Titel)
        Me.scAnrede__BB.Size = New System.Drawing.Size(387, 46)
        Me.scAnrede__BB.SplitterDistance = 82
        Me.scAnrede__BB.TabIndex = 25
        Me.scAnrede__BB.TabStop = False
        '
        'btnAnrede
        '
        Me.btnAnrede.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnrede.Location = New System.Drawing.Point(55, 17)
        Me.btnAnrede.Name = "btnAnrede"
        Me.btnAnrede.Size = New System.Drawing.Size(24, 24)
        Me.btnAnrede.TabIndex = 5
        Me.btnAnrede.TabStop = False
        Me.btnAnrede.Text = "..."
        Me.btnAnrede.UseVisualStyleBackColor = True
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
        Me.cbAnrede.Size = New System.Drawing.Size(51, 24)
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
        Me.scBB__Titel.Panel1.Controls.Add(Me.btnBB)
        Me.scBB__Titel.Panel1.Controls.Add(Me.cbBB)
        Me.scBB__Titel.Panel1.Controls.Add(Me.lblBB)
        '
        'scBB__Titel.Panel2
        '
        Me.scBB__Titel.Panel2.Controls.Add(Me.btnTitel)
        Me.scBB__Titel.Panel2.Controls.Add(Me.cbTitel)
        Me.scBB__Titel.Panel2.Controls.Add(Me.lblTitel)
        Me.scBB__Titel.Size = New System.Drawing.Size(301, 46)
        Me.scBB__Titel.SplitterDistance = 175
        Me.scBB__Titel.TabIndex = 0
        Me.scBB__Titel.TabStop = False
        '
        'btnBB
        '
        Me.btnBB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBB.Location = New System.Drawing.Point(151, 17)
        Me.btnBB.Name = "btnBB"
        Me.btnBB.Size = New System.Drawing.Size(24, 24)
        Me.btnBB.TabIndex = 8
        Me.btnBB.TabStop = False
        Me.btnBB.Text = "..."
        Me.btnBB.UseVisualStyleBackColor = True
        '
        'cbBB
        '
        Me.cbBB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbBB.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cbBB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBB.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbBB.FormattingEnabled = True
        Me.cbBB.Location = New System.Drawing.Point(3, 18)
        Me.cbBB.Name = "cbBB"
        Me.cbBB.Size = New System.Drawing.Size(148, 24)
        Me.cbBB.TabIndex = 7
        '
        'lblBB
        '
        Me.lblBB.AutoSize = True
        Me.lblBB.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBB.Location = New System.Drawing.Point(2, 3)
        Me.lblBB.Name = "lblBB"
        Me.lblBB.Size = New System.Drawing.Size(98, 13)
        Me.lblBB.TabIndex = 6
        Me.lblBB.Text = "Berufsbezeichnung"
        '
        'btnTitel
        '
        Me.btnTitel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTitel.Location = New System.Drawing.Point(96, 17)
        Me.btnTitel.Name = "btnTitel"
        Me.btnTitel.Size = New System.Drawing.Size(24, 24)
        Me.btnTitel.TabIndex = 7
        Me.btnTitel.TabStop = False
        Me.btnTitel.Text = "..."
        Me.btnTitel.UseVisualStyleBackColor = True
        '
        'cbTitel
        '
        Me.cbTitel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbTitel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTitel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbTitel.FormattingEnabled = True
        Me.cbTitel.Location = New System.Drawing.Point(1, 18)
        Me.cbTitel.Name = "cbTitel"
        Me.cbTitel.Size = New System.Drawing.Size(95, 24)
        Me.cbTitel.TabIndex = 6
        '
        'lblTitel
        '
        Me.lblTitel.AutoSize = True
        Me.lblTitel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitel.Location = New System.Drawing.Point(3, 3)
        Me.lblTitel.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.lblTitel.Name = "lblTitel"
        Me.lblTitel.Size = New System.Drawing.Size(27, 13)
        Me.lblTitel.TabIndex = 5
        Me.lblTitel.Text = "T&itel"
        '
        'tpBuero
        '
        Me.tpBuero.Controls.Add(Me.gbBuero)
        Me.tpBuero.Location = New System.Drawing.Point(4, 22)
        Me.tpBuero.Name = "tpBuero"
        Me.tpBuero.Padding = New System.Windows.Forms.Padding(3)
        Me.tpBuero.Size = New System.Drawing.Size(393, 404)
        Me.tpBuero.TabIndex = 0
        Me.tpBuero.Text = "Büro / Persönliches"
        Me.tpBuero.UseVisualStyleBackColor = True
        '
        'gbBuero
        '
        Me.gbBuero.Controls.Add(Me.dtxbGeburtstag)
        Me.gbBuero.Controls.Add(Me.lblGeburtstag)
        Me.gbBuero.Controls.Add(Me.chbDruckenAbteilung)
        Me.gbBuero.Controls.Add(Me.txbFunktion)
        Me.gbBuero.Controls.Add(Me.llblFunktion)
        Me.gbBuero.Controls.Add(Me.txbAbteilung)
        Me.gbBuero.Controls.Add(Me.llblAbteilung)
        Me.gbBuero.Controls.Add(Me.txbPosition)
        Me.gbBuero.Controls.Add(Me.llblPosition)
        Me.gbBuero.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbBuero.Location = New System.Drawing.Point(3, 3)
        Me.gbBuero.Name = "gbBuero"
        Me.gbBuero.Size = New System.Drawing.Size(387, 200)
        Me.gbBuero.TabIndex = 2
        Me.gbBuero.TabStop = False
        Me.gbBuero.Text = "Büro"
        '
        'dtxbGeburtstag
        '
        Me.dtxbGeburtstag.DBValue = CType(resources.GetObject("dtxbGeburtstag.DBValue"), Object)
        Me.dtxbGeburtstag.ErrorText = "Das eingegebene Datum ist ungültig !!!"
        Me.dtxbGeburtstag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtxbGeburtstag.Location = New System.Drawing.Point(5, 172)
        Me.dtxbGeburtstag.MaxLength = 10
        Me.dtxbGeburtstag.Name = "dtxbGeburtstag"
        Me.dtxbGeburtstag.NullText = ""
        Me.dtxbGeburtstag.Size = New System.Drawing.Size(374, 21)
        Me.dtxbGeburtstag.TabIndex = 26
        Me.dtxbGeburtstag.Value = New Date(CType(0, Long))
        '
        'lblGeburtstag
        '
        Me.lblGeburtstag.AutoSize = True
        Me.lblGeburtstag.Location = New System.Drawing.Point(5, 157)
        Me.lblGeburtstag.Name = "lblGeburtstag"
        Me.lblGeburtstag.Size = New System.Drawing.Size(59, 13)
        Me.lblGeburtstag.TabIndex = 26
        Me.lblGeburtstag.Text = "Geburtstag"
        '
        'chbDruckenAbteilung
        '
        Me.chbDruckenAbteilung.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbDruckenAbteilung.AutoSize = True
        Me.chbDruckenAbteilung.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chbDruckenAbteilung.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbDruckenAbteilung.Location = New System.Drawing.Point(276, 18)
        Me.chbDruckenAbteilung.Name = "chbDruckenAbteilung"
        Me.chbDruckenAbteilung.Size = New System.Drawing.Size(107, 31)
        Me.chbDruckenAbteilung.TabIndex = 23
        Me.chbDruckenAbteilung.Text = "Drucken in Anschrift"
        Me.chbDruckenAbteilung.UseVisualStyleBackColor = True
        '
        'txbFunktion
        '
        Me.txbFunktion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbFunktion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbFunktion.Location = New System.Drawing.Point(5, 77)
        Me.txbFunktion.MaxLength = 50
        Me.txbFunktion.Name = "txbFunktion"
        Me.txbFunktion.Size = New System.Drawing.Size(374, 22)
        Me.txbFunktion.TabIndex = 24
        '
        'llblFunktion
        '
        Me.llblFunktion.AutoSize = True
        Me.llblFunktion.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llblFunktion.LinkArea = New System.Windows.Forms.LinkArea(0, 0)
        Me.llblFunktion.LinkColor = System.Drawing.Color.Navy
        Me.llblFunktion.Location = New System.Drawing.Point(5, 61)
        Me.llblFunktion.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.llblFunktion.Name = "llblFunktion"
        Me.llblFunktion.Size = New System.Drawing.Size(48, 13)
        Me.llblFunktion.TabIndex = 23
        Me.llblFunktion.Text = "Funktion"
        Me.llblFunktion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txbAbteilung
        '
        Me.txbAbteilung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbAbteilung.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbAbteilung.Location = New System.Drawing.Point(5, 33)
        Me.txbAbteilung.MaxLength = 50
        Me.txbAbteilung.Name = "txbAbteilung"
        Me.txbAbteilung.Size = New System.Drawing.Size(265, 22)
        Me.txbAbteilung.TabIndex = 22
        '
        'llblAbteilung
        '
        Me.llblAbteilung.AutoSize = True
        Me.llblAbteilung.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llblAbteilung.LinkArea = New System.Windows.Forms.LinkArea(0, 0)
        Me.llblAbteilung.LinkColor = System.Drawing.Color.Navy
        Me.llblAbteilung.Location = New System.Drawing.Point(5, 18)
        Me.llblAbteilung.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.llblAbteilung.Name = "llblAbteilung"
        Me.llblAbteilung.Size = New System.Drawing.Size(52, 13)
        Me.llblAbteilung.TabIndex = 21
        Me.llblAbteilung.Text = "Abteilung"
        Me.llblAbteilung.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txbPosition
        '
        Me.txbPosition.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbPosition.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbPosition.Location = New System.Drawing.Point(5, 125)
        Me.txbPosition.MaxLength = 50
        Me.txbPosition.Name = "txbPosition"
        Me.txbPosition.Size = New System.Drawing.Size(374, 22)
        Me.txbPosition.TabIndex = 25
        '
        'llblPosition
        '
        Me.llblPosition.AutoSize = True
        Me.llblPosition.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llblPosition.LinkArea = New System.Windows.Forms.LinkArea(0, 0)
        Me.llblPosition.LinkColor = System.Drawing.Color.Navy
        Me.llblPosition.Location = New System.Drawing.Point(5, 109)
        Me.llblPosition.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.llblPosition.Name = "llblPosition"
        Me.llblPosition.Size = New System.Drawing.Size(47, 13)
        Me.llblPosition.TabIndex = 12
        Me.llblPosition.Text = "Position "
        Me.llblPosition.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tpBemerkung
        '
        Me.tpBemerkung.Controls.Add(Me.gbBemerkung)
        Me.tpBemerkung.Location = New System.Drawing.Point(4, 22)
        Me.tpBemerkung.Name = "tpBemerkung"
        Me.tpBemerkung.Padding = New System.Windows.Forms.Padding(3)
        Me.tpBemerkung.Size = New System.Drawing.Size(393, 404)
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
        Me.gbBemerkung.Size = New System.Drawing.Size(387, 398)
        Me.gbBemerkung.TabIndex = 0
        Me.gbBemerkung.TabStop = False
        Me.gbBemerkung.Text = "Bemerkung"
        '
        '_10txbBemerkung
        '
        Me._10txbBemerkung.Dock = System.Windows.Forms.DockStyle.Fill
        Me._10txbBemerkung.Location = New System.Drawing.Point(3, 16)
        Me._10txbBemerkung.MaxLength = 0
        Me._10txbBemerkung.Multiline = True
        Me._10txbBemerkung.Name = "_10txbBemerkung"
        Me._10txbBemerkung.Size = New System.Drawing.Size(381, 379)
        Me._10txbBemerkung.TabIndex = 0
        '
        'frmAnsprechpartnerSng
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(407, 509)
        Me.Controls.Add(Me.tcAnsprechpartner)
        Me.Controls.Add(Me.panSteuerung)
        Me.Controls.Add(Me.panKopf)
        Me.MinimumSize = New System.Drawing.Size(250, 350)
        Me.Name = "frmAnsprechpartnerSng"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Ansprechpartner"
        Me.panSteuerung.ResumeLayout(False)
        Me.tcAnsprechpartner.ResumeLayout(False)
        Me.tpName.ResumeLayout(False)
        Me.gbBrief.ResumeLayout(False)
        Me.gbBrief.PerformLayout()
        Me.gbKommunikation.ResumeLayout(False)
        Me.gbKommunikation.PerformLayout()
        Me.panTelMobiFax.ResumeLayout(False)
        Me.scTelMobilFax.Panel1.ResumeLayout(False)
        Me.scTelMobilFax.Panel1.PerformLayout()
        Me.scTelMobilFax.Panel2.ResumeLayout(False)
        Me.scTelMobilFax.Panel2.PerformLayout()
        CType(Me.scTelMobilFax, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scTelMobilFax.ResumeLayout(False)
        Me.gbName.ResumeLayout(False)
        Me.gbName.PerformLayout()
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
        Me.tpBuero.ResumeLayout(False)
        Me.gbBuero.ResumeLayout(False)
        Me.gbBuero.PerformLayout()
        Me.tpBemerkung.ResumeLayout(False)
        Me.gbBemerkung.ResumeLayout(False)
        Me.gbBemerkung.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panKopf As System.Windows.Forms.Panel
    Friend WithEvents panSteuerung As System.Windows.Forms.Panel
    Friend WithEvents tcAnsprechpartner As System.Windows.Forms.TabControl
    Friend WithEvents tpBuero As System.Windows.Forms.TabPage
    Friend WithEvents tpBemerkung As System.Windows.Forms.TabPage
    Friend WithEvents tpName As System.Windows.Forms.TabPage
    Friend WithEvents gbKommunikation As System.Windows.Forms.GroupBox
    Friend WithEvents gbName As System.Windows.Forms.GroupBox
    Friend WithEvents txbVorname As System.Windows.Forms.TextBox
    Friend WithEvents lblName2 As System.Windows.Forms.Label
    Friend WithEvents txbNachname As System.Windows.Forms.TextBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents scAnrede__BB As System.Windows.Forms.SplitContainer
    Friend WithEvents btnAnrede As System.Windows.Forms.Button
    Friend WithEvents cbAnrede As System.Windows.Forms.ComboBox
    Friend WithEvents lblAnrede As System.Windows.Forms.Label
    Friend WithEvents btnTitel As System.Windows.Forms.Button
    Friend WithEvents cbTitel As System.Windows.Forms.ComboBox
    Friend WithEvents lblTitel As System.Windows.Forms.Label
    Friend WithEvents txbeMailAdresse As System.Windows.Forms.TextBox
    Friend WithEvents panTelMobiFax As System.Windows.Forms.Panel
    Friend WithEvents scTelMobilFax As System.Windows.Forms.SplitContainer
    Friend WithEvents llblTelefon As System.Windows.Forms.LinkLabel
    Friend WithEvents llblMobiltelefon As System.Windows.Forms.LinkLabel
    Friend WithEvents txbMobilTelefon As System.Windows.Forms.TextBox
    Friend WithEvents txbTelefon As System.Windows.Forms.TextBox
    Friend WithEvents llblTelefon2 As System.Windows.Forms.LinkLabel
    Friend WithEvents llblFax As System.Windows.Forms.LinkLabel
    Friend WithEvents txbFax As System.Windows.Forms.TextBox
    Friend WithEvents txbTelefon2 As System.Windows.Forms.TextBox
    Friend WithEvents llbeMail As System.Windows.Forms.LinkLabel
    Friend WithEvents gbBrief As System.Windows.Forms.GroupBox
    Friend WithEvents btnBriefgruss As System.Windows.Forms.Button
    Friend WithEvents cbBriefgruss As System.Windows.Forms.ComboBox
    Friend WithEvents lblBriefgruss As System.Windows.Forms.Label
    Friend WithEvents btnBriefanrede As System.Windows.Forms.Button
    Friend WithEvents cbBriefanrede As System.Windows.Forms.ComboBox
    Friend WithEvents lblBriefanrede As System.Windows.Forms.Label
    Friend WithEvents gbBemerkung As System.Windows.Forms.GroupBox
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents gbBuero As System.Windows.Forms.GroupBox
    Friend WithEvents txbPosition As System.Windows.Forms.TextBox
    Friend WithEvents llblPosition As System.Windows.Forms.LinkLabel
    Friend WithEvents txbFunktion As System.Windows.Forms.TextBox
    Friend WithEvents llblFunktion As System.Windows.Forms.LinkLabel
    Friend WithEvents txbAbteilung As System.Windows.Forms.TextBox
    Friend WithEvents llblAbteilung As System.Windows.Forms.LinkLabel
    Friend WithEvents chbDruckenAbteilung As System.Windows.Forms.CheckBox
    Friend WithEvents lblGeburtstag As Label
    Friend WithEvents dtxbGeburtstag As DateTextbox
    Friend WithEvents scBB__Titel As SplitContainer
    Friend WithEvents btnBB As Button
    Friend WithEvents cbBB As ComboBox
    Friend WithEvents lblBB As Label
    Friend WithEvents _10txbBemerkung As TextBox
End Class
