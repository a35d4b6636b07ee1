<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRTBZeilenabstand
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
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.panFuss = New System.Windows.Forms.Panel()
        Me.panDaten = New System.Windows.Forms.Panel()
        Me.gbAbsatz = New System.Windows.Forms.GroupBox()
        Me.cbZeilenabstand = New System.Windows.Forms.ComboBox()
        Me.lblZeilenabstand = New System.Windows.Forms.Label()
        Me.panFuss.SuspendLayout()
        Me.panDaten.SuspendLayout()
        Me.gbAbsatz.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(107, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(87, 25)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Location = New System.Drawing.Point(7, 3)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(87, 25)
        Me.btnAbbrechen.TabIndex = 0
        Me.btnAbbrechen.Text = "A&bbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'panFuss
        '
        Me.panFuss.BackColor = System.Drawing.Color.LightSteelBlue
        Me.panFuss.Controls.Add(Me.btnOK)
        Me.panFuss.Controls.Add(Me.btnAbbrechen)
        Me.panFuss.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panFuss.Location = New System.Drawing.Point(0, 120)
        Me.panFuss.Name = "panFuss"
        Me.panFuss.Size = New System.Drawing.Size(202, 31)
        Me.panFuss.TabIndex = 11
        '
        'panDaten
        '
        Me.panDaten.Controls.Add(Me.gbAbsatz)
        Me.panDaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panDaten.Location = New System.Drawing.Point(0, 0)
        Me.panDaten.Name = "panDaten"
        Me.panDaten.Size = New System.Drawing.Size(202, 120)
        Me.panDaten.TabIndex = 12
        '
        'gbAbsatz
        '
        Me.gbAbsatz.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbAbsatz.Controls.Add(Me.cbZeilenabstand)
        Me.gbAbsatz.Controls.Add(Me.lblZeilenabstand)
        Me.gbAbsatz.Location = New System.Drawing.Point(12, 12)
        Me.gbAbsatz.Name = "gbAbsatz"
        Me.gbAbsatz.Size = New System.Drawing.Size(178, 101)
        Me.gbAbsatz.TabIndex = 1
        Me.gbAbsatz.TabStop = False
        Me.gbAbsatz.Text = "Zeilenabstand"
        '
        'cbZeilenabstand
        '
        Me.cbZeilenabstand.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbZeilenabstand.FormattingEnabled = True
        Me.cbZeilenabstand.Items.AddRange(New Object() {"1,0 - fach", "1,15 - fach", "1,5 - fach", "2,0 - fach"})
        Me.cbZeilenabstand.Location = New System.Drawing.Point(6, 46)
        Me.cbZeilenabstand.Name = "cbZeilenabstand"
        Me.cbZeilenabstand.Size = New System.Drawing.Size(163, 21)
        Me.cbZeilenabstand.TabIndex = 10
        '
        'lblZeilenabstand
        '
        Me.lblZeilenabstand.AutoSize = True
        Me.lblZeilenabstand.Location = New System.Drawing.Point(6, 30)
        Me.lblZeilenabstand.Name = "lblZeilenabstand"
        Me.lblZeilenabstand.Size = New System.Drawing.Size(78, 13)
        Me.lblZeilenabstand.TabIndex = 9
        Me.lblZeilenabstand.Text = "Vielfach größer"
        '
        'frmRTBZeilenabstand
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(202, 151)
        Me.Controls.Add(Me.panDaten)
        Me.Controls.Add(Me.panFuss)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRTBZeilenabstand"
        Me.Text = "Zeilenabstand"
        Me.panFuss.ResumeLayout(False)
        Me.panDaten.ResumeLayout(False)
        Me.gbAbsatz.ResumeLayout(False)
        Me.gbAbsatz.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents panFuss As System.Windows.Forms.Panel
    Friend WithEvents panDaten As System.Windows.Forms.Panel
    Friend WithEvents gbAbsatz As System.Windows.Forms.GroupBox
    Friend WithEvents lblZeilenabstand As System.Windows.Forms.Label
    Friend WithEvents cbZeilenabstand As System.Windows.Forms.ComboBox
End Class
