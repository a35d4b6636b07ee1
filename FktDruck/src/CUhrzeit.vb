Namespace Global.SystemHelper

    ''' <summary>
    ''' Time helpers for hour values kept as decimal numbers.
    ''' </summary>
    Friend Class CUhrzeit

        ''' <summary>
        ''' Decimal hours as a time span rounded to whole minutes, e.g. 1.75 gives 1:45.
        ''' </summary>
        Friend Shared Function ConvertStundenToZeit(ByVal Stunden As Decimal) As TimeSpan
            Return TimeSpan.FromMinutes(Math.Round(Stunden * 60))
        End Function

        ''' <summary>
        ''' "hh:mm" with at least two digits for the hours, e.g. "00:45"; hours beyond a day go on
        ''' counting ("26:30").
        ''' </summary>
        Friend Shared Function MakeZeitString(ByVal Zeit As TimeSpan) As String
            Return String.Format("{0:00}:{1:00}", Fix(Zeit.TotalHours), Math.Abs(Zeit.Minutes))
        End Function

    End Class

End Namespace
