<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWarenGruppen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWarenGruppen))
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
        Me.panRabatteinstellungen = New System.Windows.Forms.Panel()
        Me.scRabattBasis__RabattArt = New System.Windows.Forms.SplitContainer()
        Me.cbRabattBasis = New System.Windows.Forms.ComboBox()
        Me.lblRabattBasis = New System.Windows.Forms.Label()
        Me.cbRabattArt = New System.Windows.Forms.ComboBox()
        Me.lbRabattArt = New System.Windows.Forms.Label()
        Me.panDatum = New System.Windows.Forms.Panel()
        Me.scGueltigVon__GueltigBis = New System.Windows.Forms.SplitContainer()
        Me.dtpGueltigVon = New System.Windows.Forms.DateTimePicker()
        Me.dtxbWarengrpRabattVon = New ElroNix.DateTextbox()
        Me.lblGueltigVon = New System.Windows.Forms.Label()
        Me.dtpGueltigBis = New System.Windows.Forms.DateTimePicker()
        Me.dtxbWarengrpRabattBis = New ElroNix.DateTextbox()
        Me.lblGueltigBis = New System.Windows.Forms.Label()
        Me.lblWarenGruppe = New System.Windows.Forms.Label()
        Me.chbWarengrpRabatt = New System.Windows.Forms.CheckBox()
        Me.cbRabattVerfahren = New System.Windows.Forms.ComboBox()
        Me.lblRabattVerfahren = New System.Windows.Forms.Label()
        Me.txbWarenGruppe = New System.Windows.Forms.TextBox()
        Me.gbSteuerung = New System.Windows.Forms.GroupBox()
        Me.nudSRF = New System.Windows.Forms.NumericUpDown()
        Me.lblSRF = New System.Windows.Forms.Label()
        Me.chbSperre = New System.Windows.Forms.CheckBox()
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
        Me.panRabatteinstellungen.SuspendLayout()
        CType(Me.scRabattBasis__RabattArt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scRabattBasis__RabattArt.Panel1.SuspendLayout()
        Me.scRabattBasis__RabattArt.Panel2.SuspendLayout()
        Me.scRabattBasis__RabattArt.SuspendLayout()
        Me.panDatum.SuspendLayout()
        CType(Me.scGueltigVon__GueltigBis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scGueltigVon__GueltigBis.Panel1.SuspendLayout()
        Me.scGueltigVon__GueltigBis.Panel2.SuspendLayout()
        Me.scGueltigVon__GueltigBis.SuspendLayout()
        Me.gbSteuerung.SuspendLayout()
        CType(Me.nudSRF, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.btnOK.TabIndex = 7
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
        Me.scDaten__Steuerung.SplitterDistance = 313
        Me.scDaten__Steuerung.TabIndex = 0
        Me.scDaten__Steuerung.TabStop = False
        '
        'gbDaten
        '
        Me.gbDaten.Controls.Add(Me.panDaten)
        Me.gbDaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbDaten.Location = New System.Drawing.Point(3, 3)
        Me.gbDaten.Name = "gbDaten"
        Me.gbDaten.Size = New System.Drawing.Size(307, 288)
        Me.gbDaten.TabIndex = 0
        Me.gbDaten.TabStop = False
        Me.gbDaten.Text = "Waren-Gruppe"
        '
        'panDaten
        '
        Me.panDaten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panDaten.AutoScroll = True
        Me.panDaten.Controls.Add(Me.panRabatteinstellungen)
        Me.panDaten.Controls.Add(Me.panDatum)
        Me.panDaten.Controls.Add(Me.lblWarenGruppe)
        Me.panDaten.Controls.Add(Me.chbWarengrpRabatt)
        Me.panDaten.Controls.Add(Me.cbRabattVerfahren)
        Me.panDaten.Controls.Add(Me.lblRabattVerfahren)
        Me.panDaten.Controls.Add(Me.txbWarenGruppe)
        Me.panDaten.Location = New System.Drawing.Point(3, 16)
        Me.panDaten.Name = "panDaten"
        Me.panDaten.Size = New System.Drawing.Size(301, 269)
        Me.panDaten.TabIndex = 0
        '
        'panRabatteinstellungen
        '
        Me.panRabatteinstellungen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panRabatteinstellungen.Controls.Add(Me.scRabattBasis__RabattArt)
        Me.panRabatteinstellungen.Location = New System.Drawing.Point(0, 92)
        Me.panRabatteinstellungen.Name = "panRabatteinstellungen"
        Me.panRabatteinstellungen.Size = New System.Drawing.Size(296, 41)
        Me.panRabatteinstellungen.TabIndex = 31
        '
        'scRabattBasis__RabattArt
        '
        Me.scRabattBasis__RabattArt.Dock = System.Windows.Forms.DockStyle.Top
        Me.scRabattBasis__RabattArt.Location = New System.Drawing.Point(0, 0)
        Me.scRabattBasis__RabattArt.Name = "scRabattBasis__RabattArt"
        '
        'scRabattBasis__RabattArt.Panel1
        '
        Me.scRabattBasis__RabattArt.Panel1.Controls.Add(Me.cbRabattBasis)
        Me.scRabattBasis__RabattArt.Panel1.Controls.Add(Me.lblRabattBasis)
        '
        'scRabattBasis__RabattArt.Panel2
        '
        Me.scRabattBasis__RabattArt.Panel2.Controls.Add(Me.cbRabattArt)
        Me.scRabattBasis__RabattArt.Panel2.Controls.Add(Me.lbRabattArt)
        Me.scRabattBasis__RabattArt.Size = New System.Drawing.Size(296, 42)
        Me.scRabattBasis__RabattArt.SplitterDistance = 134
        Me.scRabattBasis__RabattArt.TabIndex = 5
        Me.scRabattBasis__RabattArt.TabStop = False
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
        Me.cbRabattBasis.Location = New System.Drawing.Point(2, 17)
        Me.cbRabattBasis.Name = "cbRabattBasis"
        Me.cbRabattBasis.Size = New System.Drawing.Size(129, 22)
        Me.cbRabattBasis.TabIndex = 6
        Me.ttGruppe.SetToolTip(Me.cbRabattBasis, "Auf welcher Basis wird der Rabatt berechnet")
        '
        'lblRabattBasis
        '
        Me.lblRabattBasis.AutoSize = True
        Me.lblRabattBasis.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRabattBasis.Location = New System.Drawing.Point(2, 2)
        Me.lblRabattBasis.Name = "lblRabattBasis"
        Me.lblRabattBasis.Size = New System.Drawing.Size(68, 13)
        Me.lblRabattBasis.TabIndex = 16
        Me.lblRabattBasis.Text = "Rabatt-Basis"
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
        Me.cbRabattArt.Location = New System.Drawing.Point(2, 17)
        Me.cbRabattArt.Name = "cbRabattArt"
        Me.cbRabattArt.Size = New System.Drawing.Size(154, 22)
        Me.cbRabattArt.TabIndex = 7
        Me.ttGruppe.SetToolTip(Me.cbRabattArt, "Wird in Prozent oder absolut verrechnet")
        '
        'lbRabattArt
        '
        Me.lbRabattArt.AutoSize = True
        Me.lbRabattArt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRabattArt.Location = New System.Drawing.Point(2, 2)
        Me.lbRabattArt.Name = "lbRabattArt"
        Me.lbRabattArt.Size = New System.Drawing.Size(59, 13)
        Me.lbRabattArt.TabIndex = 18
        Me.lbRabattArt.Text = "Rabatt-Art"
        '
        'panDatum
        '
        Me.panDatum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panDatum.Controls.Add(Me.scGueltigVon__GueltigBis)
        Me.panDatum.Location = New System.Drawing.Point(2, 46)
        Me.panDatum.Name = "panDatum"
        Me.panDatum.Size = New System.Drawing.Size(294, 47)
        Me.panDatum.TabIndex = 30
        '
        'scGueltigVon__GueltigBis
        '
        Me.scGueltigVon__GueltigBis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scGueltigVon__GueltigBis.Location = New System.Drawing.Point(0, 0)
        Me.scGueltigVon__GueltigBis.Name = "scGueltigVon__GueltigBis"
        '
        'scGueltigVon__GueltigBis.Panel1
        '
        Me.scGueltigVon__GueltigBis.Panel1.Controls.Add(Me.dtpGueltigVon)
        Me.scGueltigVon__GueltigBis.Panel1.Controls.Add(Me.dtxbWarengrpRabattVon)
        Me.scGueltigVon__GueltigBis.Panel1.Controls.Add(Me.lblGueltigVon)
        '
        'scGueltigVon__GueltigBis.Panel2
        '
        Me.scGueltigVon__GueltigBis.Panel2.Controls.Add(Me.dtpGueltigBis)
        Me.scGueltigVon__GueltigBis.Panel2.Controls.Add(Me.dtxbWarengrpRabattBis)
        Me.scGueltigVon__GueltigBis.Panel2.Controls.Add(Me.lblGueltigBis)
        Me.scGueltigVon__GueltigBis.Size = New System.Drawing.Size(294, 47)
        Me.scGueltigVon__GueltigBis.SplitterDistance = 144
        Me.scGueltigVon__GueltigBis.TabIndex = 2
        Me.scGueltigVon__GueltigBis.TabStop = False
        '
        'dtpGueltigVon
        '
        Me.dtpGueltigVon.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtpGueltigVon.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpGueltigVon.Location = New System.Drawing.Point(123, 20)
        Me.dtpGueltigVon.Name = "dtpGueltigVon"
        Me.dtpGueltigVon.Size = New System.Drawing.Size(18, 20)
        Me.dtpGueltigVon.TabIndex = 3
        Me.dtpGueltigVon.TabStop = False
        '
        'dtxbWarengrpRabattVon
        '
        Me.dtxbWarengrpRabattVon.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtxbWarengrpRabattVon.DBValue = resources.GetObject("dtxbWarengrpRabattVon.DBValue")
        Me.dtxbWarengrpRabattVon.ErrorText = "Das eingegebene Datum ist ungültig !"
        Me.dtxbWarengrpRabattVon.Location = New System.Drawing.Point(2, 20)
        Me.dtxbWarengrpRabattVon.MaxLength = 10
        Me.dtxbWarengrpRabattVon.Name = "dtxbWarengrpRabattVon"
        Me.dtxbWarengrpRabattVon.NullText = ""
        Me.dtxbWarengrpRabattVon.Size = New System.Drawing.Size(121, 20)
        Me.dtxbWarengrpRabattVon.TabIndex = 3
        Me.ttGruppe.SetToolTip(Me.dtxbWarengrpRabattVon, "Ist der Warengruppen-Rabatt aktiv, so gilt er ab diesem Datum." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ist kein Datum b" & _
                "elegt, so gilt der Rabatt ab sofort.")
        Me.dtxbWarengrpRabattVon.Value = New Date(CType(0, Long))
        '
        'lblGueltigVon
        '
        Me.lblGueltigVon.AutoSize = True
        Me.lblGueltigVon.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGueltigVon.Location = New System.Drawing.Point(2, 2)
        Me.lblGueltigVon.Name = "lblGueltigVon"
        Me.lblGueltigVon.Size = New System.Drawing.Size(90, 13)
        Me.lblGueltigVon.TabIndex = 0
        Me.lblGueltigVon.Text = "Rabatt gültig v&on"
        '
        'dtpGueltigBis
        '
        Me.dtpGueltigBis.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtpGueltigBis.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpGueltigBis.Location = New System.Drawing.Point(127, 20)
        Me.dtpGueltigBis.Name = "dtpGueltigBis"
        Me.dtpGueltigBis.Size = New System.Drawing.Size(18, 20)
        Me.dtpGueltigBis.TabIndex = 4
        Me.dtpGueltigBis.TabStop = False
        '
        'dtxbWarengrpRabattBis
        '
        Me.dtxbWarengrpRabattBis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtxbWarengrpRabattBis.DBValue = resources.GetObject("dtxbWarengrpRabattBis.DBValue")
        Me.dtxbWarengrpRabattBis.ErrorText = "Das eingegebene Datum ist ungültig !!!"
        Me.dtxbWarengrpRabattBis.Location = New System.Drawing.Point(3, 20)
        Me.dtxbWarengrpRabattBis.MaxLength = 10
        Me.dtxbWarengrpRabattBis.Name = "dtxbWarengrpRabattBis"
        Me.dtxbWarengrpRabattBis.NullText = ""
        Me.dtxbWarengrpRabattBis.Size = New System.Drawing.Size(124, 20)
        Me.dtxbWarengrpRabattBis.TabIndex = 4
        Me.ttGruppe.SetToolTip(Me.dtxbWarengrpRabattBis, "Ist der Warengruppen-Rabatt aktiv, so gilt er bis zu diesem Datum." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ist kein Datum belegt," & _
                " so gilt der Rabatt in der Zukunft.")
        Me.dtxbWarengrpRabattBis.Value = New Date(CType(0, Long))
        '
        'lblGueltigBis
        '
        Me.lblGueltigBis.AutoSize = True
        Me.lblGueltigBis.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGueltigBis.Location = New System.Drawing.Point(4, 2)
        Me.lblGueltigBis.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.lblGueltigBis.Name = "lblGueltigBis"
        Me.lblGueltigBis.Size = New System.Drawing.Size(85, 13)
        Me.lblGueltigBis.TabIndex = 2
        Me.lblGueltigBis.Text = "Rabatt gültig b&is"
        '
        'lblWarenGruppe
        '
        Me.lblWarenGruppe.AutoSize = True
        Me.lblWarenGruppe.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWarenGruppe.Location = New System.Drawing.Point(3, 1)
        Me.lblWarenGruppe.Name = "lblWarenGruppe"
        Me.lblWarenGruppe.Size = New System.Drawing.Size(87, 14)
        Me.lblWarenGruppe.TabIndex = 29
        Me.lblWarenGruppe.Text = "Waren-Gruppe"
        '
        'chbWarengrpRabatt
        '
        Me.chbWarengrpRabatt.AutoSize = True
        Me.chbWarengrpRabatt.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chbWarengrpRabatt.Location = New System.Drawing.Point(3, 191)
        Me.chbWarengrpRabatt.Name = "chbWarengrpRabatt"
        Me.chbWarengrpRabatt.Size = New System.Drawing.Size(164, 17)
        Me.chbWarengrpRabatt.TabIndex = 9
        Me.chbWarengrpRabatt.Text = "Warengruppen-Rabatt aktiv?"
        Me.chbWarengrpRabatt.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.chbWarengrpRabatt.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ttGruppe.SetToolTip(Me.chbWarengrpRabatt, "Über diese Kennung wird der Rabatt aktiviert" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "oder deaktiviert.")
        Me.chbWarengrpRabatt.UseVisualStyleBackColor = True
        '
        'cbRabattVerfahren
        '
        Me.cbRabattVerfahren.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbRabattVerfahren.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cbRabattVerfahren.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbRabattVerfahren.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRabattVerfahren.DropDownWidth = 150
        Me.cbRabattVerfahren.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbRabattVerfahren.FormattingEnabled = True
        Me.cbRabattVerfahren.Location = New System.Drawing.Point(2, 153)
        Me.cbRabattVerfahren.Name = "cbRabattVerfahren"
        Me.cbRabattVerfahren.Size = New System.Drawing.Size(294, 22)
        Me.cbRabattVerfahren.TabIndex = 8
        Me.ttGruppe.SetToolTip(Me.cbRabattVerfahren, "Es gibt unterschiedliche verrechnungsarten")
        '
        'lblRabattVerfahren
        '
        Me.lblRabattVerfahren.AutoSize = True
        Me.lblRabattVerfahren.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRabattVerfahren.Location = New System.Drawing.Point(3, 136)
        Me.lblRabattVerfahren.Name = "lblRabattVerfahren"
        Me.lblRabattVerfahren.Size = New System.Drawing.Size(101, 14)
        Me.lblRabattVerfahren.TabIndex = 26
        Me.lblRabattVerfahren.Text = "Rabatt-Verfahren"
        '
        'txbWarenGruppe
        '
        Me.txbWarenGruppe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbWarenGruppe.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbWarenGruppe.Location = New System.Drawing.Point(2, 18)
        Me.txbWarenGruppe.MaxLength = 40
        Me.txbWarenGruppe.Name = "txbWarenGruppe"
        Me.txbWarenGruppe.Size = New System.Drawing.Size(295, 22)
        Me.txbWarenGruppe.TabIndex = 1
        Me.ttGruppe.SetToolTip(Me.txbWarenGruppe, "Die Waren-Gruppe ist max. 40-stellig")
        '
        'gbSteuerung
        '
        Me.gbSteuerung.Controls.Add(Me.nudSRF)
        Me.gbSteuerung.Controls.Add(Me.lblSRF)
        Me.gbSteuerung.Controls.Add(Me.chbSperre)
        Me.gbSteuerung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbSteuerung.Location = New System.Drawing.Point(3, 3)
        Me.gbSteuerung.Name = "gbSteuerung"
        Me.gbSteuerung.Size = New System.Drawing.Size(339, 288)
        Me.gbSteuerung.TabIndex = 0
        Me.gbSteuerung.TabStop = False
        Me.gbSteuerung.Text = "Steuerung"
        '
        'nudSRF
        '
        Me.nudSRF.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudSRF.Location = New System.Drawing.Point(3, 34)
        Me.nudSRF.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudSRF.Name = "nudSRF"
        Me.nudSRF.Size = New System.Drawing.Size(333, 20)
        Me.nudSRF.TabIndex = 1
        Me.ttGruppe.SetToolTip(Me.nudSRF, resources.GetString("nudSRF.ToolTip"))
        '
        'lblSRF
        '
        Me.lblSRF.AutoSize = True
        Me.lblSRF.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSRF.Location = New System.Drawing.Point(3, 17)
        Me.lblSRF.Name = "lblSRF"
        Me.lblSRF.Size = New System.Drawing.Size(131, 14)
        Me.lblSRF.TabIndex = 1
        Me.lblSRF.Text = "SRF in Waren-Gruppen"
        '
        'chbSperre
        '
        Me.chbSperre.AutoSize = True
        Me.chbSperre.Location = New System.Drawing.Point(6, 82)
        Me.chbSperre.Name = "chbSperre"
        Me.chbSperre.Size = New System.Drawing.Size(140, 17)
        Me.chbSperre.TabIndex = 11
        Me.chbSperre.Text = "Waren-Gruppe sperren?"
        Me.ttGruppe.SetToolTip(Me.chbSperre, "Anstatt Einträge zu löschen, können" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Sie diese besser sperren." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Vortei" & _
                "l: Kann jederzeit wieder aktiviert werden")
        Me.chbSperre.UseVisualStyleBackColor = True
        '
        'ttGruppe
        '
        Me.ttGruppe.AutoPopDelay = 5000
        Me.ttGruppe.InitialDelay = 300
        Me.ttGruppe.IsBalloon = True
        Me.ttGruppe.ReshowDelay = 10
        Me.ttGruppe.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ttGruppe.ToolTipTitle = "Waren-Gruppen"
        '
        'frmWarenGruppen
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
        Me.Name = "frmWarenGruppen"
        Me.Text = "frmWarenGruppe"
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
        Me.panRabatteinstellungen.ResumeLayout(False)
        Me.scRabattBasis__RabattArt.Panel1.ResumeLayout(False)
        Me.scRabattBasis__RabattArt.Panel1.PerformLayout()
        Me.scRabattBasis__RabattArt.Panel2.ResumeLayout(False)
        Me.scRabattBasis__RabattArt.Panel2.PerformLayout()
        CType(Me.scRabattBasis__RabattArt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scRabattBasis__RabattArt.ResumeLayout(False)
        Me.panDatum.ResumeLayout(False)
        Me.scGueltigVon__GueltigBis.Panel1.ResumeLayout(False)
        Me.scGueltigVon__GueltigBis.Panel1.PerformLayout()
        Me.scGueltigVon__GueltigBis.Panel2.ResumeLayout(False)
        Me.scGueltigVon__GueltigBis.Panel2.PerformLayout()
        CType(Me.scGueltigVon__GueltigBis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scGueltigVon__GueltigBis.ResumeLayout(False)
        Me.gbSteuerung.ResumeLayout(False)
        Me.gbSteuerung.PerformLayout()
        CType(Me.nudSRF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panKopf As System.Windows.Forms.Panel
    Friend WithEvents panFuss As System.Windows.Forms.Panel
    Friend WithEvents scDGV__Daten As System.Windows.Forms.SplitContainer
    Friend WithEvents scDaten__Steuerung As System.Windows.Forms.SplitContainer
    Friend WithEvents gbDaten As System.Windows.Forms.GroupBox
    Friend WithEvents panDaten As System.Windows.Forms.Panel
    Friend WithEvents dgvDatenAnzeige As System.Windows.Forms.DataGridView
    Friend WithEvents txbWarenGruppe As System.Windows.Forms.TextBox
    Friend WithEvents cbRabattVerfahren As System.Windows.Forms.ComboBox
    Friend WithEvents lblRabattVerfahren As System.Windows.Forms.Label
    Friend WithEvents chbWarengrpRabatt As System.Windows.Forms.CheckBox
    Friend WithEvents lblSRF As System.Windows.Forms.Label
    Friend WithEvents chbSperre As System.Windows.Forms.CheckBox
    Friend WithEvents lblWarenGruppe As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnInsert As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents ttGruppe As System.Windows.Forms.ToolTip
    Friend WithEvents panDatum As System.Windows.Forms.Panel
    Friend WithEvents scGueltigVon__GueltigBis As System.Windows.Forms.SplitContainer
    Friend WithEvents dtpGueltigVon As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtxbWarengrpRabattVon As ElroNix.DateTextbox
    Friend WithEvents lblGueltigVon As System.Windows.Forms.Label
    Friend WithEvents dtpGueltigBis As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtxbWarengrpRabattBis As ElroNix.DateTextbox
    Friend WithEvents lblGueltigBis As System.Windows.Forms.Label
    Friend WithEvents panRabatteinstellungen As System.Windows.Forms.Panel
    Friend WithEvents scRabattBasis__RabattArt As System.Windows.Forms.SplitContainer
    Friend WithEvents cbRabattBasis As System.Windows.Forms.ComboBox
    Friend WithEvents lblRabattBasis As System.Windows.Forms.Label
    Friend WithEvents cbRabattArt As System.Windows.Forms.ComboBox
    Friend WithEvents lbRabattArt As System.Windows.Forms.Label
    Friend WithEvents gbSteuerung As System.Windows.Forms.GroupBox
    Friend WithEvents nudSRF As System.Windows.Forms.NumericUpDown
End Class
