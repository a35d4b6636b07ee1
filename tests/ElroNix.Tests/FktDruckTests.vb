''' <summary>
''' Checks the print library's parameter lookup, the input checks its print call makes before
''' printing, its string, file-name and date helpers, and its holiday calendar. The Druckobjekt
''' helper gets a print object from a new print manager and fills its parameters from alternating
''' name and value arguments. The tests then read those parameters back, expect Drucken to throw, or
''' call the static helpers directly.
''' </summary>
Public Class FktDruckTests

    Private Shared Function Druckobjekt(ParamArray Werte() As Object) As FktDruck.CFakturaDruckObjekt
        Dim obj = New FktDruck.CDruckManager().NewFakturaDruckObjekt()
        For i = 0 To Werte.Length - 1 Step 2
            obj.Parameter.Add(CStr(Werte(i)), Werte(i + 1))
        Next
        Return obj
    End Function

    <Fact>
    Public Sub Parameter_finden_ihren_Schluessel_ohne_Gross_und_Kleinschreibung()
        Dim p = Druckobjekt("BuchungsIdent", "42", "ReportDatei", "..\Reports\Faktura.lst").Parameter
        Assert.Equal(42, p.GetIntValue("buchungsident"))
        Assert.Equal("..\Reports\Faktura.lst", p.GetStringValue("REPORTDATEI"))
        Assert.True(p.ParameterExists("reportDatei"))
        Assert.False(p.ParameterExists("Report"))
        ' A missing key gives Nothing from GetValue, but the typed getters return "" and 0, so
        ' callers need not test ParameterExists first.
        Assert.Null(p.GetValue("NurVorschau"))
        Assert.Equal("", p.GetStringValue("NurVorschau"))
        Assert.Equal(0, p.GetIntValue("NurVorschau"))
    End Sub

    <Fact>
    Public Sub Drucken_weist_fehlende_Angaben_ab_und_nimmt_Leerzeichen_als_leer()
        Dim mgr As New FktDruck.CDruckManager()
        Dim ex = Assert.Throws(Of Exception)(Function() mgr.Drucken(Druckobjekt()))
        Assert.Equal("Es wurden keine Druckparameter angegeben.", ex.Message)
        ex = Assert.Throws(Of Exception)(Function() mgr.Drucken(Druckobjekt("ConnectionString", "x")))
        Assert.Equal("Es wurden keine Buchungs-Nr. angegeben.", ex.Message)
        ex = Assert.Throws(Of Exception)(Function() mgr.Drucken(Druckobjekt("buchungsident", 7, "ConnectionString", "   ")))
        Assert.Equal("Es wurden kein Connectionstring angegeben.", ex.Message)
    End Sub

    <Fact>
    Public Sub CString_Regeln()
        ' Nothing, DBNull and blanks count as empty where the library reads them
        Assert.Equal(0, FktDruck.CGH.GetInt(Nothing))
        Assert.Equal("", StringHelper.CString.DeNull(DBNull.Value))
        Assert.Equal("", FktDruck.CFilesystem.CreateValidFilename("   "))
        ' The slash is not allowed in a Windows file name, so it is dropped rather than replaced,
        ' which joins "1" and "2".
        Assert.Equal("Rechnung 12", FktDruck.CFilesystem.CreateValidFilename("Rechnung 1/2"))
        Assert.Equal(FktDruck.CKalender.EmptyDate, FktDruck.CKalender.DateByString(" "))

        Assert.True(StringHelper.CString.SindGleich("LST", "lst", True))
        Assert.False(StringHelper.CString.SindGleich("LST", "lst", False))
        Assert.False(StringHelper.CString.SindGleich(Nothing, "lst", True))

        ' each removes its text once, and only where it stands
        Assert.Equal("Blau | Art-Nr.: 1", StringHelper.CString.RemoveTextAtBeginning(" | Blau | Art-Nr.: 1", " | ", False))
        Assert.Equal("ab", StringHelper.CString.RemoveTextAtBeginning("ab", "b", False))
        ' With True the comparison ignores case, so the trailing "x" matches "X" and only that one
        ' occurrence goes. With False no trailing "X" exists and the text is returned whole.
        Assert.Equal("xX", StringHelper.CString.RemoveTextAtEnd("xXx", "X", True))
        Assert.Equal("xXx", StringHelper.CString.RemoveTextAtEnd("xXx", "X", False))
    End Sub

    <Fact>
    Public Sub Kalender_berechnet_die_Feiertage_des_gefragten_Jahres()
        Assert.True(FktDruck.CKalender.IsOsterSonntag(#3/31/2024#))
        Assert.True(FktDruck.CKalender.IsFeiertag(#3/29/2024#))
        Assert.False(FktDruck.CKalender.IsFeiertag(#3/30/2024#))
        Assert.Equal("Ostermontag", FktDruck.CKalender.FeiertagsBezeichnung(#4/1/2024#))
        ' Ascension falls 39 days after the Easter Sunday checked above, Pentecost Sunday 49 and
        ' Whit Monday 50, so all of them move with Easter.
        Assert.Equal("Christi Himmelfahrt", FktDruck.CKalender.FeiertagsBezeichnung(#5/9/2024#))
        Assert.True(FktDruck.CKalender.IsPfingstSonntag(#5/19/2024#))
        Assert.Equal("Pfingstmontag", FktDruck.CKalender.FeiertagsBezeichnung(#5/20/2024#))
        Assert.Equal("Neujahr", FktDruck.CKalender.FeiertagsBezeichnung(#1/1/2024#))
        Assert.Equal("Maifeiertag", FktDruck.CKalender.FeiertagsBezeichnung(#5/1/2024#))
        Assert.Equal("Tag der dt. Einheit", FktDruck.CKalender.FeiertagsBezeichnung(#10/3/2024#))
        Assert.Equal("1. Weihnachtstag", FktDruck.CKalender.FeiertagsBezeichnung(#12/25/2024#))
        Assert.Equal("2. Weihnachtstag", FktDruck.CKalender.FeiertagsBezeichnung(#12/26/2024#))

        ' another year is computed anew, the earliest and latest Easter dates included
        Assert.True(FktDruck.CKalender.IsFeiertag(#4/18/2025#))
        Assert.False(FktDruck.CKalender.IsFeiertag(#3/29/2025#))
        Assert.True(FktDruck.CKalender.IsOsterSonntag(#3/22/2285#))
        Assert.True(FktDruck.CKalender.IsOsterSonntag(#4/25/2038#))
    End Sub

End Class
