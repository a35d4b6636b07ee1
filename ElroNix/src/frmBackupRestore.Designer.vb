<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBackupRestore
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBackupRestore))
        Me.panKopf = New System.Windows.Forms.Panel()
        Me.panFuss = New System.Windows.Forms.Panel()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.ttBR = New System.Windows.Forms.ToolTip(Me.components)
        Me.txbDateiname = New System.Windows.Forms.TextBox()
        Me.lblArtikelnummer = New System.Windows.Forms.Label()
        Me.btnPfadZuweisen = New System.Windows.Forms.Button()
        Me.rbBackup = New System.Windows.Forms.RadioButton()
        Me.rbRestore = New System.Windows.Forms.RadioButton()
        Me.panFuss.SuspendLayout()
        Me.SuspendLayout()
        '
        'panKopf
        '
        Me.panKopf.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.panKopf.Dock = System.Windows.Forms.DockStyle.Top
        Me.panKopf.Location = New System.Drawing.Point(0, 0)
        Me.panKopf.Name = "panKopf"
        Me.panKopf.Size = New System.Drawing.Size(501, 40)
        Me.panKopf.TabIndex = 0
        Me.panKopf.Visible = False
        '
        'panFuss
        '
        Me.panFuss.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.panFuss.Controls.Add(Me.btnAbbrechen)
        Me.panFuss.Controls.Add(Me.btnOK)
        Me.panFuss.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panFuss.Location = New System.Drawing.Point(0, 218)
        Me.panFuss.Name = "panFuss"
        Me.panFuss.Size = New System.Drawing.Size(501, 32)
        Me.panFuss.TabIndex = 1
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Location = New System.Drawing.Point(341, 3)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(76, 26)
        Me.btnAbbrechen.TabIndex = 12
        Me.btnAbbrechen.Text = "Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(421, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(76, 26)
        Me.btnOK.TabIndex = 13
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'ttBR
        '
        Me.ttBR.AutoPopDelay = 5000
        Me.ttBR.InitialDelay = 300
        Me.ttBR.IsBalloon = True
        Me.ttBR.ReshowDelay = 10
        Me.ttBR.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ttBR.ToolTipTitle = "Backup / Restore"
        '
        'txbDateiname
        '
        Me.txbDateiname.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbDateiname.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbDateiname.Location = New System.Drawing.Point(12, 69)
        Me.txbDateiname.MaxLength = 300
        Me.txbDateiname.Name = "txbDateiname"
        Me.txbDateiname.Size = New System.Drawing.Size(446, 22)
        Me.txbDateiname.TabIndex = 1
        Me.ttBR.SetToolTip(Me.txbDateiname, resources.GetString("txbDateiname.ToolTip"))
        '
        'lblArtikelnummer
        '
        Me.lblArtikelnummer.AutoSize = True
        Me.lblArtikelnummer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArtikelnummer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblArtikelnummer.Location = New System.Drawing.Point(13, 53)
        Me.lblArtikelnummer.Name = "lblArtikelnummer"
        Me.lblArtikelnummer.Size = New System.Drawing.Size(191, 13)
        Me.lblArtikelnummer.TabIndex = 14
        Me.lblArtikelnummer.Text = "Der Name der Backup- / Restore-Datei"
        '
        'btnPfadZuweisen
        '
        Me.btnPfadZuweisen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPfadZuweisen.Location = New System.Drawing.Point(464, 68)
        Me.btnPfadZuweisen.Name = "btnPfadZuweisen"
        Me.btnPfadZuweisen.Size = New System.Drawing.Size(24, 24)
        Me.btnPfadZuweisen.TabIndex = 2
        Me.btnPfadZuweisen.Text = "..."
        Me.btnPfadZuweisen.UseVisualStyleBackColor = True
        '
        'rbBackup
        '
        Me.rbBackup.AutoSize = True
        Me.rbBackup.Location = New System.Drawing.Point(12, 113)
        Me.rbBackup.Name = "rbBackup"
        Me.rbBackup.Size = New System.Drawing.Size(143, 17)
        Me.rbBackup.TabIndex = 15
        Me.rbBackup.TabStop = True
        Me.rbBackup.Text = "Backup (Sichern) der DB"
        Me.rbBackup.UseVisualStyleBackColor = True
        '
        'rbRestore
        '
        Me.rbRestore.AutoSize = True
        Me.rbRestore.Location = New System.Drawing.Point(12, 136)
        Me.rbRestore.Name = "rbRestore"
        Me.rbRestore.Size = New System.Drawing.Size(186, 17)
        Me.rbRestore.TabIndex = 16
        Me.rbRestore.TabStop = True
        Me.rbRestore.Text = "Restore (Wiederherstellen) der DB"
        Me.rbRestore.UseVisualStyleBackColor = True
        '
        'frmBackupRestore
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(501, 250)
        Me.Controls.Add(Me.rbRestore)
        Me.Controls.Add(Me.rbBackup)
        Me.Controls.Add(Me.btnPfadZuweisen)
        Me.Controls.Add(Me.txbDateiname)
        Me.Controls.Add(Me.lblArtikelnummer)
        Me.Controls.Add(Me.panFuss)
        Me.Controls.Add(Me.panKopf)
        Me.HelpButton = True
        Me.MinimizeBox = False
        Me.Name = "frmBackupRestore"
        Me.Text = "Datenbank Sichern / Wiederherstellen"
        Me.panFuss.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents panKopf As System.Windows.Forms.Panel
    Friend WithEvents panFuss As System.Windows.Forms.Panel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents ttBR As System.Windows.Forms.ToolTip
    Friend WithEvents txbDateiname As System.Windows.Forms.TextBox
    Friend WithEvents lblArtikelnummer As System.Windows.Forms.Label
    Friend WithEvents btnPfadZuweisen As System.Windows.Forms.Button
    Friend WithEvents rbBackup As System.Windows.Forms.RadioButton
    Friend WithEvents rbRestore As System.Windows.Forms.RadioButton
End Class
