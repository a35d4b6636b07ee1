' Holds one row of tblBuchungen with its many columns. The row is loaded by BuchungsIdent through
' InitByPrimarykey or from a positioned recordset through ReadFromRecordset. Unlike the lookup
' classes beside it, resetting is delegated to CGH.ClearObjectProperties, which receives the
' instance itself, and the backing fields sit at the end of the class. Every constructor runs that
' reset first, and InitByPrimarykey runs it again before querying. Each column's type follows its
' reader call: GInt for identifiers and ADS values, GDec for amounts and rates, GDate for dates,
' GBoolFromInt for flags and GString for text.
Option Explicit On
Option Infer Off

Friend Class CBuchung
#Region "Konstructor"
    ''' <summary>
    ''' When this runs, the fields already hold VB defaults: 0, False, Date.MinValue, and Nothing
    ''' for strings. Whatever CGH.ClearObjectProperties then sets becomes the starting state for
    ''' every constructor.
    ''' </summary>
    Public Sub New()
        ClearData()
    End Sub
    ''' <summary>
    ''' The Boolean from InitByPrimarykey is discarded, so check Primarykey afterwards: it remains
    ''' at its reset value when the key was 0 or no row was found.
    ''' </summary>
    Public Sub New(ByVal pPrimarykey As Integer, Optional ByVal pDB As CDB = Nothing)
        Me.New()
        InitByPrimarykey(pPrimarykey, pDB)
    End Sub
    ''' <summary>
    ''' With RS Nothing, ReadFromRecordset does nothing and the object keeps only its reset state.
    ''' </summary>
    Public Sub New(ByVal RS As CRecordset)
        Me.New()
        ReadFromRecordset(RS)
    End Sub
#End Region '"Konstructor"

#Region "Properties"
    ''' <summary>
    ''' AdressenIdent and AlternativadressenIdent come from two separate integer columns; each is
    ''' read independently, and neither is checked against the other.
    ''' </summary>
    Public Property AdressenIdent As Integer
        Get
            Return fAdressenIdent
        End Get
        Set(value As Integer)
            fAdressenIdent = value
        End Set
    End Property
    ''' <summary>
    ''' The ADS quantity, prices, sums and percentage are declared Integer and read with GInt,
    ''' unlike the Decimal Umsatz and UStSatz values. Changing one of these property types also
    ''' means switching its reader call in ReadFromRecordset.
    ''' </summary>
    Public Property ADSMenge As Integer
        Get
            Return fADSMenge
        End Get
        Set(value As Integer)
            fADSMenge = value
        End Set
    End Property
    Public Property ADSPreisBrutto As Integer
        Get
            Return fADSPreisBrutto
        End Get
        Set(value As Integer)
            fADSPreisBrutto = value
        End Set
    End Property
    Public Property ADSPreisNetto As Integer
        Get
            Return fADSPreisNetto
        End Get
        Set(value As Integer)
            fADSPreisNetto = value
        End Set
    End Property
    Public Property ADSSumPreisBrutto As Integer
        Get
            Return fADSSumPreisBrutto
        End Get
        Set(value As Integer)
            fADSSumPreisBrutto = value
        End Set
    End Property
    Public Property ADSSumPreisNetto As Integer
        Get
            Return fADSSumPreisNetto
        End Get
        Set(value As Integer)
            fADSSumPreisNetto = value
        End Set
    End Property
    Public Property ADSUStProz As Integer
        Get
            Return fADSUStProz
        End Get
        Set(value As Integer)
            fADSUStProz = value
        End Set
    End Property
    Public Property AlternativadressenIdent As Integer
        Get
            Return fAlternativadressenIdent
        End Get
        Set(value As Integer)
            fAlternativadressenIdent = value
        End Set
    End Property
    Public Property Bemerkung As String
        Get
            Return fBemerkung
        End Get
        Set(value As String)
            fBemerkung = value
        End Set
    End Property
    Public Property BuchungsArtIdent As Integer
        Get
            Return fBuchungsArtIdent
        End Get
        Set(value As Integer)
            fBuchungsArtIdent = value
        End Set
    End Property
    Public Property BuchungsBasisIdent As Integer
        Get
            Return fBuchungsBasisIdent
        End Get
        Set(value As Integer)
            fBuchungsBasisIdent = value
        End Set
    End Property
    ''' <summary>
    ''' BuchungsDatum, ErstausdruckAm and the two DatenAnlage/DatenAnpassung dates are Date
    ''' properties filled by GDate in ReadFromRecordset.
    ''' </summary>
    Public Property BuchungsDatum As Date
        Get
            Return fBuchungsDatum
        End Get
        Set(value As Date)
            fBuchungsDatum = value
        End Set
    End Property
    ''' <summary>
    ''' BuchungsNummer is a text column, separate from the integer Primarykey that ToString returns.
    ''' </summary>
    Public Property BuchungsNummer As String
        Get
            Return fBuchungsNummer
        End Get
        Set(value As String)
            fBuchungsNummer = value
        End Set
    End Property
    Public Property BuchungsstatusIdent As Integer
        Get
            Return fBuchungsstatusIdent
        End Get
        Set(value As Integer)
            fBuchungsstatusIdent = value
        End Set
    End Property
    Public Property DatenAnlageAm As Date
        Get
            Return fDatenAnlageAm
        End Get
        Set(value As Date)
            fDatenAnlageAm = value
        End Set
    End Property
    Public Property DatenAnlageVon As String
        Get
            Return fDatenAnlageVon
        End Get
        Set(value As String)
            fDatenAnlageVon = value
        End Set
    End Property
    Public Property DatenAnpassungAm As Date
        Get
            Return fDatenAnpassungAm
        End Get
        Set(value As Date)
            fDatenAnpassungAm = value
        End Set
    End Property
    Public Property DatenAnpassungVon As String
        Get
            Return fDatenAnpassungVon
        End Get
        Set(value As String)
            fDatenAnpassungVon = value
        End Set
    End Property
    ''' <summary>
    ''' DelFlag, PosSpalteDrucken, SummenBild and UmsatzsteuerBefreit are stored as integer columns
    ''' and become Booleans through GBoolFromInt.
    ''' </summary>
    Public Property DelFlag As Boolean
        Get
            Return fDelFlag
        End Get
        Set(value As Boolean)
            fDelFlag = value
        End Set
    End Property
    Public Property ErstausdruckAm As Date
        Get
            Return fErstausdruckAm
        End Get
        Set(value As Date)
            fErstausdruckAm = value
        End Set
    End Property
    Public Property FussInfo As String
        Get
            Return fFussInfo
        End Get
        Set(value As String)
            fFussInfo = value
        End Set
    End Property
    ''' <summary>
    ''' GesamtUmsatz, Umsatz and SummenRabatt are independent Decimal columns; nothing in this class
    ''' computes one from another.
    ''' </summary>
    Public Property GesamtUmsatz As Decimal
        Get
            Return fGesamtUmsatz
        End Get
        Set(value As Decimal)
            fGesamtUmsatz = value
        End Set
    End Property
    Public Property KopfInfo As String
        Get
            Return fKopfInfo
        End Get
        Set(value As String)
            fKopfInfo = value
        End Set
    End Property
    Public Property MatchCode As String
        Get
            Return fMatchCode
        End Get
        Set(value As String)
            fMatchCode = value
        End Set
    End Property
    Public Property MemoIdent As Integer
        Get
            Return fMemoIdent
        End Get
        Set(value As Integer)
            fMemoIdent = value
        End Set
    End Property
    Public Property PEGruppe As String
        Get
            Return fPEGruppe
        End Get
        Set(value As String)
            fPEGruppe = value
        End Set
    End Property
    Public Property PEVerfahren As String
        Get
            Return fPEVerfahren
        End Get
        Set(value As String)
            fPEVerfahren = value
        End Set
    End Property
    Public Property PosSpalteDrucken As Boolean
        Get
            Return fPosSpalteDrucken
        End Get
        Set(value As Boolean)
            fPosSpalteDrucken = value
        End Set
    End Property
    ''' <summary>
    ''' Primarykey maps to the BuchungsIdent column, the same column InitByPrimarykey filters on.
    ''' </summary>
    Public Property Primarykey As Integer
        Get
            Return fPrimarykey
        End Get
        Set(value As Integer)
            fPrimarykey = value
        End Set
    End Property
    Public Property ProjektIdent As Integer
        Get
            Return fProjektIdent
        End Get
        Set(value As Integer)
            fProjektIdent = value
        End Set
    End Property
    Public Property ProjektZusatzinfo As String
        Get
            Return fProjektZusatzinfo
        End Get
        Set(value As String)
            fProjektZusatzinfo = value
        End Set
    End Property
    Public Property RabattartIdent As Integer
        Get
            Return fRabattartIdent
        End Get
        Set(value As Integer)
            fRabattartIdent = value
        End Set
    End Property
    Public Property SachbearbeiterIdent As Integer
        Get
            Return fSachbearbeiterIdent
        End Get
        Set(value As Integer)
            fSachbearbeiterIdent = value
        End Set
    End Property
    Public Property SendungsartIdent As Integer
        Get
            Return fSendungsartIdent
        End Get
        Set(value As Integer)
            fSendungsartIdent = value
        End Set
    End Property
    Public Property SkontobasisIdent As Integer
        Get
            Return fSkontobasisIdent
        End Get
        Set(value As Integer)
            fSkontobasisIdent = value
        End Set
    End Property
    Public Property SkontoIdent As Integer
        Get
            Return fSkontoIdent
        End Get
        Set(value As Integer)
            fSkontoIdent = value
        End Set
    End Property
    Public Property SummenBild As Boolean
        Get
            Return fSummenBild
        End Get
        Set(value As Boolean)
            fSummenBild = value
        End Set
    End Property
    Public Property SummenRabatt As Decimal
        Get
            Return fSummenRabatt
        End Get
        Set(value As Decimal)
            fSummenRabatt = value
        End Set
    End Property
    Public Property Umsatz As Decimal
        Get
            Return fUmsatz
        End Get
        Set(value As Decimal)
            fUmsatz = value
        End Set
    End Property
    Public Property UmsatzsteuerBefreit As Boolean
        Get
            Return fUmsatzsteuerBefreit
        End Get
        Set(value As Boolean)
            fUmsatzsteuerBefreit = value
        End Set
    End Property
    ''' <summary>
    ''' The ES and NS pairs, UmsatzsteuerES/NS and UStSatzES/NS, are taken as stored; no tax amount
    ''' is calculated here from the rate fields.
    ''' </summary>
    Public Property UmsatzsteuerES As Decimal
        Get
            Return fUmsatzsteuerES
        End Get
        Set(value As Decimal)
            fUmsatzsteuerES = value
        End Set
    End Property
    Public Property UmsatzsteuerNS As Decimal
        Get
            Return fUmsatzsteuerNS
        End Get
        Set(value As Decimal)
            fUmsatzsteuerNS = value
        End Set
    End Property
    Public Property UStSatzES As Decimal
        Get
            Return fUStSatzES
        End Get
        Set(value As Decimal)
            fUStSatzES = value
        End Set
    End Property
    Public Property UStSatzNS As Decimal
        Get
            Return fUStSatzNS
        End Get
        Set(value As Decimal)
            fUStSatzNS = value
        End Set
    End Property
    Public Property VersendungsformIdent As Integer
        Get
            Return fVersendungsformIdent
        End Get
        Set(value As Integer)
            fVersendungsformIdent = value
        End Set
    End Property
    Public Property VorausverfuegungsIdent As Integer
        Get
            Return fVorausverfuegungsIdent
        End Get
        Set(value As Integer)
            fVorausverfuegungsIdent = value
        End Set
    End Property
#End Region '"Properties"

#Region "Functions"
    ''' <summary>
    ''' Returns True only when a tblBuchungen row with this BuchungsIdent was read. The reset comes
    ''' first, so a failed or zero-key call leaves a freshly reset object rather than the previously
    ''' loaded booking. A key of 0 returns False without any database access.
    ''' </summary>
    Public Function InitByPrimarykey(ByVal pPrimarykey As Integer, Optional ByVal pDB As CDB = Nothing) As Boolean
        InitByPrimarykey = False
        Dim DB As CDB
        Dim RS As CRecordset
        Dim strSQL As String = ""
        '----- Daten loeschen
        ClearData()
        '----- Init only when Primarykey<>0
        If pPrimarykey <> 0 Then
            ' Database ownership follows the caller. A CDB passed in is neither opened nor closed
            ' here, while one taken from CApp.GetOpenDatenbank is closed after the recordset.
            If pDB IsNot Nothing Then
                DB = pDB
            Else
                DB = CApp.GetOpenDatenbank()
            End If

            strSQL = "SELECT * FROM tblBuchungen"
            ' The key passes through CDB.MakeZahlenString before it is concatenated into the WHERE
            ' clause.
            strSQL &= " WHERE BuchungsIdent= " & CDB.MakeZahlenString(pPrimarykey)
            RS = DB.GetRecordset(strSQL)
            ' Only the row at the current position is read; EOR being true means no match, and the
            ' result stays False.
            If Not RS.EOR Then
                InitByPrimarykey = ReadFromRecordset(RS)
            End If
            ' The recordset is closed on both the found and the not-found path, and before the
            ' database.
            RS.Close()
            '----- Close DB
            If pDB Is Nothing Then
                DB.Close(False, False)
            End If
        End If
    End Function
    ''' <summary>
    ''' Copies each column of the current row into the matching property by name, with Primarykey
    ''' taken from BuchungsIdent. Returns False and changes nothing when RS is Nothing. Adding a
    ''' column means adding the field, the property and a line here with the reader that fits its
    ''' type.
    ''' </summary>
    Public Function ReadFromRecordset(ByVal RS As CRecordset) As Boolean
        ReadFromRecordset = False
        If RS IsNot Nothing Then
            AdressenIdent = RS.GInt("AdressenIdent")
            ADSMenge = RS.GInt("ADSMenge")
            ADSPreisBrutto = RS.GInt("ADSPreisBrutto")
            ADSPreisNetto = RS.GInt("ADSPreisNetto")
            ADSSumPreisBrutto = RS.GInt("ADSSumPreisBrutto")
            ADSSumPreisNetto = RS.GInt("ADSSumPreisNetto")
            ADSUStProz = RS.GInt("ADSUStProz")
            AlternativadressenIdent = RS.GInt("AlternativadressenIdent")
            Bemerkung = RS.GString("Bemerkung")
            BuchungsArtIdent = RS.GInt("BuchungsArtIdent")
            BuchungsBasisIdent = RS.GInt("BuchungsBasisIdent")
            BuchungsDatum = RS.GDate("BuchungsDatum")
            BuchungsNummer = RS.GString("BuchungsNummer")
            BuchungsstatusIdent = RS.GInt("BuchungsstatusIdent")
            DatenAnlageAm = RS.GDate("DatenAnlageAm")
            DatenAnlageVon = RS.GString("DatenAnlageVon")
            DatenAnpassungAm = RS.GDate("DatenAnpassungAm")
            DatenAnpassungVon = RS.GString("DatenAnpassungVon")
            DelFlag = RS.GBoolFromInt("DelFlag")
            ErstausdruckAm = RS.GDate("ErstausdruckAm")
            FussInfo = RS.GString("FussInfo")
            GesamtUmsatz = RS.GDec("GesamtUmsatz")
            KopfInfo = RS.GString("KopfInfo")
            MatchCode = RS.GString("MatchCode")
            MemoIdent = RS.GInt("MemoIdent")
            PEGruppe = RS.GString("PEGruppe")
            PEVerfahren = RS.GString("PEVerfahren")
            PosSpalteDrucken = RS.GBoolFromInt("PosSpalteDrucken")
            Primarykey = RS.GInt("BuchungsIdent")
            ProjektIdent = RS.GInt("ProjektIdent")
            ProjektZusatzinfo = RS.GString("ProjektZusatzinfo")
            RabattartIdent = RS.GInt("RabattartIdent")
            SachbearbeiterIdent = RS.GInt("SachbearbeiterIdent")
            SendungsartIdent = RS.GInt("SendungsartIdent")
            SkontobasisIdent = RS.GInt("SkontobasisIdent")
            SkontoIdent = RS.GInt("SkontoIdent")
            SummenBild = RS.GBoolFromInt("SummenBild")
            SummenRabatt = RS.GDec("SummenRabatt")
            Umsatz = RS.GDec("Umsatz")
            UmsatzsteuerBefreit = RS.GBoolFromInt("UmsatzsteuerBefreit")
            UmsatzsteuerES = RS.GDec("UmsatzsteuerES")
            UmsatzsteuerNS = RS.GDec("UmsatzsteuerNS")
            UStSatzES = RS.GDec("UStSatzES")
            UStSatzNS = RS.GDec("UStSatzNS")
            VersendungsformIdent = RS.GInt("VersendungsformIdent")
            VorausverfuegungsIdent = RS.GInt("VorausverfuegungsIdent")
            ReadFromRecordset = True
        End If
    End Function
    ''' <summary>
    ''' The display text is the key number rather than any text column. For example, a booking whose
    ''' Primarykey is 4711 shows as "4711", and a Primarykey of 0 shows as "0".
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Primarykey.ToString()
    End Function

    ''' <summary>
    ''' Resetting is done by handing the whole instance to CGH.ClearObjectProperties instead of
    ''' assigning each field by hand as the sibling classes do; the resulting field values are
    ''' decided there.
    ''' </summary>
    Private Sub ClearData()
        CGH.ClearObjectProperties(Me)
    End Sub
#End Region '"Functions"

    '----- Interne Daten
    Private fAdressenIdent As Integer
    ''' <summary>
    ''' These backing fields, together with fAdressenIdent just above, have no initializers, so they
    ''' start at VB defaults before the constructor's reset runs.
    ''' </summary>
    Private fADSMenge As Integer
    Private fADSPreisBrutto As Integer
    Private fADSPreisNetto As Integer
    Private fADSSumPreisBrutto As Integer
    Private fADSSumPreisNetto As Integer
    Private fADSUStProz As Integer
    Private fAlternativadressenIdent As Integer
    Private fBemerkung As String
    Private fBuchungsArtIdent As Integer
    Private fBuchungsBasisIdent As Integer
    Private fBuchungsDatum As Date
    Private fBuchungsNummer As String
    Private fBuchungsstatusIdent As Integer
    Private fDatenAnlageAm As Date
    Private fDatenAnlageVon As String
    Private fDatenAnpassungAm As Date
    Private fDatenAnpassungVon As String
    Private fDelFlag As Boolean
    Private fErstausdruckAm As Date
    Private fFussInfo As String
    Private fGesamtUmsatz As Decimal
    Private fKopfInfo As String
    Private fMatchCode As String
    Private fMemoIdent As Integer
    Private fPEGruppe As String
    Private fPEVerfahren As String
    Private fPosSpalteDrucken As Boolean
    ''' <summary>
    ''' fPrimarykey backs Primarykey and holds the BuchungsIdent value.
    ''' </summary>
    Private fPrimarykey As Integer
    Private fProjektIdent As Integer
    Private fProjektZusatzinfo As String
    Private fRabattartIdent As Integer
    Private fSachbearbeiterIdent As Integer
    Private fSendungsartIdent As Integer
    Private fSkontobasisIdent As Integer
    Private fSkontoIdent As Integer
    Private fSummenBild As Boolean
    Private fSummenRabatt As Decimal
    Private fUmsatz As Decimal
    Private fUmsatzsteuerBefreit As Boolean
    Private fUmsatzsteuerES As Decimal
    Private fUmsatzsteuerNS As Decimal
    Private fUStSatzES As Decimal
    Private fUStSatzNS As Decimal
    Private fVersendungsformIdent As Integer
    Private fVorausverfuegungsIdent As Integer

End Class
