''' <summary>
''' Loads print data from the database passed in as a CDB. Single records are built by handing an
''' ident to the entity's constructor, and a record whose Primarykey stays 0 is returned as Nothing.
''' List readers run a SELECT through CDB.GetRecordset, walk the recordset until EOR, wrap each row
''' in an entity and close the recordset before returning. Header, footer and discount texts come
''' from scalar database functions keyed by the booking's Primarykey. Callers must check each
''' single-record result for Nothing before use.
''' </summary>
Friend Class CDataMan

    ''' <summary>
    ''' Every single-record getter here follows the same rule: the constructor loads by ident, and a
    ''' Primarykey of 0 afterwards means the row could not be loaded, so the caller gets Nothing
    ''' rather than an empty object.
    ''' </summary>
    Friend Shared Function GetAdresse(ByVal parAdressenIdent As Integer, ByVal parDB As CDB) As CAdresse
        Dim MyAdresse As New CAdresse(parAdressenIdent, parDB)

        If Not MyAdresse.Primarykey = 0 Then
            'Adresse konnte geladen werden
            Return MyAdresse
        Else
            Return Nothing 'Adresse wurde absichtlich gelöscht
        End If
    End Function
    Friend Shared Function GetAlternativAdresse(ByVal parAlternativAdressenIdent As Integer, ByVal parDB As CDB) As CAlternativAdresse
        Dim MyAlternativAdresse As New CAlternativAdresse(parAlternativAdressenIdent, parDB)

        If Not MyAlternativAdresse.Primarykey = 0 Then
            'Adresse konnte geladen werden
            Return MyAlternativAdresse
        Else
            Return Nothing 'Adresse wurde absichtlich gelöscht
        End If
    End Function
    Friend Shared Function GetAnrede(ByVal parAnredeIdent As Integer, ByVal parDB As CDB) As CAnrede
        Dim objRen As New CAnrede(parAnredeIdent, parDB)

        If Not objRen.Primarykey = 0 Then
            'Anrede konnte geladen werden
            Return objRen
        Else
            'Anrede existiert nicht oder wurde absichtlich gelöscht
            Return Nothing
        End If
    End Function
    Friend Shared Function GetBuchung(ByVal parBuchungsIdent As Integer, ByVal parDB As CDB) As CBuchung
        Dim objRen As New CBuchung(parBuchungsIdent, parDB)

        If Not objRen.Primarykey = 0 Then
            Return objRen
        Else
            Return Nothing
        End If
    End Function
    Friend Shared Function GetBuchungsArt(ByVal parBuchungsArtIdent As Integer, ByVal parDB As CDB) As CBuchungsArt
        Dim objRen As New CBuchungsArt(parBuchungsArtIdent, parDB)

        If Not objRen.Primarykey = 0 Then
            Return objRen
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Returns the booking's detail rows as CBuchungsDetail objects in print order; a booking
    ''' without details gives an empty list, not Nothing.
    ''' </summary>
    Friend Shared Function GetBuchungsDetails(parBuchungsIdent As Integer, parDB As CDB) As IList(Of CBuchungsDetail)
        Dim objRen As IList(Of CBuchungsDetail) = New List(Of CBuchungsDetail)

        Dim SQLSelect As String
        Dim rst As CRecordset

        SQLSelect = "SELECT B.*"
        SQLSelect = SQLSelect & " FROM tblBuchungsDetails B"
        ' The LEFT JOIN keeps details that have no group row; only B.* is selected, so the joined
        ' table serves only for ordering.
        SQLSelect = SQLSelect & " LEFT JOIN tblBuchungsDetailsHG H"
        SQLSelect = SQLSelect & " ON B.BuchungsDetailHGIdent=H.BuchDetailHGIdent"
        SQLSelect = SQLSelect & " WHERE B.BuchungsIdent=" & CDB.MakeZahlenString(parBuchungsIdent)
        ' Sorts by the text key group code + '.' + position number, where a missing group or
        ' position becomes an empty part; the key is compared as text, and ties are broken by
        ' BuchDetailIdent.
        SQLSelect = SQLSelect & " ORDER BY ISNULL(H.HGKennung,'')+'.'+ ISNULL(PositionsNummer,''),BuchDetailIdent"

        rst = parDB.GetRecordset(SQLSelect)
        While Not rst.EOR
            objRen.Add(New CBuchungsDetail(rst))

            rst.MoveNext()
        End While
        rst.Close()

        Return objRen
    End Function

    ''' <summary>
    ''' Fetches the footer text from udf_FussinfoText and passes it through CRTF.RTFBereinigen and
    ''' then CRTF.RemoveLastRTFAbsaetze; returns an empty string when no row comes back.
    ''' </summary>
    Friend Shared Function GetFussinfo(ByVal parBuchung As CBuchung, ByVal parDB As CDB) As String
        Dim Fussifo As String = ""

        Dim SQLSelect As String
        Dim rst As CRecordset

        SQLSelect = String.Format("SELECT Fussinfo= dbo.[udf_FussinfoText]({0})", parBuchung.Primarykey)

        rst = parDB.GetRecordset(SQLSelect)

        ' A SELECT without FROM returns exactly one row, so this loop runs once; with more rows
        ' the last value would win.
        While Not rst.EOR
            Fussifo = CRTF.RemoveLastRTFAbsaetze(CRTF.RTFBereinigen(rst.GString("Fussinfo")), True)
            rst.MoveNext()
        End While

        rst.Close()

        Return Fussifo
    End Function

    ''' <summary>
    ''' Reads the booking's journal entries in LfdNr order; with pFuerMahnungsDruck set, entries
    ''' flagged as deleted or not to be printed are left out.
    ''' </summary>
    Friend Shared Function GetJournal(ByVal parBuchungsIdent As Integer, pFuerMahnungsDruck As Boolean, ByVal parDB As CDB) As IList(Of CJournalEintrag)
        Dim objRen As IList(Of CJournalEintrag) = New List(Of CJournalEintrag)

        Dim SQLsel As String
        Dim rst As CRecordset

        SQLsel = "SELECT J.*"
        SQLsel = SQLsel & " FROM tblJournal J"
        SQLsel = SQLsel & " WHERE J.BuchungsIdent=" & CDB.MakeZahlenString(parBuchungsIdent)
        If pFuerMahnungsDruck Then
            ' ISNULL treats a NULL flag as 0, so only non-zero flags exclude a row; e.g. DelFlag
            ' NULL with NichtDrucken 1 is dropped, both NULL is kept.
            SQLsel = SQLsel & " AND ISNULL(DelFlag,0)=0 AND ISNULL(NichtDrucken,0)=0 "
        End If
        SQLsel = SQLsel & " ORDER BY LfdNr"

        rst = parDB.GetRecordset(SQLsel)
        While Not rst.EOR
            objRen.Add(New CJournalEintrag(rst))

            rst.MoveNext()
        End While
        rst.Close()

        Return objRen
    End Function

    ''' <summary>
    ''' Same steps as GetFussinfo with udf_KopfinfoText, but only the first row is read.
    ''' </summary>
    Friend Shared Function GetKopfinfo(ByVal parBuchung As CBuchung, ByVal parDB As CDB) As String
        Dim Kopfifo As String = ""

        Dim SQLSelect As String
        Dim rst As CRecordset

        SQLSelect = String.Format("SELECT Kopfinfo= dbo.[udf_KopfinfoText]({0})", parBuchung.Primarykey)

        rst = parDB.GetRecordset(SQLSelect)

        If Not rst.EOR Then
            Kopfifo = CRTF.RemoveLastRTFAbsaetze(CRTF.RTFBereinigen(rst.GString("Kopfinfo")), True)
        End If

        rst.Close()

        Return Kopfifo
    End Function


    Friend Shared Function GetLand(ByVal parLandIdent As Integer, ByVal parDB As CDB) As CLand
        Dim objRen As New CLand(parLandIdent, parDB)

        If Not objRen.Primarykey = 0 Then
            'Land konnte geladen werden
            Return objRen
        Else
            'Land existiert nicht oder wurde absichtlich gelöscht
            Return Nothing
        End If
    End Function
    Friend Shared Function GetLieferant(ByVal parLieferantenIdent As Integer, ByVal parDB As CDB) As CLieferant
        Dim MyLieferant As New CLieferant(parLieferantenIdent, parDB)

        If Not MyLieferant.Primarykey = 0 Then
            'Lieferant konnte geladen werden
            Return MyLieferant
        Else
            Return Nothing 'Lieferant wurde absichtlich gelöscht
        End If
    End Function
    Friend Shared Function GetMahnung(ByVal parMahnungIdent As Integer, ByVal parDB As CDB) As CMahnung
        Dim objRen As New CMahnung(parMahnungIdent, parDB)

        If Not objRen.Primarykey = 0 Then
            Return objRen
        Else
            Return Nothing
        End If
    End Function
    Friend Shared Function GetMengeneinheit(ByVal parMengeneinheitsIdent As Integer, ByVal parDB As CDB) As CMengeneinheit
        Dim objRen As New CMengeneinheit(parMengeneinheitsIdent, parDB)

        If Not objRen.Primarykey = 0 Then
            Return objRen
        Else
            Return Nothing
        End If
    End Function
    Friend Shared Function GetOrt(ByVal parOrtsIdent As Integer, ByVal parDB As CDB) As COrt
        Dim objRen As New COrt(parOrtsIdent, parDB)

        If Not objRen.Primarykey = 0 Then
            Return objRen
        Else
            'Ort existiert nicht oder wurde explizit gelöscht
            Return Nothing
        End If
    End Function
    Friend Shared Function GetZustellvermerk(ByVal parZustellungsvermerkIdent As Integer, ByVal parDB As CDB) As CZustellungsvermerk
        Dim objRen As New CZustellungsvermerk(parZustellungsvermerkIdent, parDB)

        If Not objRen.Primarykey = 0 Then
            Return objRen
        Else
            'Zustellungsvermerk existiert nicht oder wurde explizit gelöscht
            Return Nothing
        End If
    End Function


    ''' <summary>
    ''' Returns the discount text from udf_SkontoText, called with the booking's Primarykey, its
    ''' BuchungsArtIdent and a fixed 0; unlike header and footer, the text gets no RTF clean-up.
    ''' </summary>
    Friend Shared Function GetSkontotext(ByVal parBuchung As CBuchung, ByVal parDB As CDB) As String
        Dim Skontotext As String = ""

        Dim SQLSelect As String
        Dim rst As CRecordset

        SQLSelect = String.Format("SELECT Skontotext= dbo.udf_SkontoText({0},{1},0)", parBuchung.Primarykey, parBuchung.BuchungsArtIdent)

        rst = parDB.GetRecordset(SQLSelect)

        While Not rst.EOR
            Skontotext = rst.GString("Skontotext")
            rst.MoveNext()
        End While

        rst.Close()

        Return Skontotext
    End Function
End Class
