<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class testControlStyle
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
        Me.gb1 = New System.Windows.Forms.GroupBox()
        Me.txb1_gb1 = New System.Windows.Forms.TextBox()
        Me.tc1 = New System.Windows.Forms.TabControl()
        Me.tp1_tc1 = New System.Windows.Forms.TabPage()
        Me.tp2_tc1 = New System.Windows.Forms.TabPage()
        Me.tc2 = New System.Windows.Forms.TabControl()
        Me.tp1_tc2 = New System.Windows.Forms.TabPage()
        Me.txb2_tc2_tp2 = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.gb1.SuspendLayout()
        Me.tc1.SuspendLayout()
        Me.tp2_tc1.SuspendLayout()
        Me.tc2.SuspendLayout()
        Me.tp1_tc2.SuspendLayout()
        Me.SuspendLayout()
        '
        'gb1
        '
        Me.gb1.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.gb1.Controls.Add(Me.txb1_gb1)
        Me.gb1.Location = New System.Drawing.Point(168, 35)
        Me.gb1.Name = "gb1"
        Me.gb1.Size = New System.Drawing.Size(238, 90)
        Me.gb1.TabIndex = 0
        Me.gb1.TabStop = False
        Me.gb1.Text = "gb1"
        '
        'txb1_gb1
        '
        Me.txb1_gb1.Location = New System.Drawing.Point(35, 33)
        Me.txb1_gb1.Name = "txb1_gb1"
        Me.txb1_gb1.Size = New System.Drawing.Size(171, 20)
        Me.txb1_gb1.TabIndex = 0
        '
        'tc1
        '
        Me.tc1.Controls.Add(Me.tp1_tc1)
        Me.tc1.Controls.Add(Me.tp2_tc1)
        Me.tc1.Location = New System.Drawing.Point(179, 176)
        Me.tc1.Name = "tc1"
        Me.tc1.SelectedIndex = 0
        Me.tc1.Size = New System.Drawing.Size(261, 136)
        Me.tc1.TabIndex = 1
        '
        'tp1_tc1
        '
        Me.tp1_tc1.Location = New System.Drawing.Point(4, 22)
        Me.tp1_tc1.Name = "tp1_tc1"
        Me.tp1_tc1.Padding = New System.Windows.Forms.Padding(3)
        Me.tp1_tc1.Size = New System.Drawing.Size(253, 110)
        Me.tp1_tc1.TabIndex = 0
        Me.tp1_tc1.Text = "tp1"
        Me.tp1_tc1.UseVisualStyleBackColor = True
        '
        'tp2_tc1
        '
        Me.tp2_tc1.Controls.Add(Me.tc2)
        Me.tp2_tc1.Location = New System.Drawing.Point(4, 22)
        Me.tp2_tc1.Name = "tp2_tc1"
        Me.tp2_tc1.Padding = New System.Windows.Forms.Padding(3)
        Me.tp2_tc1.Size = New System.Drawing.Size(253, 110)
        Me.tp2_tc1.TabIndex = 1
        Me.tp2_tc1.Text = "tp2"
        Me.tp2_tc1.UseVisualStyleBackColor = True
        '
        'tc2
        '
        Me.tc2.Controls.Add(Me.tp1_tc2)
        Me.tc2.Controls.Add(Me.TabPage2)
        Me.tc2.Location = New System.Drawing.Point(26, 19)
        Me.tc2.Name = "tc2"
        Me.tc2.SelectedIndex = 0
        Me.tc2.Size = New System.Drawing.Size(199, 71)
        Me.tc2.TabIndex = 0
        '
        'tp1_tc2
        '
        Me.tp1_tc2.Controls.Add(Me.txb2_tc2_tp2)
        Me.tp1_tc2.Location = New System.Drawing.Point(4, 22)
        Me.tp1_tc2.Name = "tp1_tc2"
        Me.tp1_tc2.Padding = New System.Windows.Forms.Padding(3)
        Me.tp1_tc2.Size = New System.Drawing.Size(191, 45)
        Me.tp1_tc2.TabIndex = 0
        Me.tp1_tc2.Text = "tp1_tc2"
        Me.tp1_tc2.UseVisualStyleBackColor = True
        '
        'txb2_tc2_tp2
        '
        Me.txb2_tc2_tp2.Location = New System.Drawing.Point(30, 11)
        Me.txb2_tc2_tp2.Name = "txb2_tc2_tp2"
        Me.txb2_tc2_tp2.Size = New System.Drawing.Size(125, 20)
        Me.txb2_tc2_tp2.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(191, 45)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'testControlStyle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(597, 458)
        Me.Controls.Add(Me.tc1)
        Me.Controls.Add(Me.gb1)
        Me.Name = "testControlStyle"
        Me.Text = "testControlStyle"
        Me.gb1.ResumeLayout(False)
        Me.gb1.PerformLayout()
        Me.tc1.ResumeLayout(False)
        Me.tp2_tc1.ResumeLayout(False)
        Me.tc2.ResumeLayout(False)
        Me.tp1_tc2.ResumeLayout(False)
        Me.tp1_tc2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gb1 As System.Windows.Forms.GroupBox
    Friend WithEvents txb1_gb1 As System.Windows.Forms.TextBox
    Friend WithEvents tc1 As System.Windows.Forms.TabControl
    Friend WithEvents tp1_tc1 As System.Windows.Forms.TabPage
    Friend WithEvents tp2_tc1 As System.Windows.Forms.TabPage
    Friend WithEvents tc2 As System.Windows.Forms.TabControl
    Friend WithEvents tp1_tc2 As System.Windows.Forms.TabPage
    Friend WithEvents txb2_tc2_tp2 As System.Windows.Forms.TextBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
End Class
