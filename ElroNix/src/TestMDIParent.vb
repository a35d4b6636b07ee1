''' <summary>
''' An MDI container form: each click on AufrufChild opens a new testMDIChild inside it, and on load
''' the MdiClient area behind the child windows is painted WhiteSmoke.
''' </summary>
Public Class testMDIParent

    Private Sub AufrufChild_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AufrufChild.Click
        Dim MDIChild As testMDIChild

        MDIChild = New testMDIChild
        MDIChild.MdiParent = Me
        MDIChild.Show()
    End Sub

    Private Sub testMDIParent_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim c As Control
        For Each c In Me.Controls
            If TypeOf c Is MdiClient Then
                c.BackColor = Color.WhiteSmoke
            End If
        Next
    End Sub
End Class
