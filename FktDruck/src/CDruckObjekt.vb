''' <summary>
''' Abstract base for print jobs: each subclass implements Drucken, and Parameter is created on
''' first access, so it is never Nothing.
''' </summary>
Public MustInherit Class CDruckObjekt


#Region "Eigenschaften"

    Private fParameter As CParameter
    Public ReadOnly Property Parameter As CParameter
        Get
            If fParameter Is Nothing Then
                fParameter = New CParameter
            End If
            Return fParameter
        End Get
    End Property

#End Region


#Region "Methoden"


    Friend MustOverride Function Drucken() As Boolean


#End Region


End Class
