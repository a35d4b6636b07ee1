''' <summary>
''' On load, the form passes itself to subControlStyle with both flags set to False.
''' </summary>
Public Class testControlStyle

    Private Sub testControlStyle_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Call subControlStyle(Me, False, False)
    End Sub
End Class
