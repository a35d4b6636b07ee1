<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdressGruppen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdressGruppen))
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
        Me.lblBriefanrede = New System.Windows.Forms.Label()
        Me.lblBriefanredeKBZ = New System.Windows.Forms.Label()
        Me.txbAdressGruppenKBZ = New System.Windows.Forms.TextBox()
        Me.txbAdressGruppe = New System.Windows.Forms.TextBox()
        Me.gbSteuerung = New System.Windows.Forms.GroupBox()
        Me.pan_Steuerung = New System.Windows.Forms.Panel()
        Me.chbSperre = New System.Windows.Forms.CheckBox()
        Me.lblSRF = New System.Windows.Forms.Label()
        Me.nudSRF = New System.Windows.Forms.NumericUpDown()
        Me.ttGruppe = New System.Windows.Forms.ToolTip(Me.components)
        Me.chbLieferantenSperre = New System.Windows.Forms.CheckBox()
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
        Me.gbDaten.Text = "Adressen-Gruppe"
        '
        'panDaten
        '
        Me.panDaten.AutoScroll = True
        Me.panDaten.Controls.Add(Me.lblBriefanrede)
        Me.panDaten.Controls.Add(Me.lblBriefanredeKBZ)
        Me.panDaten.Controls.Add(Me.txbAdressGruppenKBZ)
        Me.panDaten.Controls.Add(Me.txbAdressGruppe)
        Me.panDaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panDaten.Location = New System.Drawing.Point(3, 16)
        Me.panDaten.Name = "panDaten"
        Me.panDaten.Size = New System.Drawing.Size(301, 269)
        Me.panDaten.TabIndex = 0
        '
        'lblBriefanrede
        '
        Me.lblBriefanrede.AutoSize = True
        Me.lblBriefanrede.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBriefanrede.Location = New System.Drawing.Point(3, 47)
        Me.lblBriefanrede.Name = "lblBriefanrede"
        Me.lblBriefanrede.Size = New System.Drawing.Size(101, 14)
        Me.lblBriefanrede.TabIndex = 30
        Me.lblBriefanrede.Text = "Adressen-Gruppe"
        '
        'lblBriefanredeKBZ
        '
        Me.lblBriefanredeKBZ.AutoSize = True
        Me.lblBriefanredeKBZ.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBriefanredeKBZ.Location = New System.Drawing.Point(3, 1)
        Me.lblBriefanredeKBZ.Name = "lblBriefanredeKBZ"
        Me.lblBriefanredeKBZ.Size = New System.Drawing.Size(197, 14)
        Me.lblBriefanredeKBZ.TabIndex = 29
        Me.lblBriefanredeKBZ.Text = "Kurzbezeichnung Adressen-Gruppe"
        '
        'txbAdressGruppenKBZ
        '
        Me.txbAdressGruppenKBZ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbAdressGruppenKBZ.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbAdressGruppenKBZ.Location = New System.Drawing.Point(2, 18)
        Me.txbAdressGruppenKBZ.MaxLength = 3
        Me.txbAdressGruppenKBZ.Name = "txbAdressGruppenKBZ"
        Me.txbAdressGruppenKBZ.Size = New System.Drawing.Size(295, 22)
        Me.txbAdressGruppenKBZ.TabIndex = 1
        Me.ttGruppe.SetToolTip(Me.txbAdressGruppenKBZ, "Die Kurzbezeichnung für die" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Adressen-Gruppe ist max. 3-stellig" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "und kann nur einmalig vergeben werden!")
        '
        'txbAdressGruppe
        '
        Me.txbAdressGruppe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbAdressGruppe.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbAdressGruppe.Location = New System.Drawing.Point(2, 63)
        Me.txbAdressGruppe.MaxLength = 60
        Me.txbAdressGruppe.Name = "txbAdressGruppe"
        Me.txbAdressGruppe.Size = New System.Drawing.Size(294, 22)
        Me.txbAdressGruppe.TabIndex = 2
        Me.ttGruppe.SetToolTip(Me.txbAdressGruppe, "Die Adressen-Gruppe ist max. 50-stellig" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Sie darf nur einmalig vergeben werden" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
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
        Me.pan_Steuerung.Controls.Add(Me.chbLieferantenSperre)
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
        Me.chbSperre.AutoSize = True
        Me.chbSperre.Location = New System.Drawing.Point(6, 48)
        Me.chbSperre.Name = "chbSperre"
        Me.chbSperre.Size = New System.Drawing.Size(116, 17)
        Me.chbSperre.TabIndex = 5
        Me.chbSperre.Text = "Sperren allgemein?"
        Me.ttGruppe.SetToolTip(Me.chbSperre, "Anstatt Einträge zu löschen, können" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Sie diese besser sperren." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Vorteil: Kann jederzeit" & _
                                             " wieder aktiviert werden" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.chbSperre.UseVisualStyleBackColor = True
        '
        'lblSRF
        '
        Me.lblSRF.AutoSize = True
        Me.lblSRF.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSRF.Location = New System.Drawing.Point(3, 1)
        Me.lblSRF.Name = "lblSRF"
        Me.lblSRF.Size = New System.Drawing.Size(145, 14)
        Me.lblSRF.TabIndex = 1
        Me.lblSRF.Text = "SRF in Adressen-Gruppen"
        '
        'nudSRF
        '
        Me.nudSRF.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudSRF.Location = New System.Drawing.Point(2, 18)
        Me.nudSRF.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudSRF.Name = "nudSRF"
        Me.nudSRF.Size = New System.Drawing.Size(327, 20)
        Me.nudSRF.TabIndex = 1
        Me.ttGruppe.SetToolTip(Me.nudSRF, resources.GetString("nudSRF.ToolTip"))
        '
        'ttGruppe
        '
        Me.ttGruppe.AutoPopDelay = 5000
        Me.ttGruppe.InitialDelay = 300
        Me.ttGruppe.IsBalloon = True
        Me.ttGruppe.ReshowDelay = 10
        Me.ttGruppe.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ttGruppe.ToolTipTitle = "Adress-Gruppen"
        '
        'chbLieferantenSperre
        '
        Me.chbLieferantenSperre.AutoSize = True
        Me.chbLieferantenSperre.Location = New System.Drawing.Point(6, 71)
        Me.chbLieferantenSperre.Name = "chbLieferantenSperre"
        Me.chbLieferantenSperre.Size = New System.Drawing.Size(171, 17)
        Me.chbLieferantenSperre.TabIndex = 6
        Me.chbLieferantenSperre.Text = "Sperre bei Lieferanten-Adresse"
        Me.ttGruppe.SetToolTip(Me.chbLieferantenSperre, "Die Adressen-Gruppen sind nur von Relevanz" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "bei den Adressen (Kunden) und den Lieferanten." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "So" & _
                                             "ll die Gruppe bei den Lieferanten ausgeblendet werden," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "dann muss sie gesperrt werden." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.chbLieferantenSperre.UseVisualStyleBackColor = True
        '
        'frmAdressGruppen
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
        Me.Name = "frmAdressGruppen"
        Me.Text = "frmAdressGruppe"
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
        CType(Me.nudSRF, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents txbAdressGruppenKBZ As System.Windows.Forms.TextBox
    Friend WithEvents txbAdressGruppe As System.Windows.Forms.TextBox
    Friend WithEvents nudSRF As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSRF As System.Windows.Forms.Label
    Friend WithEvents lblBriefanrede As System.Windows.Forms.Label
    Friend WithEvents lblBriefanredeKBZ As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnInsert As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents ttGruppe As System.Windows.Forms.ToolTip
    Friend WithEvents chbSperre As System.Windows.Forms.CheckBox
    Friend WithEvents chbLieferantenSperre As System.Windows.Forms.CheckBox
End Class
