''' <summary>
''' When first shown, the form reports its own size in a message box.
''' </summary>
Public Class Test_Size

    Private Sub Test_Size_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown
        MessageBox.Show("Die Größe der Form " & Me.Size.ToString)
    End Sub
End Class
