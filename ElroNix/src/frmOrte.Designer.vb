<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOrte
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOrte))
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
        Me.lblOrt = New System.Windows.Forms.Label()
        Me.lblPostleitzahl = New System.Windows.Forms.Label()
        Me.chbPostfach = New System.Windows.Forms.CheckBox()
        Me.cbLand = New System.Windows.Forms.ComboBox()
        Me.lblLand = New System.Windows.Forms.Label()
        Me.txbPostleitzahl = New System.Windows.Forms.TextBox()
        Me.txbOrt = New System.Windows.Forms.TextBox()
        Me.gbSteuerung = New System.Windows.Forms.GroupBox()
        Me.pan_Steuerung = New System.Windows.Forms.Panel()
        Me.nudSRFOrt = New System.Windows.Forms.NumericUpDown()
        Me.nudSRFPlz = New System.Windows.Forms.NumericUpDown()
        Me.chbSperre = New System.Windows.Forms.CheckBox()
        Me.lblSRF_Orte = New System.Windows.Forms.Label()
        Me.lblSRF_Postleitzahl = New System.Windows.Forms.Label()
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
        Me.gbSteuerung.SuspendLayout()
        Me.pan_Steuerung.SuspendLayout()
        CType(Me.nudSRFOrt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSRFPlz, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.gbDaten.Text = "Ort"
        '
        'panDaten
        '
        Me.panDaten.AutoScroll = True
        Me.panDaten.Controls.Add(Me.lblOrt)
        Me.panDaten.Controls.Add(Me.lblPostleitzahl)
        Me.panDaten.Controls.Add(Me.chbPostfach)
        Me.panDaten.Controls.Add(Me.cbLand)
        Me.panDaten.Controls.Add(Me.lblLand)
        Me.panDaten.Controls.Add(Me.txbPostleitzahl)
        Me.panDaten.Controls.Add(Me.txbOrt)
        Me.panDaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panDaten.Location = New System.Drawing.Point(3, 16)
        Me.panDaten.Name = "panDaten"
        Me.panDaten.Size = New System.Drawing.Size(301, 269)
        Me.panDaten.TabIndex = 0
        '
        'lblOrt
        '
        Me.lblOrt.AutoSize = True
        Me.lblOrt.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrt.Location = New System.Drawing.Point(3, 47)
        Me.lblOrt.Name = "lblOrt"
        Me.lblOrt.Size = New System.Drawing.Size(25, 14)
        Me.lblOrt.TabIndex = 30
        Me.lblOrt.Text = "Ort"
        '
        'lblPostleitzahl
        '
        Me.lblPostleitzahl.AutoSize = True
        Me.lblPostleitzahl.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPostleitzahl.Location = New System.Drawing.Point(3, 1)
        Me.lblPostleitzahl.Name = "lblPostleitzahl"
        Me.lblPostleitzahl.Size = New System.Drawing.Size(67, 14)
        Me.lblPostleitzahl.TabIndex = 29
        Me.lblPostleitzahl.Text = "Postleitzahl"
        '
        'chbPostfach
        '
        Me.chbPostfach.AutoSize = True
        Me.chbPostfach.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chbPostfach.Location = New System.Drawing.Point(3, 158)
        Me.chbPostfach.Name = "chbPostfach"
        Me.chbPostfach.Size = New System.Drawing.Size(166, 17)
        Me.chbPostfach.TabIndex = 4
        Me.chbPostfach.Text = "Ist es eine Postfach-Adresse?"
        Me.chbPostfach.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.chbPostfach.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ttGruppe.SetToolTip(Me.chbPostfach, "Es wird unterschieden nach der" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Post- und der Postfac" &
        "h-Adresse")
        Me.chbPostfach.UseVisualStyleBackColor = True
        '
        'cbLand
        '
        Me.cbLand.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbLand.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cbLand.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbLand.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbLand.DropDownWidth = 150
        Me.cbLand.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbLand.FormattingEnabled = True
        Me.cbLand.Location = New System.Drawing.Point(2, 109)
        Me.cbLand.Name = "cbLand"
        Me.cbLand.Size = New System.Drawing.Size(294, 22)
        Me.cbLand.TabIndex = 3
        '
        'lblLand
        '
        Me.lblLand.AutoSize = True
        Me.lblLand.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLand.Location = New System.Drawing.Point(3, 92)
        Me.lblLand.Name = "lblLand"
        Me.lblLand.Size = New System.Drawing.Size(33, 14)
        Me.lblLand.TabIndex = 26
        Me.lblLand.Text = "Land"
        '
        'txbPostleitzahl
        '
        Me.txbPostleitzahl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbPostleitzahl.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbPostleitzahl.Location = New System.Drawing.Point(2, 18)
        Me.txbPostleitzahl.MaxLength = 10
        Me.txbPostleitzahl.Name = "txbPostleitzahl"
        Me.txbPostleitzahl.Size = New System.Drawing.Size(295, 22)
        Me.txbPostleitzahl.TabIndex = 1
        Me.ttGruppe.SetToolTip(Me.txbPostleitzahl, "Die Postleitzahl (auch für Postfächer) ist" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in " &
        "Deutschland immer numerisch und 5-stellig")
        '
        'txbOrt
        '
        Me.txbOrt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbOrt.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbOrt.Location = New System.Drawing.Point(2, 63)
        Me.txbOrt.MaxLength = 50
        Me.txbOrt.Name = "txbOrt"
        Me.txbOrt.Size = New System.Drawing.Size(294, 22)
        Me.txbOrt.TabIndex = 2
        '
        'gbSteuerung
        '
        Me.gbSteuerung.Controls.Add(Me.pan_Steuerung)
        Me.gbSteuerung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbSteuerung.Location = New System.Drawing.Point(3, 3)
        Me.gbSteuerung.Name = "gbSteuerung"
        Me.gbSteuerung.Size = New System.Drawing.Size(339, 288)
        Me.gbSteuerung.TabIndex = 0
        Me.gbSteuerung.TabStop = False
        Me.gbSteuerung.Text = "Steuerung"
        '
        'pan_Steuerung
        '
        Me.pan_Steuerung.AutoScroll = True
        Me.pan_Steuerung.Controls.Add(Me.nudSRFOrt)
        Me.pan_Steuerung.Controls.Add(Me.nudSRFPlz)
        Me.pan_Steuerung.Controls.Add(Me.chbSperre)
        Me.pan_Steuerung.Controls.Add(Me.lblSRF_Orte)
        Me.pan_Steuerung.Controls.Add(Me.lblSRF_Postleitzahl)
        Me.pan_Steuerung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pan_Steuerung.Location = New System.Drawing.Point(3, 16)
        Me.pan_Steuerung.Name = "pan_Steuerung"
        Me.pan_Steuerung.Size = New System.Drawing.Size(333, 269)
        Me.pan_Steuerung.TabIndex = 0
        '
        'nudSRFOrt
        '
        Me.nudSRFOrt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudSRFOrt.Location = New System.Drawing.Point(3, 63)
        Me.nudSRFOrt.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudSRFOrt.Name = "nudSRFOrt"
        Me.nudSRFOrt.Size = New System.Drawing.Size(327, 20)
        Me.nudSRFOrt.TabIndex = 2
        Me.ttGruppe.SetToolTip(Me.nudSRFOrt, resources.GetString("nudSRFOrt.ToolTip"))
        '
        'nudSRFPlz
        '
        Me.nudSRFPlz.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudSRFPlz.Location = New System.Drawing.Point(3, 18)
        Me.nudSRFPlz.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudSRFPlz.Name = "nudSRFPlz"
        Me.nudSRFPlz.Size = New System.Drawing.Size(327, 20)
        Me.nudSRFPlz.TabIndex = 1
        Me.ttGruppe.SetToolTip(Me.nudSRFPlz, resources.GetString("nudSRFPlz.ToolTip"))
        '
        'chbSperre
        '
        Me.chbSperre.AutoSize = True
        Me.chbSperre.Location = New System.Drawing.Point(3, 158)
        Me.chbSperre.Name = "chbSperre"
        Me.chbSperre.Size = New System.Drawing.Size(84, 17)
        Me.chbSperre.TabIndex = 3
        Me.chbSperre.Text = "Ort sperren?"
        Me.ttGruppe.SetToolTip(Me.chbSperre, "Anstatt Einträge zu löschen, können" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Sie diese besser sperren." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "V" &
        "orteil: Kann jederzeit wieder aktiviert werden")
        Me.chbSperre.UseVisualStyleBackColor = True
        '
        'lblSRF_Orte
        '
        Me.lblSRF_Orte.AutoSize = True
        Me.lblSRF_Orte.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSRF_Orte.Location = New System.Drawing.Point(3, 47)
        Me.lblSRF_Orte.Name = "lblSRF_Orte"
        Me.lblSRF_Orte.Size = New System.Drawing.Size(69, 14)
        Me.lblSRF_Orte.TabIndex = 3
        Me.lblSRF_Orte.Text = "SRF in Orte"
        '
        'lblSRF_Postleitzahl
        '
        Me.lblSRF_Postleitzahl.AutoSize = True
        Me.lblSRF_Postleitzahl.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSRF_Postleitzahl.Location = New System.Drawing.Point(3, 1)
        Me.lblSRF_Postleitzahl.Name = "lblSRF_Postleitzahl"
        Me.lblSRF_Postleitzahl.Size = New System.Drawing.Size(118, 14)
        Me.lblSRF_Postleitzahl.TabIndex = 1
        Me.lblSRF_Postleitzahl.Text = "SRF in Postleitzahlen"
        '
        'ttGruppe
        '
        Me.ttGruppe.AutoPopDelay = 5000
        Me.ttGruppe.InitialDelay = 300
        Me.ttGruppe.IsBalloon = True
        Me.ttGruppe.ReshowDelay = 10
        Me.ttGruppe.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ttGruppe.ToolTipTitle = "Ort und Land"
        '
        'frmOrte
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
        Me.Name = "frmOrte"
        Me.Text = "frmOrte"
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
        Me.gbSteuerung.ResumeLayout(False)
        Me.pan_Steuerung.ResumeLayout(False)
        Me.pan_Steuerung.PerformLayout()
        CType(Me.nudSRFOrt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSRFPlz, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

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
    Friend WithEvents txbPostleitzahl As TextBox
    Friend WithEvents txbOrt As TextBox
    Friend WithEvents cbLand As ComboBox
    Friend WithEvents lblLand As Label
    Friend WithEvents chbPostfach As CheckBox
    Friend WithEvents lblSRF_Postleitzahl As Label
    Friend WithEvents chbSperre As CheckBox
    Friend WithEvents lblSRF_Orte As Label
    Friend WithEvents lblOrt As Label
    Friend WithEvents lblPostleitzahl As Label
    Friend WithEvents btnDelete As Button
    Friend WithEvents btnInsert As Button
    Friend WithEvents btnOK As Button
    Friend WithEvents btnAbbrechen As Button
    Friend WithEvents ttGruppe As ToolTip
    Friend WithEvents nudSRFOrt As NumericUpDown
    Friend WithEvents nudSRFPlz As NumericUpDown
End Class
