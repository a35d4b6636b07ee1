''' <summary>
''' A test form that limits TextBox1 to signed decimal input through its KeyPress handler. Digits
''' and backspace pass. A minus is refused once the text already contains one. A typed period is
''' turned into a comma unless a comma is already present, so typing 12.5 produces "12,5". Every
''' other key is dropped. On validation a message box appears when the minus sits after the first
''' position, though the focus change is not cancelled.
''' </summary>
Public Class TestNumericBox

    Private Sub TestNumericBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        Dim flgNeg As Boolean = True
        Dim testbox As System.Windows.Forms.TextBox


        Select Case Asc(e.KeyChar)
            Case 48 To 57
            Case 8
                ' Backspace erlaubt
            Case 45
                If flgNeg = True Then
                    testbox = sender
                    If testbox.Text.IndexOf("-") > -1 Then
                        e.Handled = True
                    End If
                Else
                    e.Handled = True
                End If
            Case 46
                testbox = sender
                If testbox.Text.IndexOf(",") > -1 Then
                    e.Handled = True
                Else
                    e.KeyChar = ","
                End If
            Case Else
                e.Handled = True
        End Select
    End Sub

    Private Sub TextBox1_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox1.Validating
        Dim errPos As Integer
        Dim testbox As System.Windows.Forms.TextBox
        testbox = sender
        errPos = testbox.Text.IndexOf("-")
        If errPos > 0 Then
            System.Windows.Forms.MessageBox.Show("Zu weit hinten")
        End If

    End Sub
End Class
