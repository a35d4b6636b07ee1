''' <summary>
''' Holds one row of the tblAdressen table as typed properties and fills them either by key lookup
''' or from a recordset row the caller has already positioned. InitByPrimarykey clears the object,
''' queries by AdressenIdent and hands the first row to ReadFromRecordset. ReadFromRecordset copies
''' each column into its property by name and turns integer flags into Booleans. Every constructor
''' chains through the parameterless one, so ClearData runs before any load. A connection passed in
''' stays open for the caller, while one fetched internally is closed before InitByPrimarykey
''' returns.
''' </summary>
Friend Class CAdresse
    ''' <summary>
    ''' Table name spliced into the SELECT built by InitByPrimarykey; Friend, so other code in the
    ''' assembly can refer to the same table.
    ''' </summary>
    Friend Const ctblAdressen = "tblAdressen"

#Region "Public Properties"
    Property Adresse As String
    Property Adresse2 As String
    Property AdressenKurzkennung As String
    Property AdressenNummer As String
    Property Adressenzusatz As String
    Property AdressgruppenIdent As Integer
    Property AdressstatusIdent As Integer
    ''' <summary>
    ''' Loaded with GBoolFromInt, like the other Boolean properties here, because the table holds
    ''' these flags as integer columns.
    ''' </summary>
    Property AdressTyp As Boolean
    Property AnredeIdent As Integer
    Property Bemerkung As String
    Property BerufsbezeichnungsIdent As Integer
    Property BriefanredeIdent As Integer
    Property BriefgrussIdent As Integer
    Property BruttoRechnung As Boolean
    Property BuchungsbasisIdent As Integer
    Property DatenAnlageAm As Date
    Property DatenAnlageVon As String
    Property DatenAnpassungAm As Date
    Property DatenAnpassungVon As String
    Property DelFlag As Boolean
    Property EigeneKundenNummer As String
    Property eMailAdresse As String
    Property Fax As String
    Property Fax2 As String
    Property FiBuKontoNummer As String
    Property Geburtstag As Date
    Property KategorieIdent As Integer
    Property Kategoriepreis As Boolean
    Property KategoriepreisBis As Date
    Property KategoriepreisVon As Date
    Property Kreditlimit As Decimal
    Property Kreditlimitsperre As Boolean
    Property KreditlimitsperreBis As Date
    Property KreditlimitsperreVon As Date
    Property Kundenpreis As Boolean
    Property KundenpreisBis As Date
    Property KundenpreisVon As Date
    Property Kundenrabatt As Boolean
    Property KundenrabattArt As Integer
    Property KundenrabattBasis As Integer
    Property KundenrabattBis As Date
    Property KundenrabattVerfahren As Integer
    Property KundenrabattVon As Date
    Property Mahnsperre As Boolean
    Property MahnsperreBis As Date
    Property MahnsperreVon As Date
    Property Mahnstufe As Integer
    Property Mahnstufendatum As Date
    Property MahnstufenSchreibenVom As Date
    Property Matchcode As String
    Property MobilTelefon As String
    Property MobilTelefon2 As String
    Property OrtIdent As Integer
    Property PFOrtIdent As Integer
    Property PFPrivileg As Boolean
    Property Postfach As String
    ''' <summary>
    ''' Filled from the AdressenIdent column, the same column InitByPrimarykey filters on;
    ''' InitByPrimarykey treats a key of zero as no key at all.
    ''' </summary>
    Property Primarykey As Integer
    Property SkontobasisIdent As Integer
    Property SkontoIdent As Integer
    Property FENBETOIdent As Integer
    Property Sonderpreis As Boolean
    Property SonderpreisBis As Date
    Property SonderpreisVon As Date
    Property SoundexID As String
    Property Strasse As String
    Property Telefon As String
    Property Telefon2 As String
    Property TitelIdent As Integer
    Property UmsatzsteuerBefreit As Boolean
    Property UstID As String
    Property Verkaufssperre As Boolean
    Property VerkaufssperreBis As Date
    Property VerkaufssperreVon As Date
    Property WebAdresse As String
    Property WerbeverbotBrief As Boolean
    Property WerbeverbotFax As Boolean
    Property WerbeverbotInternet As Boolean
    Property WerbeverbotSMS As Boolean
    Property WerbeverbotTelefon As Boolean

#End Region

#Region "Construction / Destruction"
    Public Sub New()
        ClearData()
    End Sub

    ''' <summary>
    ''' The Boolean from InitByPrimarykey is dropped here, so construction alone does not tell
    ''' whether a row was found; with no match the object keeps the state ClearData left.
    ''' </summary>
    Public Sub New(ByVal pPrimarykey As Integer, Optional ByVal pDB As CDB = Nothing)
        Me.New()
        InitByPrimarykey(pPrimarykey, pDB)
    End Sub

    ''' <summary>
    ''' Takes whatever row RS is positioned on; with RS Nothing, ReadFromRecordset changes nothing
    ''' and the object stays as ClearData left it.
    ''' </summary>
    Public Sub New(ByVal RS As CRecordset)
        Me.New()
        ReadFromRecordset(RS)
    End Sub
#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Returns True only when a row with this key was found and read. ClearData runs first, so a
    ''' failed lookup on a reused instance cannot leave values from an earlier record behind.
    ''' </summary>
    Public Function InitByPrimarykey(ByVal pPrimarykey As Integer, Optional ByVal pDB As CDB = Nothing) As Boolean
        Dim TmpDB As CDB
        Dim OK As Boolean = False
        Dim RS As CRecordset
        Dim tmpSQL As String = ""

        ClearData()

        ' The Integer converts to Boolean, so only zero skips the query; negative keys are still
        ' looked up. With zero, no connection is opened and the result is False.
        If pPrimarykey Then
            'DB aufmachen
            If pDB IsNot Nothing Then
                TmpDB = pDB
            Else
                ' A connection fetched here is owned by this method and closed further down; a
                ' caller-supplied pDB is never closed, leaving it usable for further loads by the
                ' caller.
                TmpDB = CApp.GetOpenDatenbank()
            End If

            tmpSQL = "SELECT * FROM " & ctblAdressen
            ' The key is formatted by CDB.MakeZahlenString and appended to the WHERE clause as a
            ' match on AdressenIdent.
            tmpSQL = tmpSQL & " WHERE " & "AdressenIdent= " & CDB.MakeZahlenString(pPrimarykey)
            RS = TmpDB.GetRecordset(tmpSQL)
            ' Only the row the recordset sits on after the query is read; any further matching
            ' rows are ignored.
            If Not RS.EOR Then
                OK = ReadFromRecordset(RS)
            End If

            ' The recordset is closed on both the found and the not-found path; whether the
            ' connection is closed as well depends only on pDB having been Nothing.
            RS.Close()
            If pDB Is Nothing Then
                TmpDB.Close()
            End If
        End If

        Return OK
    End Function

    ''' <summary>
    ''' Copies the row RS currently points at, column by column, into the properties. It neither
    ''' moves nor closes RS, so iteration and lifetime stay with the caller. When RS is Nothing it
    ''' returns False and changes nothing.
    ''' </summary>
    Public Function ReadFromRecordset(ByVal RS As CRecordset) As Boolean
        Dim OK As Boolean = False

        If RS IsNot Nothing Then
            ' Column names must match tblAdressen exactly; the accessor used per line fits the
            ' property type: GString, GInt, GDec, GDate, or GBoolFromInt for integer flags.
            Adresse = RS.GString("Adresse")
            Adresse2 = RS.GString("Adresse2")
            AdressenKurzkennung = RS.GString("AdressenKurzkennung")
            AdressenNummer = RS.GString("AdressenNummer")
            Adressenzusatz = RS.GString("Adressenzusatz")
            AdressgruppenIdent = RS.GInt("AdressgruppenIdent")
            AdressstatusIdent = RS.GInt("AdressstatusIdent")
            AdressTyp = RS.GBoolFromInt("AdressTyp")
            AnredeIdent = RS.GInt("AnredeIdent")
            Bemerkung = RS.GString("Bemerkung")
            BerufsbezeichnungsIdent = RS.GInt("BerufsbezeichnungsIdent")
            BriefanredeIdent = RS.GInt("BriefanredeIdent")
            BriefgrussIdent = RS.GInt("BriefgrussIdent")
            BruttoRechnung = RS.GBoolFromInt("BruttoRechnung")
            BuchungsbasisIdent = RS.GInt("BuchungsbasisIdent")
            DatenAnlageAm = RS.GDate("DatenAnlageAm")
            DatenAnlageVon = RS.GString("DatenAnlageVon")
            DatenAnpassungAm = RS.GDate("DatenAnpassungAm")
            DatenAnpassungVon = RS.GString("DatenAnpassungVon")
            DelFlag = RS.GBoolFromInt("DelFlag")
            EigeneKundenNummer = RS.GString("EigeneKundenNummer")
            eMailAdresse = RS.GString("eMailAdresse")
            Fax = RS.GString("Fax")
            Fax2 = RS.GString("Fax2")
            FiBuKontoNummer = RS.GString("FiBuKontoNummer")
            Geburtstag = RS.GDate("Geburtstag")
            KategorieIdent = RS.GInt("KategorieIdent")
            Kategoriepreis = RS.GBoolFromInt("Kategoriepreis")
            KategoriepreisBis = RS.GDate("KategoriepreisBis")
            KategoriepreisVon = RS.GDate("KategoriepreisVon")
            Kreditlimit = RS.GDec("Kreditlimit")
            Kreditlimitsperre = RS.GBoolFromInt("Kreditlimitsperre")
            KreditlimitsperreBis = RS.GDate("KreditlimitsperreBis")
            KreditlimitsperreVon = RS.GDate("KreditlimitsperreVon")
            Kundenpreis = RS.GBoolFromInt("Kundenpreis")
            KundenpreisBis = RS.GDate("KundenpreisBis")
            KundenpreisVon = RS.GDate("KundenpreisVon")
            Kundenrabatt = RS.GBoolFromInt("Kundenrabatt")
            KundenrabattArt = RS.GInt("KundenrabattArt")
            KundenrabattBasis = RS.GInt("KundenrabattBasis")
            KundenrabattBis = RS.GDate("KundenrabattBis")
            KundenrabattVerfahren = RS.GInt("KundenrabattVerfahren")
            KundenrabattVon = RS.GDate("KundenrabattVon")
            Mahnsperre = RS.GBoolFromInt("Mahnsperre")
            MahnsperreBis = RS.GDate("MahnsperreBis")
            MahnsperreVon = RS.GDate("MahnsperreVon")
            Mahnstufe = RS.GInt("Mahnstufe")
            Mahnstufendatum = RS.GDate("Mahnstufendatum")
            MahnstufenSchreibenVom = RS.GDate("MahnstufenSchreibenVom")
            Matchcode = RS.GString("Matchcode")
            MobilTelefon = RS.GString("MobilTelefon")
            MobilTelefon2 = RS.GString("MobilTelefon2")
            OrtIdent = RS.GInt("OrtIdent")
            PFOrtIdent = RS.GInt("PFOrtIdent")
            PFPrivileg = RS.GBoolFromInt("PFPrivileg")
            Postfach = RS.GString("Postfach")
            ' The key column is named AdressenIdent while the property is Primarykey, so searches
            ' by column name will not find this line under the property name.
            Primarykey = RS.GInt("AdressenIdent")
            SkontobasisIdent = RS.GInt("SkontobasisIdent")
            SkontoIdent = RS.GInt("SkontoIdent")
            FENBETOIdent = RS.GInt("FENBETOIdent")
            Sonderpreis = RS.GBoolFromInt("Sonderpreis")
            SonderpreisBis = RS.GDate("SonderpreisBis")
            SonderpreisVon = RS.GDate("SonderpreisVon")
            SoundexID = RS.GString("SoundexID")
            Strasse = RS.GString("Strasse")
            Telefon = RS.GString("Telefon")
            Telefon2 = RS.GString("Telefon2")
            TitelIdent = RS.GInt("TitelIdent")
            UmsatzsteuerBefreit = RS.GBoolFromInt("UmsatzsteuerBefreit")
            UstID = RS.GString("UstID")
            Verkaufssperre = RS.GBoolFromInt("Verkaufssperre")
            VerkaufssperreBis = RS.GDate("VerkaufssperreBis")
            VerkaufssperreVon = RS.GDate("VerkaufssperreVon")
            WebAdresse = RS.GString("WebAdresse")
            WerbeverbotBrief = RS.GBoolFromInt("WerbeverbotBrief")
            WerbeverbotFax = RS.GBoolFromInt("WerbeverbotFax")
            WerbeverbotInternet = RS.GBoolFromInt("WerbeverbotInternet")
            WerbeverbotSMS = RS.GBoolFromInt("WerbeverbotSMS")
            WerbeverbotTelefon = RS.GBoolFromInt("WerbeverbotTelefon")
            OK = True
        End If

        Return OK
    End Function

    ''' <summary>
    ''' Display text is the Matchcode, passed through CString.DeNull before it is returned.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return CString.DeNull(Matchcode)
    End Function

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Hands this whole instance to CGH.ClearObjectProperties; every constructor and
    ''' InitByPrimarykey pass through here before loading anything.
    ''' </summary>
    Private Sub ClearData()
        CGH.ClearObjectProperties(Me)
    End Sub

#End Region

End Class
