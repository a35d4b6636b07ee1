''' <summary>
''' Measures elapsed time between calls: a call with Ausgabe False marks a start, and a call with
''' True computes the elapsed ticks since the previous call.
''' </summary>
Module modZeitmessung

    Private strNameZeit1 As String

    ''' <summary>
    ''' Programmlaufzeiten messen
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub subTicks(ByVal Name As String, ByVal Ausgabe As Boolean)
        ' Static keeps the start time across calls and is initialised only on the first call.
        Static tickzeitanfang As DateTime = Date.Now
        Dim tickzeitende As DateTime
        Dim laufzeit As TimeSpan
        Dim ticksdifferenz As Long

        If Ausgabe = True Then
            tickzeitende = Date.Now
            ' A tick is 100 ns, so 10000 ticks are one millisecond.
            ticksdifferenz = tickzeitende.Ticks - tickzeitanfang.Ticks
            laufzeit = New TimeSpan(ticksdifferenz)
            If ticksdifferenz > 10000 Then
            End If
        Else
            tickzeitanfang = Date.Now
        End If
        ' The start is reset after every call, so each measurement runs from the previous call.
        tickzeitanfang = Date.Now
    End Sub

End Module
