' Shared helpers for German calendar work: ISO-style week numbers, first and last days of years,
' quarters, months and weeks, weekday and month names, and public holidays. Weekdays are numbered
' Monday = 1 to Sunday = 7 through GetWochenTag, which CalcKW and the week-bound helpers build on.
' Holiday queries share a one-year cache: mFeiertage holds the dates indexed by enumFeiertage,
' mFeiertagsnamen the matching names filled once by the shared constructor, and mLastFeiertagsJahr
' the cached year. Each holiday query calls CalcFeiertage first whenever the asked year differs
' from the cached one. EmptyDate (DateTime.MinValue) serves as the "no date" marker.
Partial Friend Class CKalender
    ''' <summary>
    ''' The values double as indices into mFeiertage and mFeiertagsnamen, so they must stay within
    ''' 1..13 to fit the arrays sized in the shared constructor.
    ''' </summary>
    Friend Enum enumFeiertage
        eFT_OsterSonntag = 1
        eFT_OsterMontag = 2
        eFT_Karfreitag = 3
        eFT_PfingstSonntag = 4
        eFT_PfingstMontag = 5
        eFT_ChrHimmelfahrt = 6
        eFT_Fronleichnam = 7
        eFT_Buss_Bettag = 8
        eFT_Neujahr = 9
        eFT_Tag_dt_Einheit = 10
        eFT_1_Weihnachtstag = 11
        eFT_2_Weihnachtstag = 12
        eFT_1_Mai = 13
    End Enum

    ''' <summary>
    ''' Year whose dates mFeiertage currently holds; it starts at 0, so the first query for any real
    ''' year triggers a calculation.
    ''' </summary>
    Private Shared mLastFeiertagsJahr As Integer
    Private Shared mFeiertage() As DateTime
    Private Shared mFeiertagsnamen() As String

    Shared Sub New()
        ' Upper bound 13 gives slots 0..13, so every enumFeiertage value indexes the arrays
        ' directly; slot 0 gets no name.
        ReDim mFeiertage(13)
        ReDim mFeiertagsnamen(13)
        mFeiertagsnamen(enumFeiertage.eFT_OsterSonntag) = "Ostersonntag"
        mFeiertagsnamen(enumFeiertage.eFT_OsterMontag) = "Ostermontag"
        mFeiertagsnamen(enumFeiertage.eFT_Karfreitag) = "Karfreitag"
        mFeiertagsnamen(enumFeiertage.eFT_PfingstSonntag) = "Pfingstsonntag"
        mFeiertagsnamen(enumFeiertage.eFT_PfingstMontag) = "Pfingstmontag"
        mFeiertagsnamen(enumFeiertage.eFT_ChrHimmelfahrt) = "Christi Himmelfahrt"
        mFeiertagsnamen(enumFeiertage.eFT_Fronleichnam) = "Fronleichnam"
        mFeiertagsnamen(enumFeiertage.eFT_Buss_Bettag) = "Buß- u. Bettag"
        mFeiertagsnamen(enumFeiertage.eFT_Neujahr) = "Neujahr"
        mFeiertagsnamen(enumFeiertage.eFT_Tag_dt_Einheit) = "Tag der dt. Einheit"
        mFeiertagsnamen(enumFeiertage.eFT_1_Weihnachtstag) = "1. Weihnachtstag"
        mFeiertagsnamen(enumFeiertage.eFT_2_Weihnachtstag) = "2. Weihnachtstag"
        mFeiertagsnamen(enumFeiertage.eFT_1_Mai) = "Maifeiertag"
    End Sub

    Friend Shared Function CurrentMonth() As Integer
        Return Today.Month
    End Function

    ''' <summary>
    ''' Counts weeks from a Monday-aligned start of the year, with corrections for early January and
    ''' late December.
    ''' </summary>
    Friend Shared Function CalcKW(Datum As Date) As Integer
        Dim vErsterTag As Date
        Dim vTagesVersatz As Integer
        Dim vAnzahlWoch As Integer
        Dim vZusatzWoch As Integer

        If Not IsDate(Datum) Then
            Return 1
        End If

        vErsterTag = JahresErster(Datum)
        ' Number of days Jan 1 lies after Monday; adding it makes the count start on that week's
        ' Monday.
        vTagesVersatz = GetWochenTag(vErsterTag) - 1

        ' A year starting Friday to Sunday puts its first days in the previous year's last week,
        ' so one week is subtracted.
        If GetWochenTag(vErsterTag) >= 5 Then
            vZusatzWoch = 1
        Else
            vZusatzWoch = 0
        End If

        ' For 2024-01-10, Jan 1 is a Monday, so the offset is 0 and the count is 9 + 1 + 0 = 10.
        vAnzahlWoch = GetDateDiffAbs(Datum, vErsterTag) + 1 + vTagesVersatz
        Select Case Datum.Month
            Case 1
                ' Dividing by 7.01 instead of 7 keeps day 7 in week 1: 7 / 7.01 truncates to 0,
                ' giving week 1, and 10 / 7.01 gives week 2.
                CalcKW = Int(vAnzahlWoch / 7.01) + 1 - vZusatzWoch
                ' Jan 31 = KW 1 !
                ' ist aufgrund von Anwender-Vorstellungen (und jahrtausendealter Gewohnheit)   Jan 31 = KW 2 !
                ' -> lieber die Daten durch "Offset's" anpassen, als Anwender durcheinander zu bringen
                If CalcKW = 0 Then
                    ' Week 0 means the date belongs to the previous year's last week. For
                    ' 2021-01-01 (a Friday) the count is 5, giving 0 + 1 - 1 = 0, and the
                    ' recursion on 2020-12-31 yields 53.
                    CalcKW = CalcKW(JahresLetzter(Datum.Year - 1))
                End If
            Case 12
                CalcKW = CInt(Int(vAnzahlWoch / 7.01)) + 1 - vZusatzWoch
                ' Spezial : wenn Dez 31/Dez 30 schon KW 01 oder Dez 29 schon Kw1 ist, muss Jahresletzter immer KW1 sein !
                If Datum.Day >= 29 AndAlso GetWochenTag(Datum) <= 3 Then
                    If GetWochenTag(JahresLetzter(Datum)) <= 3 Then
                        CalcKW = 1
                    End If
                End If
            Case Else
                CalcKW = CInt(Int(vAnzahlWoch / 7.01)) + 1 - vZusatzWoch
        End Select
    End Function

    ''' <summary>
    ''' Returns EmptyDate for empty or unparsable text; only text that IsDate accepts is converted.
    ''' </summary>
    Friend Shared Function DateByString(DatumAusdruck As String) As DateTime
        If CString.HatInhalt(DatumAusdruck) Then
            If IsDate(DatumAusdruck) Then
                Return DatumAusdruck
            Else
                Return EmptyDate
            End If
        Else
            Return EmptyDate
        End If

    End Function

    Friend Shared Function DateByYMD(Year As Integer, Month As Integer, Day As Integer) As DateTime
        Return DateSerial(Year, Month, Day)
    End Function

    Friend Shared Function DateToInt32(Datum As DateTime) As Integer
        ' Produces a sortable yyyymmdd number, e.g. 2024-03-05 becomes 20240305.
        Return Datum.Year * 10000 + Datum.Month * 100 + Datum.Day
    End Function

    Friend Shared Function CurrentYear() As Integer
        Return Today.Year
    End Function

    ''' <summary>
    ''' Returns "" for ordinary days. Heiligabend and Silvester are named only when IsFeiertag finds
    ''' no holiday.
    ''' </summary>
    Friend Shared Function FeiertagsBezeichnung(Datum As DateTime) As String
        Dim i As Integer
        FeiertagsBezeichnung = ""

        If Year(Datum) <> mLastFeiertagsJahr Then
            CalcFeiertage(Year(Datum))
        End If

        If IsFeiertag(Datum) Then
            For i = 1 To UBound(mFeiertage)
                ' The DateTime comparison includes the time, so a date with a time of day matches
                ' no holiday.
                If mFeiertage(i) = Datum Then
                    FeiertagsBezeichnung = mFeiertagsnamen(i)
                    Exit For
                End If
            Next
        ElseIf IsHeiligabend(Datum) Then
            FeiertagsBezeichnung = "Heiligabend"
        ElseIf IsSilvester(Datum) Then
            FeiertagsBezeichnung = "Silvester"
        End If
    End Function

    Friend Shared Function FirstDayOfYear() As DateTime
        Return FirstDayOfYear(CurrentYear)
    End Function

    Friend Shared Function FirstDayOfYear(Jahr As Integer) As DateTime
        Return New DateTime(Jahr, 1, 1)
    End Function

    Friend Shared Function FirstDayOfYear(Datum As DateTime) As DateTime
        Return New DateTime(Datum.Year, 1, 1)
    End Function

    Friend Shared Function Gestern() As DateTime
        Return Today.AddDays(-1)
    End Function

    Friend Shared Function GetDateWithoutTime(ByVal parDate As DateTime) As DateTime
        ' Rebuilding the date from year, month and day drops the time part.
        Return DateByYMD(parDate.Year, parDate.Month, parDate.Day)
    End Function

    Friend Shared Function GetDateDiff(ByVal Datum1 As DateTime, ByVal Datum2 As DateTime) As Integer
        ' The result is signed: positive when Datum2 is later than Datum1.
        Return DateDiff(DateInterval.Day, Datum1, Datum2, FirstDayOfWeek.Monday)
    End Function

    Friend Shared Function GetDateDiffAbs(ByVal Datum1 As DateTime, ByVal Datum2 As DateTime) As Integer
        Return Math.Abs(DateDiff(DateInterval.Day, Datum1, Datum2, FirstDayOfWeek.Monday))
    End Function

    Friend Shared Function GetListOfWochentage(Optional KurzForm As Boolean = False) As List(Of String)

        Dim i As Integer
        GetListOfWochentage = New List(Of String)
        For i = 1 To 7
            GetListOfWochentage.Add(TagesBezeichnung(i, KurzForm))
        Next
    End Function

    Friend Shared Function GetListOfWochentage2() As List(Of String)
        Dim i As Integer
        GetListOfWochentage2 = New List(Of String)
        For i = 1 To 7
            GetListOfWochentage2.Add(TagesBezeichnung2(i))
        Next
    End Function

    Friend Shared Function GetMonatsDiffAbs(ByVal Datum1 As DateTime, ByVal Datum2 As DateTime) As Integer
        ' Counts month boundaries crossed, so Jan 31 to Feb 1 gives 1.
        Return Math.Abs(DateDiff(DateInterval.Month, Datum1, Datum2, FirstDayOfWeek.Monday))
    End Function

    Friend Shared Function GetMonatsname(ByVal Monat As Integer, Optional Shortname As Boolean = False) As String
        Return GetMonatsname(MonatsErster(Monat, CurrentYear), Shortname)
    End Function

    Friend Shared Function GetMonatsname(ByVal Datum As DateTime, Optional Shortname As Boolean = False) As String
        ' The name comes from the current culture; the short form simply keeps the first three
        ' characters.
        GetMonatsname = Datum.ToString("MMMM")
        If Shortname AndAlso GetMonatsname.Length > 3 Then
            GetMonatsname = GetMonatsname.Substring(0, 3)
        End If
    End Function

    Friend Shared Function GetQuartalsBezeichnung(ByVal Datum As DateTime) As String
        ' Dividing by 3.01 keeps the last month of each quarter inside it: March gives Int(0.997)
        ' + 1 = Q1, April Q2, December Q4.
        Return "Q" & CInt(Int(Datum.Month / (3 + 0.01)) + 1)
    End Function

    Friend Shared Function GetWochenTag(ByVal Datum As DateTime) As Integer
        Dim WT As Integer
        WT = Datum.DayOfWeek
        ' DayOfWeek numbers Sunday as 0; moving it to 7 gives Monday = 1 through Sunday = 7.
        If WT = 0 Then WT = 7
        Return WT
    End Function

    Friend Shared Function Heute() As DateTime
        Return Today
    End Function

    Friend Shared Function HeuteMitUhrzeit() As DateTime
        Return Now
    End Function

    Friend Shared Function IsFeiertag(Datum As DateTime) As Boolean
        Dim i As Integer
        IsFeiertag = False
        ' EmptyDate is never a holiday and never triggers a calculation.
        If Datum <> CKalender.EmptyDate Then
            If Datum.Year <> mLastFeiertagsJahr Then
                CalcFeiertage(Datum.Year)
            End If

            For i = LBound(mFeiertage) To UBound(mFeiertage)
                ' Fronleichnam, Buß- und Bettag, Ostersonntag and Pfingstsonntag are passed over,
                ' so these dates do not count as holidays here, and FeiertagsBezeichnung returns
                ' "" for them.
                Select Case i
                    Case enumFeiertage.eFT_Fronleichnam _
                    , enumFeiertage.eFT_Buss_Bettag

                    Case enumFeiertage.eFT_OsterSonntag _
                    , enumFeiertage.eFT_PfingstSonntag

                    Case Else
                        If mFeiertage(i) = Datum Then
                            IsFeiertag = True
                            Exit For
                        End If
                End Select
            Next
            ' Recording the year here keeps repeated queries for the same year from recalculating.
            mLastFeiertagsJahr = Datum.Year
        End If
    End Function

    Friend Shared Function IsHalberFeiertag(Datum As DateTime) As Boolean
        Return IsHeiligabend(Datum) OrElse IsSilvester(Datum)
    End Function

    Friend Shared Function IsHeiligabend(ByVal Datum As DateTime) As Boolean
        If Datum.Month = 12 AndAlso Datum.Day = 24 Then Return True
        Return False
    End Function

    Friend Shared Function IsOsterSonntag(ByVal Datum As DateTime) As Boolean
        If Year(Datum) <> mLastFeiertagsJahr Then
            CalcFeiertage(Year(Datum))
        End If

        ' Reads the cached slot directly, so it relies on the recalculation above having filled it
        ' for this year.
        If mFeiertage(CKalender.enumFeiertage.eFT_OsterSonntag) = Datum Then
            Return True
        End If

        Return False
    End Function

    Friend Shared Function IsPfingstSonntag(ByVal Datum As DateTime) As Boolean
        If Year(Datum) <> mLastFeiertagsJahr Then
            CalcFeiertage(Year(Datum))
        End If

        If mFeiertage(CKalender.enumFeiertage.eFT_PfingstSonntag) = Datum Then
            Return True
        End If

        Return False
    End Function

    Friend Shared Function IsSilvester(ByVal Datum As DateTime) As Boolean
        If Datum.Month = 12 AndAlso Datum.Day = 31 Then Return True
        Return False
    End Function

    Friend Shared Function IsWochenende(ByVal Datum As DateTime) As Boolean
        Return GetWochenTag(Datum) = 6 OrElse GetWochenTag(Datum) = 7
    End Function

    Friend Shared Function JahresErster() As DateTime
        Return New DateTime(CurrentYear, 1, 1)
    End Function

    Friend Shared Function JahresErster(Jahr As Integer) As DateTime
        Return New DateTime(Jahr, 1, 1)
    End Function

    Friend Shared Function JahresErster(Datum As DateTime) As DateTime
        Return New DateTime(Datum.Year, 1, 1)
    End Function

    Friend Shared Function JahresLetzter() As DateTime
        Return New DateTime(CurrentYear, 12, 31)
    End Function

    Friend Shared Function JahresLetzter(Jahr As Integer) As DateTime
        Return New DateTime(Jahr, 12, 31)
    End Function

    Friend Shared Function JahresLetzter(Datum As DateTime) As DateTime
        Return New DateTime(Datum.Year, 12, 31)
    End Function

    Friend Shared Function LastDayOfYear() As DateTime
        Return LastDayOfYear(CurrentYear)
    End Function

    Friend Shared Function LastDayOfYear(Jahr As Integer) As DateTime
        Return New DateTime(Jahr, 12, 31)
    End Function

    Friend Shared Function LastDayOfYear(Datum As DateTime) As DateTime
        Return New DateTime(Datum.Year, 12, 31)
    End Function

    Friend Shared Function MonatsErster() As DateTime
        Return New DateTime(CurrentYear, CurrentMonth, 1)
    End Function

    Friend Shared Function MonatsErster(Datum As DateTime) As DateTime
        Return New DateTime(Datum.Year, Datum.Month, 1)
    End Function

    Friend Shared Function MonatsErster(ByVal Monat As Integer, ByVal Jahr As Integer) As DateTime
        Return New DateTime(Jahr, Monat, 1)
    End Function

    Friend Shared Function MonatsLetzter() As DateTime
        Dim vDatum As DateTime
        vDatum = New DateTime(CurrentYear, CurrentMonth, 1)
        Return vDatum.AddMonths(1).AddDays(-1)
    End Function

    Friend Shared Function MonatsLetzter(Datum As DateTime) As DateTime
        Dim vDatum As DateTime
        vDatum = New DateTime(Datum.Year, Datum.Month, 1)
        ' Going to the next month's first and stepping back one day handles leap years, e.g.
        ' February 2024 ends on Feb 29.
        Return vDatum.AddMonths(1).AddDays(-1)
    End Function

    Friend Shared Function MonatsLetzter(ByVal Monat As Integer, ByVal Jahr As Integer) As DateTime
        Dim vDatum As DateTime
        vDatum = New DateTime(Jahr, Monat, 1)
        Return vDatum.AddMonths(1).AddDays(-1)
    End Function

    Friend Shared ReadOnly Property EmptyDate() As DateTime
        Get
            Return DateTime.MinValue
        End Get
    End Property

    Friend Shared Function Morgen() As DateTime
        Return Today.AddDays(1)
    End Function

    Friend Shared Function QuartalsErster() As DateTime
        Return QuartalsErster(Heute)
    End Function

    Friend Shared Function QuartalsErster(Datum As DateTime) As DateTime
        ' The quarter number times 3 minus 2 gives its first month: May gives Int(5 / 3.01) + 1 =
        ' 2, so the result is April 1.
        Return New DateTime(Datum.Year, CInt(Int(Datum.Month / (3 + 0.01)) + 1) * 3 - 2, 1)
    End Function

    Friend Shared Function QuartalsErster(ByVal Quartal As Integer, ByVal Jahr As Integer) As DateTime
        ' Quarter values outside 1..4 give an invalid month, which the DateTime constructor
        ' rejects with an exception.
        Return New DateTime(Jahr, Quartal * 3 - 2, 1)
    End Function

    Friend Shared Function QuartalsLetzter() As DateTime
        Return QuartalsLetzter(Heute)
    End Function

    Friend Shared Function QuartalsLetzter(Datum As DateTime) As DateTime
        Select Case Datum.Month
            Case 1, 2, 3
                QuartalsLetzter = New DateTime(Datum.Year, 3, 31)
            Case 4, 5, 6
                QuartalsLetzter = New DateTime(Datum.Year, 6, 30)
            Case 7, 8, 9
                QuartalsLetzter = New DateTime(Datum.Year, 9, 30)
            Case 10, 11, 12
                QuartalsLetzter = New DateTime(Datum.Year, 12, 31)
            Case Else
                Return DateTime.MinValue
        End Select
    End Function

    Friend Shared Function QuartalsLetzter(ByVal Quartal As Integer, ByVal Jahr As Integer) As DateTime
        ' Quarter * 3 is that quarter's last month, which selects the matching case in the
        ' overload above.
        Return QuartalsLetzter(New DateTime(Jahr, Quartal * 3, 1))
    End Function

    Friend Shared Function TagesBezeichnung(ByVal Datum As DateTime, Optional Kurz As Boolean = True) As String
        ' Weekday and WeekdayName both count from Monday here, so the number passed between them
        ' stays consistent; the names follow the current culture.
        Return WeekdayName(Weekday(Datum, FirstDayOfWeek.Monday), Kurz, FirstDayOfWeek.Monday)
    End Function

    Friend Shared Function TagesBezeichnung(parWochentag As Integer, Optional parKurz As Boolean = True) As String
        If parWochentag < 1 OrElse parWochentag > 7 Then Return ""
        Return WeekdayName(parWochentag, parKurz, FirstDayOfWeek.Monday)
    End Function

    Friend Shared Function TagesBezeichnung2(Datum As DateTime) As String
        Return TagesBezeichnung2(GetWochenTag(Datum))
    End Function

    Friend Shared Function TagesBezeichnung2(parWochentag As Integer) As String
        If parWochentag < 1 OrElse parWochentag > 7 Then Return ""

        ' Entry 0 is a blank filler so that weekday 1 maps to "montags".
        TagesBezeichnung2 = New String() {"", "montags", "dienstags", "mittwochs", "donnerstags", "freitags", "samstags", "sonntags"}(parWochentag)

    End Function

    Friend Shared Function UnixTimestamp(Datum As DateTime) As Long
        ' The date is used as given, without a time-zone conversion; 1970-01-02 00:00 gives 86400.
        Return (Datum - New DateTime(1970, 1, 1, 0, 0, 0)).TotalSeconds
    End Function

    Friend Shared Function WochenErster() As DateTime
        Return WochenErster(Heute)
    End Function

    Friend Shared Function WochenErster(Datum As DateTime) As DateTime
        If Datum <> CKalender.EmptyDate Then
            ' Steps back one day at a time until it reaches Monday; EmptyDate is returned
            ' unchanged.
            Do While GetWochenTag(Datum) > 1
                Datum = Datum.AddDays(-1)
            Loop
        End If

        Return Datum
    End Function

    Friend Shared Function WochenLetzter() As DateTime
        Return WochenLetzter(Heute)
    End Function

    Friend Shared Function WochenLetzter(Datum As DateTime) As DateTime
        If Datum <> CKalender.EmptyDate Then
            ' Steps forward until it reaches Sunday (7); EmptyDate is returned unchanged.
            Do While GetWochenTag(Datum) < 7
                Datum = Datum.AddDays(1)
            Loop
        End If

        Return Datum
    End Function

End Class
