<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRTBEinzug_Twips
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
        Me.lblEinzugZeile1 = New System.Windows.Forms.Label()
        Me.nbEinzugZeile1 = New NumericBox.NumericBox()
        Me.lblEinzugRechts = New System.Windows.Forms.Label()
        Me.nbEinzugRechts = New NumericBox.NumericBox()
        Me.lblEinzugLinks = New System.Windows.Forms.Label()
        Me.nbEinzugLinks = New NumericBox.NumericBox()
        Me.panFuss.SuspendLayout()
        Me.panDaten.SuspendLayout()
        Me.gbAbsatz.SuspendLayout()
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
        Me.gbAbsatz.Controls.Add(Me.lblEinzugZeile1)
        Me.gbAbsatz.Controls.Add(Me.nbEinzugZeile1)
        Me.gbAbsatz.Controls.Add(Me.lblEinzugRechts)
        Me.gbAbsatz.Controls.Add(Me.nbEinzugRechts)
        Me.gbAbsatz.Controls.Add(Me.lblEinzugLinks)
        Me.gbAbsatz.Controls.Add(Me.nbEinzugLinks)
        Me.gbAbsatz.Location = New System.Drawing.Point(12, 12)
        Me.gbAbsatz.Name = "gbAbsatz"
        Me.gbAbsatz.Size = New System.Drawing.Size(177, 181)
        Me.gbAbsatz.TabIndex = 1
        Me.gbAbsatz.TabStop = False
        Me.gbAbsatz.Text = "Einzug"
        '
        'lblEinzugZeile1
        '
        Me.lblEinzugZeile1.AutoSize = True
        Me.lblEinzugZeile1.Location = New System.Drawing.Point(9, 130)
        Me.lblEinzugZeile1.Name = "lblEinzugZeile1"
        Me.lblEinzugZeile1.Size = New System.Drawing.Size(88, 13)
        Me.lblEinzugZeile1.TabIndex = 13
        Me.lblEinzugZeile1.Text = "&Erste Zeile (Pixel)"
        '
        'nbEinzugZeile1
        '
        Me.nbEinzugZeile1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbEinzugZeile1.CalculateExact = False
        Me.nbEinzugZeile1.Cursor = System.Windows.Forms.Cursors.Default
        Me.nbEinzugZeile1.Decimale = 0
        Me.nbEinzugZeile1.ErrorColor = System.Drawing.Color.Empty
        Me.nbEinzugZeile1.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbEinzugZeile1.ErrorMsg = "Eingabe fehlerhaft!"
        Me.nbEinzugZeile1.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbEinzugZeile1.ErrorMsgTitle = "NumericBox"
        Me.nbEinzugZeile1.ErrorNegativMsg = Nothing
        Me.nbEinzugZeile1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbEinzugZeile1.Location = New System.Drawing.Point(9, 148)
        Me.nbEinzugZeile1.MaximumValue = 20000R
        Me.nbEinzugZeile1.MinimumValue = -20000R
        Me.nbEinzugZeile1.Name = "nbEinzugZeile1"
        Me.nbEinzugZeile1.NegativColor = System.Drawing.Color.Empty
        Me.nbEinzugZeile1.NegativValue = True
        Me.nbEinzugZeile1.NumValue = 0R
        Me.nbEinzugZeile1.Size = New System.Drawing.Size(162, 21)
        Me.nbEinzugZeile1.TabIndex = 3
        Me.nbEinzugZeile1.ToolTip = Nothing
        '
        'lblEinzugRechts
        '
        Me.lblEinzugRechts.AutoSize = True
        Me.lblEinzugRechts.Location = New System.Drawing.Point(9, 72)
        Me.lblEinzugRechts.Name = "lblEinzugRechts"
        Me.lblEinzugRechts.Size = New System.Drawing.Size(113, 13)
        Me.lblEinzugRechts.TabIndex = 11
        Me.lblEinzugRechts.Text = "&Hinter dem Text (Pixel)"
        '
        'nbEinzugRechts
        '
        Me.nbEinzugRechts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbEinzugRechts.CalculateExact = False
        Me.nbEinzugRechts.Cursor = System.Windows.Forms.Cursors.Default
        Me.nbEinzugRechts.Decimale = 0
        Me.nbEinzugRechts.ErrorColor = System.Drawing.Color.Empty
        Me.nbEinzugRechts.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbEinzugRechts.ErrorMsg = "Eingabe fehlerhaft!"
        Me.nbEinzugRechts.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbEinzugRechts.ErrorMsgTitle = "NumericBox"
        Me.nbEinzugRechts.ErrorNegativMsg = Nothing
        Me.nbEinzugRechts.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbEinzugRechts.Location = New System.Drawing.Point(9, 90)
        Me.nbEinzugRechts.MaximumValue = 20000R
        Me.nbEinzugRechts.MinimumValue = 0R
        Me.nbEinzugRechts.Name = "nbEinzugRechts"
        Me.nbEinzugRechts.NegativColor = System.Drawing.Color.Empty
        Me.nbEinzugRechts.NegativValue = False
        Me.nbEinzugRechts.NumValue = 0R
        Me.nbEinzugRechts.Size = New System.Drawing.Size(162, 21)
        Me.nbEinzugRechts.TabIndex = 2
        Me.nbEinzugRechts.ToolTip = Nothing
        '
        'lblEinzugLinks
        '
        Me.lblEinzugLinks.AutoSize = True
        Me.lblEinzugLinks.Location = New System.Drawing.Point(6, 21)
        Me.lblEinzugLinks.Name = "lblEinzugLinks"
        Me.lblEinzugLinks.Size = New System.Drawing.Size(101, 13)
        Me.lblEinzugLinks.TabIndex = 9
        Me.lblEinzugLinks.Text = "Vor dem Text (Pixel)"
        '
        'nbEinzugLinks
        '
        Me.nbEinzugLinks.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbEinzugLinks.CalculateExact = False
        Me.nbEinzugLinks.Cursor = System.Windows.Forms.Cursors.Default
        Me.nbEinzugLinks.Decimale = 0
        Me.nbEinzugLinks.ErrorColor = System.Drawing.Color.Empty
        Me.nbEinzugLinks.ErrorMinMaxMsg = "Wert ist außerhalb der Grenzen"
        Me.nbEinzugLinks.ErrorMsg = "Eingabe fehlerhaft!"
        Me.nbEinzugLinks.ErrorMsgPart = "Eingabe zurücksetzen?"
        Me.nbEinzugLinks.ErrorMsgTitle = "NumericBox"
        Me.nbEinzugLinks.ErrorNegativMsg = Nothing
        Me.nbEinzugLinks.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbEinzugLinks.Location = New System.Drawing.Point(9, 39)
        Me.nbEinzugLinks.MaximumValue = 20000R
        Me.nbEinzugLinks.MinimumValue = 0R
        Me.nbEinzugLinks.Name = "nbEinzugLinks"
        Me.nbEinzugLinks.NegativColor = System.Drawing.Color.Empty
        Me.nbEinzugLinks.NegativValue = False
        Me.nbEinzugLinks.NumValue = 0R
        Me.nbEinzugLinks.Size = New System.Drawing.Size(162, 21)
        Me.nbEinzugLinks.TabIndex = 1
        Me.nbEinzugLinks.ToolTip = Nothing
        '
        'frmRTBEinzug_Twips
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
        Me.Name = "frmRTBAbsatz"
        Me.Text = "Einzug"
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
    Friend WithEvents lblEinzugZeile1 As System.Windows.Forms.Label
    Friend WithEvents nbEinzugZeile1 As NumericBox.NumericBox
    Friend WithEvents lblEinzugRechts As System.Windows.Forms.Label
    Friend WithEvents nbEinzugRechts As NumericBox.NumericBox
    Friend WithEvents lblEinzugLinks As System.Windows.Forms.Label
    Friend WithEvents nbEinzugLinks As NumericBox.NumericBox
End Class
