''' <summary>
''' Keeps the form maximized, because both loading and every resize set WindowState back to
''' Maximized.
''' </summary>
Public Class Hintergrund


    Private Sub Hintergrund_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Hintergrund_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        Me.WindowState = FormWindowState.Maximized
    End Sub
End Class
