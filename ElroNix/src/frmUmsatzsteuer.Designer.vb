<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUmsatzsteuer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUmsatzsteuer))
        Me.panKopf = New System.Windows.Forms.Panel()
        Me.panFuss = New System.Windows.Forms.Panel()
        Me.btnBearbeiten = New System.Windows.Forms.Button()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnInsert = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.scDGV__Daten = New System.Windows.Forms.SplitContainer()
        Me.dgvDatenAnzeige = New System.Windows.Forms.DataGridView()
        Me.scDaten__Steuerung = New System.Windows.Forms.SplitContainer()
        Me.gbDaten = New System.Windows.Forms.GroupBox()
        Me.panDaten = New System.Windows.Forms.Panel()
        Me.scDatum__VonBis = New System.Windows.Forms.SplitContainer()
        Me.lblUstDatumVon = New System.Windows.Forms.Label()
        Me.dtxbUstVon = New ElroNix.DateTextbox()
        Me.lblUstDatumBis = New System.Windows.Forms.Label()
        Me.dtxbUstBis = New ElroNix.DateTextbox()
        Me.lblUstArt = New System.Windows.Forms.Label()
        Me.nbUStSatz = New NumericBox.NumericBox()
        Me.lblUstSatz = New System.Windows.Forms.Label()
        Me.txbUstArt = New System.Windows.Forms.TextBox()
        Me.lblUstNr = New System.Windows.Forms.Label()
        Me.txbUStNr = New System.Windows.Forms.TextBox()
        Me.gbSteuerung = New System.Windows.Forms.GroupBox()
        Me.pan_Steuerung = New System.Windows.Forms.Panel()
        Me.chbSperre = New System.Windows.Forms.CheckBox()
        Me.lblSRF = New System.Windows.Forms.Label()
        Me.nudSRF = New System.Windows.Forms.NumericUpDown()
        Me.ttGruppe = New System.Windows.Forms.ToolTip(Me.components)
        Me.panFuss.SuspendLayout
        CType(Me.scDGV__Daten,System.ComponentModel.ISupportInitialize).BeginInit
        Me.scDGV__Daten.Panel1.SuspendLayout
        Me.scDGV__Daten.Panel2.SuspendLayout
        Me.scDGV__Daten.SuspendLayout
        CType(Me.dgvDatenAnzeige,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.scDaten__Steuerung,System.ComponentModel.ISupportInitialize).BeginInit
        Me.scDaten__Steuerung.Panel1.SuspendLayout
        Me.scDaten__Steuerung.Panel2.SuspendLayout
        Me.scDaten__Steuerung.SuspendLayout
        Me.gbDaten.SuspendLayout
        Me.panDaten.SuspendLayout
        CType(Me.scDatum__VonBis,System.ComponentModel.ISupportInitialize).BeginInit
        Me.scDatum__VonBis.Panel1.SuspendLayout
        Me.scDatum__VonBis.Panel2.SuspendLayout
        Me.scDatum__VonBis.SuspendLayout
        Me.gbSteuerung.SuspendLayout
        Me.pan_Steuerung.SuspendLayout
        CType(Me.nudSRF,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'panKopf
        '
        Me.panKopf.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.panKopf.Dock = System.Windows.Forms.DockStyle.Top
        Me.panKopf.Location = New System.Drawing.Point(0, 0)
        Me.panKopf.Name = "panKopf"
        Me.panKopf.Size = New System.Drawing.Size(662, 40)
        Me.panKopf.TabIndex = 0
        Me.panKopf.Visible = false
        '
        'panFuss
        '
        Me.panFuss.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.panFuss.Controls.Add(Me.btnBearbeiten)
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
        'btnBearbeiten
        '
        Me.btnBearbeiten.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.btnBearbeiten.Location = New System.Drawing.Point(161, 3)
        Me.btnBearbeiten.Name = "btnBearbeiten"
        Me.btnBearbeiten.Size = New System.Drawing.Size(76, 26)
        Me.btnBearbeiten.TabIndex = 7
        Me.btnBearbeiten.Text = "Bearbeiten"
        Me.ttGruppe.SetToolTip(Me.btnBearbeiten, "Aus Sicherheitsgründen werden alle Angaben" & Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10) & "zu den Umsatzsteuer deaktiviert" & Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10) & "Damit soll ein versehentliches Ändern der Angaben " & Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10) & "v"& _ 
                "orgebeugt werden!")
        Me.btnBearbeiten.UseVisualStyleBackColor = true
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Location = New System.Drawing.Point(502, 3)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(76, 26)
        Me.btnAbbrechen.TabIndex = 6
        Me.btnAbbrechen.Text = "Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = true
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Enabled = false
        Me.btnDelete.Location = New System.Drawing.Point(82, 3)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(76, 26)
        Me.btnDelete.TabIndex = 5
        Me.btnDelete.Text = "Löschen"
        Me.btnDelete.UseVisualStyleBackColor = true
        '
        'btnInsert
        '
        Me.btnInsert.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.btnInsert.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnInsert.Location = New System.Drawing.Point(3, 3)
        Me.btnInsert.Name = "btnInsert"
        Me.btnInsert.Size = New System.Drawing.Size(76, 26)
        Me.btnInsert.TabIndex = 4
        Me.btnInsert.Text = "Neu"
        Me.btnInsert.UseVisualStyleBackColor = true
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(582, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(76, 26)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = true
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
        Me.dgvDatenAnzeige.AllowUserToAddRows = false
        Me.dgvDatenAnzeige.AllowUserToDeleteRows = false
        Me.dgvDatenAnzeige.AllowUserToOrderColumns = true
        Me.dgvDatenAnzeige.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDatenAnzeige.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDatenAnzeige.Location = New System.Drawing.Point(0, 0)
        Me.dgvDatenAnzeige.MultiSelect = false
        Me.dgvDatenAnzeige.Name = "dgvDatenAnzeige"
        Me.dgvDatenAnzeige.ReadOnly = true
        Me.dgvDatenAnzeige.RowHeadersVisible = false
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
        Me.scDaten__Steuerung.TabStop = false
        '
        'gbDaten
        '
        Me.gbDaten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.gbDaten.Controls.Add(Me.panDaten)
        Me.gbDaten.Location = New System.Drawing.Point(3, 3)
        Me.gbDaten.Name = "gbDaten"
        Me.gbDaten.Size = New System.Drawing.Size(307, 288)
        Me.gbDaten.TabIndex = 0
        Me.gbDaten.TabStop = false
        Me.gbDaten.Text = "Steuersatz"
        '
        'panDaten
        '
        Me.panDaten.AutoScroll = true
        Me.panDaten.Controls.Add(Me.scDatum__VonBis)
        Me.panDaten.Controls.Add(Me.lblUstArt)
        Me.panDaten.Controls.Add(Me.nbUStSatz)
        Me.panDaten.Controls.Add(Me.lblUstSatz)
        Me.panDaten.Controls.Add(Me.txbUstArt)
        Me.panDaten.Controls.Add(Me.lblUstNr)
        Me.panDaten.Controls.Add(Me.txbUStNr)
        Me.panDaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panDaten.Location = New System.Drawing.Point(3, 16)
        Me.panDaten.Name = "panDaten"
        Me.panDaten.Size = New System.Drawing.Size(301, 269)
        Me.panDaten.TabIndex = 0
        '
        'scDatum__VonBis
        '
        Me.scDatum__VonBis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.scDatum__VonBis.Location = New System.Drawing.Point(0, 130)
        Me.scDatum__VonBis.Name = "scDatum__VonBis"
        '
        'scDatum__VonBis.Panel1
        '
        Me.scDatum__VonBis.Panel1.Controls.Add(Me.lblUstDatumVon)
        Me.scDatum__VonBis.Panel1.Controls.Add(Me.dtxbUstVon)
        '
        'scDatum__VonBis.Panel2
        '
        Me.scDatum__VonBis.Panel2.Controls.Add(Me.lblUstDatumBis)
        Me.scDatum__VonBis.Panel2.Controls.Add(Me.dtxbUstBis)
        Me.scDatum__VonBis.Size = New System.Drawing.Size(301, 42)
        Me.scDatum__VonBis.SplitterDistance = 146
        Me.scDatum__VonBis.TabIndex = 4
        Me.scDatum__VonBis.TabStop = false
        '
        'lblUstDatumVon
        '
        Me.lblUstDatumVon.AutoSize = true
        Me.lblUstDatumVon.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblUstDatumVon.Location = New System.Drawing.Point(4, 0)
        Me.lblUstDatumVon.Name = "lblUstDatumVon"
        Me.lblUstDatumVon.Size = New System.Drawing.Size(55, 14)
        Me.lblUstDatumVon.TabIndex = 35
        Me.lblUstDatumVon.Text = "Gültig ab"
        Me.ttGruppe.SetToolTip(Me.lblUstDatumVon, "Die Umsatzsteuer-Sätze werden in 4 große Gruppen eingeteilt:"& Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"ES   - Ermäßigter Satz (in Deutschland 7%)"& Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"NS  - Normal-Satz (in Deutschland 19%)"& Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10))
        '
        'dtxbUstVon
        '
        Me.dtxbUstVon.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.dtxbUstVon.DBValue = resources.GetObject("dtxbUstVon.DBValue")
        Me.dtxbUstVon.Enabled = false
        Me.dtxbUstVon.ErrorText = "Das eingegebene Datum ist ungültig !"
        Me.dtxbUstVon.Location = New System.Drawing.Point(3, 17)
        Me.dtxbUstVon.MaxLength = 10
        Me.dtxbUstVon.Name = "dtxbUstVon"
        Me.dtxbUstVon.NullText = "..."
        Me.dtxbUstVon.Size = New System.Drawing.Size(138, 20)
        Me.dtxbUstVon.TabIndex = 5
        Me.dtxbUstVon.Text = "..."
        Me.dtxbUstVon.Value = New Date(0L)
        '
        'lblUstDatumBis
        '
        Me.lblUstDatumBis.AutoSize = true
        Me.lblUstDatumBis.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblUstDatumBis.Location = New System.Drawing.Point(-1, 0)
        Me.lblUstDatumBis.Name = "lblUstDatumBis"
        Me.lblUstDatumBis.Size = New System.Drawing.Size(56, 14)
        Me.lblUstDatumBis.TabIndex = 36
        Me.lblUstDatumBis.Text = "Gültig bis"
        Me.ttGruppe.SetToolTip(Me.lblUstDatumBis, "Die Umsatzsteuer-Sätze werden in 4 große Gruppen eingeteilt:"& Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"ES   - Ermäßigter Satz (in Deutschland 7%)"& Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"NS  - Normal-Satz (in Deutschland 19%)"& Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10))
        '
        'dtxbUstBis
        '
        Me.dtxbUstBis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.dtxbUstBis.DBValue = resources.GetObject("dtxbUstBis.DBValue")
        Me.dtxbUstBis.Enabled = false
        Me.dtxbUstBis.ErrorText = "Das eingegebene Datum ist ungültig !"
        Me.dtxbUstBis.Location = New System.Drawing.Point(2, 17)
        Me.dtxbUstBis.MaxLength = 10
        Me.dtxbUstBis.Name = "dtxbUstBis"
        Me.dtxbUstBis.NullText = "..."
        Me.dtxbUstBis.Size = New System.Drawing.Size(146, 20)
        Me.dtxbUstBis.TabIndex = 6
        Me.dtxbUstBis.Text = "..."
        Me.dtxbUstBis.Value = New Date(0L)
        '
        'lblUstArt
        '
        Me.lblUstArt.AutoSize = true
        Me.lblUstArt.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblUstArt.Location = New System.Drawing.Point(7, 85)
        Me.lblUstArt.Name = "lblUstArt"
        Me.lblUstArt.Size = New System.Drawing.Size(52, 14)
        Me.lblUstArt.TabIndex = 34
        Me.lblUstArt.Text = "USt.-Art"
        Me.ttGruppe.SetToolTip(Me.lblUstArt, "Die Umsatzsteuer-Sätze werden in 4 große Gruppen eingeteilt:"& Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"ES   - Ermäßigter Satz (in Deutschland 7%)"& Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"NS  - Normal-Satz (in Deutschland 19%)"& Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10))
        '
        'nbUStSatz
        '
        Me.nbUStSatz.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.nbUStSatz.CalculateExact = false
        Me.nbUStSatz.Decimale = 2
        Me.nbUStSatz.Enabled = false
        Me.nbUStSatz.ErrorColor = System.Drawing.Color.Empty
        Me.nbUStSatz.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbUStSatz.ErrorMsg = "Eingabe fehlerhaft"
        Me.nbUStSatz.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbUStSatz.ErrorMsgTitle = "NumericBox"
        Me.nbUStSatz.ErrorNegativMsg = Nothing
        Me.nbUStSatz.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.nbUStSatz.Location = New System.Drawing.Point(3, 61)
        Me.nbUStSatz.MaximumValue = 0R
        Me.nbUStSatz.MinimumValue = 0R
        Me.nbUStSatz.Name = "nbUStSatz"
        Me.nbUStSatz.NegativColor = System.Drawing.Color.Empty
        Me.nbUStSatz.NegativValue = false
        Me.nbUStSatz.NumValue = 2R
        Me.nbUStSatz.Size = New System.Drawing.Size(294, 21)
        Me.nbUStSatz.TabIndex = 2
        Me.nbUStSatz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nbUStSatz.ToolTip = Nothing
        '
        'lblUstSatz
        '
        Me.lblUstSatz.AutoSize = true
        Me.lblUstSatz.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblUstSatz.Location = New System.Drawing.Point(7, 44)
        Me.lblUstSatz.Name = "lblUstSatz"
        Me.lblUstSatz.Size = New System.Drawing.Size(87, 14)
        Me.lblUstSatz.TabIndex = 32
        Me.lblUstSatz.Text = "USt.-Satz in %"
        '
        'txbUstArt
        '
        Me.txbUstArt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.txbUstArt.Enabled = false
        Me.txbUstArt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txbUstArt.Location = New System.Drawing.Point(3, 102)
        Me.txbUstArt.MaxLength = 3
        Me.txbUstArt.Name = "txbUstArt"
        Me.txbUstArt.Size = New System.Drawing.Size(294, 22)
        Me.txbUstArt.TabIndex = 3
        Me.ttGruppe.SetToolTip(Me.txbUstArt, "Der Umsatzsteuer-Satz teilt sich in 2 Gruppen:"& Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"ES  - Ermäßigter Satz in Höhe von 7 %"& Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"NS - Normalsatz in Höhe von 19 %")
        '
        'lblUstNr
        '
        Me.lblUstNr.AutoSize = true
        Me.lblUstNr.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblUstNr.Location = New System.Drawing.Point(3, 1)
        Me.lblUstNr.Name = "lblUstNr"
        Me.lblUstNr.Size = New System.Drawing.Size(49, 14)
        Me.lblUstNr.TabIndex = 29
        Me.lblUstNr.Text = "Ust.-Nr."
        '
        'txbUStNr
        '
        Me.txbUStNr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.txbUStNr.Enabled = false
        Me.txbUStNr.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txbUStNr.Location = New System.Drawing.Point(3, 18)
        Me.txbUStNr.MaxLength = 3
        Me.txbUStNr.Name = "txbUStNr"
        Me.txbUStNr.Size = New System.Drawing.Size(294, 22)
        Me.txbUStNr.TabIndex = 1
        Me.ttGruppe.SetToolTip(Me.txbUStNr, resources.GetString("txbUStNr.ToolTip"))
        '
        'gbSteuerung
        '
        Me.gbSteuerung.Controls.Add(Me.pan_Steuerung)
        Me.gbSteuerung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbSteuerung.Location = New System.Drawing.Point(3, 3)
        Me.gbSteuerung.Name = "gbSteuerung"
        Me.gbSteuerung.Size = New System.Drawing.Size(339, 288)
        Me.gbSteuerung.TabIndex = 0
        Me.gbSteuerung.TabStop = false
        Me.gbSteuerung.Text = "Steuerung"
        '
        'pan_Steuerung
        '
        Me.pan_Steuerung.AutoScroll = true
        Me.pan_Steuerung.Controls.Add(Me.chbSperre)
        Me.pan_Steuerung.Controls.Add(Me.lblSRF)
        Me.pan_Steuerung.Controls.Add(Me.nudSRF)
        Me.pan_Steuerung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan_Steuerung.Location = New System.Drawing.Point(3, 16)
        Me.pan_Steuerung.Name = "pan_Steuerung"
        Me.pan_Steuerung.Size = New System.Drawing.Size(333, 269)
        Me.pan_Steuerung.TabIndex = 0
        '
        'chbSperre
        '
        Me.chbSperre.AutoSize = true
        Me.chbSperre.Enabled = false
        Me.chbSperre.Location = New System.Drawing.Point(6, 52)
        Me.chbSperre.Name = "chbSperre"
        Me.chbSperre.Size = New System.Drawing.Size(69, 17)
        Me.chbSperre.TabIndex = 2
        Me.chbSperre.Text = "Sperren?"
        Me.ttGruppe.SetToolTip(Me.chbSperre, "Da keine Umsatzsteuersätze gelöscht werden können,"& Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"werden diese geperrt."& Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Damit sind sie im System nicht mehr verwendbar!")
        Me.chbSperre.UseVisualStyleBackColor = true
        '
        'lblSRF
        '
        Me.lblSRF.AutoSize = true
        Me.lblSRF.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblSRF.Location = New System.Drawing.Point(3, 1)
        Me.lblSRF.Name = "lblSRF"
        Me.lblSRF.Size = New System.Drawing.Size(96, 14)
        Me.lblSRF.TabIndex = 1
        Me.lblSRF.Text = "SRF USt.-Sätzen"
        '
        'nudSRF
        '
        Me.nudSRF.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.nudSRF.Enabled = false
        Me.nudSRF.Location = New System.Drawing.Point(2, 18)
        Me.nudSRF.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudSRF.Name = "nudSRF"
        Me.nudSRF.Size = New System.Drawing.Size(327, 20)
        Me.nudSRF.TabIndex = 1
        Me.ttGruppe.SetToolTip(Me.nudSRF, resources.GetString("nudSRF.ToolTip"))
        '
        'ttGruppe
        '
        Me.ttGruppe.AutoPopDelay = 9000
        Me.ttGruppe.InitialDelay = 300
        Me.ttGruppe.IsBalloon = true
        Me.ttGruppe.ReshowDelay = 10
        Me.ttGruppe.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ttGruppe.ToolTipTitle = "Umsatzsteuer"
        '
        'frmUmsatzsteuer
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(662, 589)
        Me.Controls.Add(Me.scDGV__Daten)
        Me.Controls.Add(Me.panFuss)
        Me.Controls.Add(Me.panKopf)
        Me.HelpButton = true
        Me.MinimizeBox = false
        Me.Name = "frmUmsatzsteuer"
        Me.Text = "frmUmsatzsteuer"
        Me.panFuss.ResumeLayout(false)
        Me.scDGV__Daten.Panel1.ResumeLayout(false)
        Me.scDGV__Daten.Panel2.ResumeLayout(false)
        CType(Me.scDGV__Daten,System.ComponentModel.ISupportInitialize).EndInit
        Me.scDGV__Daten.ResumeLayout(false)
        CType(Me.dgvDatenAnzeige,System.ComponentModel.ISupportInitialize).EndInit
        Me.scDaten__Steuerung.Panel1.ResumeLayout(false)
        Me.scDaten__Steuerung.Panel2.ResumeLayout(false)
        CType(Me.scDaten__Steuerung,System.ComponentModel.ISupportInitialize).EndInit
        Me.scDaten__Steuerung.ResumeLayout(false)
        Me.gbDaten.ResumeLayout(false)
        Me.panDaten.ResumeLayout(false)
        Me.panDaten.PerformLayout
        Me.scDatum__VonBis.Panel1.ResumeLayout(false)
        Me.scDatum__VonBis.Panel1.PerformLayout
        Me.scDatum__VonBis.Panel2.ResumeLayout(false)
        Me.scDatum__VonBis.Panel2.PerformLayout
        CType(Me.scDatum__VonBis,System.ComponentModel.ISupportInitialize).EndInit
        Me.scDatum__VonBis.ResumeLayout(false)
        Me.gbSteuerung.ResumeLayout(false)
        Me.pan_Steuerung.ResumeLayout(false)
        Me.pan_Steuerung.PerformLayout
        CType(Me.nudSRF,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub

    Friend WithEvents panKopf As Panel
    Friend WithEvents panFuss As Panel
    Friend WithEvents scDGV__Daten As SplitContainer
    Friend WithEvents scDaten__Steuerung As SplitContainer
    Friend WithEvents gbDaten As GroupBox
    Friend WithEvents gbSteuerung As GroupBox
    Friend WithEvents panDaten As Panel
    Friend WithEvents pan_Steuerung As Panel
    Friend WithEvents dgvDatenAnzeige As DataGridView
    Friend WithEvents txbUStNr As TextBox
    Friend WithEvents nudSRF As NumericUpDown
    Friend WithEvents lblSRF As Label
    Friend WithEvents lblUstNr As Label
    Friend WithEvents btnDelete As Button
    Friend WithEvents btnInsert As Button
    Friend WithEvents btnOK As Button
    Friend WithEvents btnAbbrechen As Button
    Friend WithEvents ttGruppe As ToolTip
    Friend WithEvents chbSperre As CheckBox
    Friend WithEvents lblUstSatz As Label
    Friend WithEvents txbUstArt As TextBox
    Friend WithEvents nbUStSatz As NumericBox.NumericBox
    Friend WithEvents lblUstArt As Label
    Friend WithEvents scDatum__VonBis As SplitContainer
    Friend WithEvents lblUstDatumVon As Label
    Friend WithEvents dtxbUstVon As DateTextbox
    Friend WithEvents lblUstDatumBis As Label
    Friend WithEvents dtxbUstBis As DateTextbox
    Friend WithEvents btnBearbeiten As Button
End Class
