''' <summary>
''' Keeps one row of tblLieferanten in private fields, each exposed by a property that only stores
''' or returns its value; nothing here writes back to the database. Each constructor first runs
''' ClearData. The key constructor then calls InitByPrimarykey, which builds a query, opens or
''' borrows a CDB connection and passes a found row to ReadFromRecordset. The recordset constructor
''' goes to ReadFromRecordset directly. Because clearing always comes first, a failed or skipped
''' load leaves empty strings, zeros, False and the default Date rather than values from an earlier
''' load. ToString gives AdressenKurzkennung.
''' </summary>
Friend Class CLieferant

    ''' <summary>
    ''' After ClearData every String field holds an empty string rather than Nothing, so a cleared
    ''' supplier returns "" from these properties.
    ''' </summary>
    Private fAdresse As String
    Private fAdresse2 As String
    Private fAdressenKurzkennung As String
    Private fAdressenzusatz As String
    Private fAdressgruppenIdent As Integer
    Private fAdressstatusIdent As Integer
    ''' <summary>
    ''' Filled from the AdressTyp column through GBoolFromInt; ClearData assigns Nothing, which for
    ''' a Boolean is False.
    ''' </summary>
    Private fAdressTyp As Boolean
    Private fAnredeIdent As Integer
    Private fBemerkung As String
    Private fBerufsbezeichnungsIdent As Integer
    Private fBriefanredeIdent As Integer
    Private fBriefgrussIdent As Integer
    ''' <summary>
    ''' ClearData assigns Nothing, which for a Date is 1 January 0001 00:00, so an unloaded supplier
    ''' shows that value; fDatenAnpassungAm behaves the same way.
    ''' </summary>
    Private fDatenAnlageAm As Date
    Private fDatenAnlageVon As String
    Private fDatenAnpassungAm As Date
    Private fDatenAnpassungVon As String
    ''' <summary>
    ''' Loaded from DelFlag through GBoolFromInt; InitByPrimarykey does not filter on it, so rows
    ''' with the flag set load like any other.
    ''' </summary>
    Private fDelFlag As Boolean
    Private fEigeneKundenNummer As String
    Private feMailAdresse As String
    Private fFax As String
    Private fFax2 As String
    Private fFiBuKontoNummer As String
    Private fLieferantenNummer As String
    Private fMatchcode As String
    Private fMobilTelefon As String
    Private fMobilTelefon2 As String
    ''' <summary>
    ''' OrtIdent and PFOrtIdent are kept as bare integers and no place data is loaded for them here;
    ''' COrt in this document looks up tblOrte by a column named OrtIdent.
    ''' </summary>
    Private fOrtIdent As Integer
    Private fPFOrtIdent As Integer
    Private fPFPrivileg As Boolean
    Private fPostfach As String
    ''' <summary>
    ''' Holds the value of the LieferantenIdent column, which is also the column InitByPrimarykey
    ''' filters on. ClearData sets it to 0, and InitByPrimarykey never queries for 0.
    ''' </summary>
    Private fPrimarykey As Integer
    Private fFENBETOIdent As Integer
    Private fSoundexID As String
    Private fStrasse As String
    Private fTelefon As String
    Private fTelefon2 As String
    Private fTitelIdent As Integer
    Private fUstID As String
    Private fWebAdresse As String


    ''' <summary>
    ''' The other constructors chain here through Me.New, so ClearData has run before any database
    ''' access.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ClearData()
    End Sub

    ''' <summary>
    ''' The Boolean from InitByPrimarykey is discarded; after a key of 0 or a missing row the
    ''' instance keeps its cleared values, with Primarykey still 0.
    ''' </summary>
    Public Sub New(ByVal parPrimarykey As Integer, Optional ByVal parDB As FktDruck.CDB = Nothing)
        Me.New()
        InitByPrimarykey(parPrimarykey, parDB)
    End Sub

    ''' <summary>
    ''' Fills from a recordset the caller already opened; RS is not closed here and stays the
    ''' caller's to close.
    ''' </summary>
    Public Sub New(ByVal RS As FktDruck.CRecordset)
        Me.New()
        ReadFromRecordset(RS)
    End Sub


    Public Property Adresse() As String
        Set(ByVal value As String)
            fAdresse = value
        End Set
        Get
            Return fAdresse
        End Get
    End Property

    Public Property Adresse2() As String
        Set(ByVal value As String)
            fAdresse2 = value
        End Set
        Get
            Return fAdresse2
        End Get
    End Property

    Public Property AdressenKurzkennung() As String
        Set(ByVal value As String)
            fAdressenKurzkennung = value
        End Set
        Get
            Return fAdressenKurzkennung
        End Get
    End Property

    Public Property Adressenzusatz() As String
        Set(ByVal value As String)
            fAdressenzusatz = value
        End Set
        Get
            Return fAdressenzusatz
        End Get
    End Property

    Public Property AdressgruppenIdent() As Integer
        Set(ByVal value As Integer)
            fAdressgruppenIdent = value
        End Set
        Get
            Return fAdressgruppenIdent
        End Get
    End Property

    Public Property AdressstatusIdent() As Integer
        Set(ByVal value As Integer)
            fAdressstatusIdent = value
        End Set
        Get
            Return fAdressstatusIdent
        End Get
    End Property

    Public Property AdressTyp() As Boolean
        Set(ByVal value As Boolean)
            fAdressTyp = value
        End Set
        Get
            Return fAdressTyp
        End Get
    End Property

    Public Property AnredeIdent() As Integer
        Set(ByVal value As Integer)
            fAnredeIdent = value
        End Set
        Get
            Return fAnredeIdent
        End Get
    End Property

    Public Property Bemerkung() As String
        Set(ByVal value As String)
            fBemerkung = value
        End Set
        Get
            Return fBemerkung
        End Get
    End Property

    Public Property BerufsbezeichnungsIdent() As Integer
        Set(ByVal value As Integer)
            fBerufsbezeichnungsIdent = value
        End Set
        Get
            Return fBerufsbezeichnungsIdent
        End Get
    End Property

    Public Property BriefanredeIdent() As Integer
        Set(ByVal value As Integer)
            fBriefanredeIdent = value
        End Set
        Get
            Return fBriefanredeIdent
        End Get
    End Property

    Public Property BriefgrussIdent() As Integer
        Set(ByVal value As Integer)
            fBriefgrussIdent = value
        End Set
        Get
            Return fBriefgrussIdent
        End Get
    End Property

    Public Property DatenAnlageAm() As Date
        Set(ByVal value As Date)
            fDatenAnlageAm = value
        End Set
        Get
            Return fDatenAnlageAm
        End Get
    End Property

    Public Property DatenAnlageVon() As String
        Set(ByVal value As String)
            fDatenAnlageVon = value
        End Set
        Get
            Return fDatenAnlageVon
        End Get
    End Property

    Public Property DatenAnpassungAm() As Date
        Set(ByVal value As Date)
            fDatenAnpassungAm = value
        End Set
        Get
            Return fDatenAnpassungAm
        End Get
    End Property

    Public Property DatenAnpassungVon() As String
        Set(ByVal value As String)
            fDatenAnpassungVon = value
        End Set
        Get
            Return fDatenAnpassungVon
        End Get
    End Property

    Public Property DelFlag() As Boolean
        Set(ByVal value As Boolean)
            fDelFlag = value
        End Set
        Get
            Return fDelFlag
        End Get
    End Property

    Public Property EigeneKundenNummer() As String
        Set(ByVal value As String)
            fEigeneKundenNummer = value
        End Set
        Get
            Return fEigeneKundenNummer
        End Get
    End Property

    Public Property eMailAdresse() As String
        Set(ByVal value As String)
            feMailAdresse = value
        End Set
        Get
            Return feMailAdresse
        End Get
    End Property

    Public Property Fax() As String
        Set(ByVal value As String)
            fFax = value
        End Set
        Get
            Return fFax
        End Get
    End Property

    Public Property Fax2() As String
        Set(ByVal value As String)
            fFax2 = value
        End Set
        Get
            Return fFax2
        End Get
    End Property

    Public Property FiBuKontoNummer() As String
        Set(ByVal value As String)
            fFiBuKontoNummer = value
        End Set
        Get
            Return fFiBuKontoNummer
        End Get
    End Property

    Public Property LieferantenNummer() As String
        Set(ByVal value As String)
            fLieferantenNummer = value
        End Set
        Get
            Return fLieferantenNummer
        End Get
    End Property

    Public Property Matchcode() As String
        Set(ByVal value As String)
            fMatchcode = value
        End Set
        Get
            Return fMatchcode
        End Get
    End Property

    Public Property MobilTelefon() As String
        Set(ByVal value As String)
            fMobilTelefon = value
        End Set
        Get
            Return fMobilTelefon
        End Get
    End Property

    Public Property MobilTelefon2() As String
        Set(ByVal value As String)
            fMobilTelefon2 = value
        End Set
        Get
            Return fMobilTelefon2
        End Get
    End Property

    Public Property OrtIdent() As Integer
        Set(ByVal value As Integer)
            fOrtIdent = value
        End Set
        Get
            Return fOrtIdent
        End Get
    End Property

    Public Property PFOrtIdent() As Integer
        Set(ByVal value As Integer)
            fPFOrtIdent = value
        End Set
        Get
            Return fPFOrtIdent
        End Get
    End Property

    Public Property PFPrivileg() As Boolean
        Set(ByVal value As Boolean)
            fPFPrivileg = value
        End Set
        Get
            Return fPFPrivileg
        End Get
    End Property

    Public Property Postfach() As String
        Set(ByVal value As String)
            fPostfach = value
        End Set
        Get
            Return fPostfach
        End Get
    End Property

    ''' <summary>
    ''' Setting this changes only the field and does not reload the other fields for the new key;
    ''' that takes a call to InitByPrimarykey.
    ''' </summary>
    Public Property Primarykey() As Integer
        Set(ByVal value As Integer)
            fPrimarykey = value
        End Set
        Get
            Return fPrimarykey
        End Get
    End Property

    Public Property FENBETOIdent() As Integer
        Set(ByVal value As Integer)
            fFENBETOIdent = value
        End Set
        Get
            Return fFENBETOIdent
        End Get
    End Property

    Public Property SoundexID() As String
        Set(ByVal value As String)
            fSoundexID = value
        End Set
        Get
            Return fSoundexID
        End Get
    End Property

    Public Property Strasse() As String
        Set(ByVal value As String)
            fStrasse = value
        End Set
        Get
            Return fStrasse
        End Get
    End Property

    Public Property Telefon() As String
        Set(ByVal value As String)
            fTelefon = value
        End Set
        Get
            Return fTelefon
        End Get
    End Property

    Public Property Telefon2() As String
        Set(ByVal value As String)
            fTelefon2 = value
        End Set
        Get
            Return fTelefon2
        End Get
    End Property

    Public Property TitelIdent() As Integer
        Set(ByVal value As Integer)
            fTitelIdent = value
        End Set
        Get
            Return fTitelIdent
        End Get
    End Property

    Public Property UstID() As String
        Set(ByVal value As String)
            fUstID = value
        End Set
        Get
            Return fUstID
        End Get
    End Property

    Public Property WebAdresse() As String
        Set(ByVal value As String)
            fWebAdresse = value
        End Set
        Get
            Return fWebAdresse
        End Get
    End Property


    ''' <summary>
    ''' Returns True only when a row with LieferantenIdent equal to parPrimarykey was found and
    ''' copied. The steps run in this order: clear, choose a connection, query, read if a row
    ''' exists, close the recordset, and close the connection only if this method obtained it. With
    ''' parPrimarykey 0 no database work happens and the result is False.
    ''' </summary>
    Public Function InitByPrimarykey(ByVal parPrimarykey As Integer, Optional ByVal parDB As FktDruck.CDB = Nothing) As Boolean
        Dim odb As FktDruck.CDB
        Dim erg As Boolean = False
        Dim rs As FktDruck.CRecordset
        Dim strSQL As String = ""

        ' Clearing first means a second call with an unknown key leaves the object empty instead
        ' of still showing the previous supplier.
        ClearData()

        If parPrimarykey <> 0 Then
            ' A caller-supplied CDB is used as it is and left open for the caller; otherwise
            ' CApp.GetOpenDatenbank supplies one that this method owns and closes.
            If parDB IsNot Nothing Then
                odb = parDB
            Else
                odb = FktDruck.CApp.GetOpenDatenbank
            End If
            strSQL = "SELECT * FROM tblLieferanten"
            ' The key is turned into SQL text by CDB.MakeZahlenString and appended directly, so
            ' the number's format in the WHERE clause is decided by that helper.
            strSQL = strSQL & " WHERE LieferantenIdent= " & FktDruck.CDB.MakeZahlenString(parPrimarykey)
            rs = odb.GetRecordset(strSQL)
            ' When rs.EOR is True no row matched, erg stays False and the fields keep their
            ' cleared values.
            If rs.EOR = False Then
                erg = ReadFromRecordset(rs)
            End If
            ' Closed on both outcomes, and before the connection it came from.
            rs.Close()
            ' The test on parDB is repeated so that only a connection taken from
            ' CApp.GetOpenDatenbank is closed; a passed CDB is left as the caller gave it.
            If parDB Is Nothing Then
                odb.Close(False, False)
            End If
        End If

        InitByPrimarykey = erg
    End Function

    ''' <summary>
    ''' Copies each listed column of RS into the matching property without clearing first. If it is
    ''' called directly on a loaded instance with RS Nothing, it returns False and every field keeps
    ''' its old value. Column names are literals matching tblLieferanten, so renaming a column needs
    ''' the same change here.
    ''' </summary>
    Public Function ReadFromRecordset(ByVal RS As CRecordset) As Boolean
        Dim erg As Boolean = False

        If RS IsNot Nothing Then

            Me.Adresse = RS.GString("Adresse")
            Me.Adresse2 = RS.GString("Adresse2")
            Me.AdressenKurzkennung = RS.GString("AdressenKurzkennung")
            Me.Adressenzusatz = RS.GString("Adressenzusatz")
            Me.AdressgruppenIdent = RS.GInt("AdressgruppenIdent")
            Me.AdressstatusIdent = RS.GInt("AdressstatusIdent")
            ' Three flags, AdressTyp, DelFlag and PFPrivileg, come from their columns through
            ' GBoolFromInt; the other fields use GString, GInt or GDate according to their type.
            Me.AdressTyp = RS.GBoolFromInt("AdressTyp")
            Me.AnredeIdent = RS.GInt("AnredeIdent")
            Me.Bemerkung = RS.GString("Bemerkung")
            Me.BerufsbezeichnungsIdent = RS.GInt("BerufsbezeichnungsIdent")
            Me.BriefanredeIdent = RS.GInt("BriefanredeIdent")
            Me.BriefgrussIdent = RS.GInt("BriefgrussIdent")
            Me.DatenAnlageAm = RS.GDate("DatenAnlageAm")
            Me.DatenAnlageVon = RS.GString("DatenAnlageVon")
            Me.DatenAnpassungAm = RS.GDate("DatenAnpassungAm")
            Me.DatenAnpassungVon = RS.GString("DatenAnpassungVon")
            Me.DelFlag = RS.GBoolFromInt("DelFlag")
            Me.EigeneKundenNummer = RS.GString("EigeneKundenNummer")
            Me.eMailAdresse = RS.GString("eMailAdresse")
            Me.Fax = RS.GString("Fax")
            Me.Fax2 = RS.GString("Fax2")
            Me.FiBuKontoNummer = RS.GString("FiBuKontoNummer")
            Me.LieferantenNummer = RS.GString("LieferantenNummer")
            Me.Matchcode = RS.GString("Matchcode")
            Me.MobilTelefon = RS.GString("MobilTelefon")
            Me.MobilTelefon2 = RS.GString("MobilTelefon2")
            Me.OrtIdent = RS.GInt("OrtIdent")
            Me.PFOrtIdent = RS.GInt("PFOrtIdent")
            Me.PFPrivileg = RS.GBoolFromInt("PFPrivileg")
            Me.Postfach = RS.GString("Postfach")
            ' The key column is LieferantenIdent, the same one InitByPrimarykey filters on.
            Me.Primarykey = RS.GInt("LieferantenIdent")
            Me.FENBETOIdent = RS.GInt("FENBETOIdent")
            Me.SoundexID = RS.GString("SoundexID")
            Me.Strasse = RS.GString("Strasse")
            Me.Telefon = RS.GString("Telefon")
            Me.Telefon2 = RS.GString("Telefon2")
            Me.TitelIdent = RS.GInt("TitelIdent")
            Me.UstID = RS.GString("UstID")
            Me.WebAdresse = RS.GString("WebAdresse")
            ' Reached only for a non-Nothing RS, after every assignment above has run without an
            ' exception.
            erg = True
        End If
        ReadFromRecordset = erg
    End Function


    ''' <summary>
    ''' Returns AdressenKurzkennung as stored, so a cleared supplier prints as an empty string.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return AdressenKurzkennung
    End Function

    ''' <summary>
    ''' Resets each field to its empty value: strings to "", integers to 0, and Boolean and Date
    ''' fields to Nothing, which the language turns into False and 1 January 0001. It runs from the
    ''' parameterless constructor and at the start of InitByPrimarykey.
    ''' </summary>
    Private Sub ClearData()
        fAdresse = ""
        fAdresse2 = ""
        fAdressenKurzkennung = ""
        fAdressenzusatz = ""
        fAdressgruppenIdent = 0
        fAdressstatusIdent = 0
        fAdressTyp = Nothing
        fAnredeIdent = 0
        fBemerkung = ""
        fBerufsbezeichnungsIdent = 0
        fBriefanredeIdent = 0
        fBriefgrussIdent = 0
        fDatenAnlageAm = Nothing
        fDatenAnlageVon = ""
        fDatenAnpassungAm = Nothing
        fDatenAnpassungVon = ""
        fDelFlag = Nothing
        fEigeneKundenNummer = ""
        feMailAdresse = ""
        fFax = ""
        fFax2 = ""
        fFiBuKontoNummer = ""
        fLieferantenNummer = ""
        fMatchcode = ""
        fMobilTelefon = ""
        fMobilTelefon2 = ""
        fOrtIdent = 0
        fPFOrtIdent = 0
        fPFPrivileg = Nothing
        fPostfach = ""
        fPrimarykey = 0
        fFENBETOIdent = 0
        fSoundexID = ""
        fStrasse = ""
        fTelefon = ""
        fTelefon2 = ""
        fTitelIdent = 0
        fUstID = ""
        fWebAdresse = ""
    End Sub


End Class
