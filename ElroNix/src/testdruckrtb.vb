''' <summary>
''' On load, runs MakeDatenPool, then loads the RTF setting DefDruckRTFKopfgrafikErsteSeite into
''' rtb1.
''' </summary>
Public Class testdruckrtb

    Private Sub testdruckrtb_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Call MakeDatenPool(False)
        rtb1.Rtf = fctReadString("DefDruckRTFKopfgrafikErsteSeite", "S"c, Nothing)
    End Sub
End Class
