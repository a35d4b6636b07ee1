''' <summary>
''' Entry point for callers: creates invoice or dunning print objects, runs printing through their
''' Drucken override and reports the version from CGH.FileVersion.
''' </summary>
Public Class CDruckManager


#Region "Methoden"


    Public Function Drucken(DruckObjekt As CDruckObjekt) As Boolean
        Return DruckObjekt.Drucken()
    End Function

    Public Shared Function GetDLLVersion() As String
        Return CGH.FileVersion
    End Function

#End Region


    Public Function NewFakturaDruckObjekt() As CFakturaDruckObjekt
        Return New CFakturaDruckObjekt()
    End Function

    Public Function NewMahnungDruckObjekt() As CMahnungDruckObjekt
        Return New CMahnungDruckObjekt()
    End Function

End Class
