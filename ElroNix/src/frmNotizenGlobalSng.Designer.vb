<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNotizenGlobalSng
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
        Me.panKopf = New System.Windows.Forms.Panel()
        Me.panSteuerung = New System.Windows.Forms.Panel()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.gbNotizAlle = New System.Windows.Forms.GroupBox()
        Me.gbNotiz = New System.Windows.Forms.GroupBox()
        Me.rtbNotiz = New System.Windows.Forms.RichTextBox()
        Me.txbKurzNotiz = New System.Windows.Forms.TextBox()
        Me.lblKurzNotiz = New System.Windows.Forms.Label()
        Me.panNotiz = New System.Windows.Forms.Panel()
        Me.panSteuerung.SuspendLayout()
        Me.gbNotizAlle.SuspendLayout()
        Me.gbNotiz.SuspendLayout()
        Me.panNotiz.SuspendLayout()
        Me.SuspendLayout()
        '
        'panKopf
        '
        Me.panKopf.BackColor = System.Drawing.SystemColors.Control
        Me.panKopf.Dock = System.Windows.Forms.DockStyle.Top
        Me.panKopf.Location = New System.Drawing.Point(0, 0)
        Me.panKopf.Name = "panKopf"
        Me.panKopf.Size = New System.Drawing.Size(579, 44)
        Me.panKopf.TabIndex = 0
        Me.panKopf.Visible = False
        '
        'panSteuerung
        '
        Me.panSteuerung.BackColor = System.Drawing.Color.LightSteelBlue
        Me.panSteuerung.Controls.Add(Me.btnAbbrechen)
        Me.panSteuerung.Controls.Add(Me.btnOK)
        Me.panSteuerung.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panSteuerung.Location = New System.Drawing.Point(0, 568)
        Me.panSteuerung.Name = "panSteuerung"
        Me.panSteuerung.Size = New System.Drawing.Size(579, 33)
        Me.panSteuerung.TabIndex = 3
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Location = New System.Drawing.Point(407, 5)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(80, 24)
        Me.btnAbbrechen.TabIndex = 0
        Me.btnAbbrechen.Text = "Ab&brechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(491, 5)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 24)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'gbNotizAlle
        '
        Me.gbNotizAlle.Controls.Add(Me.gbNotiz)
        Me.gbNotizAlle.Controls.Add(Me.txbKurzNotiz)
        Me.gbNotizAlle.Controls.Add(Me.lblKurzNotiz)
        Me.gbNotizAlle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbNotizAlle.Location = New System.Drawing.Point(3, 3)
        Me.gbNotizAlle.Name = "gbNotizAlle"
        Me.gbNotizAlle.Size = New System.Drawing.Size(573, 518)
        Me.gbNotizAlle.TabIndex = 0
        Me.gbNotizAlle.TabStop = False
        Me.gbNotizAlle.Text = "Notiz"
        '
        'gbNotiz
        '
        Me.gbNotiz.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbNotiz.Controls.Add(Me.rtbNotiz)
        Me.gbNotiz.Location = New System.Drawing.Point(7, 68)
        Me.gbNotiz.Name = "gbNotiz"
        Me.gbNotiz.Padding = New System.Windows.Forms.Padding(5)
        Me.gbNotiz.Size = New System.Drawing.Size(560, 444)
        Me.gbNotiz.TabIndex = 5
        Me.gbNotiz.TabStop = False
        Me.gbNotiz.Text = "Ausführliche Notiz"
        '
        'rtbNotiz
        '
        Me.rtbNotiz.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbNotiz.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbNotiz.Location = New System.Drawing.Point(5, 18)
        Me.rtbNotiz.Name = "rtbNotiz"
        Me.rtbNotiz.Size = New System.Drawing.Size(550, 421)
        Me.rtbNotiz.TabIndex = 0
        Me.rtbNotiz.Text = ""
        '
        'txbKurzNotiz
        '
        Me.txbKurzNotiz.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbKurzNotiz.Location = New System.Drawing.Point(7, 42)
        Me.txbKurzNotiz.MaxLength = 100
        Me.txbKurzNotiz.Name = "txbKurzNotiz"
        Me.txbKurzNotiz.Size = New System.Drawing.Size(558, 20)
        Me.txbKurzNotiz.TabIndex = 4
        '
        'lblKurzNotiz
        '
        Me.lblKurzNotiz.AutoSize = True
        Me.lblKurzNotiz.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblKurzNotiz.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKurzNotiz.Location = New System.Drawing.Point(9, 25)
        Me.lblKurzNotiz.Name = "lblKurzNotiz"
        Me.lblKurzNotiz.Size = New System.Drawing.Size(58, 14)
        Me.lblKurzNotiz.TabIndex = 1
        Me.lblKurzNotiz.Text = "Kurz-Notiz"
        '
        'panNotiz
        '
        Me.panNotiz.BackColor = System.Drawing.SystemColors.Control
        Me.panNotiz.Controls.Add(Me.gbNotizAlle)
        Me.panNotiz.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panNotiz.Location = New System.Drawing.Point(0, 44)
        Me.panNotiz.Name = "panNotiz"
        Me.panNotiz.Padding = New System.Windows.Forms.Padding(3)
        Me.panNotiz.Size = New System.Drawing.Size(579, 524)
        Me.panNotiz.TabIndex = 2
        '
        'frmNotizenGlobalSng
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(579, 601)
        Me.Controls.Add(Me.panNotiz)
        Me.Controls.Add(Me.panSteuerung)
        Me.Controls.Add(Me.panKopf)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNotizenGlobalSng"
        Me.Text = "frmNotizen"
        Me.panSteuerung.ResumeLayout(False)
        Me.gbNotizAlle.ResumeLayout(False)
        Me.gbNotizAlle.PerformLayout()
        Me.gbNotiz.ResumeLayout(False)
        Me.panNotiz.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panKopf As System.Windows.Forms.Panel
    Friend WithEvents panSteuerung As System.Windows.Forms.Panel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents gbNotizAlle As System.Windows.Forms.GroupBox
    Friend WithEvents gbNotiz As System.Windows.Forms.GroupBox
    Friend WithEvents rtbNotiz As System.Windows.Forms.RichTextBox
    Friend WithEvents txbKurzNotiz As System.Windows.Forms.TextBox
    Friend WithEvents lblKurzNotiz As System.Windows.Forms.Label
    Friend WithEvents panNotiz As System.Windows.Forms.Panel
End Class
