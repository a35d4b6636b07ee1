<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRTBTabs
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
        Me.gbTabs = New System.Windows.Forms.GroupBox()
        Me.nupTabStopp = New System.Windows.Forms.NumericUpDown()
        Me.lblEinheit = New System.Windows.Forms.Label()
        Me.btnDelAlle = New System.Windows.Forms.Button()
        Me.btnDel = New System.Windows.Forms.Button()
        Me.btnTabBelegen = New System.Windows.Forms.Button()
        Me.lbTabstopps = New System.Windows.Forms.ListBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.panFuss = New System.Windows.Forms.Panel()
        Me.panDaten = New System.Windows.Forms.Panel()
        Me.gbTabs.SuspendLayout()
        CType(Me.nupTabStopp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panFuss.SuspendLayout()
        Me.panDaten.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbTabs
        '
        Me.gbTabs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbTabs.Controls.Add(Me.nupTabStopp)
        Me.gbTabs.Controls.Add(Me.lblEinheit)
        Me.gbTabs.Controls.Add(Me.btnDelAlle)
        Me.gbTabs.Controls.Add(Me.btnDel)
        Me.gbTabs.Controls.Add(Me.btnTabBelegen)
        Me.gbTabs.Controls.Add(Me.lbTabstopps)
        Me.gbTabs.Location = New System.Drawing.Point(12, 12)
        Me.gbTabs.Name = "gbTabs"
        Me.gbTabs.Size = New System.Drawing.Size(286, 175)
        Me.gbTabs.TabIndex = 0
        Me.gbTabs.TabStop = False
        Me.gbTabs.Text = "Tabstopp-Positionen"
        '
        'nupTabStopp
        '
        Me.nupTabStopp.Location = New System.Drawing.Point(6, 39)
        Me.nupTabStopp.Maximum = New Decimal(New Integer() {210, 0, 0, 0})
        Me.nupTabStopp.Name = "nupTabStopp"
        Me.nupTabStopp.Size = New System.Drawing.Size(180, 20)
        Me.nupTabStopp.TabIndex = 0
        '
        'lblEinheit
        '
        Me.lblEinheit.AutoSize = True
        Me.lblEinheit.Location = New System.Drawing.Point(6, 21)
        Me.lblEinheit.Name = "lblEinheit"
        Me.lblEinheit.Size = New System.Drawing.Size(96, 13)
        Me.lblEinheit.TabIndex = 9
        Me.lblEinheit.Text = "&Position (Millimeter)"
        '
        'btnDelAlle
        '
        Me.btnDelAlle.Location = New System.Drawing.Point(192, 134)
        Me.btnDelAlle.Name = "btnDelAlle"
        Me.btnDelAlle.Size = New System.Drawing.Size(87, 25)
        Me.btnDelAlle.TabIndex = 4
        Me.btnDelAlle.Text = "&Alle löschen"
        Me.btnDelAlle.UseVisualStyleBackColor = True
        '
        'btnDel
        '
        Me.btnDel.Location = New System.Drawing.Point(192, 100)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(87, 25)
        Me.btnDel.TabIndex = 3
        Me.btnDel.Text = "&Löschen"
        Me.btnDel.UseVisualStyleBackColor = True
        '
        'btnTabBelegen
        '
        Me.btnTabBelegen.Location = New System.Drawing.Point(193, 66)
        Me.btnTabBelegen.Name = "btnTabBelegen"
        Me.btnTabBelegen.Size = New System.Drawing.Size(87, 25)
        Me.btnTabBelegen.TabIndex = 2
        Me.btnTabBelegen.Text = "&Tab belegen"
        Me.btnTabBelegen.UseVisualStyleBackColor = True
        '
        'lbTabstopps
        '
        Me.lbTabstopps.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTabstopps.ItemHeight = 15
        Me.lbTabstopps.Location = New System.Drawing.Point(6, 66)
        Me.lbTabstopps.Name = "lbTabstopps"
        Me.lbTabstopps.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbTabstopps.Size = New System.Drawing.Size(180, 94)
        Me.lbTabstopps.Sorted = True
        Me.lbTabstopps.TabIndex = 1
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(222, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(87, 25)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Location = New System.Drawing.Point(129, 3)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(87, 25)
        Me.btnAbbrechen.TabIndex = 5
        Me.btnAbbrechen.Text = "A&bbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'panFuss
        '
        Me.panFuss.BackColor = System.Drawing.Color.LightSteelBlue
        Me.panFuss.Controls.Add(Me.btnOK)
        Me.panFuss.Controls.Add(Me.btnAbbrechen)
        Me.panFuss.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panFuss.Location = New System.Drawing.Point(0, 196)
        Me.panFuss.Name = "panFuss"
        Me.panFuss.Size = New System.Drawing.Size(310, 31)
        Me.panFuss.TabIndex = 11
        '
        'panDaten
        '
        Me.panDaten.Controls.Add(Me.gbTabs)
        Me.panDaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panDaten.Location = New System.Drawing.Point(0, 0)
        Me.panDaten.Name = "panDaten"
        Me.panDaten.Size = New System.Drawing.Size(310, 196)
        Me.panDaten.TabIndex = 12
        '
        'frmRTBTabs
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(310, 227)
        Me.Controls.Add(Me.panDaten)
        Me.Controls.Add(Me.panFuss)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRTBTabs"
        Me.Text = "Tabstopps"
        Me.gbTabs.ResumeLayout(False)
        Me.gbTabs.PerformLayout()
        CType(Me.nupTabStopp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panFuss.ResumeLayout(False)
        Me.panDaten.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbTabs As System.Windows.Forms.GroupBox
    Friend WithEvents btnDelAlle As System.Windows.Forms.Button
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents btnTabBelegen As System.Windows.Forms.Button
    Friend WithEvents lbTabstopps As System.Windows.Forms.ListBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents lblEinheit As System.Windows.Forms.Label
    Friend WithEvents panFuss As System.Windows.Forms.Panel
    Friend WithEvents panDaten As System.Windows.Forms.Panel
    Friend WithEvents nupTabStopp As System.Windows.Forms.NumericUpDown
End Class
