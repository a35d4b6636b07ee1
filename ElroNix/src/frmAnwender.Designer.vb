Partial Class frmAnwender
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
            Me.components = New System.ComponentModel.Container()
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAnwender))
            Me.panKopf = New System.Windows.Forms.Panel()
            Me.panFuss = New System.Windows.Forms.Panel()
            Me.btnAbbrechen = New System.Windows.Forms.Button()
            Me.btnDelete = New System.Windows.Forms.Button()
            Me.btnInsert = New System.Windows.Forms.Button()
            Me.btnOK = New System.Windows.Forms.Button()
            Me.scDGV__Daten = New System.Windows.Forms.SplitContainer()
            Me.gbAnwender = New System.Windows.Forms.GroupBox()
            Me.dgvDatenAnzeige = New System.Windows.Forms.DataGridView()
            Me.tcAnwender = New System.Windows.Forms.TabControl()
            Me.tpAnmeldung = New System.Windows.Forms.TabPage()
            Me.gbAnmeldung = New System.Windows.Forms.GroupBox()
            Me.gbName = New System.Windows.Forms.GroupBox()
            Me.chbSperre = New System.Windows.Forms.CheckBox()
            Me.txbVorname = New System.Windows.Forms.TextBox()
            Me.lblName2 = New System.Windows.Forms.Label()
            Me.txbNachname = New System.Windows.Forms.TextBox()
            Me.lblName = New System.Windows.Forms.Label()
            Me.scAnrede__BB = New System.Windows.Forms.SplitContainer()
            Me.cbAnrede = New System.Windows.Forms.ComboBox()
            Me.lblAnrede = New System.Windows.Forms.Label()
            Me.scBB__Titel = New System.Windows.Forms.SplitContainer()
            Me.cbBB = New System.Windows.Forms.ComboBox()
            Me.lblBB = New System.Windows.Forms.Label()
            Me.cbTitel = New System.Windows.Forms.ComboBox()
            Me.lblTitel = New System.Windows.Forms.Label()
            Me.scAWName__Strg = New System.Windows.Forms.SplitContainer()
            Me.btnZR = New System.Windows.Forms.Button()
            Me.scUmkehr__Verweis = New System.Windows.Forms.SplitContainer()
            Me.chbZRUmkehr = New System.Windows.Forms.CheckBox()
            Me.cbAnwenderVerweis = New System.Windows.Forms.ComboBox()
            Me.lblZRVerweis = New System.Windows.Forms.Label()
            Me.txbPasswort = New System.Windows.Forms.TextBox()
            Me.lblPasswort = New System.Windows.Forms.Label()
            Me.txbLogInName = New System.Windows.Forms.TextBox()
            Me.lblLogInName = New System.Windows.Forms.Label()
            Me.chbNewPWAfterReset = New System.Windows.Forms.CheckBox()
            Me.lblLetzterLogin = New System.Windows.Forms.Label()
            Me.chbMultiLogin = New System.Windows.Forms.CheckBox()
            Me.chbLoginSperre = New System.Windows.Forms.CheckBox()
            Me.chbLoginAktiv = New System.Windows.Forms.CheckBox()
            Me.tpKommunikation = New System.Windows.Forms.TabPage()
            Me.gbBrief = New System.Windows.Forms.GroupBox()
            Me.cbBriefgruss = New System.Windows.Forms.ComboBox()
            Me.lblBriefgruss = New System.Windows.Forms.Label()
            Me.cbBriefanrede = New System.Windows.Forms.ComboBox()
            Me.lblBriefanrede = New System.Windows.Forms.Label()
            Me.gbKommunikation = New System.Windows.Forms.GroupBox()
            Me.txbeMailAdresse = New System.Windows.Forms.TextBox()
            Me.lbleMailAdresse = New System.Windows.Forms.Label()
            Me.scTelefon__DW = New System.Windows.Forms.SplitContainer()
            Me.txbMobilTelefon = New System.Windows.Forms.TextBox()
            Me.lblMobilTelefon = New System.Windows.Forms.Label()
            Me.txbFAX = New System.Windows.Forms.TextBox()
            Me.lblFAX = New System.Windows.Forms.Label()
            Me.txbTelefon2 = New System.Windows.Forms.TextBox()
            Me.lblTelefon2 = New System.Windows.Forms.Label()
            Me.txbTelefon = New System.Windows.Forms.TextBox()
            Me.lblTelefon = New System.Windows.Forms.Label()
            Me.txbFAXDW = New System.Windows.Forms.TextBox()
            Me.lblFAXDW = New System.Windows.Forms.Label()
            Me.txbTelefon2DW = New System.Windows.Forms.TextBox()
            Me.lblTelefon2DW = New System.Windows.Forms.Label()
            Me.txbTelefonDW = New System.Windows.Forms.TextBox()
            Me.lblFestnetzDW = New System.Windows.Forms.Label()
            Me.tpBuero = New System.Windows.Forms.TabPage()
            Me.gbBuero = New System.Windows.Forms.GroupBox()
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
            Me.ttAnwender = New System.Windows.Forms.ToolTip(Me.components)
            Me.rtbUnterschrift = New System.Windows.Forms.RichTextBox()
            Me.lblUnterschrift = New System.Windows.Forms.Label()
            Me.dtxbLetzterLogin = New ElroNix.DateTextbox()
            Me.dtxbGeburtstag = New ElroNix.DateTextbox()
            Me.panFuss.SuspendLayout()
            CType(Me.scDGV__Daten, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.scDGV__Daten.Panel1.SuspendLayout()
            Me.scDGV__Daten.Panel2.SuspendLayout()
            Me.scDGV__Daten.SuspendLayout()
            Me.gbAnwender.SuspendLayout()
            CType(Me.dgvDatenAnzeige, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.tcAnwender.SuspendLayout()
            Me.tpAnmeldung.SuspendLayout()
            Me.gbAnmeldung.SuspendLayout()
            Me.gbName.SuspendLayout()
            CType(Me.scAnrede__BB, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.scAnrede__BB.Panel1.SuspendLayout()
            Me.scAnrede__BB.Panel2.SuspendLayout()
            Me.scAnrede__BB.SuspendLayout()
            CType(Me.scBB__Titel, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.scBB__Titel.Panel1.SuspendLayout()
            Me.scBB__Titel.Panel2.SuspendLayout()
            Me.scBB__Titel.SuspendLayout()
            CType(Me.scAWName__Strg, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.scAWName__Strg.Panel1.SuspendLayout()
            Me.scAWName__Strg.Panel2.SuspendLayout()
            Me.scAWName__Strg.SuspendLayout()
            CType(Me.scUmkehr__Verweis, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.scUmkehr__Verweis.Panel1.SuspendLayout()
            Me.scUmkehr__Verweis.Panel2.SuspendLayout()
            Me.scUmkehr__Verweis.SuspendLayout()
            Me.tpKommunikation.SuspendLayout()
            Me.gbBrief.SuspendLayout()
            Me.gbKommunikation.SuspendLayout()
            CType(Me.scTelefon__DW, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.scTelefon__DW.Panel1.SuspendLayout()
            Me.scTelefon__DW.Panel2.SuspendLayout()
            Me.scTelefon__DW.SuspendLayout()
            Me.tpBuero.SuspendLayout()
            Me.gbBuero.SuspendLayout()
            Me.tpBemerkung.SuspendLayout()
            Me.gbBemerkung.SuspendLayout()
            Me.SuspendLayout()
            '
            'panKopf
            '
            Me.panKopf.BackColor = System.Drawing.SystemColors.ActiveCaption
            Me.panKopf.Dock = System.Windows.Forms.DockStyle.Top
            Me.panKopf.Location = New System.Drawing.Point(0, 0)
            Me.panKopf.Name = "panKopf"
            Me.panKopf.Size = New System.Drawing.Size(512, 40)
            Me.panKopf.TabIndex = 0
            Me.panKopf.Visible = False
            '
            'panFuss
            '
            Me.panFuss.BackColor = System.Drawing.SystemColors.ActiveCaption
            Me.panFuss.Controls.Add(Me.btnAbbrechen)
            Me.panFuss.Controls.Add(Me.btnDelete)
            Me.panFuss.Controls.Add(Me.btnInsert)
            Me.panFuss.Controls.Add(Me.btnOK)
            Me.panFuss.Dock = System.Windows.Forms.DockStyle.Bottom
            Me.panFuss.Location = New System.Drawing.Point(0, 527)
            Me.panFuss.Name = "panFuss"
            Me.panFuss.Size = New System.Drawing.Size(512, 32)
            Me.panFuss.TabIndex = 1
            '
            'btnAbbrechen
            '
            Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.btnAbbrechen.Location = New System.Drawing.Point(352, 3)
            Me.btnAbbrechen.Name = "btnAbbrechen"
            Me.btnAbbrechen.Size = New System.Drawing.Size(76, 26)
            Me.btnAbbrechen.TabIndex = 6
            Me.btnAbbrechen.Text = "Abbrechen"
            Me.btnAbbrechen.UseVisualStyleBackColor = True
            '
            'btnDelete
            '
            Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.btnDelete.Location = New System.Drawing.Point(82, 3)
            Me.btnDelete.Name = "btnDelete"
            Me.btnDelete.Size = New System.Drawing.Size(76, 26)
            Me.btnDelete.TabIndex = 5
            Me.btnDelete.Text = "Löschen"
            Me.btnDelete.UseVisualStyleBackColor = True
            '
            'btnInsert
            '
            Me.btnInsert.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.btnInsert.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.btnInsert.Location = New System.Drawing.Point(3, 3)
            Me.btnInsert.Name = "btnInsert"
            Me.btnInsert.Size = New System.Drawing.Size(76, 26)
            Me.btnInsert.TabIndex = 4
            Me.btnInsert.Text = "Neu"
            Me.btnInsert.UseVisualStyleBackColor = True
            '
            'btnOK
            '
            Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.btnOK.Location = New System.Drawing.Point(432, 3)
            Me.btnOK.Name = "btnOK"
            Me.btnOK.Size = New System.Drawing.Size(76, 26)
            Me.btnOK.TabIndex = 3
            Me.btnOK.Text = "OK"
            Me.btnOK.UseVisualStyleBackColor = True
            '
            'scDGV__Daten
            '
            Me.scDGV__Daten.Dock = System.Windows.Forms.DockStyle.Fill
            Me.scDGV__Daten.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
            Me.scDGV__Daten.Location = New System.Drawing.Point(0, 40)
            Me.scDGV__Daten.Name = "scDGV__Daten"
            Me.scDGV__Daten.Orientation = System.Windows.Forms.Orientation.Horizontal
            '
            'scDGV__Daten.Panel1
            '
            Me.scDGV__Daten.Panel1.Controls.Add(Me.gbAnwender)
            '
            'scDGV__Daten.Panel2
            '
            Me.scDGV__Daten.Panel2.Controls.Add(Me.tcAnwender)
            Me.scDGV__Daten.Panel2.Padding = New System.Windows.Forms.Padding(3, 10, 3, 3)
            Me.scDGV__Daten.Size = New System.Drawing.Size(512, 487)
            Me.scDGV__Daten.SplitterDistance = 65
            Me.scDGV__Daten.TabIndex = 2
            '
            'gbAnwender
            '
            Me.gbAnwender.Controls.Add(Me.dgvDatenAnzeige)
            Me.gbAnwender.Dock = System.Windows.Forms.DockStyle.Fill
            Me.gbAnwender.Location = New System.Drawing.Point(0, 0)
            Me.gbAnwender.Name = "gbAnwender"
            Me.gbAnwender.Padding = New System.Windows.Forms.Padding(5)
            Me.gbAnwender.Size = New System.Drawing.Size(512, 65)
            Me.gbAnwender.TabIndex = 1
            Me.gbAnwender.TabStop = False
            Me.gbAnwender.Text = "Übersicht Anwender / User"
            '
            'dgvDatenAnzeige
            '
            Me.dgvDatenAnzeige.AllowUserToAddRows = False
            Me.dgvDatenAnzeige.AllowUserToDeleteRows = False
            Me.dgvDatenAnzeige.AllowUserToOrderColumns = True
            Me.dgvDatenAnzeige.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
            Me.dgvDatenAnzeige.Dock = System.Windows.Forms.DockStyle.Fill
            Me.dgvDatenAnzeige.Location = New System.Drawing.Point(5, 18)
            Me.dgvDatenAnzeige.MultiSelect = False
            Me.dgvDatenAnzeige.Name = "dgvDatenAnzeige"
            Me.dgvDatenAnzeige.ReadOnly = True
            Me.dgvDatenAnzeige.RowHeadersVisible = False
            Me.dgvDatenAnzeige.Size = New System.Drawing.Size(502, 42)
            Me.dgvDatenAnzeige.TabIndex = 0
            '
            'tcAnwender
            '
            Me.tcAnwender.Controls.Add(Me.tpAnmeldung)
            Me.tcAnwender.Controls.Add(Me.tpKommunikation)
            Me.tcAnwender.Controls.Add(Me.tpBuero)
            Me.tcAnwender.Controls.Add(Me.tpBemerkung)
            Me.tcAnwender.Dock = System.Windows.Forms.DockStyle.Fill
            Me.tcAnwender.Location = New System.Drawing.Point(3, 10)
            Me.tcAnwender.Name = "tcAnwender"
            Me.tcAnwender.SelectedIndex = 0
            Me.tcAnwender.Size = New System.Drawing.Size(506, 405)
            Me.tcAnwender.TabIndex = 0
            '
            'tpAnmeldung
            '
            Me.tpAnmeldung.Controls.Add(Me.gbAnmeldung)
            Me.tpAnmeldung.Location = New System.Drawing.Point(4, 22)
            Me.tpAnmeldung.Name = "tpAnmeldung"
            Me.tpAnmeldung.Padding = New System.Windows.Forms.Padding(3)
            Me.tpAnmeldung.Size = New System.Drawing.Size(498, 379)
            Me.tpAnmeldung.TabIndex = 0
            Me.tpAnmeldung.Text = "Anmeldung / Name"
            Me.tpAnmeldung.UseVisualStyleBackColor = True
            '
            'gbAnmeldung
            '
            Me.gbAnmeldung.Controls.Add(Me.gbName)
            Me.gbAnmeldung.Controls.Add(Me.scAWName__Strg)
            Me.gbAnmeldung.Dock = System.Windows.Forms.DockStyle.Fill
            Me.gbAnmeldung.Location = New System.Drawing.Point(3, 3)
            Me.gbAnmeldung.Name = "gbAnmeldung"
            Me.gbAnmeldung.Size = New System.Drawing.Size(492, 373)
            Me.gbAnmeldung.TabIndex = 0
            Me.gbAnmeldung.TabStop = False
            Me.gbAnmeldung.Text = "Anmeldung"
            '
            'gbName
            '
            Me.gbName.Controls.Add(Me.chbSperre)
            Me.gbName.Controls.Add(Me.txbVorname)
            Me.gbName.Controls.Add(Me.lblName2)
            Me.gbName.Controls.Add(Me.txbNachname)
            Me.gbName.Controls.Add(Me.lblName)
            Me.gbName.Controls.Add(Me.scAnrede__BB)
            Me.gbName.Dock = System.Windows.Forms.DockStyle.Fill
            Me.gbName.Location = New System.Drawing.Point(3, 182)
            Me.gbName.Name = "gbName"
            Me.gbName.Size = New System.Drawing.Size(486, 188)
            Me.gbName.TabIndex = 8
            Me.gbName.TabStop = False
            Me.gbName.Text = "Name"
            '
            'chbSperre
            '
            Me.chbSperre.AutoSize = True
            Me.chbSperre.Enabled = False
            Me.chbSperre.Location = New System.Drawing.Point(8, 160)
            Me.chbSperre.Name = "chbSperre"
            Me.chbSperre.Size = New System.Drawing.Size(162, 17)
            Me.chbSperre.TabIndex = 38
            Me.chbSperre.Text = "Allgemeine Anwender-Sperre"
            Me.ttAnwender.SetToolTip(Me.chbSperre, resources.GetString("chbSperre.ToolTip"))
            Me.chbSperre.UseVisualStyleBackColor = True
            '
            'txbVorname
            '
            Me.txbVorname.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.txbVorname.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txbVorname.Location = New System.Drawing.Point(6, 126)
            Me.txbVorname.MaxLength = 50
            Me.txbVorname.Name = "txbVorname"
            Me.txbVorname.Size = New System.Drawing.Size(474, 22)
            Me.txbVorname.TabIndex = 21
            '
            'lblName2
            '
            Me.lblName2.AutoSize = True
            Me.lblName2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblName2.ForeColor = System.Drawing.Color.Black
            Me.lblName2.Location = New System.Drawing.Point(7, 110)
            Me.lblName2.Name = "lblName2"
            Me.lblName2.Size = New System.Drawing.Size(49, 13)
            Me.lblName2.TabIndex = 32
            Me.lblName2.Text = "&Vorname"
            '
            'txbNachname
            '
            Me.txbNachname.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.txbNachname.BackColor = System.Drawing.SystemColors.Window
            Me.txbNachname.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txbNachname.HideSelection = False
            Me.txbNachname.Location = New System.Drawing.Point(6, 84)
            Me.txbNachname.Margin = New System.Windows.Forms.Padding(0)
            Me.txbNachname.MaxLength = 50
            Me.txbNachname.Name = "txbNachname"
            Me.txbNachname.Size = New System.Drawing.Size(474, 22)
            Me.txbNachname.TabIndex = 20
            Me.ttAnwender.SetToolTip(Me.txbNachname, "Der Nachname kann in den Dokumenten" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "hinterlegt werden. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
            '
            'lblName
            '
            Me.lblName.AutoSize = True
            Me.lblName.BackColor = System.Drawing.Color.Transparent
            Me.lblName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblName.Location = New System.Drawing.Point(6, 70)
            Me.lblName.Margin = New System.Windows.Forms.Padding(0)
            Me.lblName.Name = "lblName"
            Me.lblName.Size = New System.Drawing.Size(57, 13)
            Me.lblName.TabIndex = 30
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
            Me.scAnrede__BB.Panel1.Controls.Add(Me.cbAnrede)
            Me.scAnrede__BB.Panel1.Controls.Add(Me.lblAnrede)
            '
            'scAnrede__BB.Panel2
            '
            Me.scAnrede__BB.Panel2.Controls.Add(Me.scBB__Titel)
            Me.scAnrede__BB.Size = New System.Drawing.Size(480, 46)
            Me.scAnrede__BB.SplitterDistance = 100
            Me.scAnrede__BB.TabIndex = 9
            Me.scAnrede__BB.TabStop = False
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
            Me.cbAnrede.Size = New System.Drawing.Size(94, 24)
            Me.cbAnrede.TabIndex = 9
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
            Me.scBB__Titel.Size = New System.Drawing.Size(376, 46)
            Me.scBB__Titel.SplitterDistance = 217
            Me.scBB__Titel.TabIndex = 10
            Me.scBB__Titel.TabStop = False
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
            Me.cbBB.Size = New System.Drawing.Size(211, 24)
            Me.cbBB.TabIndex = 10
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
            'cbTitel
            '
            Me.cbTitel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.cbTitel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cbTitel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cbTitel.FormattingEnabled = True
            Me.cbTitel.Location = New System.Drawing.Point(1, 18)
            Me.cbTitel.Name = "cbTitel"
            Me.cbTitel.Size = New System.Drawing.Size(150, 24)
            Me.cbTitel.TabIndex = 11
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
            'scAWName__Strg
            '
            Me.scAWName__Strg.Dock = System.Windows.Forms.DockStyle.Top
            Me.scAWName__Strg.Location = New System.Drawing.Point(3, 16)
            Me.scAWName__Strg.Name = "scAWName__Strg"
            '
            'scAWName__Strg.Panel1
            '
            Me.scAWName__Strg.Panel1.Controls.Add(Me.btnZR)
            Me.scAWName__Strg.Panel1.Controls.Add(Me.scUmkehr__Verweis)
            Me.scAWName__Strg.Panel1.Controls.Add(Me.txbPasswort)
            Me.scAWName__Strg.Panel1.Controls.Add(Me.lblPasswort)
            Me.scAWName__Strg.Panel1.Controls.Add(Me.txbLogInName)
            Me.scAWName__Strg.Panel1.Controls.Add(Me.lblLogInName)
            '
            'scAWName__Strg.Panel2
            '
            Me.scAWName__Strg.Panel2.Controls.Add(Me.chbNewPWAfterReset)
            Me.scAWName__Strg.Panel2.Controls.Add(Me.dtxbLetzterLogin)
            Me.scAWName__Strg.Panel2.Controls.Add(Me.lblLetzterLogin)
            Me.scAWName__Strg.Panel2.Controls.Add(Me.chbMultiLogin)
            Me.scAWName__Strg.Panel2.Controls.Add(Me.chbLoginSperre)
            Me.scAWName__Strg.Panel2.Controls.Add(Me.chbLoginAktiv)
            Me.scAWName__Strg.Size = New System.Drawing.Size(486, 166)
            Me.scAWName__Strg.SplitterDistance = 304
            Me.scAWName__Strg.TabIndex = 0
            Me.scAWName__Strg.TabStop = False
            '
            'btnZR
            '
            Me.btnZR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.btnZR.Location = New System.Drawing.Point(3, 135)
            Me.btnZR.Name = "btnZR"
            Me.btnZR.Size = New System.Drawing.Size(297, 23)
            Me.btnZR.TabIndex = 38
            Me.btnZR.Text = "Zugriffsrechte setzen"
            Me.btnZR.UseVisualStyleBackColor = True
            '
            'scUmkehr__Verweis
            '
            Me.scUmkehr__Verweis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.scUmkehr__Verweis.Location = New System.Drawing.Point(3, 89)
            Me.scUmkehr__Verweis.Name = "scUmkehr__Verweis"
            '
            'scUmkehr__Verweis.Panel1
            '
            Me.scUmkehr__Verweis.Panel1.Controls.Add(Me.chbZRUmkehr)
            '
            'scUmkehr__Verweis.Panel2
            '
            Me.scUmkehr__Verweis.Panel2.Controls.Add(Me.cbAnwenderVerweis)
            Me.scUmkehr__Verweis.Panel2.Controls.Add(Me.lblZRVerweis)
            Me.scUmkehr__Verweis.Size = New System.Drawing.Size(299, 45)
            Me.scUmkehr__Verweis.SplitterDistance = 108
            Me.scUmkehr__Verweis.TabIndex = 37
            Me.scUmkehr__Verweis.TabStop = False
            '
            'chbZRUmkehr
            '
            Me.chbZRUmkehr.Enabled = False
            Me.chbZRUmkehr.Location = New System.Drawing.Point(3, 12)
            Me.chbZRUmkehr.Name = "chbZRUmkehr"
            Me.chbZRUmkehr.Size = New System.Drawing.Size(94, 30)
            Me.chbZRUmkehr.TabIndex = 3
            Me.chbZRUmkehr.Text = "Zugriffsrechte-" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Umkehr"
            Me.ttAnwender.SetToolTip(Me.chbZRUmkehr, resources.GetString("chbZRUmkehr.ToolTip"))
            Me.chbZRUmkehr.UseVisualStyleBackColor = True
            '
            'cbAnwenderVerweis
            '
            Me.cbAnwenderVerweis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.cbAnwenderVerweis.BackColor = System.Drawing.SystemColors.Window
            Me.cbAnwenderVerweis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cbAnwenderVerweis.Enabled = False
            Me.cbAnwenderVerweis.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cbAnwenderVerweis.FormattingEnabled = True
            Me.cbAnwenderVerweis.Location = New System.Drawing.Point(3, 17)
            Me.cbAnwenderVerweis.MaxLength = 20
            Me.cbAnwenderVerweis.Name = "cbAnwenderVerweis"
            Me.cbAnwenderVerweis.Size = New System.Drawing.Size(181, 24)
            Me.cbAnwenderVerweis.TabIndex = 35
            Me.ttAnwender.SetToolTip(Me.cbAnwenderVerweis, resources.GetString("cbAnwenderVerweis.ToolTip"))
            '
            'lblZRVerweis
            '
            Me.lblZRVerweis.AutoSize = True
            Me.lblZRVerweis.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblZRVerweis.Location = New System.Drawing.Point(3, 2)
            Me.lblZRVerweis.Name = "lblZRVerweis"
            Me.lblZRVerweis.Size = New System.Drawing.Size(105, 13)
            Me.lblZRVerweis.TabIndex = 36
            Me.lblZRVerweis.Text = "Rechte-Verweis auf:"
            '
            'txbPasswort
            '
            Me.txbPasswort.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.txbPasswort.BackColor = System.Drawing.SystemColors.Window
            Me.txbPasswort.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txbPasswort.HideSelection = False
            Me.txbPasswort.Location = New System.Drawing.Point(5, 64)
            Me.txbPasswort.Margin = New System.Windows.Forms.Padding(0)
            Me.txbPasswort.MaxLength = 15
            Me.txbPasswort.Name = "txbPasswort"
            Me.txbPasswort.Size = New System.Drawing.Size(294, 22)
            Me.txbPasswort.TabIndex = 2
            '
            'lblPasswort
            '
            Me.lblPasswort.AutoSize = True
            Me.lblPasswort.BackColor = System.Drawing.Color.Transparent
            Me.lblPasswort.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblPasswort.Location = New System.Drawing.Point(5, 48)
            Me.lblPasswort.Margin = New System.Windows.Forms.Padding(0)
            Me.lblPasswort.Name = "lblPasswort"
            Me.lblPasswort.Size = New System.Drawing.Size(51, 13)
            Me.lblPasswort.TabIndex = 34
            Me.lblPasswort.Text = "Passwort"
            '
            'txbLogInName
            '
            Me.txbLogInName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.txbLogInName.BackColor = System.Drawing.SystemColors.Window
            Me.txbLogInName.Enabled = False
            Me.txbLogInName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txbLogInName.HideSelection = False
            Me.txbLogInName.Location = New System.Drawing.Point(6, 23)
            Me.txbLogInName.Margin = New System.Windows.Forms.Padding(0)
            Me.txbLogInName.MaxLength = 20
            Me.txbLogInName.Name = "txbLogInName"
            Me.txbLogInName.Size = New System.Drawing.Size(293, 22)
            Me.txbLogInName.TabIndex = 1
            Me.ttAnwender.SetToolTip(Me.txbLogInName, resources.GetString("txbLogInName.ToolTip"))
            '
            'lblLogInName
            '
            Me.lblLogInName.AutoSize = True
            Me.lblLogInName.BackColor = System.Drawing.Color.Transparent
            Me.lblLogInName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblLogInName.Location = New System.Drawing.Point(6, 7)
            Me.lblLogInName.Margin = New System.Windows.Forms.Padding(0)
            Me.lblLogInName.Name = "lblLogInName"
            Me.lblLogInName.Size = New System.Drawing.Size(146, 13)
            Me.lblLogInName.TabIndex = 32
            Me.lblLogInName.Text = "Anmelde-Name (Login-Name)"
            '
            'chbNewPWAfterReset
            '
            Me.chbNewPWAfterReset.AutoSize = True
            Me.chbNewPWAfterReset.Enabled = False
            Me.chbNewPWAfterReset.Location = New System.Drawing.Point(4, 70)
            Me.chbNewPWAfterReset.Name = "chbNewPWAfterReset"
            Me.chbNewPWAfterReset.Size = New System.Drawing.Size(137, 17)
            Me.chbNewPWAfterReset.TabIndex = 37
            Me.chbNewPWAfterReset.Text = "Neues Passwort setzen"
            Me.ttAnwender.SetToolTip(Me.chbNewPWAfterReset, resources.GetString("chbNewPWAfterReset.ToolTip"))
            Me.chbNewPWAfterReset.UseVisualStyleBackColor = True
            '
            'lblLetzterLogin
            '
            Me.lblLetzterLogin.AutoSize = True
            Me.lblLetzterLogin.BackColor = System.Drawing.Color.Transparent
            Me.lblLetzterLogin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblLetzterLogin.Location = New System.Drawing.Point(3, 90)
            Me.lblLetzterLogin.Margin = New System.Windows.Forms.Padding(0)
            Me.lblLetzterLogin.Name = "lblLetzterLogin"
            Me.lblLetzterLogin.Size = New System.Drawing.Size(87, 13)
            Me.lblLetzterLogin.TabIndex = 36
            Me.lblLetzterLogin.Text = "Letztes Login am"
            '
            'chbMultiLogin
            '
            Me.chbMultiLogin.AutoSize = True
            Me.chbMultiLogin.Enabled = False
            Me.chbMultiLogin.Location = New System.Drawing.Point(4, 48)
            Me.chbMultiLogin.Name = "chbMultiLogin"
            Me.chbMultiLogin.Size = New System.Drawing.Size(162, 17)
            Me.chbMultiLogin.TabIndex = 6
            Me.chbMultiLogin.Text = "Mehrfach-Anmeldung erlaubt"
            Me.ttAnwender.SetToolTip(Me.chbMultiLogin, "Bei dieser Software-Version nicht aktiviert" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Der Anw" & _
                    "ender kann sich mehrfach an" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "unterschiedlichen Stationen anmelden")
            Me.chbMultiLogin.UseVisualStyleBackColor = True
            '
            'chbLoginSperre
            '
            Me.chbLoginSperre.AutoSize = True
            Me.chbLoginSperre.Location = New System.Drawing.Point(4, 24)
            Me.chbLoginSperre.Name = "chbLoginSperre"
            Me.chbLoginSperre.Size = New System.Drawing.Size(93, 17)
            Me.chbLoginSperre.TabIndex = 5
            Me.chbLoginSperre.Text = "Login gesperrt"
            Me.ttAnwender.SetToolTip(Me.chbLoginSperre, "Wenn Häkchen gesetzt, dann kann sich" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "der Anwender nicht mehr anmelden und" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "bekommt e" & _
                    "ine entsprechende Meldung.")
            Me.chbLoginSperre.UseVisualStyleBackColor = True
            '
            'chbLoginAktiv
            '
            Me.chbLoginAktiv.AutoSize = True
            Me.chbLoginAktiv.Enabled = False
            Me.chbLoginAktiv.Location = New System.Drawing.Point(4, 3)
            Me.chbLoginAktiv.Name = "chbLoginAktiv"
            Me.chbLoginAktiv.Size = New System.Drawing.Size(145, 17)
            Me.chbLoginAktiv.TabIndex = 4
            Me.chbLoginAktiv.Text = "Anwender ist angemeldet"
            Me.ttAnwender.SetToolTip(Me.chbLoginAktiv, "Häkchen ist gesetzt," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "wenn der Anwender angemeldet ist")
            Me.chbLoginAktiv.UseVisualStyleBackColor = True
            '
            'tpKommunikation
            '
            Me.tpKommunikation.Controls.Add(Me.gbBrief)
            Me.tpKommunikation.Controls.Add(Me.gbKommunikation)
            Me.tpKommunikation.Location = New System.Drawing.Point(4, 22)
            Me.tpKommunikation.Name = "tpKommunikation"
            Me.tpKommunikation.Padding = New System.Windows.Forms.Padding(3)
            Me.tpKommunikation.Size = New System.Drawing.Size(498, 379)
            Me.tpKommunikation.TabIndex = 1
            Me.tpKommunikation.Text = "Kommunikation / Brief"
            Me.tpKommunikation.UseVisualStyleBackColor = True
            '
            'gbBrief
            '
            Me.gbBrief.Controls.Add(Me.cbBriefgruss)
            Me.gbBrief.Controls.Add(Me.lblBriefgruss)
            Me.gbBrief.Controls.Add(Me.cbBriefanrede)
            Me.gbBrief.Controls.Add(Me.lblBriefanrede)
            Me.gbBrief.Dock = System.Windows.Forms.DockStyle.Fill
            Me.gbBrief.Location = New System.Drawing.Point(3, 233)
            Me.gbBrief.Name = "gbBrief"
            Me.gbBrief.Size = New System.Drawing.Size(492, 143)
            Me.gbBrief.TabIndex = 32
            Me.gbBrief.TabStop = False
            Me.gbBrief.Text = "Brief mit Anrede und Gruß"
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
            Me.cbBriefgruss.Size = New System.Drawing.Size(483, 24)
            Me.cbBriefgruss.TabIndex = 32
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
            Me.cbBriefanrede.Size = New System.Drawing.Size(483, 24)
            Me.cbBriefanrede.TabIndex = 31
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
            Me.gbKommunikation.Controls.Add(Me.lbleMailAdresse)
            Me.gbKommunikation.Controls.Add(Me.scTelefon__DW)
            Me.gbKommunikation.Dock = System.Windows.Forms.DockStyle.Top
            Me.gbKommunikation.Location = New System.Drawing.Point(3, 3)
            Me.gbKommunikation.Name = "gbKommunikation"
            Me.gbKommunikation.Size = New System.Drawing.Size(492, 230)
            Me.gbKommunikation.TabIndex = 1
            Me.gbKommunikation.TabStop = False
            Me.gbKommunikation.Text = "Kommunikation"
            '
            'txbeMailAdresse
            '
            Me.txbeMailAdresse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.txbeMailAdresse.BackColor = System.Drawing.SystemColors.Window
            Me.txbeMailAdresse.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txbeMailAdresse.HideSelection = False
            Me.txbeMailAdresse.Location = New System.Drawing.Point(9, 202)
            Me.txbeMailAdresse.Margin = New System.Windows.Forms.Padding(0)
            Me.txbeMailAdresse.MaxLength = 50
            Me.txbeMailAdresse.Name = "txbeMailAdresse"
            Me.txbeMailAdresse.Size = New System.Drawing.Size(479, 22)
            Me.txbeMailAdresse.TabIndex = 30
            Me.ttAnwender.SetToolTip(Me.txbeMailAdresse, "Die eMail-Adresse des Anwenders / Users")
            '
            'lbleMailAdresse
            '
            Me.lbleMailAdresse.AutoSize = True
            Me.lbleMailAdresse.BackColor = System.Drawing.Color.Transparent
            Me.lbleMailAdresse.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lbleMailAdresse.Location = New System.Drawing.Point(9, 185)
            Me.lbleMailAdresse.Margin = New System.Windows.Forms.Padding(0)
            Me.lbleMailAdresse.Name = "lbleMailAdresse"
            Me.lbleMailAdresse.Size = New System.Drawing.Size(74, 13)
            Me.lbleMailAdresse.TabIndex = 44
            Me.lbleMailAdresse.Text = "eMail-Adresse"
            '
            'scTelefon__DW
            '
            Me.scTelefon__DW.Dock = System.Windows.Forms.DockStyle.Top
            Me.scTelefon__DW.Location = New System.Drawing.Point(3, 16)
            Me.scTelefon__DW.Name = "scTelefon__DW"
            '
            'scTelefon__DW.Panel1
            '
            Me.scTelefon__DW.Panel1.Controls.Add(Me.txbMobilTelefon)
            Me.scTelefon__DW.Panel1.Controls.Add(Me.lblMobilTelefon)
            Me.scTelefon__DW.Panel1.Controls.Add(Me.txbFAX)
            Me.scTelefon__DW.Panel1.Controls.Add(Me.lblFAX)
            Me.scTelefon__DW.Panel1.Controls.Add(Me.txbTelefon2)
            Me.scTelefon__DW.Panel1.Controls.Add(Me.lblTelefon2)
            Me.scTelefon__DW.Panel1.Controls.Add(Me.txbTelefon)
            Me.scTelefon__DW.Panel1.Controls.Add(Me.lblTelefon)
            '
            'scTelefon__DW.Panel2
            '
            Me.scTelefon__DW.Panel2.Controls.Add(Me.txbFAXDW)
            Me.scTelefon__DW.Panel2.Controls.Add(Me.lblFAXDW)
            Me.scTelefon__DW.Panel2.Controls.Add(Me.txbTelefon2DW)
            Me.scTelefon__DW.Panel2.Controls.Add(Me.lblTelefon2DW)
            Me.scTelefon__DW.Panel2.Controls.Add(Me.txbTelefonDW)
            Me.scTelefon__DW.Panel2.Controls.Add(Me.lblFestnetzDW)
            Me.scTelefon__DW.Size = New System.Drawing.Size(486, 170)
            Me.scTelefon__DW.SplitterDistance = 294
            Me.scTelefon__DW.TabIndex = 2
            Me.scTelefon__DW.TabStop = False
            '
            'txbMobilTelefon
            '
            Me.txbMobilTelefon.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.txbMobilTelefon.BackColor = System.Drawing.SystemColors.Window
            Me.txbMobilTelefon.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txbMobilTelefon.HideSelection = False
            Me.txbMobilTelefon.Location = New System.Drawing.Point(6, 144)
            Me.txbMobilTelefon.Margin = New System.Windows.Forms.Padding(0)
            Me.txbMobilTelefon.MaxLength = 20
            Me.txbMobilTelefon.Name = "txbMobilTelefon"
            Me.txbMobilTelefon.Size = New System.Drawing.Size(283, 22)
            Me.txbMobilTelefon.TabIndex = 13
            Me.ttAnwender.SetToolTip(Me.txbMobilTelefon, "Die Mobil- bzw Handy-Nr.")
            '
            'lblMobilTelefon
            '
            Me.lblMobilTelefon.AutoSize = True
            Me.lblMobilTelefon.BackColor = System.Drawing.Color.Transparent
            Me.lblMobilTelefon.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblMobilTelefon.Location = New System.Drawing.Point(6, 128)
            Me.lblMobilTelefon.Margin = New System.Windows.Forms.Padding(0)
            Me.lblMobilTelefon.Name = "lblMobilTelefon"
            Me.lblMobilTelefon.Size = New System.Drawing.Size(50, 13)
            Me.lblMobilTelefon.TabIndex = 42
            Me.lblMobilTelefon.Text = "Mobil-Nr."
            '
            'txbFAX
            '
            Me.txbFAX.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.txbFAX.BackColor = System.Drawing.SystemColors.Window
            Me.txbFAX.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txbFAX.HideSelection = False
            Me.txbFAX.Location = New System.Drawing.Point(6, 101)
            Me.txbFAX.Margin = New System.Windows.Forms.Padding(0)
            Me.txbFAX.MaxLength = 30
            Me.txbFAX.Name = "txbFAX"
            Me.txbFAX.Size = New System.Drawing.Size(283, 22)
            Me.txbFAX.TabIndex = 12
            Me.ttAnwender.SetToolTip(Me.txbFAX, "Dieses Feld enthält die Festnetznummer " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "mit oder ohne Durchwahl" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Beis" & _
                    "piele:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "01234-56789-456 (Die komplette Nummer)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "01234-56789- 0 (Nu" & _
                    "r die Stammnummer)")
            '
            'lblFAX
            '
            Me.lblFAX.AutoSize = True
            Me.lblFAX.BackColor = System.Drawing.Color.Transparent
            Me.lblFAX.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblFAX.Location = New System.Drawing.Point(6, 85)
            Me.lblFAX.Margin = New System.Windows.Forms.Padding(0)
            Me.lblFAX.Name = "lblFAX"
            Me.lblFAX.Size = New System.Drawing.Size(26, 13)
            Me.lblFAX.TabIndex = 40
            Me.lblFAX.Text = "FAX"
            '
            'txbTelefon2
            '
            Me.txbTelefon2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.txbTelefon2.BackColor = System.Drawing.SystemColors.Window
            Me.txbTelefon2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txbTelefon2.HideSelection = False
            Me.txbTelefon2.Location = New System.Drawing.Point(6, 58)
            Me.txbTelefon2.Margin = New System.Windows.Forms.Padding(0)
            Me.txbTelefon2.MaxLength = 30
            Me.txbTelefon2.Name = "txbTelefon2"
            Me.txbTelefon2.Size = New System.Drawing.Size(283, 22)
            Me.txbTelefon2.TabIndex = 11
            Me.ttAnwender.SetToolTip(Me.txbTelefon2, "Dieses Feld enthält die Festnetznummer " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "mit oder ohne Durchwahl" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Beis" & _
                    "piele:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "01234-56789-456 (Die komplette Nummer)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "01234-56789- 0 (Nu" & _
                    "r die Stammnummer)")
            '
            'lblTelefon2
            '
            Me.lblTelefon2.AutoSize = True
            Me.lblTelefon2.BackColor = System.Drawing.Color.Transparent
            Me.lblTelefon2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblTelefon2.Location = New System.Drawing.Point(6, 42)
            Me.lblTelefon2.Margin = New System.Windows.Forms.Padding(0)
            Me.lblTelefon2.Name = "lblTelefon2"
            Me.lblTelefon2.Size = New System.Drawing.Size(77, 13)
            Me.lblTelefon2.TabIndex = 38
            Me.lblTelefon2.Text = "Festnetz-Nr. 2"
            '
            'txbTelefon
            '
            Me.txbTelefon.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.txbTelefon.BackColor = System.Drawing.SystemColors.Window
            Me.txbTelefon.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txbTelefon.HideSelection = False
            Me.txbTelefon.Location = New System.Drawing.Point(6, 18)
            Me.txbTelefon.Margin = New System.Windows.Forms.Padding(0)
            Me.txbTelefon.MaxLength = 30
            Me.txbTelefon.Name = "txbTelefon"
            Me.txbTelefon.Size = New System.Drawing.Size(283, 22)
            Me.txbTelefon.TabIndex = 10
            Me.ttAnwender.SetToolTip(Me.txbTelefon, "Dieses Feld enthält die Festnetznummer " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "mit oder ohne Durchwahl" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Beis" & _
                    "piele:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "01234-56789-456 (Die komplette Nummer)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "01234-56789- 0 (Nu" & _
                    "r die Stammnummer)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
            '
            'lblTelefon
            '
            Me.lblTelefon.AutoSize = True
            Me.lblTelefon.BackColor = System.Drawing.Color.Transparent
            Me.lblTelefon.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblTelefon.Location = New System.Drawing.Point(6, 2)
            Me.lblTelefon.Margin = New System.Windows.Forms.Padding(0)
            Me.lblTelefon.Name = "lblTelefon"
            Me.lblTelefon.Size = New System.Drawing.Size(68, 13)
            Me.lblTelefon.TabIndex = 36
            Me.lblTelefon.Text = "Festnetz-Nr."
            '
            'txbFAXDW
            '
            Me.txbFAXDW.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.txbFAXDW.BackColor = System.Drawing.SystemColors.Window
            Me.txbFAXDW.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txbFAXDW.HideSelection = False
            Me.txbFAXDW.Location = New System.Drawing.Point(6, 101)
            Me.txbFAXDW.Margin = New System.Windows.Forms.Padding(0)
            Me.txbFAXDW.MaxLength = 10
            Me.txbFAXDW.Name = "txbFAXDW"
            Me.txbFAXDW.Size = New System.Drawing.Size(174, 22)
            Me.txbFAXDW.TabIndex = 22
            Me.ttAnwender.SetToolTip(Me.txbFAXDW, "Dieses Feld nimmt ausschließlich" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "die Durchwahlnummer auf" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Beispi" & _
                    "el" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "-456 oder" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "456")
            '
            'lblFAXDW
            '
            Me.lblFAXDW.AutoSize = True
            Me.lblFAXDW.BackColor = System.Drawing.Color.Transparent
            Me.lblFAXDW.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblFAXDW.Location = New System.Drawing.Point(6, 85)
            Me.lblFAXDW.Margin = New System.Windows.Forms.Padding(0)
            Me.lblFAXDW.Name = "lblFAXDW"
            Me.lblFAXDW.Size = New System.Drawing.Size(86, 13)
            Me.lblFAXDW.TabIndex = 46
            Me.lblFAXDW.Text = "Durchwahl - FAX"
            '
            'txbTelefon2DW
            '
            Me.txbTelefon2DW.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.txbTelefon2DW.BackColor = System.Drawing.SystemColors.Window
            Me.txbTelefon2DW.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txbTelefon2DW.HideSelection = False
            Me.txbTelefon2DW.Location = New System.Drawing.Point(6, 58)
            Me.txbTelefon2DW.Margin = New System.Windows.Forms.Padding(0)
            Me.txbTelefon2DW.MaxLength = 10
            Me.txbTelefon2DW.Name = "txbTelefon2DW"
            Me.txbTelefon2DW.Size = New System.Drawing.Size(174, 22)
            Me.txbTelefon2DW.TabIndex = 21
            Me.ttAnwender.SetToolTip(Me.txbTelefon2DW, "Dieses Feld nimmt ausschließlich" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "die Durchwahlnummer auf" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Beispi" & _
                    "el" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "-456 oder" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "456")
            '
            'lblTelefon2DW
            '
            Me.lblTelefon2DW.AutoSize = True
            Me.lblTelefon2DW.BackColor = System.Drawing.Color.Transparent
            Me.lblTelefon2DW.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblTelefon2DW.Location = New System.Drawing.Point(6, 42)
            Me.lblTelefon2DW.Margin = New System.Windows.Forms.Padding(0)
            Me.lblTelefon2DW.Name = "lblTelefon2DW"
            Me.lblTelefon2DW.Size = New System.Drawing.Size(137, 13)
            Me.lblTelefon2DW.TabIndex = 44
            Me.lblTelefon2DW.Text = "Durchwahl - Festnetz-Nr. 2"
            '
            'txbTelefonDW
            '
            Me.txbTelefonDW.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.txbTelefonDW.BackColor = System.Drawing.SystemColors.Window
            Me.txbTelefonDW.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txbTelefonDW.HideSelection = False
            Me.txbTelefonDW.Location = New System.Drawing.Point(6, 18)
            Me.txbTelefonDW.Margin = New System.Windows.Forms.Padding(0)
            Me.txbTelefonDW.MaxLength = 10
            Me.txbTelefonDW.Name = "txbTelefonDW"
            Me.txbTelefonDW.Size = New System.Drawing.Size(174, 22)
            Me.txbTelefonDW.TabIndex = 20
            Me.ttAnwender.SetToolTip(Me.txbTelefonDW, "Dieses Feld nimmt ausschließlich" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "die Durchwahlnummer auf" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Beispi" & _
                    "el" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "-456 oder" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "456")
            '
            'lblFestnetzDW
            '
            Me.lblFestnetzDW.AutoSize = True
            Me.lblFestnetzDW.BackColor = System.Drawing.Color.Transparent
            Me.lblFestnetzDW.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblFestnetzDW.Location = New System.Drawing.Point(6, 2)
            Me.lblFestnetzDW.Margin = New System.Windows.Forms.Padding(0)
            Me.lblFestnetzDW.Name = "lblFestnetzDW"
            Me.lblFestnetzDW.Size = New System.Drawing.Size(128, 13)
            Me.lblFestnetzDW.TabIndex = 42
            Me.lblFestnetzDW.Text = "Durchwahl - Festnetz-Nr."
            '
            'tpBuero
            '
            Me.tpBuero.Controls.Add(Me.gbBuero)
            Me.tpBuero.Location = New System.Drawing.Point(4, 22)
            Me.tpBuero.Name = "tpBuero"
            Me.tpBuero.Size = New System.Drawing.Size(498, 379)
            Me.tpBuero.TabIndex = 2
            Me.tpBuero.Text = "Büro / Persönliches"
            Me.tpBuero.UseVisualStyleBackColor = True
            '
            'gbBuero
            '
            Me.gbBuero.Controls.Add(Me.lblUnterschrift)
            Me.gbBuero.Controls.Add(Me.rtbUnterschrift)
            Me.gbBuero.Controls.Add(Me.dtxbGeburtstag)
            Me.gbBuero.Controls.Add(Me.lblGeburtstag)
            Me.gbBuero.Controls.Add(Me.chbDruckenAbteilung)
            Me.gbBuero.Controls.Add(Me.txbFunktion)
            Me.gbBuero.Controls.Add(Me.llblFunktion)
            Me.gbBuero.Controls.Add(Me.txbAbteilung)
            Me.gbBuero.Controls.Add(Me.llblAbteilung)
            Me.gbBuero.Controls.Add(Me.txbPosition)
            Me.gbBuero.Controls.Add(Me.llblPosition)
            Me.gbBuero.Dock = System.Windows.Forms.DockStyle.Fill
            Me.gbBuero.Location = New System.Drawing.Point(0, 0)
            Me.gbBuero.Name = "gbBuero"
            Me.gbBuero.Size = New System.Drawing.Size(498, 379)
            Me.gbBuero.TabIndex = 0
            Me.gbBuero.TabStop = False
            Me.gbBuero.Text = "Büro"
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
            Me.chbDruckenAbteilung.Location = New System.Drawing.Point(387, 18)
            Me.chbDruckenAbteilung.Name = "chbDruckenAbteilung"
            Me.chbDruckenAbteilung.Size = New System.Drawing.Size(107, 31)
            Me.chbDruckenAbteilung.TabIndex = 2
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
            Me.txbFunktion.Size = New System.Drawing.Size(485, 22)
            Me.txbFunktion.TabIndex = 3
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
            Me.txbAbteilung.Size = New System.Drawing.Size(376, 22)
            Me.txbAbteilung.TabIndex = 1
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
            Me.txbPosition.Size = New System.Drawing.Size(485, 22)
            Me.txbPosition.TabIndex = 4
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
            Me.tpBemerkung.Size = New System.Drawing.Size(498, 379)
            Me.tpBemerkung.TabIndex = 3
            Me.tpBemerkung.Text = "Bemerkung"
            Me.tpBemerkung.UseVisualStyleBackColor = True
            '
            'gbBemerkung
            '
            Me.gbBemerkung.Controls.Add(Me._10txbBemerkung)
            Me.gbBemerkung.Dock = System.Windows.Forms.DockStyle.Fill
            Me.gbBemerkung.Location = New System.Drawing.Point(0, 0)
            Me.gbBemerkung.Name = "gbBemerkung"
            Me.gbBemerkung.Size = New System.Drawing.Size(498, 379)
            Me.gbBemerkung.TabIndex = 1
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
            Me._10txbBemerkung.Size = New System.Drawing.Size(492, 360)
            Me._10txbBemerkung.TabIndex = 0
            Me.ttAnwender.SetToolTip(Me._10txbBemerkung, "Das Feld ist ideal für Informationen jeglicher Art." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
            '
            'ttAnwender
            '
            Me.ttAnwender.AutoPopDelay = 10000
            Me.ttAnwender.InitialDelay = 300
            Me.ttAnwender.IsBalloon = True
            Me.ttAnwender.ReshowDelay = 10
            Me.ttAnwender.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
            Me.ttAnwender.ToolTipTitle = "Anwender"
            '
            'rtbUnterschrift
            '
            Me.rtbUnterschrift.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.rtbUnterschrift.Location = New System.Drawing.Point(5, 225)
            Me.rtbUnterschrift.Name = "rtbUnterschrift"
            Me.rtbUnterschrift.Size = New System.Drawing.Size(485, 148)
            Me.rtbUnterschrift.TabIndex = 27
            Me.rtbUnterschrift.Text = ""
            '
            'lblUnterschrift
            '
            Me.lblUnterschrift.AutoSize = True
            Me.lblUnterschrift.Location = New System.Drawing.Point(5, 206)
            Me.lblUnterschrift.Name = "lblUnterschrift"
            Me.lblUnterschrift.Size = New System.Drawing.Size(61, 13)
            Me.lblUnterschrift.TabIndex = 28
            Me.lblUnterschrift.Text = "Unterschrift"
            '
            'dtxbLetzterLogin
            '
            Me.dtxbLetzterLogin.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.dtxbLetzterLogin.DBValue = CType(resources.GetObject("dtxbLetzterLogin.DBValue"), Object)
            Me.dtxbLetzterLogin.ErrorText = "Das eingegebene Datum ist ungültig !!!"
            Me.dtxbLetzterLogin.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.dtxbLetzterLogin.Location = New System.Drawing.Point(3, 106)
            Me.dtxbLetzterLogin.MaxLength = 10
            Me.dtxbLetzterLogin.Name = "dtxbLetzterLogin"
            Me.dtxbLetzterLogin.NullText = ""
            Me.dtxbLetzterLogin.Size = New System.Drawing.Size(168, 21)
            Me.dtxbLetzterLogin.TabIndex = 7
            Me.dtxbLetzterLogin.Value = New Date(CType(0, Long))
            '
            'dtxbGeburtstag
            '
            Me.dtxbGeburtstag.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.dtxbGeburtstag.DBValue = CType(resources.GetObject("dtxbGeburtstag.DBValue"), Object)
            Me.dtxbGeburtstag.ErrorText = "Das eingegebene Datum ist ungültig !!!"
            Me.dtxbGeburtstag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.dtxbGeburtstag.Location = New System.Drawing.Point(5, 172)
            Me.dtxbGeburtstag.MaxLength = 10
            Me.dtxbGeburtstag.Name = "dtxbGeburtstag"
            Me.dtxbGeburtstag.NullText = "..."
            Me.dtxbGeburtstag.Size = New System.Drawing.Size(485, 21)
            Me.dtxbGeburtstag.TabIndex = 5
            Me.dtxbGeburtstag.Text = "..."
            Me.dtxbGeburtstag.Value = New Date(CType(0, Long))
            '
            'frmAnwender
            '
            Me.AcceptButton = Me.btnOK
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.CancelButton = Me.btnAbbrechen
            Me.ClientSize = New System.Drawing.Size(512, 559)
            Me.Controls.Add(Me.scDGV__Daten)
            Me.Controls.Add(Me.panFuss)
            Me.Controls.Add(Me.panKopf)
            Me.HelpButton = True
            Me.MinimizeBox = False
            Me.Name = "frmAnwender"
            Me.Text = "frmAnwender"
            Me.panFuss.ResumeLayout(False)
            Me.scDGV__Daten.Panel1.ResumeLayout(False)
            Me.scDGV__Daten.Panel2.ResumeLayout(False)
            CType(Me.scDGV__Daten, System.ComponentModel.ISupportInitialize).EndInit()
            Me.scDGV__Daten.ResumeLayout(False)
            Me.gbAnwender.ResumeLayout(False)
            CType(Me.dgvDatenAnzeige, System.ComponentModel.ISupportInitialize).EndInit()
            Me.tcAnwender.ResumeLayout(False)
            Me.tpAnmeldung.ResumeLayout(False)
            Me.gbAnmeldung.ResumeLayout(False)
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
            Me.scAWName__Strg.Panel1.ResumeLayout(False)
            Me.scAWName__Strg.Panel1.PerformLayout()
            Me.scAWName__Strg.Panel2.ResumeLayout(False)
            Me.scAWName__Strg.Panel2.PerformLayout()
            CType(Me.scAWName__Strg, System.ComponentModel.ISupportInitialize).EndInit()
            Me.scAWName__Strg.ResumeLayout(False)
            Me.scUmkehr__Verweis.Panel1.ResumeLayout(False)
            Me.scUmkehr__Verweis.Panel2.ResumeLayout(False)
            Me.scUmkehr__Verweis.Panel2.PerformLayout()
            CType(Me.scUmkehr__Verweis, System.ComponentModel.ISupportInitialize).EndInit()
            Me.scUmkehr__Verweis.ResumeLayout(False)
            Me.tpKommunikation.ResumeLayout(False)
            Me.gbBrief.ResumeLayout(False)
            Me.gbBrief.PerformLayout()
            Me.gbKommunikation.ResumeLayout(False)
            Me.gbKommunikation.PerformLayout()
            Me.scTelefon__DW.Panel1.ResumeLayout(False)
            Me.scTelefon__DW.Panel1.PerformLayout()
            Me.scTelefon__DW.Panel2.ResumeLayout(False)
            Me.scTelefon__DW.Panel2.PerformLayout()
            CType(Me.scTelefon__DW, System.ComponentModel.ISupportInitialize).EndInit()
            Me.scTelefon__DW.ResumeLayout(False)
            Me.tpBuero.ResumeLayout(False)
            Me.gbBuero.ResumeLayout(False)
            Me.gbBuero.PerformLayout()
            Me.tpBemerkung.ResumeLayout(False)
            Me.gbBemerkung.ResumeLayout(False)
            Me.gbBemerkung.PerformLayout()
            Me.ResumeLayout(False)

    End Sub
End Class
