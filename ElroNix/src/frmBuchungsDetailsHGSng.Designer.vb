<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBuchungsDetailsHGSng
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
        Me.scKennung__Text = New System.Windows.Forms.SplitContainer()
        Me.txbHGKennung = New System.Windows.Forms.TextBox()
        Me.lblHGKennung = New System.Windows.Forms.Label()
        Me.txbHGText = New System.Windows.Forms.TextBox()
        Me.lblHGText = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.panSteuerung.SuspendLayout()
        CType(Me.scKennung__Text, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scKennung__Text.Panel1.SuspendLayout()
        Me.scKennung__Text.Panel2.SuspendLayout()
        Me.scKennung__Text.SuspendLayout()
        Me.SuspendLayout()
        '
        'panKopf
        '
        Me.panKopf.Dock = System.Windows.Forms.DockStyle.Top
        Me.panKopf.Location = New System.Drawing.Point(0, 0)
        Me.panKopf.Name = "panKopf"
        Me.panKopf.Size = New System.Drawing.Size(406, 41)
        Me.panKopf.TabIndex = 0
        Me.panKopf.Visible = False
        '
        'panSteuerung
        '
        Me.panSteuerung.BackColor = System.Drawing.Color.LightSteelBlue
        Me.panSteuerung.Controls.Add(Me.btnAbbrechen)
        Me.panSteuerung.Controls.Add(Me.btnOK)
        Me.panSteuerung.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panSteuerung.Location = New System.Drawing.Point(0, 119)
        Me.panSteuerung.Name = "panSteuerung"
        Me.panSteuerung.Size = New System.Drawing.Size(406, 32)
        Me.panSteuerung.TabIndex = 1
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Location = New System.Drawing.Point(235, 4)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(80, 24)
        Me.btnAbbrechen.TabIndex = 2
        Me.btnAbbrechen.Text = "Ab&brechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(319, 4)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 24)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'scKennung__Text
        '
        Me.scKennung__Text.Dock = System.Windows.Forms.DockStyle.Top
        Me.scKennung__Text.Location = New System.Drawing.Point(0, 41)
        Me.scKennung__Text.Name = "scKennung__Text"
        '
        'scKennung__Text.Panel1
        '
        Me.scKennung__Text.Panel1.Controls.Add(Me.txbHGKennung)
        Me.scKennung__Text.Panel1.Controls.Add(Me.lblHGKennung)
        '
        'scKennung__Text.Panel2
        '
        Me.scKennung__Text.Panel2.Controls.Add(Me.txbHGText)
        Me.scKennung__Text.Panel2.Controls.Add(Me.lblHGText)
        Me.scKennung__Text.Panel2.Controls.Add(Me.Label1)
        Me.scKennung__Text.Size = New System.Drawing.Size(406, 47)
        Me.scKennung__Text.SplitterDistance = 76
        Me.scKennung__Text.TabIndex = 2
        Me.scKennung__Text.TabStop = False
        '
        'txbHGKennung
        '
        Me.txbHGKennung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbHGKennung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txbHGKennung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbHGKennung.Location = New System.Drawing.Point(2, 20)
        Me.txbHGKennung.MaxLength = 1
        Me.txbHGKennung.Name = "txbHGKennung"
        Me.txbHGKennung.Size = New System.Drawing.Size(72, 21)
        Me.txbHGKennung.TabIndex = 24
        '
        'lblHGKennung
        '
        Me.lblHGKennung.AutoSize = True
        Me.lblHGKennung.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHGKennung.Location = New System.Drawing.Point(2, 3)
        Me.lblHGKennung.Name = "lblHGKennung"
        Me.lblHGKennung.Size = New System.Drawing.Size(67, 13)
        Me.lblHGKennung.TabIndex = 23
        Me.lblHGKennung.Text = "HG-Kennung"
        '
        'txbHGText
        '
        Me.txbHGText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txbHGText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txbHGText.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbHGText.Location = New System.Drawing.Point(2, 20)
        Me.txbHGText.MaxLength = 50
        Me.txbHGText.Name = "txbHGText"
        Me.txbHGText.Size = New System.Drawing.Size(322, 21)
        Me.txbHGText.TabIndex = 26
        '
        'lblHGText
        '
        Me.lblHGText.AutoSize = True
        Me.lblHGText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHGText.Location = New System.Drawing.Point(2, 3)
        Me.lblHGText.Name = "lblHGText"
        Me.lblHGText.Size = New System.Drawing.Size(47, 13)
        Me.lblHGText.TabIndex = 25
        Me.lblHGText.Text = "HG-Text"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(-137, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "QualID2"
        '
        'frmBuchungsDetailsHGSng
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(406, 151)
        Me.Controls.Add(Me.scKennung__Text)
        Me.Controls.Add(Me.panSteuerung)
        Me.Controls.Add(Me.panKopf)
        Me.Name = "frmBuchungsDetailsHGSng"
        Me.Text = "Hauptgruppe"
        Me.panSteuerung.ResumeLayout(False)
        Me.scKennung__Text.Panel1.ResumeLayout(False)
        Me.scKennung__Text.Panel1.PerformLayout()
        Me.scKennung__Text.Panel2.ResumeLayout(False)
        Me.scKennung__Text.Panel2.PerformLayout()
        CType(Me.scKennung__Text, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scKennung__Text.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panKopf As System.Windows.Forms.Panel
    Friend WithEvents panSteuerung As System.Windows.Forms.Panel
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents scKennung__Text As System.Windows.Forms.SplitContainer
    Friend WithEvents txbHGKennung As System.Windows.Forms.TextBox
    Friend WithEvents lblHGKennung As System.Windows.Forms.Label
    Friend WithEvents txbHGText As System.Windows.Forms.TextBox
    Friend WithEvents lblHGText As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
