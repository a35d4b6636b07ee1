<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLagerSng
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
        Me.panKopf = New System.Windows.Forms.Panel()
        Me.panSteuerung = New System.Windows.Forms.Panel()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.panKundenpreise = New System.Windows.Forms.Panel()
        Me.tcKundenpreise = New System.Windows.Forms.TabControl()
        Me.tpLagerPosition = New System.Windows.Forms.TabPage()
        Me.gbLagerposition = New System.Windows.Forms.GroupBox()
        Me.panFrei = New System.Windows.Forms.Panel()
        Me.chbSperre = New System.Windows.Forms.CheckBox()
        Me.panLID = New System.Windows.Forms.Panel()
        Me.scLID1__LID2 = New System.Windows.Forms.SplitContainer()
        Me.txbLID1 = New System.Windows.Forms.TextBox()
        Me.lblLID1 = New System.Windows.Forms.Label()
        Me.scLID2__LID3 = New System.Windows.Forms.SplitContainer()
        Me.txbLID2 = New System.Windows.Forms.TextBox()
        Me.lblLID2 = New System.Windows.Forms.Label()
        Me.scLID3__LID4 = New System.Windows.Forms.SplitContainer()
        Me.txbLID3 = New System.Windows.Forms.TextBox()
        Me.lblLID3 = New System.Windows.Forms.Label()
        Me.scLID4__LID5 = New System.Windows.Forms.SplitContainer()
        Me.txbLID4 = New System.Windows.Forms.TextBox()
        Me.lblLID4 = New System.Windows.Forms.Label()
        Me.txbLID5 = New System.Windows.Forms.TextBox()
        Me.lblLID5 = New System.Windows.Forms.Label()
        Me.panMenge = New System.Windows.Forms.Panel()
        Me.scBestand__LagerME = New System.Windows.Forms.SplitContainer()
        Me.nbLagerBestand = New NumericBox.NumericBox()
        Me.lblLagerBestand = New System.Windows.Forms.Label()
        Me.cbLagerMe = New System.Windows.Forms.ComboBox()
        Me.lblLagerME = New System.Windows.Forms.Label()
        Me.panQualID2 = New System.Windows.Forms.Panel()
        Me.txbQualID2 = New System.Windows.Forms.TextBox()
        Me.lblQualID2 = New System.Windows.Forms.Label()
        Me.gbReferenzen = New System.Windows.Forms.GroupBox()
        Me.panQualID1 = New System.Windows.Forms.Panel()
        Me.cbQualID1 = New System.Windows.Forms.ComboBox()
        Me.lblQualID1 = New System.Windows.Forms.Label()
        Me.cbLieferantennummer = New System.Windows.Forms.ComboBox()
        Me.cbArtikelnummer = New System.Windows.Forms.ComboBox()
        Me.lblAdressennummer = New System.Windows.Forms.Label()
        Me.lblArtikelnummer = New System.Windows.Forms.Label()
        Me.tpBemerkung = New System.Windows.Forms.TabPage()
        Me.gbBemerkung = New System.Windows.Forms.GroupBox()
        Me._10txbBemerkung = New System.Windows.Forms.TextBox()
        Me.hpNotizen = New System.Windows.Forms.HelpProvider()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.panSteuerung.SuspendLayout()
        Me.panKundenpreise.SuspendLayout()
        Me.tcKundenpreise.SuspendLayout()
        Me.tpLagerPosition.SuspendLayout()
        Me.gbLagerposition.SuspendLayout()
        Me.panFrei.SuspendLayout()
        Me.panLID.SuspendLayout()
        CType(Me.scLID1__LID2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scLID1__LID2.Panel1.SuspendLayout()
        Me.scLID1__LID2.Panel2.SuspendLayout()
        Me.scLID1__LID2.SuspendLayout()
        CType(Me.scLID2__LID3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scLID2__LID3.Panel1.SuspendLayout()
        Me.scLID2__LID3.Panel2.SuspendLayout()
        Me.scLID2__LID3.SuspendLayout()
        CType(Me.scLID3__LID4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scLID3__LID4.Panel1.SuspendLayout()
        Me.scLID3__LID4.Panel2.SuspendLayout()
        Me.scLID3__LID4.SuspendLayout()
        CType(Me.scLID4__LID5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scLID4__LID5.Panel1.SuspendLayout()
        Me.scLID4__LID5.Panel2.SuspendLayout()
        Me.scLID4__LID5.SuspendLayout()
        Me.panMenge.SuspendLayout()
        CType(Me.scBestand__LagerME, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scBestand__LagerME.Panel1.SuspendLayout()
        Me.scBestand__LagerME.Panel2.SuspendLayout()
        Me.scBestand__LagerME.SuspendLayout()
        Me.panQualID2.SuspendLayout()
        Me.gbReferenzen.SuspendLayout()
        Me.panQualID1.SuspendLayout()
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
        Me.panKopf.Size = New System.Drawing.Size(498, 44)
        Me.panKopf.TabIndex = 0
        Me.panKopf.Visible = False
        '
        'panSteuerung
        '
        Me.panSteuerung.BackColor = System.Drawing.Color.LightSteelBlue
        Me.panSteuerung.Controls.Add(Me.btnAbbrechen)
        Me.panSteuerung.Controls.Add(Me.btnOK)
        Me.panSteuerung.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panSteuerung.Location = New System.Drawing.Point(0, 465)
        Me.panSteuerung.Name = "panSteuerung"
        Me.panSteuerung.Size = New System.Drawing.Size(498, 35)
        Me.panSteuerung.TabIndex = 3
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Location = New System.Drawing.Point(326, 7)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(80, 24)
        Me.btnAbbrechen.TabIndex = 0
        Me.btnAbbrechen.Text = "Ab&brechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(410, 7)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 24)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'panKundenpreise
        '
        Me.panKundenpreise.BackColor = System.Drawing.SystemColors.Control
        Me.panKundenpreise.Controls.Add(Me.tcKundenpreise)
        Me.panKundenpreise.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panKundenpreise.Location = New System.Drawing.Point(0, 44)
        Me.panKundenpreise.Name = "panKundenpreise"
        Me.panKundenpreise.Padding = New System.Windows.Forms.Padding(3)
        Me.panKundenpreise.Size = New System.Drawing.Size(498, 421)
        Me.panKundenpreise.TabIndex = 2
        '
        'tcKundenpreise
        '
        Me.tcKundenpreise.Controls.Add(Me.tpLagerPosition)
        Me.tcKundenpreise.Controls.Add(Me.tpBemerkung)
        Me.tcKundenpreise.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcKundenpreise.Location = New System.Drawing.Point(3, 3)
        Me.tcKundenpreise.Name = "tcKundenpreise"
        Me.tcKundenpreise.SelectedIndex = 0
        Me.tcKundenpreise.Size = New System.Drawing.Size(492, 415)
        Me.tcKundenpreise.TabIndex = 0
        '
        'tpLagerPosition
        '
        Me.tpLagerPosition.Controls.Add(Me.gbLagerposition)
        Me.tpLagerPosition.Controls.Add(Me.gbReferenzen)
        Me.tpLagerPosition.Location = New System.Drawing.Point(4, 22)
        Me.tpLagerPosition.Name = "tpLagerPosition"
        Me.tpLagerPosition.Padding = New System.Windows.Forms.Padding(3)
        Me.tpLagerPosition.Size = New System.Drawing.Size(484, 389)
        Me.tpLagerPosition.TabIndex = 0
        Me.tpLagerPosition.Text = "Lager-Position"
        Me.tpLagerPosition.UseVisualStyleBackColor = True
        '
        'gbLagerposition
        '
        Me.gbLagerposition.Controls.Add(Me.panFrei)
        Me.gbLagerposition.Controls.Add(Me.panLID)
        Me.gbLagerposition.Controls.Add(Me.panMenge)
        Me.gbLagerposition.Controls.Add(Me.panQualID2)
        Me.gbLagerposition.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbLagerposition.Location = New System.Drawing.Point(3, 141)
        Me.gbLagerposition.Name = "gbLagerposition"
        Me.gbLagerposition.Size = New System.Drawing.Size(478, 245)
        Me.gbLagerposition.TabIndex = 1
        Me.gbLagerposition.TabStop = False
        Me.gbLagerposition.Text = "Lager-Position"
        '
        'panFrei
        '
        Me.panFrei.Controls.Add(Me.chbSperre)
        Me.panFrei.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panFrei.Location = New System.Drawing.Point(3, 143)
        Me.panFrei.Name = "panFrei"
        Me.panFrei.Size = New System.Drawing.Size(472, 99)
        Me.panFrei.TabIndex = 11
        '
        'chbSperre
        '
        Me.chbSperre.AutoSize = True
        Me.chbSperre.Location = New System.Drawing.Point(6, 15)
        Me.chbSperre.Name = "chbSperre"
        Me.chbSperre.Size = New System.Drawing.Size(57, 17)
        Me.chbSperre.TabIndex = 0
        Me.chbSperre.Text = "Sperre"
        Me.chbSperre.UseVisualStyleBackColor = True
        '
        'panLID
        '
        Me.panLID.Controls.Add(Me.scLID1__LID2)
        Me.panLID.Dock = System.Windows.Forms.DockStyle.Top
        Me.panLID.Location = New System.Drawing.Point(3, 99)
        Me.panLID.Name = "panLID"
        Me.panLID.Size = New System.Drawing.Size(472, 44)
        Me.panLID.TabIndex = 8
        '
        'scLID1__LID2
        '
        Me.scLID1__LID2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scLID1__LID2.Location = New System.Drawing.Point(0, 0)
        Me.scLID1__LID2.Name = "scLID1__LID2"
        '
        'scLID1__LID2.Panel1
        '
        Me.scLID1__LID2.Panel1.Controls.Add(Me.txbLID1)
        Me.scLID1__LID2.Panel1.Controls.Add(Me.lblLID1)
        '
        'scLID1__LID2.Panel2
        '
        Me.scLID1__LID2.Panel2.Controls.Add(Me.scLID2__LID3)
        Me.scLID1__LID2.Size = New System.Drawing.Size(472, 44)
        Me.scLID1__LID2.SplitterDistance = 84
        Me.scLID1__LID2.TabIndex = 0
        Me.scLID1__LID2.TabStop = False
        '
        'txbLID1
        '
        Me.txbLID1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbLID1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txbLID1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbLID1.Location = New System.Drawing.Point(2, 19)
        Me.txbLID1.MaxLength = 10
        Me.txbLID1.Name = "txbLID1"
        Me.txbLID1.Size = New System.Drawing.Size(79, 21)
        Me.txbLID1.TabIndex = 22
        '
        'lblLID1
        '
        Me.lblLID1.AutoSize = True
        Me.lblLID1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLID1.Location = New System.Drawing.Point(2, 4)
        Me.lblLID1.Name = "lblLID1"
        Me.lblLID1.Size = New System.Drawing.Size(29, 13)
        Me.lblLID1.TabIndex = 21
        Me.lblLID1.Text = "LID1"
        '
        'scLID2__LID3
        '
        Me.scLID2__LID3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scLID2__LID3.Location = New System.Drawing.Point(0, 0)
        Me.scLID2__LID3.Name = "scLID2__LID3"
        '
        'scLID2__LID3.Panel1
        '
        Me.scLID2__LID3.Panel1.Controls.Add(Me.txbLID2)
        Me.scLID2__LID3.Panel1.Controls.Add(Me.lblLID2)
        '
        'scLID2__LID3.Panel2
        '
        Me.scLID2__LID3.Panel2.Controls.Add(Me.scLID3__LID4)
        Me.scLID2__LID3.Size = New System.Drawing.Size(384, 44)
        Me.scLID2__LID3.SplitterDistance = 98
        Me.scLID2__LID3.TabIndex = 0
        Me.scLID2__LID3.TabStop = False
        '
        'txbLID2
        '
        Me.txbLID2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbLID2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txbLID2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbLID2.Location = New System.Drawing.Point(2, 19)
        Me.txbLID2.MaxLength = 10
        Me.txbLID2.Name = "txbLID2"
        Me.txbLID2.Size = New System.Drawing.Size(93, 21)
        Me.txbLID2.TabIndex = 24
        '
        'lblLID2
        '
        Me.lblLID2.AutoSize = True
        Me.lblLID2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLID2.Location = New System.Drawing.Point(2, 4)
        Me.lblLID2.Name = "lblLID2"
        Me.lblLID2.Size = New System.Drawing.Size(29, 13)
        Me.lblLID2.TabIndex = 23
        Me.lblLID2.Text = "LID2"
        '
        'scLID3__LID4
        '
        Me.scLID3__LID4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scLID3__LID4.Location = New System.Drawing.Point(0, 0)
        Me.scLID3__LID4.Name = "scLID3__LID4"
        '
        'scLID3__LID4.Panel1
        '
        Me.scLID3__LID4.Panel1.Controls.Add(Me.txbLID3)
        Me.scLID3__LID4.Panel1.Controls.Add(Me.lblLID3)
        '
        'scLID3__LID4.Panel2
        '
        Me.scLID3__LID4.Panel2.Controls.Add(Me.scLID4__LID5)
        Me.scLID3__LID4.Size = New System.Drawing.Size(282, 44)
        Me.scLID3__LID4.SplitterDistance = 94
        Me.scLID3__LID4.TabIndex = 0
        Me.scLID3__LID4.TabStop = False
        '
        'txbLID3
        '
        Me.txbLID3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbLID3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txbLID3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbLID3.Location = New System.Drawing.Point(2, 19)
        Me.txbLID3.MaxLength = 10
        Me.txbLID3.Name = "txbLID3"
        Me.txbLID3.Size = New System.Drawing.Size(89, 21)
        Me.txbLID3.TabIndex = 24
        '
        'lblLID3
        '
        Me.lblLID3.AutoSize = True
        Me.lblLID3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLID3.Location = New System.Drawing.Point(2, 4)
        Me.lblLID3.Name = "lblLID3"
        Me.lblLID3.Size = New System.Drawing.Size(29, 13)
        Me.lblLID3.TabIndex = 23
        Me.lblLID3.Text = "LID3"
        '
        'scLID4__LID5
        '
        Me.scLID4__LID5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scLID4__LID5.Location = New System.Drawing.Point(0, 0)
        Me.scLID4__LID5.Name = "scLID4__LID5"
        '
        'scLID4__LID5.Panel1
        '
        Me.scLID4__LID5.Panel1.Controls.Add(Me.txbLID4)
        Me.scLID4__LID5.Panel1.Controls.Add(Me.lblLID4)
        '
        'scLID4__LID5.Panel2
        '
        Me.scLID4__LID5.Panel2.Controls.Add(Me.txbLID5)
        Me.scLID4__LID5.Panel2.Controls.Add(Me.lblLID5)
        Me.scLID4__LID5.Size = New System.Drawing.Size(184, 44)
        Me.scLID4__LID5.SplitterDistance = 83
        Me.scLID4__LID5.TabIndex = 0
        Me.scLID4__LID5.TabStop = False
        '
        'txbLID4
        '
        Me.txbLID4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbLID4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txbLID4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbLID4.Location = New System.Drawing.Point(2, 19)
        Me.txbLID4.MaxLength = 10
        Me.txbLID4.Name = "txbLID4"
        Me.txbLID4.Size = New System.Drawing.Size(79, 21)
        Me.txbLID4.TabIndex = 24
        '
        'lblLID4
        '
        Me.lblLID4.AutoSize = True
        Me.lblLID4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLID4.Location = New System.Drawing.Point(2, 4)
        Me.lblLID4.Name = "lblLID4"
        Me.lblLID4.Size = New System.Drawing.Size(29, 13)
        Me.lblLID4.TabIndex = 23
        Me.lblLID4.Text = "LID4"
        '
        'txbLID5
        '
        Me.txbLID5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbLID5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txbLID5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbLID5.Location = New System.Drawing.Point(2, 19)
        Me.txbLID5.MaxLength = 10
        Me.txbLID5.Name = "txbLID5"
        Me.txbLID5.Size = New System.Drawing.Size(93, 21)
        Me.txbLID5.TabIndex = 24
        '
        'lblLID5
        '
        Me.lblLID5.AutoSize = True
        Me.lblLID5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLID5.Location = New System.Drawing.Point(2, 4)
        Me.lblLID5.Name = "lblLID5"
        Me.lblLID5.Size = New System.Drawing.Size(29, 13)
        Me.lblLID5.TabIndex = 23
        Me.lblLID5.Text = "LID5"
        '
        'panMenge
        '
        Me.panMenge.Controls.Add(Me.scBestand__LagerME)
        Me.panMenge.Dock = System.Windows.Forms.DockStyle.Top
        Me.panMenge.Location = New System.Drawing.Point(3, 57)
        Me.panMenge.Name = "panMenge"
        Me.panMenge.Size = New System.Drawing.Size(472, 42)
        Me.panMenge.TabIndex = 7
        '
        'scBestand__LagerME
        '
        Me.scBestand__LagerME.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scBestand__LagerME.Location = New System.Drawing.Point(0, 0)
        Me.scBestand__LagerME.Name = "scBestand__LagerME"
        '
        'scBestand__LagerME.Panel1
        '
        Me.scBestand__LagerME.Panel1.Controls.Add(Me.nbLagerBestand)
        Me.scBestand__LagerME.Panel1.Controls.Add(Me.lblLagerBestand)
        '
        'scBestand__LagerME.Panel2
        '
        Me.scBestand__LagerME.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.scBestand__LagerME.Panel2.Controls.Add(Me.cbLagerMe)
        Me.scBestand__LagerME.Panel2.Controls.Add(Me.lblLagerME)
        Me.scBestand__LagerME.Size = New System.Drawing.Size(472, 42)
        Me.scBestand__LagerME.SplitterDistance = 221
        Me.scBestand__LagerME.TabIndex = 2
        Me.scBestand__LagerME.TabStop = False
        '
        'nbLagerBestand
        '
        Me.nbLagerBestand.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbLagerBestand.CalculateExact = False
        Me.nbLagerBestand.Decimale = 3
        Me.nbLagerBestand.ErrorColor = System.Drawing.Color.Empty
        Me.nbLagerBestand.ErrorMinMaxMsg = Nothing
        Me.nbLagerBestand.ErrorMsg = Nothing
        Me.nbLagerBestand.ErrorMsgPart = Nothing
        Me.nbLagerBestand.ErrorMsgTitle = Nothing
        Me.nbLagerBestand.ErrorNegativMsg = Nothing
        Me.nbLagerBestand.Location = New System.Drawing.Point(2, 16)
        Me.nbLagerBestand.MaximumValue = 0R
        Me.nbLagerBestand.MinimumValue = 0R
        Me.nbLagerBestand.Name = "nbLagerBestand"
        Me.nbLagerBestand.NegativColor = System.Drawing.Color.Empty
        Me.nbLagerBestand.NegativValue = True
        Me.nbLagerBestand.NumValue = 0R
        Me.nbLagerBestand.Size = New System.Drawing.Size(214, 20)
        Me.nbLagerBestand.TabIndex = 20
        Me.nbLagerBestand.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbLagerBestand.ToolTip = Nothing
        '
        'lblLagerBestand
        '
        Me.lblLagerBestand.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLagerBestand.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLagerBestand.Location = New System.Drawing.Point(2, 1)
        Me.lblLagerBestand.Name = "lblLagerBestand"
        Me.lblLagerBestand.Size = New System.Drawing.Size(216, 13)
        Me.lblLagerBestand.TabIndex = 19
        Me.lblLagerBestand.Text = "Lager-Bestand"
        Me.lblLagerBestand.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cbLagerMe
        '
        Me.cbLagerMe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbLagerMe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.cbLagerMe.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbLagerMe.FormattingEnabled = True
        Me.cbLagerMe.Location = New System.Drawing.Point(2, 16)
        Me.cbLagerMe.Name = "cbLagerMe"
        Me.cbLagerMe.Size = New System.Drawing.Size(242, 22)
        Me.cbLagerMe.TabIndex = 22
        '
        'lblLagerME
        '
        Me.lblLagerME.AutoSize = True
        Me.lblLagerME.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLagerME.Location = New System.Drawing.Point(2, 1)
        Me.lblLagerME.Name = "lblLagerME"
        Me.lblLagerME.Size = New System.Drawing.Size(52, 13)
        Me.lblLagerME.TabIndex = 21
        Me.lblLagerME.Text = "Lager-ME"
        '
        'panQualID2
        '
        Me.panQualID2.Controls.Add(Me.txbQualID2)
        Me.panQualID2.Controls.Add(Me.lblQualID2)
        Me.panQualID2.Dock = System.Windows.Forms.DockStyle.Top
        Me.panQualID2.Location = New System.Drawing.Point(3, 16)
        Me.panQualID2.Name = "panQualID2"
        Me.panQualID2.Size = New System.Drawing.Size(472, 41)
        Me.panQualID2.TabIndex = 0
        '
        'txbQualID2
        '
        Me.txbQualID2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbQualID2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txbQualID2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbQualID2.Location = New System.Drawing.Point(2, 17)
        Me.txbQualID2.MaxLength = 10
        Me.txbQualID2.Name = "txbQualID2"
        Me.txbQualID2.Size = New System.Drawing.Size(467, 21)
        Me.txbQualID2.TabIndex = 22
        '
        'lblQualID2
        '
        Me.lblQualID2.AutoSize = True
        Me.lblQualID2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQualID2.Location = New System.Drawing.Point(2, 2)
        Me.lblQualID2.Name = "lblQualID2"
        Me.lblQualID2.Size = New System.Drawing.Size(46, 13)
        Me.lblQualID2.TabIndex = 21
        Me.lblQualID2.Text = "QualID2"
        '
        'gbReferenzen
        '
        Me.gbReferenzen.Controls.Add(Me.panQualID1)
        Me.gbReferenzen.Controls.Add(Me.cbLieferantennummer)
        Me.gbReferenzen.Controls.Add(Me.cbArtikelnummer)
        Me.gbReferenzen.Controls.Add(Me.lblAdressennummer)
        Me.gbReferenzen.Controls.Add(Me.lblArtikelnummer)
        Me.gbReferenzen.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbReferenzen.Location = New System.Drawing.Point(3, 3)
        Me.gbReferenzen.Margin = New System.Windows.Forms.Padding(3, 3, 3, 5)
        Me.gbReferenzen.Name = "gbReferenzen"
        Me.gbReferenzen.Size = New System.Drawing.Size(478, 138)
        Me.gbReferenzen.TabIndex = 0
        Me.gbReferenzen.TabStop = False
        Me.gbReferenzen.Text = "Referenzen"
        '
        'panQualID1
        '
        Me.panQualID1.Controls.Add(Me.cbQualID1)
        Me.panQualID1.Controls.Add(Me.lblQualID1)
        Me.panQualID1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panQualID1.Location = New System.Drawing.Point(3, 93)
        Me.panQualID1.Name = "panQualID1"
        Me.panQualID1.Size = New System.Drawing.Size(472, 42)
        Me.panQualID1.TabIndex = 10
        '
        'cbQualID1
        '
        Me.cbQualID1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbQualID1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbQualID1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbQualID1.FormattingEnabled = True
        Me.cbQualID1.Location = New System.Drawing.Point(2, 17)
        Me.cbQualID1.Name = "cbQualID1"
        Me.cbQualID1.Size = New System.Drawing.Size(469, 22)
        Me.cbQualID1.TabIndex = 13
        '
        'lblQualID1
        '
        Me.lblQualID1.AutoSize = True
        Me.lblQualID1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblQualID1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQualID1.Location = New System.Drawing.Point(3, 2)
        Me.lblQualID1.Name = "lblQualID1"
        Me.lblQualID1.Size = New System.Drawing.Size(30, 14)
        Me.lblQualID1.TabIndex = 12
        Me.lblQualID1.Text = "&Güte"
        '
        'cbLieferantennummer
        '
        Me.cbLieferantennummer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbLieferantennummer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbLieferantennummer.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbLieferantennummer.FormattingEnabled = True
        Me.cbLieferantennummer.Location = New System.Drawing.Point(5, 70)
        Me.cbLieferantennummer.Name = "cbLieferantennummer"
        Me.cbLieferantennummer.Size = New System.Drawing.Size(469, 22)
        Me.cbLieferantennummer.TabIndex = 9
        '
        'cbArtikelnummer
        '
        Me.cbArtikelnummer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbArtikelnummer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.cbArtikelnummer.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbArtikelnummer.FormattingEnabled = True
        Me.cbArtikelnummer.Location = New System.Drawing.Point(5, 30)
        Me.cbArtikelnummer.Name = "cbArtikelnummer"
        Me.cbArtikelnummer.Size = New System.Drawing.Size(469, 22)
        Me.cbArtikelnummer.TabIndex = 7
        '
        'lblAdressennummer
        '
        Me.lblAdressennummer.AutoSize = True
        Me.lblAdressennummer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblAdressennummer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdressennummer.Location = New System.Drawing.Point(6, 55)
        Me.lblAdressennummer.Name = "lblAdressennummer"
        Me.lblAdressennummer.Size = New System.Drawing.Size(124, 14)
        Me.lblAdressennummer.TabIndex = 8
        Me.lblAdressennummer.Text = "&Lieferantenbezeichnung"
        '
        'lblArtikelnummer
        '
        Me.lblArtikelnummer.AutoSize = True
        Me.lblArtikelnummer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblArtikelnummer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArtikelnummer.Location = New System.Drawing.Point(6, 15)
        Me.lblArtikelnummer.Name = "lblArtikelnummer"
        Me.lblArtikelnummer.Size = New System.Drawing.Size(99, 14)
        Me.lblArtikelnummer.TabIndex = 6
        Me.lblArtikelnummer.Text = "Ar&tikelbezeichnung"
        '
        'tpBemerkung
        '
        Me.tpBemerkung.Controls.Add(Me.gbBemerkung)
        Me.tpBemerkung.Location = New System.Drawing.Point(4, 22)
        Me.tpBemerkung.Name = "tpBemerkung"
        Me.tpBemerkung.Padding = New System.Windows.Forms.Padding(3)
        Me.tpBemerkung.Size = New System.Drawing.Size(484, 389)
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
        Me.gbBemerkung.Size = New System.Drawing.Size(478, 383)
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
        Me._10txbBemerkung.Size = New System.Drawing.Size(468, 360)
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
        'frmLagerSng
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(498, 500)
        Me.Controls.Add(Me.panKundenpreise)
        Me.Controls.Add(Me.panSteuerung)
        Me.Controls.Add(Me.panKopf)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLagerSng"
        Me.Text = "Lagerpositionen"
        Me.panSteuerung.ResumeLayout(False)
        Me.panKundenpreise.ResumeLayout(False)
        Me.tcKundenpreise.ResumeLayout(False)
        Me.tpLagerPosition.ResumeLayout(False)
        Me.gbLagerposition.ResumeLayout(False)
        Me.panFrei.ResumeLayout(False)
        Me.panFrei.PerformLayout()
        Me.panLID.ResumeLayout(False)
        Me.scLID1__LID2.Panel1.ResumeLayout(False)
        Me.scLID1__LID2.Panel1.PerformLayout()
        Me.scLID1__LID2.Panel2.ResumeLayout(False)
        CType(Me.scLID1__LID2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scLID1__LID2.ResumeLayout(False)
        Me.scLID2__LID3.Panel1.ResumeLayout(False)
        Me.scLID2__LID3.Panel1.PerformLayout()
        Me.scLID2__LID3.Panel2.ResumeLayout(False)
        CType(Me.scLID2__LID3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scLID2__LID3.ResumeLayout(False)
        Me.scLID3__LID4.Panel1.ResumeLayout(False)
        Me.scLID3__LID4.Panel1.PerformLayout()
        Me.scLID3__LID4.Panel2.ResumeLayout(False)
        CType(Me.scLID3__LID4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scLID3__LID4.ResumeLayout(False)
        Me.scLID4__LID5.Panel1.ResumeLayout(False)
        Me.scLID4__LID5.Panel1.PerformLayout()
        Me.scLID4__LID5.Panel2.ResumeLayout(False)
        Me.scLID4__LID5.Panel2.PerformLayout()
        CType(Me.scLID4__LID5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scLID4__LID5.ResumeLayout(False)
        Me.panMenge.ResumeLayout(False)
        Me.scBestand__LagerME.Panel1.ResumeLayout(False)
        Me.scBestand__LagerME.Panel1.PerformLayout()
        Me.scBestand__LagerME.Panel2.ResumeLayout(False)
        Me.scBestand__LagerME.Panel2.PerformLayout()
        CType(Me.scBestand__LagerME, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scBestand__LagerME.ResumeLayout(False)
        Me.panQualID2.ResumeLayout(False)
        Me.panQualID2.PerformLayout()
        Me.gbReferenzen.ResumeLayout(False)
        Me.gbReferenzen.PerformLayout()
        Me.panQualID1.ResumeLayout(False)
        Me.panQualID1.PerformLayout()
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
    Friend WithEvents tcKundenpreise As System.Windows.Forms.TabControl
    Friend WithEvents tpLagerPosition As System.Windows.Forms.TabPage
    Friend WithEvents gbReferenzen As System.Windows.Forms.GroupBox
    Friend WithEvents tpBemerkung As System.Windows.Forms.TabPage
    Friend WithEvents gbLagerposition As System.Windows.Forms.GroupBox
    Friend WithEvents cbLieferantennummer As System.Windows.Forms.ComboBox
    Friend WithEvents cbArtikelnummer As System.Windows.Forms.ComboBox
    Friend WithEvents lblAdressennummer As System.Windows.Forms.Label
    Friend WithEvents lblArtikelnummer As System.Windows.Forms.Label
    Friend WithEvents panQualID2 As System.Windows.Forms.Panel
    Friend WithEvents gbBemerkung As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents panMenge As System.Windows.Forms.Panel
    Friend WithEvents panLID As System.Windows.Forms.Panel
    Friend WithEvents panFrei As System.Windows.Forms.Panel
    Friend WithEvents scBestand__LagerME As System.Windows.Forms.SplitContainer
    Friend WithEvents lblLagerBestand As System.Windows.Forms.Label
    Friend WithEvents lblLagerME As System.Windows.Forms.Label
    Friend WithEvents txbQualID2 As System.Windows.Forms.TextBox
    Friend WithEvents lblQualID2 As System.Windows.Forms.Label
    Friend WithEvents scLID1__LID2 As System.Windows.Forms.SplitContainer
    Friend WithEvents scLID2__LID3 As System.Windows.Forms.SplitContainer
    Friend WithEvents scLID3__LID4 As System.Windows.Forms.SplitContainer
    Friend WithEvents scLID4__LID5 As System.Windows.Forms.SplitContainer
    Friend WithEvents txbLID1 As System.Windows.Forms.TextBox
    Friend WithEvents lblLID1 As System.Windows.Forms.Label
    Friend WithEvents txbLID2 As System.Windows.Forms.TextBox
    Friend WithEvents lblLID2 As System.Windows.Forms.Label
    Friend WithEvents txbLID3 As System.Windows.Forms.TextBox
    Friend WithEvents lblLID3 As System.Windows.Forms.Label
    Friend WithEvents txbLID4 As System.Windows.Forms.TextBox
    Friend WithEvents lblLID4 As System.Windows.Forms.Label
    Friend WithEvents txbLID5 As System.Windows.Forms.TextBox
    Friend WithEvents lblLID5 As System.Windows.Forms.Label
    Friend WithEvents nbLagerBestand As NumericBox.NumericBox
    Friend WithEvents panQualID1 As System.Windows.Forms.Panel
    Friend WithEvents cbQualID1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblQualID1 As System.Windows.Forms.Label
    Friend WithEvents cbLagerMe As System.Windows.Forms.ComboBox
    Friend WithEvents chbSperre As System.Windows.Forms.CheckBox
    Friend WithEvents _10txbBemerkung As System.Windows.Forms.TextBox
End Class
