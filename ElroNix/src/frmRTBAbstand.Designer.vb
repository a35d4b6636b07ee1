<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRTBAbstand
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
        Me.lblEinzugRechts = New System.Windows.Forms.Label()
        Me.lblEinzugLinks = New System.Windows.Forms.Label()
        Me.nudAbstandVor = New System.Windows.Forms.NumericUpDown()
        Me.nudAbstandDanach = New System.Windows.Forms.NumericUpDown()
        Me.panFuss.SuspendLayout()
        Me.panDaten.SuspendLayout()
        Me.gbAbsatz.SuspendLayout()
        CType(Me.nudAbstandVor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudAbstandDanach, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(103, 3)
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
        Me.panFuss.Location = New System.Drawing.Point(0, 140)
        Me.panFuss.Name = "panFuss"
        Me.panFuss.Size = New System.Drawing.Size(198, 31)
        Me.panFuss.TabIndex = 11
        '
        'panDaten
        '
        Me.panDaten.Controls.Add(Me.gbAbsatz)
        Me.panDaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panDaten.Location = New System.Drawing.Point(0, 0)
        Me.panDaten.Name = "panDaten"
        Me.panDaten.Size = New System.Drawing.Size(198, 140)
        Me.panDaten.TabIndex = 12
        '
        'gbAbsatz
        '
        Me.gbAbsatz.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbAbsatz.Controls.Add(Me.nudAbstandDanach)
        Me.gbAbsatz.Controls.Add(Me.nudAbstandVor)
        Me.gbAbsatz.Controls.Add(Me.lblEinzugRechts)
        Me.gbAbsatz.Controls.Add(Me.lblEinzugLinks)
        Me.gbAbsatz.Location = New System.Drawing.Point(12, 12)
        Me.gbAbsatz.Name = "gbAbsatz"
        Me.gbAbsatz.Size = New System.Drawing.Size(177, 122)
        Me.gbAbsatz.TabIndex = 1
        Me.gbAbsatz.TabStop = False
        Me.gbAbsatz.Text = "Abstand"
        '
        'lblEinzugRechts
        '
        Me.lblEinzugRechts.AutoSize = True
        Me.lblEinzugRechts.Location = New System.Drawing.Point(9, 72)
        Me.lblEinzugRechts.Name = "lblEinzugRechts"
        Me.lblEinzugRechts.Size = New System.Drawing.Size(143, 13)
        Me.lblEinzugRechts.TabIndex = 11
        Me.lblEinzugRechts.Text = "&Unter dem Absatz (Millimeter)"
        '
        'lblEinzugLinks
        '
        Me.lblEinzugLinks.AutoSize = True
        Me.lblEinzugLinks.Location = New System.Drawing.Point(6, 21)
        Me.lblEinzugLinks.Name = "lblEinzugLinks"
        Me.lblEinzugLinks.Size = New System.Drawing.Size(140, 13)
        Me.lblEinzugLinks.TabIndex = 9
        Me.lblEinzugLinks.Text = "&Über dem Absatz (Millimeter)"
        '
        'nudAbstandVor
        '
        Me.nudAbstandVor.Location = New System.Drawing.Point(9, 39)
        Me.nudAbstandVor.Name = "nudAbstandVor"
        Me.nudAbstandVor.Size = New System.Drawing.Size(162, 20)
        Me.nudAbstandVor.TabIndex = 1
        '
        'nudAbstandDanach
        '
        Me.nudAbstandDanach.Location = New System.Drawing.Point(9, 90)
        Me.nudAbstandDanach.Name = "nudAbstandDanach"
        Me.nudAbstandDanach.Size = New System.Drawing.Size(162, 20)
        Me.nudAbstandDanach.TabIndex = 2
        '
        'frmRTBAbstand
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(198, 171)
        Me.Controls.Add(Me.panDaten)
        Me.Controls.Add(Me.panFuss)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRTBAbstand"
        Me.Text = "Abstand"
        Me.panFuss.ResumeLayout(False)
        Me.panDaten.ResumeLayout(False)
        Me.gbAbsatz.ResumeLayout(False)
        Me.gbAbsatz.PerformLayout()
        CType(Me.nudAbstandVor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudAbstandDanach, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents panFuss As System.Windows.Forms.Panel
    Friend WithEvents panDaten As System.Windows.Forms.Panel
    Friend WithEvents gbAbsatz As System.Windows.Forms.GroupBox
    Friend WithEvents lblEinzugRechts As System.Windows.Forms.Label
    Friend WithEvents lblEinzugLinks As System.Windows.Forms.Label
    Friend WithEvents nudAbstandVor As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudAbstandDanach As System.Windows.Forms.NumericUpDown
End Class
