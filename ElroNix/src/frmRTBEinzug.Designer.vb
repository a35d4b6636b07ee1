<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmRTBEinzug
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.panFuss = New System.Windows.Forms.Panel()
        Me.panDaten = New System.Windows.Forms.Panel()
        Me.gbAbsatz = New System.Windows.Forms.GroupBox()
        Me.nupEinzugZeile1 = New System.Windows.Forms.NumericUpDown()
        Me.nupEinzugRechts = New System.Windows.Forms.NumericUpDown()
        Me.nupEinzugLinks = New System.Windows.Forms.NumericUpDown()
        Me.lblEinzugZeile1 = New System.Windows.Forms.Label()
        Me.lblEinzugRechts = New System.Windows.Forms.Label()
        Me.lblEinzugLinks = New System.Windows.Forms.Label()
        Me.panFuss.SuspendLayout()
        Me.panDaten.SuspendLayout()
        Me.gbAbsatz.SuspendLayout()
        CType(Me.nupEinzugZeile1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupEinzugRechts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupEinzugLinks, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.panFuss.Location = New System.Drawing.Point(0, 204)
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
        Me.panDaten.Size = New System.Drawing.Size(198, 204)
        Me.panDaten.TabIndex = 12
        '
        'gbAbsatz
        '
        Me.gbAbsatz.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbAbsatz.Controls.Add(Me.nupEinzugZeile1)
        Me.gbAbsatz.Controls.Add(Me.nupEinzugRechts)
        Me.gbAbsatz.Controls.Add(Me.nupEinzugLinks)
        Me.gbAbsatz.Controls.Add(Me.lblEinzugZeile1)
        Me.gbAbsatz.Controls.Add(Me.lblEinzugRechts)
        Me.gbAbsatz.Controls.Add(Me.lblEinzugLinks)
        Me.gbAbsatz.Location = New System.Drawing.Point(12, 12)
        Me.gbAbsatz.Name = "gbAbsatz"
        Me.gbAbsatz.Size = New System.Drawing.Size(177, 181)
        Me.gbAbsatz.TabIndex = 1
        Me.gbAbsatz.TabStop = False
        Me.gbAbsatz.Text = "Einzug"
        '
        'nupEinzugZeile1
        '
        Me.nupEinzugZeile1.Location = New System.Drawing.Point(9, 148)
        Me.nupEinzugZeile1.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.nupEinzugZeile1.Name = "nupEinzugZeile1"
        Me.nupEinzugZeile1.Size = New System.Drawing.Size(162, 20)
        Me.nupEinzugZeile1.TabIndex = 16
        '
        'nupEinzugRechts
        '
        Me.nupEinzugRechts.Location = New System.Drawing.Point(9, 90)
        Me.nupEinzugRechts.Name = "nupEinzugRechts"
        Me.nupEinzugRechts.Size = New System.Drawing.Size(162, 20)
        Me.nupEinzugRechts.TabIndex = 15
        '
        'nupEinzugLinks
        '
        Me.nupEinzugLinks.Location = New System.Drawing.Point(9, 39)
        Me.nupEinzugLinks.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.nupEinzugLinks.Name = "nupEinzugLinks"
        Me.nupEinzugLinks.Size = New System.Drawing.Size(162, 20)
        Me.nupEinzugLinks.TabIndex = 14
        '
        'lblEinzugZeile1
        '
        Me.lblEinzugZeile1.AutoSize = True
        Me.lblEinzugZeile1.Location = New System.Drawing.Point(9, 130)
        Me.lblEinzugZeile1.Name = "lblEinzugZeile1"
        Me.lblEinzugZeile1.Size = New System.Drawing.Size(109, 13)
        Me.lblEinzugZeile1.TabIndex = 13
        Me.lblEinzugZeile1.Text = "&Erste Zeile (Millimeter)"
        '
        'lblEinzugRechts
        '
        Me.lblEinzugRechts.AutoSize = True
        Me.lblEinzugRechts.Location = New System.Drawing.Point(9, 72)
        Me.lblEinzugRechts.Name = "lblEinzugRechts"
        Me.lblEinzugRechts.Size = New System.Drawing.Size(134, 13)
        Me.lblEinzugRechts.TabIndex = 11
        Me.lblEinzugRechts.Text = "&Hinter dem Text (Millimeter)"
        '
        'lblEinzugLinks
        '
        Me.lblEinzugLinks.AutoSize = True
        Me.lblEinzugLinks.Location = New System.Drawing.Point(6, 21)
        Me.lblEinzugLinks.Name = "lblEinzugLinks"
        Me.lblEinzugLinks.Size = New System.Drawing.Size(122, 13)
        Me.lblEinzugLinks.TabIndex = 9
        Me.lblEinzugLinks.Text = "Vor dem Text (Millimeter)"
        '
        'frmRTBEinzug
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(198, 235)
        Me.Controls.Add(Me.panDaten)
        Me.Controls.Add(Me.panFuss)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRTBEinzug"
        Me.Text = "Einzug"
        Me.panFuss.ResumeLayout(False)
        Me.panDaten.ResumeLayout(False)
        Me.gbAbsatz.ResumeLayout(False)
        Me.gbAbsatz.PerformLayout()
        CType(Me.nupEinzugZeile1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupEinzugRechts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupEinzugLinks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents panFuss As System.Windows.Forms.Panel
    Friend WithEvents panDaten As System.Windows.Forms.Panel
    Friend WithEvents gbAbsatz As System.Windows.Forms.GroupBox
    Friend WithEvents lblEinzugZeile1 As System.Windows.Forms.Label
    Friend WithEvents lblEinzugRechts As System.Windows.Forms.Label
    Friend WithEvents lblEinzugLinks As System.Windows.Forms.Label
    Friend WithEvents nupEinzugZeile1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nupEinzugRechts As System.Windows.Forms.NumericUpDown
    Friend WithEvents nupEinzugLinks As System.Windows.Forms.NumericUpDown
End Class
