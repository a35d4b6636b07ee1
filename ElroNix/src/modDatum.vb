''' <summary>
''' Treats a missing or non-date bound as open, replacing the start with 0001-01-01 and the end with
''' 9999-12-31. The checks then test a lockable period against now, check start against end, and
''' check whether today lies in a range.
''' </summary>
Module modDatum

    Public Function fctMakeMinDate() As Date
        Return CDate("0001-01-01")
    End Function
    Public Function fctMakeMaxDate() As Date
        Return CDate("9999-12-31")
    End Function
    Function fctCheckDateMin(objWert As Object) As Date
        Dim dResult As Date
        If IsDate(objWert) Then
            dResult = objWert
        Else
            dResult = fctMakeMinDate()
        End If
        Return dResult
    End Function
    Function fctCheckDateMax(objWert As Object) As Date
        Dim dResult As Date
        If IsDate(objWert) Then
            dResult = objWert
        Else
            dResult = fctMakeMaxDate()
        End If
        Return dResult
    End Function
    Function fctAktivPreiseRabatte(GueltigVon As Object, GueltigBis As Object, Sperre As Boolean) As Boolean
        Dim dVon, dBis As Date
        dVon = IIf(IsDate(GueltigVon), GueltigVon, fctMakeMinDate())
        ' Example: GueltigBis is today at 00:00 and it is now 14:00. Then dBis >= Now fails but
        ' dBis = Today holds, so the entry is active unless Sperre is True.
        dBis = IIf(IsDate(GueltigBis), GueltigBis, fctMakeMaxDate())
        ' An end date without a time counts for the whole of that day; one with a time is
        ' compared against the full current time.
        If dVon <= Date.Now And (dBis >= Date.Now Or dBis = Date.Today) And (IsDBNull(Sperre) Or Sperre = False) Then Return True
        Return False
    End Function
    Function fctCheckDateVonBis(GueltigVon As Object, GueltigBis As Object) As Boolean
        Try
            Dim dVon As Date = IIf(IsDate(GueltigVon), GueltigVon, fctMakeMinDate())
            Dim dBis As Date = IIf(IsDate(GueltigBis), GueltigBis, fctMakeMaxDate())
            If dVon <= dBis Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ' After the message the function ends without a Return, so the caller receives False.
            MessageBox.Show(ex.Message)
        End Try
    End Function
    Function fctCheckHeuteInZeitraum(DatumVon As Object, DatumBis As Object) As Boolean
        Try
            Dim dVon As Date = IIf(IsDate(DatumVon), DatumVon, fctMakeMinDate())
            Dim dBis As Date = IIf(IsDate(DatumBis), DatumBis, fctMakeMaxDate())
            ' The string round trip drops the time of day. A DatumVon of today at 08:00 therefore
            ' gives False, while a DatumBis of today at any time still gives True.
            Dim dHeute As Date = CDate(Date.Now.ToString("yyyy.MM.dd"))
            If dHeute >= dVon And dHeute <= dBis Then Return True
            Return False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        End Try
    End Function
End Module
