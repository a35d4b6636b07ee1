' Both click handlers open a fresh testMDIChild2 as a child window of testMDIParent.
Option Explicit On

Public Class testMDIChild

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Each click builds a separate instance, so repeated clicks open several windows.
        Dim MDIChild2 As New testMDIChild2
        MDIChild2.MdiParent = testMDIParent
        MDIChild2.Show()
    End Sub


    Private Sub Child_Click(sender As Object, e As EventArgs) Handles Child.Click
        Dim MDIChild2 As New testMDIChild2
        MDIChild2.MdiParent = testMDIParent
        MDIChild2.Show()
    End Sub
End Class
