Partial Friend Class CKalender

    ''' <summary>
    ''' Fills each enumFeiertage slot of mFeiertage with that holiday in Jahr. The movable feasts
    ''' hang on Easter Sunday; Buß- u. Bettag is the Wednesday before 23 November.
    ''' </summary>
    Private Shared Sub CalcFeiertage(ByVal Jahr As Integer)
        Dim Ostern As DateTime = CalcOstersonntag(Jahr)
        Dim BussBettag As New DateTime(Jahr, 11, 22)

        Do While BussBettag.DayOfWeek <> DayOfWeek.Wednesday
            BussBettag = BussBettag.AddDays(-1)
        Loop

        mFeiertage(enumFeiertage.eFT_OsterSonntag) = Ostern
        mFeiertage(enumFeiertage.eFT_OsterMontag) = Ostern.AddDays(1)
        mFeiertage(enumFeiertage.eFT_Karfreitag) = Ostern.AddDays(-2)
        mFeiertage(enumFeiertage.eFT_PfingstSonntag) = Ostern.AddDays(49)
        mFeiertage(enumFeiertage.eFT_PfingstMontag) = Ostern.AddDays(50)
        mFeiertage(enumFeiertage.eFT_ChrHimmelfahrt) = Ostern.AddDays(39)
        mFeiertage(enumFeiertage.eFT_Fronleichnam) = Ostern.AddDays(60)
        mFeiertage(enumFeiertage.eFT_Buss_Bettag) = BussBettag
        mFeiertage(enumFeiertage.eFT_Neujahr) = New DateTime(Jahr, 1, 1)
        mFeiertage(enumFeiertage.eFT_Tag_dt_Einheit) = New DateTime(Jahr, 10, 3)
        mFeiertage(enumFeiertage.eFT_1_Weihnachtstag) = New DateTime(Jahr, 12, 25)
        mFeiertage(enumFeiertage.eFT_2_Weihnachtstag) = New DateTime(Jahr, 12, 26)
        mFeiertage(enumFeiertage.eFT_1_Mai) = New DateTime(Jahr, 5, 1)
        mLastFeiertagsJahr = Jahr
    End Sub

    ''' <summary>
    ''' Easter Sunday of the Gregorian calendar (Gauss' rule in the form of Meeus); for 2024 it
    ''' gives 31 March.
    ''' </summary>
    Private Shared Function CalcOstersonntag(ByVal Jahr As Integer) As DateTime
        Dim a As Integer = Jahr Mod 19
        Dim b As Integer = Jahr \ 100
        Dim c As Integer = Jahr Mod 100
        Dim g As Integer = (b - (b + 8) \ 25 + 1) \ 3
        Dim h As Integer = (19 * a + b - b \ 4 - g + 15) Mod 30
        Dim l As Integer = (32 + 2 * (b Mod 4) + 2 * (c \ 4) - h - c Mod 4) Mod 7
        Dim m As Integer = (a + 11 * h + 22 * l) \ 451
        Dim TageAbMaerz As Integer = h + l - 7 * m + 114

        Return New DateTime(Jahr, TageAbMaerz \ 31, TageAbMaerz Mod 31 + 1)
    End Function

End Class
