<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLieferantenDuplizieren
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLieferantenDuplizieren))
        Me.panKopf = New System.Windows.Forms.Panel()
        Me.panFuss = New System.Windows.Forms.Panel()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.ttArtDup = New System.Windows.Forms.ToolTip(Me.components)
        Me.txbLieferantennummer = New System.Windows.Forms.TextBox()
        Me.lblLieferantennummer = New System.Windows.Forms.Label()
        Me.chbLieferanten = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chbAP = New System.Windows.Forms.CheckBox()
        Me.chbAA = New System.Windows.Forms.CheckBox()
        Me.chbNotizen = New System.Windows.Forms.CheckBox()
        Me.chbAlleAktivieren = New System.Windows.Forms.CheckBox()
        Me.chbDirektAufruf = New System.Windows.Forms.CheckBox()
        Me.panFuss.SuspendLayout()
        Me.SuspendLayout()
        '
        'panKopf
        '
        Me.panKopf.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.panKopf.Dock = System.Windows.Forms.DockStyle.Top
        Me.panKopf.Location = New System.Drawing.Point(0, 0)
        Me.panKopf.Name = "panKopf"
        Me.panKopf.Size = New System.Drawing.Size(314, 40)
        Me.panKopf.TabIndex = 0
        Me.panKopf.Visible = False
        '
        'panFuss
        '
        Me.panFuss.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.panFuss.Controls.Add(Me.btnAbbrechen)
        Me.panFuss.Controls.Add(Me.btnOK)
        Me.panFuss.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panFuss.Location = New System.Drawing.Point(0, 262)
        Me.panFuss.Name = "panFuss"
        Me.panFuss.Size = New System.Drawing.Size(314, 32)
        Me.panFuss.TabIndex = 1
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Location = New System.Drawing.Point(154, 3)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(76, 26)
        Me.btnAbbrechen.TabIndex = 12
        Me.btnAbbrechen.Text = "Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(234, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(76, 26)
        Me.btnOK.TabIndex = 13
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'ttArtDup
        '
        Me.ttArtDup.AutoPopDelay = 5000
        Me.ttArtDup.InitialDelay = 300
        Me.ttArtDup.IsBalloon = True
        Me.ttArtDup.ReshowDelay = 10
        Me.ttArtDup.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ttArtDup.ToolTipTitle = "Anreden"
        '
        'txbLieferantennummer
        '
        Me.txbLieferantennummer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbLieferantennummer.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbLieferantennummer.Location = New System.Drawing.Point(11, 59)
        Me.txbLieferantennummer.MaxLength = 30
        Me.txbLieferantennummer.Name = "txbLieferantennummer"
        Me.txbLieferantennummer.Size = New System.Drawing.Size(299, 22)
        Me.txbLieferantennummer.TabIndex = 1
        Me.ttArtDup.SetToolTip(Me.txbLieferantennummer, resources.GetString("txbLieferantennummer.ToolTip"))
        '
        'lblLieferantennummer
        '
        Me.lblLieferantennummer.AutoSize = True
        Me.lblLieferantennummer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLieferantennummer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLieferantennummer.Location = New System.Drawing.Point(12, 43)
        Me.lblLieferantennummer.Name = "lblLieferantennummer"
        Me.lblLieferantennummer.Size = New System.Drawing.Size(150, 13)
        Me.lblLieferantennummer.TabIndex = 14
        Me.lblLieferantennummer.Text = "Die neue Lieferanten-Nummer"
        '
        'chbLieferanten
        '
        Me.chbLieferanten.AutoSize = True
        Me.chbLieferanten.Checked = True
        Me.chbLieferanten.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbLieferanten.Enabled = False
        Me.chbLieferanten.Location = New System.Drawing.Point(27, 120)
        Me.chbLieferanten.Name = "chbLieferanten"
        Me.chbLieferanten.Size = New System.Drawing.Size(108, 17)
        Me.chbLieferanten.TabIndex = 15
        Me.chbLieferanten.Text = "Lieferant (Stamm)"
        Me.chbLieferanten.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(12, 95)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(172, 13)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Folgende Daten-Gruppen kopieren"
        '
        'chbAP
        '
        Me.chbAP.AutoSize = True
        Me.chbAP.Checked = True
        Me.chbAP.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbAP.Enabled = False
        Me.chbAP.Location = New System.Drawing.Point(41, 150)
        Me.chbAP.Name = "chbAP"
        Me.chbAP.Size = New System.Drawing.Size(104, 17)
        Me.chbAP.TabIndex = 3
        Me.chbAP.Text = "Ansprechpartner"
        Me.chbAP.UseVisualStyleBackColor = True
        '
        'chbAA
        '
        Me.chbAA.AutoSize = True
        Me.chbAA.Checked = True
        Me.chbAA.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbAA.Enabled = False
        Me.chbAA.Location = New System.Drawing.Point(41, 180)
        Me.chbAA.Name = "chbAA"
        Me.chbAA.Size = New System.Drawing.Size(123, 17)
        Me.chbAA.TabIndex = 4
        Me.chbAA.Text = "Alternative Adressen"
        Me.chbAA.UseVisualStyleBackColor = True
        '
        'chbNotizen
        '
        Me.chbNotizen.AutoSize = True
        Me.chbNotizen.Checked = True
        Me.chbNotizen.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbNotizen.Enabled = False
        Me.chbNotizen.Location = New System.Drawing.Point(41, 210)
        Me.chbNotizen.Name = "chbNotizen"
        Me.chbNotizen.Size = New System.Drawing.Size(62, 17)
        Me.chbNotizen.TabIndex = 10
        Me.chbNotizen.Text = "Notizen"
        Me.chbNotizen.UseVisualStyleBackColor = True
        '
        'chbAlleAktivieren
        '
        Me.chbAlleAktivieren.AutoSize = True
        Me.chbAlleAktivieren.Enabled = False
        Me.chbAlleAktivieren.Location = New System.Drawing.Point(150, 120)
        Me.chbAlleAktivieren.Name = "chbAlleAktivieren"
        Me.chbAlleAktivieren.Size = New System.Drawing.Size(132, 17)
        Me.chbAlleAktivieren.TabIndex = 2
        Me.chbAlleAktivieren.Text = "Alle Daten selektieren!"
        Me.chbAlleAktivieren.UseVisualStyleBackColor = True
        '
        'chbDirektAufruf
        '
        Me.chbDirektAufruf.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chbDirektAufruf.AutoSize = True
        Me.chbDirektAufruf.Enabled = False
        Me.chbDirektAufruf.Location = New System.Drawing.Point(123, 239)
        Me.chbDirektAufruf.Name = "chbDirektAufruf"
        Me.chbDirektAufruf.Size = New System.Drawing.Size(185, 17)
        Me.chbDirektAufruf.TabIndex = 11
        Me.chbDirektAufruf.Text = "Neuen Lieferanten direkt aufrufen"
        Me.chbDirektAufruf.UseVisualStyleBackColor = True
        Me.chbDirektAufruf.Visible = False
        '
        'frmLieferantenDuplizieren
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(314, 294)
        Me.Controls.Add(Me.chbDirektAufruf)
        Me.Controls.Add(Me.chbAlleAktivieren)
        Me.Controls.Add(Me.chbNotizen)
        Me.Controls.Add(Me.chbAA)
        Me.Controls.Add(Me.chbAP)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chbLieferanten)
        Me.Controls.Add(Me.txbLieferantennummer)
        Me.Controls.Add(Me.lblLieferantennummer)
        Me.Controls.Add(Me.panFuss)
        Me.Controls.Add(Me.panKopf)
        Me.HelpButton = True
        Me.MinimizeBox = False
        Me.Name = "frmLieferantenDuplizieren"
        Me.Text = "Lieferant kopieren"
        Me.panFuss.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents panKopf As System.Windows.Forms.Panel
    Friend WithEvents panFuss As System.Windows.Forms.Panel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents ttArtDup As System.Windows.Forms.ToolTip
    Friend WithEvents txbLieferantennummer As System.Windows.Forms.TextBox
    Friend WithEvents lblLieferantennummer As System.Windows.Forms.Label
    Friend WithEvents chbLieferanten As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chbAP As System.Windows.Forms.CheckBox
    Friend WithEvents chbAA As System.Windows.Forms.CheckBox
    Friend WithEvents chbNotizen As System.Windows.Forms.CheckBox
    Friend WithEvents chbAlleAktivieren As System.Windows.Forms.CheckBox
    Friend WithEvents chbDirektAufruf As System.Windows.Forms.CheckBox
End Class
