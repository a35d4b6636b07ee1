<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRTBSuchen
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
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.panFuss = New System.Windows.Forms.Panel()
        Me.panDaten = New System.Windows.Forms.Panel()
        Me.chkGrossKlein = New System.Windows.Forms.CheckBox()
        Me.btnWeitersuchen = New System.Windows.Forms.Button()
        Me.btnSuchen = New System.Windows.Forms.Button()
        Me.lblSuchtext = New System.Windows.Forms.Label()
        Me.txbSuchtext = New System.Windows.Forms.TextBox()
        Me.panFuss.SuspendLayout()
        Me.panDaten.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAbbrechen.Location = New System.Drawing.Point(282, 3)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(96, 25)
        Me.btnAbbrechen.TabIndex = 0
        Me.btnAbbrechen.Text = "A&bbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'panFuss
        '
        Me.panFuss.BackColor = System.Drawing.Color.LightSteelBlue
        Me.panFuss.Controls.Add(Me.btnAbbrechen)
        Me.panFuss.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panFuss.Location = New System.Drawing.Point(0, 139)
        Me.panFuss.Name = "panFuss"
        Me.panFuss.Size = New System.Drawing.Size(389, 31)
        Me.panFuss.TabIndex = 6
        '
        'panDaten
        '
        Me.panDaten.Controls.Add(Me.chkGrossKlein)
        Me.panDaten.Controls.Add(Me.btnWeitersuchen)
        Me.panDaten.Controls.Add(Me.btnSuchen)
        Me.panDaten.Controls.Add(Me.lblSuchtext)
        Me.panDaten.Controls.Add(Me.txbSuchtext)
        Me.panDaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panDaten.Location = New System.Drawing.Point(0, 0)
        Me.panDaten.Name = "panDaten"
        Me.panDaten.Size = New System.Drawing.Size(389, 139)
        Me.panDaten.TabIndex = 7
        '
        'chkGrossKlein
        '
        Me.chkGrossKlein.AutoSize = True
        Me.chkGrossKlein.Location = New System.Drawing.Point(12, 78)
        Me.chkGrossKlein.Name = "chkGrossKlein"
        Me.chkGrossKlein.Size = New System.Drawing.Size(216, 17)
        Me.chkGrossKlein.TabIndex = 1
        Me.chkGrossKlein.Text = "&Groß- / Kleinschreibung berücksichtigen"
        Me.chkGrossKlein.UseVisualStyleBackColor = True
        '
        'btnWeitersuchen
        '
        Me.btnWeitersuchen.Enabled = False
        Me.btnWeitersuchen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWeitersuchen.Location = New System.Drawing.Point(282, 78)
        Me.btnWeitersuchen.Name = "btnWeitersuchen"
        Me.btnWeitersuchen.Size = New System.Drawing.Size(96, 25)
        Me.btnWeitersuchen.TabIndex = 3
        Me.btnWeitersuchen.Text = "&Weitersuchen"
        Me.btnWeitersuchen.UseVisualStyleBackColor = True
        '
        'btnSuchen
        '
        Me.btnSuchen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSuchen.Location = New System.Drawing.Point(282, 39)
        Me.btnSuchen.Name = "btnSuchen"
        Me.btnSuchen.Size = New System.Drawing.Size(96, 25)
        Me.btnSuchen.TabIndex = 2
        Me.btnSuchen.Text = "&Suchen"
        Me.btnSuchen.UseVisualStyleBackColor = True
        '
        'lblSuchtext
        '
        Me.lblSuchtext.AutoSize = True
        Me.lblSuchtext.Location = New System.Drawing.Point(12, 16)
        Me.lblSuchtext.Name = "lblSuchtext"
        Me.lblSuchtext.Size = New System.Drawing.Size(49, 13)
        Me.lblSuchtext.TabIndex = 6
        Me.lblSuchtext.Text = "Such&text"
        '
        'txbSuchtext
        '
        Me.txbSuchtext.Location = New System.Drawing.Point(12, 39)
        Me.txbSuchtext.Name = "txbSuchtext"
        Me.txbSuchtext.Size = New System.Drawing.Size(244, 20)
        Me.txbSuchtext.TabIndex = 0
        '
        'frmRTBSuchen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(389, 170)
        Me.Controls.Add(Me.panDaten)
        Me.Controls.Add(Me.panFuss)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRTBSuchen"
        Me.Text = "Suchen"
        Me.TopMost = True
        Me.panFuss.ResumeLayout(False)
        Me.panDaten.ResumeLayout(False)
        Me.panDaten.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents panFuss As System.Windows.Forms.Panel
    Friend WithEvents panDaten As System.Windows.Forms.Panel
    Friend WithEvents chkGrossKlein As System.Windows.Forms.CheckBox
    Friend WithEvents btnWeitersuchen As System.Windows.Forms.Button
    Friend WithEvents btnSuchen As System.Windows.Forms.Button
    Friend WithEvents lblSuchtext As System.Windows.Forms.Label
    Friend WithEvents txbSuchtext As System.Windows.Forms.TextBox
End Class
