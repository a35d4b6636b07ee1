<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMe
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMe))
        Me.panKopf = New System.Windows.Forms.Panel()
        Me.panFuss = New System.Windows.Forms.Panel()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnInsert = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.scDGV__Daten = New System.Windows.Forms.SplitContainer()
        Me.dgvDatenAnzeige = New System.Windows.Forms.DataGridView()
        Me.scDaten__Steuerung = New System.Windows.Forms.SplitContainer()
        Me.gbDaten = New System.Windows.Forms.GroupBox()
        Me.panDaten = New System.Windows.Forms.Panel()
        Me.chbMe = New System.Windows.Forms.CheckBox()
        Me.gbBasis = New System.Windows.Forms.GroupBox()
        Me._01lblErgebnisWert = New System.Windows.Forms.Label()
        Me.lblErgebnis = New System.Windows.Forms.Label()
        Me.scWert__Potenz = New System.Windows.Forms.SplitContainer()
        Me.nbBasisfaktorWert = New NumericBox.NumericBox()
        Me.lblWert = New System.Windows.Forms.Label()
        Me.scPotenz__Me = New System.Windows.Forms.SplitContainer()
        Me.nupBasisfaktorPotenz = New System.Windows.Forms.NumericUpDown()
        Me.lblPotenz = New System.Windows.Forms.Label()
        Me.cbBasisMeIdent = New System.Windows.Forms.ComboBox()
        Me.lblMe = New System.Windows.Forms.Label()
        Me.lblMeBez = New System.Windows.Forms.Label()
        Me.lblMeKB = New System.Windows.Forms.Label()
        Me.cbMeGruppe = New System.Windows.Forms.ComboBox()
        Me.lblMeGruppe = New System.Windows.Forms.Label()
        Me.txbMeKB = New System.Windows.Forms.TextBox()
        Me.txbMeBez = New System.Windows.Forms.TextBox()
        Me.gbSteuerung = New System.Windows.Forms.GroupBox()
        Me.pan_Steuerung = New System.Windows.Forms.Panel()
        Me.nupSRF_Bezeichnung = New System.Windows.Forms.NumericUpDown()
        Me.nupSRF_Gruppe = New System.Windows.Forms.NumericUpDown()
        Me.chbSperre = New System.Windows.Forms.CheckBox()
        Me.lblSRF = New System.Windows.Forms.Label()
        Me.lblSRF_Gruppe = New System.Windows.Forms.Label()
        Me.ttGruppe = New System.Windows.Forms.ToolTip(Me.components)
        Me.panFuss.SuspendLayout()
        CType(Me.scDGV__Daten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scDGV__Daten.Panel1.SuspendLayout()
        Me.scDGV__Daten.Panel2.SuspendLayout()
        Me.scDGV__Daten.SuspendLayout()
        CType(Me.dgvDatenAnzeige, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.scDaten__Steuerung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scDaten__Steuerung.Panel1.SuspendLayout()
        Me.scDaten__Steuerung.Panel2.SuspendLayout()
        Me.scDaten__Steuerung.SuspendLayout()
        Me.gbDaten.SuspendLayout()
        Me.panDaten.SuspendLayout()
        Me.gbBasis.SuspendLayout()
        CType(Me.scWert__Potenz, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scWert__Potenz.Panel1.SuspendLayout()
        Me.scWert__Potenz.Panel2.SuspendLayout()
        Me.scWert__Potenz.SuspendLayout()
        CType(Me.scPotenz__Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scPotenz__Me.Panel1.SuspendLayout()
        Me.scPotenz__Me.Panel2.SuspendLayout()
        Me.scPotenz__Me.SuspendLayout()
        CType(Me.nupBasisfaktorPotenz, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbSteuerung.SuspendLayout()
        Me.pan_Steuerung.SuspendLayout()
        CType(Me.nupSRF_Bezeichnung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupSRF_Gruppe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panKopf
        '
        Me.panKopf.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.panKopf.Dock = System.Windows.Forms.DockStyle.Top
        Me.panKopf.Location = New System.Drawing.Point(0, 0)
        Me.panKopf.Name = "panKopf"
        Me.panKopf.Size = New System.Drawing.Size(662, 40)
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
        Me.panFuss.Location = New System.Drawing.Point(0, 557)
        Me.panFuss.Name = "panFuss"
        Me.panFuss.Size = New System.Drawing.Size(662, 32)
        Me.panFuss.TabIndex = 1
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Location = New System.Drawing.Point(502, 3)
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
        Me.btnOK.Location = New System.Drawing.Point(582, 3)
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
        Me.scDGV__Daten.Panel1.Controls.Add(Me.dgvDatenAnzeige)
        '
        'scDGV__Daten.Panel2
        '
        Me.scDGV__Daten.Panel2.Controls.Add(Me.scDaten__Steuerung)
        Me.scDGV__Daten.Size = New System.Drawing.Size(662, 517)
        Me.scDGV__Daten.SplitterDistance = 219
        Me.scDGV__Daten.TabIndex = 2
        '
        'dgvDatenAnzeige
        '
        Me.dgvDatenAnzeige.AllowUserToAddRows = False
        Me.dgvDatenAnzeige.AllowUserToDeleteRows = False
        Me.dgvDatenAnzeige.AllowUserToOrderColumns = True
        Me.dgvDatenAnzeige.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDatenAnzeige.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDatenAnzeige.Location = New System.Drawing.Point(0, 0)
        Me.dgvDatenAnzeige.MultiSelect = False
        Me.dgvDatenAnzeige.Name = "dgvDatenAnzeige"
        Me.dgvDatenAnzeige.ReadOnly = True
        Me.dgvDatenAnzeige.RowHeadersVisible = False
        Me.dgvDatenAnzeige.Size = New System.Drawing.Size(662, 219)
        Me.dgvDatenAnzeige.TabIndex = 0
        '
        'scDaten__Steuerung
        '
        Me.scDaten__Steuerung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scDaten__Steuerung.Location = New System.Drawing.Point(0, 0)
        Me.scDaten__Steuerung.Name = "scDaten__Steuerung"
        '
        'scDaten__Steuerung.Panel1
        '
        Me.scDaten__Steuerung.Panel1.Controls.Add(Me.gbDaten)
        Me.scDaten__Steuerung.Panel1.Padding = New System.Windows.Forms.Padding(3)
        '
        'scDaten__Steuerung.Panel2
        '
        Me.scDaten__Steuerung.Panel2.Controls.Add(Me.gbSteuerung)
        Me.scDaten__Steuerung.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.scDaten__Steuerung.Size = New System.Drawing.Size(662, 294)
        Me.scDaten__Steuerung.SplitterDistance = 425
        Me.scDaten__Steuerung.TabIndex = 0
        Me.scDaten__Steuerung.TabStop = False
        '
        'gbDaten
        '
        Me.gbDaten.Controls.Add(Me.panDaten)
        Me.gbDaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbDaten.Location = New System.Drawing.Point(3, 3)
        Me.gbDaten.Name = "gbDaten"
        Me.gbDaten.Size = New System.Drawing.Size(419, 288)
        Me.gbDaten.TabIndex = 0
        Me.gbDaten.TabStop = False
        Me.gbDaten.Text = "Mengen-Einheit (Me)"
        '
        'panDaten
        '
        Me.panDaten.AutoScroll = True
        Me.panDaten.Controls.Add(Me.chbMe)
        Me.panDaten.Controls.Add(Me.gbBasis)
        Me.panDaten.Controls.Add(Me.lblMeBez)
        Me.panDaten.Controls.Add(Me.lblMeKB)
        Me.panDaten.Controls.Add(Me.cbMeGruppe)
        Me.panDaten.Controls.Add(Me.lblMeGruppe)
        Me.panDaten.Controls.Add(Me.txbMeKB)
        Me.panDaten.Controls.Add(Me.txbMeBez)
        Me.panDaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panDaten.Location = New System.Drawing.Point(3, 16)
        Me.panDaten.Name = "panDaten"
        Me.panDaten.Size = New System.Drawing.Size(413, 269)
        Me.panDaten.TabIndex = 0
        '
        'chbMe
        '
        Me.chbMe.AutoSize = True
        Me.chbMe.Location = New System.Drawing.Point(5, 249)
        Me.chbMe.Name = "chbMe"
        Me.chbMe.Size = New System.Drawing.Size(124, 17)
        Me.chbMe.TabIndex = 8
        Me.chbMe.Text = "Basis-Mengeneinheit"
        Me.ttGruppe.SetToolTip(Me.chbMe, resources.GetString("chbMe.ToolTip"))
        Me.chbMe.UseVisualStyleBackColor = True
        '
        'gbBasis
        '
        Me.gbBasis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbBasis.Controls.Add(Me._01lblErgebnisWert)
        Me.gbBasis.Controls.Add(Me.lblErgebnis)
        Me.gbBasis.Controls.Add(Me.scWert__Potenz)
        Me.gbBasis.Location = New System.Drawing.Point(2, 128)
        Me.gbBasis.Name = "gbBasis"
        Me.gbBasis.Size = New System.Drawing.Size(406, 105)
        Me.gbBasis.TabIndex = 4
        Me.gbBasis.TabStop = False
        Me.gbBasis.Text = "Berechnen der Anzahl Basis-Me pro Me"
        Me.ttGruppe.SetToolTip(Me.gbBasis, "Für spätere Standard-Umrechnungen, z.B. von Tonne auf Kilogramm," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "werden in diesem System di" & _
                "e Basis-Mengeneinheiten" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "verwendet." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bei den Gewich" & _
                "ten ist die Basis-Einheit in kg (Kilogramm)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        '_01lblErgebnisWert
        '
        Me._01lblErgebnisWert.AutoSize = True
        Me._01lblErgebnisWert.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me._01lblErgebnisWert.Location = New System.Drawing.Point(3, 85)
        Me._01lblErgebnisWert.Name = "_01lblErgebnisWert"
        Me._01lblErgebnisWert.Size = New System.Drawing.Size(84, 15)
        Me._01lblErgebnisWert.TabIndex = 2
        Me._01lblErgebnisWert.Text = "Kein Ergebnis"
        '
        'lblErgebnis
        '
        Me.lblErgebnis.AutoSize = True
        Me.lblErgebnis.Location = New System.Drawing.Point(3, 69)
        Me.lblErgebnis.Name = "lblErgebnis"
        Me.lblErgebnis.Size = New System.Drawing.Size(48, 13)
        Me.lblErgebnis.TabIndex = 1
        Me.lblErgebnis.Text = "Ergebnis"
        '
        'scWert__Potenz
        '
        Me.scWert__Potenz.Dock = System.Windows.Forms.DockStyle.Top
        Me.scWert__Potenz.Location = New System.Drawing.Point(3, 16)
        Me.scWert__Potenz.Name = "scWert__Potenz"
        '
        'scWert__Potenz.Panel1
        '
        Me.scWert__Potenz.Panel1.Controls.Add(Me.nbBasisfaktorWert)
        Me.scWert__Potenz.Panel1.Controls.Add(Me.lblWert)
        '
        'scWert__Potenz.Panel2
        '
        Me.scWert__Potenz.Panel2.Controls.Add(Me.scPotenz__Me)
        Me.scWert__Potenz.Size = New System.Drawing.Size(400, 50)
        Me.scWert__Potenz.SplitterDistance = 133
        Me.scWert__Potenz.TabIndex = 0
        Me.scWert__Potenz.TabStop = False
        '
        'nbBasisfaktorWert
        '
        Me.nbBasisfaktorWert.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbBasisfaktorWert.CalculateExact = False
        Me.nbBasisfaktorWert.Decimale = 0
        Me.nbBasisfaktorWert.ErrorColor = System.Drawing.Color.Empty
        Me.nbBasisfaktorWert.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbBasisfaktorWert.ErrorMsg = "Eingabe fehlerhaft!"
        Me.nbBasisfaktorWert.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbBasisfaktorWert.ErrorMsgTitle = "NumericBox"
        Me.nbBasisfaktorWert.ErrorNegativMsg = Nothing
        Me.nbBasisfaktorWert.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbBasisfaktorWert.Location = New System.Drawing.Point(3, 20)
        Me.nbBasisfaktorWert.MaximumValue = 0R
        Me.nbBasisfaktorWert.MinimumValue = 0R
        Me.nbBasisfaktorWert.Name = "nbBasisfaktorWert"
        Me.nbBasisfaktorWert.NegativColor = System.Drawing.Color.Empty
        Me.nbBasisfaktorWert.NegativValue = False
        Me.nbBasisfaktorWert.NumValue = 0R
        Me.nbBasisfaktorWert.Size = New System.Drawing.Size(125, 21)
        Me.nbBasisfaktorWert.TabIndex = 5
        Me.nbBasisfaktorWert.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbBasisfaktorWert.ToolTip = Nothing
        Me.ttGruppe.SetToolTip(Me.nbBasisfaktorWert, resources.GetString("nbBasisfaktorWert.ToolTip"))
        '
        'lblWert
        '
        Me.lblWert.AutoSize = True
        Me.lblWert.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWert.Location = New System.Drawing.Point(3, 3)
        Me.lblWert.Name = "lblWert"
        Me.lblWert.Size = New System.Drawing.Size(94, 14)
        Me.lblWert.TabIndex = 27
        Me.lblWert.Text = "Wert (Basis-Me)"
        '
        'scPotenz__Me
        '
        Me.scPotenz__Me.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scPotenz__Me.Location = New System.Drawing.Point(0, 0)
        Me.scPotenz__Me.Name = "scPotenz__Me"
        '
        'scPotenz__Me.Panel1
        '
        Me.scPotenz__Me.Panel1.Controls.Add(Me.nupBasisfaktorPotenz)
        Me.scPotenz__Me.Panel1.Controls.Add(Me.lblPotenz)
        '
        'scPotenz__Me.Panel2
        '
        Me.scPotenz__Me.Panel2.Controls.Add(Me.cbBasisMeIdent)
        Me.scPotenz__Me.Panel2.Controls.Add(Me.lblMe)
        Me.scPotenz__Me.Size = New System.Drawing.Size(263, 50)
        Me.scPotenz__Me.SplitterDistance = 144
        Me.scPotenz__Me.TabIndex = 0
        Me.scPotenz__Me.TabStop = False
        '
        'nupBasisfaktorPotenz
        '
        Me.nupBasisfaktorPotenz.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nupBasisfaktorPotenz.Location = New System.Drawing.Point(3, 20)
        Me.nupBasisfaktorPotenz.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.nupBasisfaktorPotenz.Minimum = New Decimal(New Integer() {15, 0, 0, -2147483648})
        Me.nupBasisfaktorPotenz.Name = "nupBasisfaktorPotenz"
        Me.nupBasisfaktorPotenz.Size = New System.Drawing.Size(137, 20)
        Me.nupBasisfaktorPotenz.TabIndex = 6
        Me.nupBasisfaktorPotenz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ttGruppe.SetToolTip(Me.nupBasisfaktorPotenz, resources.GetString("nupBasisfaktorPotenz.ToolTip"))
        '
        'lblPotenz
        '
        Me.lblPotenz.AutoSize = True
        Me.lblPotenz.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPotenz.Location = New System.Drawing.Point(3, 3)
        Me.lblPotenz.Name = "lblPotenz"
        Me.lblPotenz.Size = New System.Drawing.Size(104, 14)
        Me.lblPotenz.TabIndex = 28
        Me.lblPotenz.Text = "Potenz (Basis-Me)"
        '
        'cbBasisMeIdent
        '
        Me.cbBasisMeIdent.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbBasisMeIdent.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cbBasisMeIdent.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbBasisMeIdent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBasisMeIdent.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbBasisMeIdent.FormattingEnabled = True
        Me.cbBasisMeIdent.Location = New System.Drawing.Point(3, 20)
        Me.cbBasisMeIdent.Name = "cbBasisMeIdent"
        Me.cbBasisMeIdent.Size = New System.Drawing.Size(109, 23)
        Me.cbBasisMeIdent.TabIndex = 7
        Me.ttGruppe.SetToolTip(Me.cbBasisMeIdent, resources.GetString("cbBasisMeIdent.ToolTip"))
        '
        'lblMe
        '
        Me.lblMe.AutoSize = True
        Me.lblMe.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMe.Location = New System.Drawing.Point(3, 3)
        Me.lblMe.Name = "lblMe"
        Me.lblMe.Size = New System.Drawing.Size(82, 14)
        Me.lblMe.TabIndex = 29
        Me.lblMe.Text = "Me (Basis-Me)"
        '
        'lblMeBez
        '
        Me.lblMeBez.AutoSize = True
        Me.lblMeBez.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeBez.Location = New System.Drawing.Point(3, 42)
        Me.lblMeBez.Name = "lblMeBez"
        Me.lblMeBez.Size = New System.Drawing.Size(96, 14)
        Me.lblMeBez.TabIndex = 30
        Me.lblMeBez.Text = "Me-Bezeichnung"
        '
        'lblMeKB
        '
        Me.lblMeKB.AutoSize = True
        Me.lblMeKB.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeKB.Location = New System.Drawing.Point(3, 0)
        Me.lblMeKB.Name = "lblMeKB"
        Me.lblMeKB.Size = New System.Drawing.Size(119, 14)
        Me.lblMeKB.TabIndex = 29
        Me.lblMeKB.Text = "Me-Kurzbezeichnung"
        '
        'cbMeGruppe
        '
        Me.cbMeGruppe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbMeGruppe.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cbMeGruppe.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbMeGruppe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMeGruppe.DropDownWidth = 150
        Me.cbMeGruppe.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbMeGruppe.FormattingEnabled = True
        Me.cbMeGruppe.Items.AddRange(New Object() {"Anzahl", "Volumen", "Gewicht", "Fläche", "Länge", "Zeit", "Sonstige"})
        Me.cbMeGruppe.Location = New System.Drawing.Point(2, 100)
        Me.cbMeGruppe.Name = "cbMeGruppe"
        Me.cbMeGruppe.Size = New System.Drawing.Size(406, 22)
        Me.cbMeGruppe.TabIndex = 3
        Me.ttGruppe.SetToolTip(Me.cbMeGruppe, resources.GetString("cbMeGruppe.ToolTip"))
        '
        'lblMeGruppe
        '
        Me.lblMeGruppe.AutoSize = True
        Me.lblMeGruppe.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeGruppe.Location = New System.Drawing.Point(3, 84)
        Me.lblMeGruppe.Name = "lblMeGruppe"
        Me.lblMeGruppe.Size = New System.Drawing.Size(67, 14)
        Me.lblMeGruppe.TabIndex = 26
        Me.lblMeGruppe.Text = "Me-Gruppe"
        '
        'txbMeKB
        '
        Me.txbMeKB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbMeKB.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbMeKB.Location = New System.Drawing.Point(2, 16)
        Me.txbMeKB.MaxLength = 10
        Me.txbMeKB.Name = "txbMeKB"
        Me.txbMeKB.Size = New System.Drawing.Size(407, 22)
        Me.txbMeKB.TabIndex = 1
        Me.ttGruppe.SetToolTip(Me.txbMeKB, "Die Kurzbezeichnung für die Mengeneinheit" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ist max. 10-stellig und darf nur 1-mal vorko" & _
                "mmen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'txbMeBez
        '
        Me.txbMeBez.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbMeBez.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbMeBez.Location = New System.Drawing.Point(2, 59)
        Me.txbMeBez.MaxLength = 30
        Me.txbMeBez.Name = "txbMeBez"
        Me.txbMeBez.Size = New System.Drawing.Size(406, 22)
        Me.txbMeBez.TabIndex = 2
        Me.ttGruppe.SetToolTip(Me.txbMeBez, "Die Bezeichnung für die Mengeneinheit ist" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "max. 30-stellig und darf nicht mehrfach vorkommen")
        '
        'gbSteuerung
        '
        Me.gbSteuerung.Controls.Add(Me.pan_Steuerung)
        Me.gbSteuerung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbSteuerung.Location = New System.Drawing.Point(3, 3)
        Me.gbSteuerung.Name = "gbSteuerung"
        Me.gbSteuerung.Size = New System.Drawing.Size(227, 288)
        Me.gbSteuerung.TabIndex = 0
        Me.gbSteuerung.TabStop = False
        Me.gbSteuerung.Text = "Steuerung"
        '
        'pan_Steuerung
        '
        Me.pan_Steuerung.AutoScroll = True
        Me.pan_Steuerung.Controls.Add(Me.nupSRF_Bezeichnung)
        Me.pan_Steuerung.Controls.Add(Me.nupSRF_Gruppe)
        Me.pan_Steuerung.Controls.Add(Me.chbSperre)
        Me.pan_Steuerung.Controls.Add(Me.lblSRF)
        Me.pan_Steuerung.Controls.Add(Me.lblSRF_Gruppe)
        Me.pan_Steuerung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan_Steuerung.Location = New System.Drawing.Point(3, 16)
        Me.pan_Steuerung.Name = "pan_Steuerung"
        Me.pan_Steuerung.Size = New System.Drawing.Size(221, 269)
        Me.pan_Steuerung.TabIndex = 0
        '
        'nupSRF_Bezeichnung
        '
        Me.nupSRF_Bezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nupSRF_Bezeichnung.Location = New System.Drawing.Point(6, 64)
        Me.nupSRF_Bezeichnung.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.nupSRF_Bezeichnung.Minimum = New Decimal(New Integer() {15, 0, 0, -2147483648})
        Me.nupSRF_Bezeichnung.Name = "nupSRF_Bezeichnung"
        Me.nupSRF_Bezeichnung.Size = New System.Drawing.Size(212, 20)
        Me.nupSRF_Bezeichnung.TabIndex = 8
        Me.ttGruppe.SetToolTip(Me.nupSRF_Bezeichnung, resources.GetString("nupSRF_Bezeichnung.ToolTip"))
        '
        'nupSRF_Gruppe
        '
        Me.nupSRF_Gruppe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nupSRF_Gruppe.Location = New System.Drawing.Point(6, 19)
        Me.nupSRF_Gruppe.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nupSRF_Gruppe.Name = "nupSRF_Gruppe"
        Me.nupSRF_Gruppe.Size = New System.Drawing.Size(212, 20)
        Me.nupSRF_Gruppe.TabIndex = 7
        Me.ttGruppe.SetToolTip(Me.nupSRF_Gruppe, resources.GetString("nupSRF_Gruppe.ToolTip"))
        '
        'chbSperre
        '
        Me.chbSperre.AutoSize = True
        Me.chbSperre.Location = New System.Drawing.Point(3, 249)
        Me.chbSperre.Name = "chbSperre"
        Me.chbSperre.Size = New System.Drawing.Size(63, 17)
        Me.chbSperre.TabIndex = 3
        Me.chbSperre.Text = "Sperren"
        Me.ttGruppe.SetToolTip(Me.chbSperre, "Anstatt Einträge zu löschen, können" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Sie diese besser sp" & _
                "erren." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Vorteil: Kann jederzeit wieder aktiv" & _
                "iert werden")
        Me.chbSperre.UseVisualStyleBackColor = True
        '
        'lblSRF
        '
        Me.lblSRF.AutoSize = True
        Me.lblSRF.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSRF.Location = New System.Drawing.Point(3, 47)
        Me.lblSRF.Name = "lblSRF"
        Me.lblSRF.Size = New System.Drawing.Size(152, 14)
        Me.lblSRF.TabIndex = 3
        Me.lblSRF.Text = "SRF in den Bezeichnungen"
        '
        'lblSRF_Gruppe
        '
        Me.lblSRF_Gruppe.AutoSize = True
        Me.lblSRF_Gruppe.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSRF_Gruppe.Location = New System.Drawing.Point(3, 1)
        Me.lblSRF_Gruppe.Name = "lblSRF_Gruppe"
        Me.lblSRF_Gruppe.Size = New System.Drawing.Size(116, 14)
        Me.lblSRF_Gruppe.TabIndex = 1
        Me.lblSRF_Gruppe.Text = "SRF in den Gruppen"
        '
        'ttGruppe
        '
        Me.ttGruppe.AutoPopDelay = 5000
        Me.ttGruppe.InitialDelay = 300
        Me.ttGruppe.IsBalloon = True
        Me.ttGruppe.ReshowDelay = 10
        Me.ttGruppe.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ttGruppe.ToolTipTitle = "Mengen-Einheiten (Me)"
        '
        'frmMe
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(662, 589)
        Me.Controls.Add(Me.scDGV__Daten)
        Me.Controls.Add(Me.panFuss)
        Me.Controls.Add(Me.panKopf)
        Me.HelpButton = True
        Me.MinimizeBox = False
        Me.Name = "frmMe"
        Me.Text = "frmMe "
        Me.panFuss.ResumeLayout(False)
        Me.scDGV__Daten.Panel1.ResumeLayout(False)
        Me.scDGV__Daten.Panel2.ResumeLayout(False)
        CType(Me.scDGV__Daten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scDGV__Daten.ResumeLayout(False)
        CType(Me.dgvDatenAnzeige, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scDaten__Steuerung.Panel1.ResumeLayout(False)
        Me.scDaten__Steuerung.Panel2.ResumeLayout(False)
        CType(Me.scDaten__Steuerung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scDaten__Steuerung.ResumeLayout(False)
        Me.gbDaten.ResumeLayout(False)
        Me.panDaten.ResumeLayout(False)
        Me.panDaten.PerformLayout()
        Me.gbBasis.ResumeLayout(False)
        Me.gbBasis.PerformLayout()
        Me.scWert__Potenz.Panel1.ResumeLayout(False)
        Me.scWert__Potenz.Panel1.PerformLayout()
        Me.scWert__Potenz.Panel2.ResumeLayout(False)
        CType(Me.scWert__Potenz, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scWert__Potenz.ResumeLayout(False)
        Me.scPotenz__Me.Panel1.ResumeLayout(False)
        Me.scPotenz__Me.Panel1.PerformLayout()
        Me.scPotenz__Me.Panel2.ResumeLayout(False)
        Me.scPotenz__Me.Panel2.PerformLayout()
        CType(Me.scPotenz__Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scPotenz__Me.ResumeLayout(False)
        CType(Me.nupBasisfaktorPotenz, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbSteuerung.ResumeLayout(False)
        Me.pan_Steuerung.ResumeLayout(False)
        Me.pan_Steuerung.PerformLayout()
        CType(Me.nupSRF_Bezeichnung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupSRF_Gruppe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panKopf As System.Windows.Forms.Panel
    Friend WithEvents panFuss As System.Windows.Forms.Panel
    Friend WithEvents scDGV__Daten As System.Windows.Forms.SplitContainer
    Friend WithEvents scDaten__Steuerung As System.Windows.Forms.SplitContainer
    Friend WithEvents gbDaten As System.Windows.Forms.GroupBox
    Friend WithEvents gbSteuerung As System.Windows.Forms.GroupBox
    Friend WithEvents panDaten As System.Windows.Forms.Panel
    Friend WithEvents pan_Steuerung As System.Windows.Forms.Panel
    Friend WithEvents dgvDatenAnzeige As System.Windows.Forms.DataGridView
    Friend WithEvents txbMeKB As System.Windows.Forms.TextBox
    Friend WithEvents txbMeBez As System.Windows.Forms.TextBox
    Friend WithEvents cbMeGruppe As System.Windows.Forms.ComboBox
    Friend WithEvents lblMeGruppe As System.Windows.Forms.Label
    Friend WithEvents lblSRF_Gruppe As System.Windows.Forms.Label
    Friend WithEvents chbSperre As System.Windows.Forms.CheckBox
    Friend WithEvents lblSRF As System.Windows.Forms.Label
    Friend WithEvents lblMeBez As System.Windows.Forms.Label
    Friend WithEvents lblMeKB As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnInsert As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents ttGruppe As System.Windows.Forms.ToolTip
    Friend WithEvents gbBasis As System.Windows.Forms.GroupBox
    Friend WithEvents scWert__Potenz As System.Windows.Forms.SplitContainer
    Friend WithEvents scPotenz__Me As System.Windows.Forms.SplitContainer
    Friend WithEvents lblWert As System.Windows.Forms.Label
    Friend WithEvents lblPotenz As System.Windows.Forms.Label
    Friend WithEvents lblMe As System.Windows.Forms.Label
    Friend WithEvents nbBasisfaktorWert As NumericBox.NumericBox
    Friend WithEvents nupBasisfaktorPotenz As System.Windows.Forms.NumericUpDown
    Friend WithEvents cbBasisMeIdent As System.Windows.Forms.ComboBox
    Friend WithEvents chbMe As System.Windows.Forms.CheckBox
    Friend WithEvents _01lblErgebnisWert As System.Windows.Forms.Label
    Friend WithEvents lblErgebnis As System.Windows.Forms.Label
    Friend WithEvents nupSRF_Bezeichnung As System.Windows.Forms.NumericUpDown
    Friend WithEvents nupSRF_Gruppe As System.Windows.Forms.NumericUpDown
End Class
