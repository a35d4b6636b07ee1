<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class testdruckrtb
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
        Me.rtb1 = New System.Windows.Forms.RichTextBox()
        Me.SuspendLayout()
        '
        'rtb1
        '
        Me.rtb1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtb1.Location = New System.Drawing.Point(0, 0)
        Me.rtb1.Name = "rtb1"
        Me.rtb1.Size = New System.Drawing.Size(284, 262)
        Me.rtb1.TabIndex = 0
        Me.rtb1.Text = ""
        '
        'testdruckrtb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 262)
        Me.Controls.Add(Me.rtb1)
        Me.Name = "testdruckrtb"
        Me.Text = "testdruckrtb"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rtb1 As System.Windows.Forms.RichTextBox
End Class
