<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRTBSuchenErsetzen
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
        Me.txbSuchtext = New System.Windows.Forms.TextBox()
        Me.lblSuchtext = New System.Windows.Forms.Label()
        Me.btnSuchen = New System.Windows.Forms.Button()
        Me.btnWeitersuchen = New System.Windows.Forms.Button()
        Me.chkGrossKlein = New System.Windows.Forms.CheckBox()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.btnAlleErsetzen = New System.Windows.Forms.Button()
        Me.btnErsetzen = New System.Windows.Forms.Button()
        Me.lblErsetzenText = New System.Windows.Forms.Label()
        Me.txbErsetzenText = New System.Windows.Forms.TextBox()
        Me.panFuss = New System.Windows.Forms.Panel()
        Me.panDaten = New System.Windows.Forms.Panel()
        Me.panFuss.SuspendLayout()
        Me.panDaten.SuspendLayout()
        Me.SuspendLayout()
        '
        'txbSuchtext
        '
        Me.txbSuchtext.Location = New System.Drawing.Point(12, 33)
        Me.txbSuchtext.Name = "txbSuchtext"
        Me.txbSuchtext.Size = New System.Drawing.Size(244, 20)
        Me.txbSuchtext.TabIndex = 1
        '
        'lblSuchtext
        '
        Me.lblSuchtext.AutoSize = True
        Me.lblSuchtext.Location = New System.Drawing.Point(12, 10)
        Me.lblSuchtext.Name = "lblSuchtext"
        Me.lblSuchtext.Size = New System.Drawing.Size(49, 13)
        Me.lblSuchtext.TabIndex = 1
        Me.lblSuchtext.Text = "Such&text"
        '
        'btnSuchen
        '
        Me.btnSuchen.Location = New System.Drawing.Point(282, 33)
        Me.btnSuchen.Name = "btnSuchen"
        Me.btnSuchen.Size = New System.Drawing.Size(96, 25)
        Me.btnSuchen.TabIndex = 4
        Me.btnSuchen.Text = "&Suchen"
        Me.btnSuchen.UseVisualStyleBackColor = True
        '
        'btnWeitersuchen
        '
        Me.btnWeitersuchen.Enabled = False
        Me.btnWeitersuchen.Location = New System.Drawing.Point(282, 68)
        Me.btnWeitersuchen.Name = "btnWeitersuchen"
        Me.btnWeitersuchen.Size = New System.Drawing.Size(96, 25)
        Me.btnWeitersuchen.TabIndex = 5
        Me.btnWeitersuchen.Text = "&Weitersuchen"
        Me.btnWeitersuchen.UseVisualStyleBackColor = True
        '
        'chkGrossKlein
        '
        Me.chkGrossKlein.AutoSize = True
        Me.chkGrossKlein.Location = New System.Drawing.Point(12, 148)
        Me.chkGrossKlein.Name = "chkGrossKlein"
        Me.chkGrossKlein.Size = New System.Drawing.Size(216, 17)
        Me.chkGrossKlein.TabIndex = 3
        Me.chkGrossKlein.Text = "&Groß- / Kleinschreibung berücksichtigen"
        Me.chkGrossKlein.UseVisualStyleBackColor = True
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Location = New System.Drawing.Point(281, 3)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(96, 25)
        Me.btnAbbrechen.TabIndex = 0
        Me.btnAbbrechen.Text = "A&bbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'btnAlleErsetzen
        '
        Me.btnAlleErsetzen.Enabled = False
        Me.btnAlleErsetzen.Location = New System.Drawing.Point(282, 143)
        Me.btnAlleErsetzen.Name = "btnAlleErsetzen"
        Me.btnAlleErsetzen.Size = New System.Drawing.Size(96, 25)
        Me.btnAlleErsetzen.TabIndex = 7
        Me.btnAlleErsetzen.Text = "&Alle ersetzen"
        Me.btnAlleErsetzen.UseVisualStyleBackColor = True
        '
        'btnErsetzen
        '
        Me.btnErsetzen.Location = New System.Drawing.Point(282, 108)
        Me.btnErsetzen.Name = "btnErsetzen"
        Me.btnErsetzen.Size = New System.Drawing.Size(96, 25)
        Me.btnErsetzen.TabIndex = 6
        Me.btnErsetzen.Text = "&Ersetzen"
        Me.btnErsetzen.UseVisualStyleBackColor = True
        '
        'lblErsetzenText
        '
        Me.lblErsetzenText.AutoSize = True
        Me.lblErsetzenText.Location = New System.Drawing.Point(12, 85)
        Me.lblErsetzenText.Name = "lblErsetzenText"
        Me.lblErsetzenText.Size = New System.Drawing.Size(78, 13)
        Me.lblErsetzenText.TabIndex = 7
        Me.lblErsetzenText.Text = "Ersetzen durch"
        '
        'txbErsetzenText
        '
        Me.txbErsetzenText.Location = New System.Drawing.Point(12, 108)
        Me.txbErsetzenText.Name = "txbErsetzenText"
        Me.txbErsetzenText.Size = New System.Drawing.Size(244, 20)
        Me.txbErsetzenText.TabIndex = 2
        '
        'panFuss
        '
        Me.panFuss.BackColor = System.Drawing.Color.LightSteelBlue
        Me.panFuss.Controls.Add(Me.btnAbbrechen)
        Me.panFuss.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panFuss.Location = New System.Drawing.Point(0, 187)
        Me.panFuss.Name = "panFuss"
        Me.panFuss.Size = New System.Drawing.Size(389, 31)
        Me.panFuss.TabIndex = 10
        '
        'panDaten
        '
        Me.panDaten.Controls.Add(Me.txbErsetzenText)
        Me.panDaten.Controls.Add(Me.btnAlleErsetzen)
        Me.panDaten.Controls.Add(Me.btnWeitersuchen)
        Me.panDaten.Controls.Add(Me.lblErsetzenText)
        Me.panDaten.Controls.Add(Me.chkGrossKlein)
        Me.panDaten.Controls.Add(Me.btnErsetzen)
        Me.panDaten.Controls.Add(Me.btnSuchen)
        Me.panDaten.Controls.Add(Me.txbSuchtext)
        Me.panDaten.Controls.Add(Me.lblSuchtext)
        Me.panDaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panDaten.Location = New System.Drawing.Point(0, 0)
        Me.panDaten.Name = "panDaten"
        Me.panDaten.Size = New System.Drawing.Size(389, 187)
        Me.panDaten.TabIndex = 11
        '
        'frmRTBSuchenErsetzen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(389, 218)
        Me.Controls.Add(Me.panDaten)
        Me.Controls.Add(Me.panFuss)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRTBSuchenErsetzen"
        Me.Text = "Suchen und ersetzen"
        Me.TopMost = True
        Me.panFuss.ResumeLayout(False)
        Me.panDaten.ResumeLayout(False)
        Me.panDaten.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txbSuchtext As System.Windows.Forms.TextBox
    Friend WithEvents lblSuchtext As System.Windows.Forms.Label
    Friend WithEvents btnSuchen As System.Windows.Forms.Button
    Friend WithEvents btnWeitersuchen As System.Windows.Forms.Button
    Friend WithEvents chkGrossKlein As System.Windows.Forms.CheckBox
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents btnAlleErsetzen As System.Windows.Forms.Button
    Friend WithEvents btnErsetzen As System.Windows.Forms.Button
    Friend WithEvents lblErsetzenText As System.Windows.Forms.Label
    Friend WithEvents txbErsetzenText As System.Windows.Forms.TextBox
    Friend WithEvents panFuss As System.Windows.Forms.Panel
    Friend WithEvents panDaten As System.Windows.Forms.Panel
End Class
