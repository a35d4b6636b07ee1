Option Compare Text

Public NotInheritable Class frmStartSystem

    Private Sub frmStartSystem_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Set the application title.
        Dim titleText As String
        ' With no title set, the assembly name without extension is shown instead.
        If My.Application.Info.Title <> "" Then
            titleText = My.Application.Info.Title
        Else
            titleText = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.ApplicationTitle.Text = titleText
        ' Initialize the version and copyright text.
        Me.Version.Text = System.String.Format(Me.Version.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)

        Me.Copyright.Text = My.Application.Info.Copyright

    End Sub

    Private Sub frmStartSystem_Shown(sender As Object, e As EventArgs) Handles Me.Shown


    End Sub

    Private Sub timStart_Tick(sender As Object, e As EventArgs) Handles timStart.Tick
        ' Internaldaten
        MakeDatenPool(False)

        ' The timer must be off before ShowDialog, because the modal message loop would otherwise
        ' let it tick again and open more dialogs.
        timStart.Enabled = False

        Dim tFrm As New frmDataCenter
        tFrm.Visible = False
        tFrm.ShowDialog()
        tFrm.Dispose()
        ' This start form closes only after the data-center dialog has returned.
        Me.Close()
    End Sub
End Class
