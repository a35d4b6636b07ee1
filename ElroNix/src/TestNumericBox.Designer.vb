<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TestNumericBox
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
        Me.NumericBox1 = New NumericBox.NumericBox()
        Me.NumericBox2 = New NumericBox.NumericBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'NumericBox1
        '
        Me.NumericBox1.CalculateExact = True
        Me.NumericBox1.Decimale = 3
        Me.NumericBox1.ErrorColor = System.Drawing.Color.Empty
        Me.NumericBox1.ErrorMinMaxMsg = Nothing
        Me.NumericBox1.ErrorMsg = Nothing
        Me.NumericBox1.ErrorMsgPart = Nothing
        Me.NumericBox1.ErrorMsgTitle = Nothing
        Me.NumericBox1.ErrorNegativMsg = Nothing
        Me.NumericBox1.Location = New System.Drawing.Point(54, 71)
        Me.NumericBox1.MaximumValue = 0.0R
        Me.NumericBox1.MinimumValue = 0.0R
        Me.NumericBox1.Name = "NumericBox1"
        Me.NumericBox1.NegativColor = System.Drawing.Color.Empty
        Me.NumericBox1.NegativValue = True
        Me.NumericBox1.NumValue = 0.0R
        Me.NumericBox1.Size = New System.Drawing.Size(152, 20)
        Me.NumericBox1.TabIndex = 0
        Me.NumericBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericBox1.ToolTip = Nothing
        '
        'NumericBox2
        '
        Me.NumericBox2.CalculateExact = True
        Me.NumericBox2.Decimale = 3
        Me.NumericBox2.ErrorColor = System.Drawing.Color.Empty
        Me.NumericBox2.ErrorMinMaxMsg = "Wert muss größer 100 und kleiner 300 sein"
        Me.NumericBox2.ErrorMsg = "ErrormSG"
        Me.NumericBox2.ErrorMsgPart = "eRRORmSGpART"
        Me.NumericBox2.ErrorMsgTitle = "NumericBox"
        Me.NumericBox2.ErrorNegativMsg = "Darf nicht negativ sein"
        Me.NumericBox2.Location = New System.Drawing.Point(54, 113)
        Me.NumericBox2.MaximumValue = 0.0R
        Me.NumericBox2.MinimumValue = 0.0R
        Me.NumericBox2.Name = "NumericBox2"
        Me.NumericBox2.NegativColor = System.Drawing.Color.Empty
        Me.NumericBox2.NegativValue = True
        Me.NumericBox2.NumValue = 200.0R
        Me.NumericBox2.Size = New System.Drawing.Size(152, 20)
        Me.NumericBox2.TabIndex = 1
        Me.NumericBox2.Text = "0,0"
        Me.NumericBox2.ToolTip = Nothing
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(60, 157)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(131, 20)
        Me.TextBox1.TabIndex = 2
        '
        'TestNumericBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(463, 365)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.NumericBox2)
        Me.Controls.Add(Me.NumericBox1)
        Me.Name = "TestNumericBox"
        Me.Text = "TestNumericBox"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NumericBox1 As NumericBox.NumericBox
    Friend WithEvents NumericBox2 As NumericBox.NumericBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
End Class
