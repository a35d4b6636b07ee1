''' <summary>
''' Holds one row of tblBuchungsDetails as a flat set of typed properties and fills them from the
''' database. A caller can pass a key, and InitByPrimarykey then builds a SELECT on BuchDetailIdent,
''' uses a given or newly opened CDB connection and hands the row it finds to ReadFromRecordset. A
''' caller can instead pass a CRecordset positioned on a row, which goes straight to
''' ReadFromRecordset. Every constructor first runs ClearData, which hands the instance to
''' CGH.ClearObjectProperties, so loading always starts from that reset state. The class only reads,
''' and no method in it writes back to the table.
''' </summary>
Friend Class CBuchungsDetail
    ''' <summary>
    ''' InitByPrimarykey spells the same table name as a literal in its SQL, so changing this
    ''' constant alone does not change which table is read.
    ''' </summary>
    Friend Const ctblBuchungsDetails As String = "tblBuchungsDetails"

    ''' <summary>
    ''' This flag and every other Boolean field are read through RS.GBoolFromInt in
    ''' ReadFromRecordset rather than through a plain Boolean getter.
    ''' </summary>
    Private fAktionsRabatt As Boolean
    Private fAlternativProdukt As Boolean
    Private fArtikelBeschreibung As String
    Private fArtikelBezeichnung1 As String
    Private fArtikelBezeichnung2 As String
    ''' <summary>
    ''' This field and the other ...Ident fields hold integer keys of other records, read with
    ''' RS.GInt. The class never looks them up, so loading a detail loads no related record.
    ''' </summary>
    Private fArtikelIdent As Integer
    Private fArtikelNrLieferant As String
    Private fArtikelNummer As String
    Private fArtikelRabatt As Boolean
    Private fAutoBestandsanpassung As Boolean
    Private fAutoBestellung As Boolean
    Private fBemerkung As String
    Private fBestandAngepasst As Boolean
    Private fBuchungsDetailHGIdent As Integer
    Private fBuchungsIdent As Integer
    Private fBuchungUnterbestand As Boolean
    ''' <summary>
    ''' The DatenAnlage... and DatenAnpassung... values are read with GDate and GString and only
    ''' carried along. No method here sets them to the current time or user.
    ''' </summary>
    Private fDatenAnlageAm As Date
    Private fDatenAnlageVon As String
    Private fDatenAnpassungAm As Date
    Private fDatenAnpassungVon As String
    Private fDelFlag As Boolean
    ''' <summary>
    ''' DirektRabatt is a Decimal read with GDec, separate from the Boolean discount flags around
    ''' it. No method here applies it to a price.
    ''' </summary>
    Private fDirektRabatt As Decimal
    Private fDirektrabattartIdent As Integer
    Private fDruckenBeschreibung As Boolean
    Private fDruckenMerkmale As Boolean
    Private fFussInfo As String
    Private fInfoBasis As Boolean
    Private fKategorieRabatt As Boolean
    Private fKopfInfo As String
    Private fKundenRabatt As Boolean
    Private fLagerhaltig As Boolean
    Private fLagerIdent As Integer
    Private fLieferantenIdent As Integer
    Private fMEIdent As Integer
    ''' <summary>
    ''' Menge is kept as Decimal, so a fractional quantity such as 2.5 survives the GDec read
    ''' without floating-point rounding.
    ''' </summary>
    Private fMenge As Decimal
    Private fMerkmale As String
    Private fPEGruppenIdent As Integer
    Private fPEVerfahrenIdent As Integer
    Private fPositionsNummer As String
    ''' <summary>
    ''' Preis, PreisGesamt and PreisSTD are three independent columns, and the class derives none of
    ''' them from the others. Setting Menge 3 and Preis 10 does not turn PreisGesamt into 30 here.
    ''' </summary>
    Private fPreis As Decimal
    Private fPreisGesamt As Decimal
    Private fPreisSTD As Decimal
    ''' <summary>
    ''' This field is loaded from the BuchDetailIdent column, not from a column named Primarykey,
    ''' and it is the value ToString returns.
    ''' </summary>
    Private fPrimarykey As Integer
    Private fProvision As Boolean
    Private fQualID1 As String
    Private fQualID2 As String
    Private fSkonto As Boolean
    ''' <summary>
    ''' The Strg fields come in groups sharing a prefix: a Boolean, a matching ...Position Boolean
    ''' and, for AS, FT, TL and ZS, one extra value. StrgASHoehe and StrgTLDicke are Integers,
    ''' StrgFTBeschreibung and StrgZSText are Strings, and SW has only the two Booleans. No code
    ''' ties the extra value to its flag.
    ''' </summary>
    Private fStrgAS As Boolean
    Private fStrgASHoehe As Integer
    Private fStrgASPosition As Boolean
    Private fStrgFT As Boolean
    Private fStrgFTBeschreibung As String
    Private fStrgFTPosition As Boolean
    Private fStrgSW As Boolean
    Private fStrgSWPosition As Boolean
    Private fStrgTL As Boolean
    Private fStrgTLDicke As Integer
    Private fStrgTLPosition As Boolean
    Private fStrgZS As Boolean
    Private fStrgZSPosition As Boolean
    Private fStrgZSText As String
    ''' <summary>
    ''' This value is read with GDec and stored as given. The class applies it to no price.
    ''' </summary>
    Private fUmsatzsteuerSatz As Decimal
    Private fWarenGrpRabatt As Boolean

    ''' <summary>
    ''' ClearData runs here, so even an object built empty starts from the reset state that the
    ''' other two constructors also build on.
    ''' </summary>
    Public Sub New()
        ClearData()
    End Sub

    ''' <summary>
    ''' This constructor delegates to InitByPrimarykey and discards its Boolean result. A key of 0
    ''' or a key with no matching row still yields an object, left in its cleared state, so call
    ''' InitByPrimarykey directly to learn whether a row was found. When pDB is omitted, a
    ''' connection is opened and closed just for this load.
    ''' </summary>
    Public Sub New(ByVal pPrimarykey As Integer, Optional ByVal pDB As CDB = Nothing)
        Me.New()
        InitByPrimarykey(pPrimarykey, pDB)
    End Sub

    ''' <summary>
    ''' This constructor copies the current row of a recordset the caller already has. Nothing here
    ''' closes the recordset, and a Nothing RS leaves the object cleared.
    ''' </summary>
    Public Sub New(ByVal RS As CRecordset)
        Me.New()
        ReadFromRecordset(RS)
    End Sub

    Public Property AktionsRabatt() As Boolean
        Get
            Return fAktionsRabatt
        End Get
        Set(ByVal value As Boolean)
            fAktionsRabatt = value
        End Set
    End Property

    Public Property AlternativProdukt() As Boolean
        Get
            Return fAlternativProdukt
        End Get
        Set(ByVal value As Boolean)
            fAlternativProdukt = value
        End Set
    End Property

    Public Property ArtikelBeschreibung() As String
        Get
            Return fArtikelBeschreibung
        End Get
        Set(ByVal value As String)
            fArtikelBeschreibung = value
        End Set
    End Property

    Public Property ArtikelBezeichnung1() As String
        Get
            Return fArtikelBezeichnung1
        End Get
        Set(ByVal value As String)
            fArtikelBezeichnung1 = value
        End Set
    End Property

    Public Property ArtikelBezeichnung2() As String
        Get
            Return fArtikelBezeichnung2
        End Get
        Set(ByVal value As String)
            fArtikelBezeichnung2 = value
        End Set
    End Property

    Public Property ArtikelIdent() As Integer
        Get
            Return fArtikelIdent
        End Get
        Set(ByVal value As Integer)
            fArtikelIdent = value
        End Set
    End Property

    Public Property ArtikelNrLieferant() As String
        Get
            Return fArtikelNrLieferant
        End Get
        Set(ByVal value As String)
            fArtikelNrLieferant = value
        End Set
    End Property

    Public Property ArtikelNummer() As String
        Get
            Return fArtikelNummer
        End Get
        Set(ByVal value As String)
            fArtikelNummer = value
        End Set
    End Property

    Public Property ArtikelRabatt() As Boolean
        Get
            Return fArtikelRabatt
        End Get
        Set(ByVal value As Boolean)
            fArtikelRabatt = value
        End Set
    End Property

    Public Property AutoBestandsanpassung() As Boolean
        Get
            Return fAutoBestandsanpassung
        End Get
        Set(ByVal value As Boolean)
            fAutoBestandsanpassung = value
        End Set
    End Property

    Public Property AutoBestellung() As Boolean
        Get
            Return fAutoBestellung
        End Get
        Set(ByVal value As Boolean)
            fAutoBestellung = value
        End Set
    End Property

    Public Property Bemerkung() As String
        Get
            Return fBemerkung
        End Get
        Set(ByVal value As String)
            fBemerkung = value
        End Set
    End Property

    Public Property BestandAngepasst() As Boolean
        Get
            Return fBestandAngepasst
        End Get
        Set(ByVal value As Boolean)
            fBestandAngepasst = value
        End Set
    End Property

    Public Property BuchungsDetailHGIdent() As Integer
        Get
            Return fBuchungsDetailHGIdent
        End Get
        Set(ByVal value As Integer)
            fBuchungsDetailHGIdent = value
        End Set
    End Property

    Public Property BuchungsIdent() As Integer
        Get
            Return fBuchungsIdent
        End Get
        Set(ByVal value As Integer)
            fBuchungsIdent = value
        End Set
    End Property

    Public Property BuchungUnterbestand() As Boolean
        Get
            Return fBuchungUnterbestand
        End Get
        Set(ByVal value As Boolean)
            fBuchungUnterbestand = value
        End Set
    End Property

    Public Property DatenAnlageAm() As Date
        Get
            Return fDatenAnlageAm
        End Get
        Set(ByVal value As Date)
            fDatenAnlageAm = value
        End Set
    End Property

    Public Property DatenAnlageVon() As String
        Get
            Return fDatenAnlageVon
        End Get
        Set(ByVal value As String)
            fDatenAnlageVon = value
        End Set
    End Property

    Public Property DatenAnpassungAm() As Date
        Get
            Return fDatenAnpassungAm
        End Get
        Set(ByVal value As Date)
            fDatenAnpassungAm = value
        End Set
    End Property

    Public Property DatenAnpassungVon() As String
        Get
            Return fDatenAnpassungVon
        End Get
        Set(ByVal value As String)
            fDatenAnpassungVon = value
        End Set
    End Property

    Public Property DelFlag() As Boolean
        Get
            Return fDelFlag
        End Get
        Set(ByVal value As Boolean)
            fDelFlag = value
        End Set
    End Property

    Public Property DirektRabatt() As Decimal
        Get
            Return fDirektRabatt
        End Get
        Set(ByVal value As Decimal)
            fDirektRabatt = value
        End Set
    End Property

    Public Property DirektrabattartIdent() As Integer
        Get
            Return fDirektrabattartIdent
        End Get
        Set(ByVal value As Integer)
            fDirektrabattartIdent = value
        End Set
    End Property

    Public Property DruckenBeschreibung() As Boolean
        Get
            Return fDruckenBeschreibung
        End Get
        Set(ByVal value As Boolean)
            fDruckenBeschreibung = value
        End Set
    End Property

    Public Property DruckenMerkmale() As Boolean
        Get
            Return fDruckenMerkmale
        End Get
        Set(ByVal value As Boolean)
            fDruckenMerkmale = value
        End Set
    End Property

    Public Property FussInfo() As String
        Get
            Return fFussInfo
        End Get
        Set(ByVal value As String)
            fFussInfo = value
        End Set
    End Property

    Public Property InfoBasis() As Boolean
        Get
            Return fInfoBasis
        End Get
        Set(ByVal value As Boolean)
            fInfoBasis = value
        End Set
    End Property

    Public Property KategorieRabatt() As Boolean
        Get
            Return fKategorieRabatt
        End Get
        Set(ByVal value As Boolean)
            fKategorieRabatt = value
        End Set
    End Property

    Public Property KopfInfo() As String
        Get
            Return fKopfInfo
        End Get
        Set(ByVal value As String)
            fKopfInfo = value
        End Set
    End Property

    Public Property KundenRabatt() As Boolean
        Get
            Return fKundenRabatt
        End Get
        Set(ByVal value As Boolean)
            fKundenRabatt = value
        End Set
    End Property

    Public Property Lagerhaltig() As Boolean
        Get
            Return fLagerhaltig
        End Get
        Set(ByVal value As Boolean)
            fLagerhaltig = value
        End Set
    End Property

    Public Property LagerIdent() As Integer
        Get
            Return fLagerIdent
        End Get
        Set(ByVal value As Integer)
            fLagerIdent = value
        End Set
    End Property

    Public Property LieferantenIdent() As Integer
        Get
            Return fLieferantenIdent
        End Get
        Set(ByVal value As Integer)
            fLieferantenIdent = value
        End Set
    End Property

    Public Property MEIdent() As Integer
        Get
            Return fMEIdent
        End Get
        Set(ByVal value As Integer)
            fMEIdent = value
        End Set
    End Property

    Public Property Menge() As Decimal
        Get
            Return fMenge
        End Get
        Set(ByVal value As Decimal)
            fMenge = value
        End Set
    End Property

    Public Property Merkmale() As String
        Get
            Return fMerkmale
        End Get
        Set(ByVal value As String)
            fMerkmale = value
        End Set
    End Property

    Public Property PEGruppenIdent() As Integer
        Get
            Return fPEGruppenIdent
        End Get
        Set(ByVal value As Integer)
            fPEGruppenIdent = value
        End Set
    End Property

    Public Property PEVerfahrenIdent() As Integer
        Get
            Return fPEVerfahrenIdent
        End Get
        Set(ByVal value As Integer)
            fPEVerfahrenIdent = value
        End Set
    End Property

    Public Property PositionsNummer() As String
        Get
            Return fPositionsNummer
        End Get
        Set(ByVal value As String)
            fPositionsNummer = value
        End Set
    End Property

    Public Property Preis() As Decimal
        Get
            Return fPreis
        End Get
        Set(ByVal value As Decimal)
            fPreis = value
        End Set
    End Property

    Public Property PreisGesamt() As Decimal
        Get
            Return fPreisGesamt
        End Get
        Set(ByVal value As Decimal)
            fPreisGesamt = value
        End Set
    End Property

    Public Property PreisSTD() As Decimal
        Get
            Return fPreisSTD
        End Get
        Set(ByVal value As Decimal)
            fPreisSTD = value
        End Set
    End Property

    Public Property Primarykey() As Integer
        Get
            Return fPrimarykey
        End Get
        Set(ByVal value As Integer)
            fPrimarykey = value
        End Set
    End Property

    Public Property Provision() As Boolean
        Get
            Return fProvision
        End Get
        Set(ByVal value As Boolean)
            fProvision = value
        End Set
    End Property

    Public Property QualID1() As String
        Get
            Return fQualID1
        End Get
        Set(ByVal value As String)
            fQualID1 = value
        End Set
    End Property

    Public Property QualID2() As String
        Get
            Return fQualID2
        End Get
        Set(ByVal value As String)
            fQualID2 = value
        End Set
    End Property

    Public Property Skonto() As Boolean
        Get
            Return fSkonto
        End Get
        Set(ByVal value As Boolean)
            fSkonto = value
        End Set
    End Property

    Public Property StrgAS() As Boolean
        Get
            Return fStrgAS
        End Get
        Set(ByVal value As Boolean)
            fStrgAS = value
        End Set
    End Property

    Public Property StrgASHoehe() As Integer
        Get
            Return fStrgASHoehe
        End Get
        Set(ByVal value As Integer)
            fStrgASHoehe = value
        End Set
    End Property

    Public Property StrgASPosition() As Boolean
        Get
            Return fStrgASPosition
        End Get
        Set(ByVal value As Boolean)
            fStrgASPosition = value
        End Set
    End Property

    Public Property StrgFT() As Boolean
        Get
            Return fStrgFT
        End Get
        Set(ByVal value As Boolean)
            fStrgFT = value
        End Set
    End Property

    Public Property StrgFTBeschreibung() As String
        Get
            Return fStrgFTBeschreibung
        End Get
        Set(ByVal value As String)
            fStrgFTBeschreibung = value
        End Set
    End Property

    Public Property StrgFTPosition() As Boolean
        Get
            Return fStrgFTPosition
        End Get
        Set(ByVal value As Boolean)
            fStrgFTPosition = value
        End Set
    End Property

    Public Property StrgSW() As Boolean
        Get
            Return fStrgSW
        End Get
        Set(ByVal value As Boolean)
            fStrgSW = value
        End Set
    End Property

    Public Property StrgSWPosition() As Boolean
        Get
            Return fStrgSWPosition
        End Get
        Set(ByVal value As Boolean)
            fStrgSWPosition = value
        End Set
    End Property

    Public Property StrgTL() As Boolean
        Get
            Return fStrgTL
        End Get
        Set(ByVal value As Boolean)
            fStrgTL = value
        End Set
    End Property

    Public Property StrgTLDicke() As Integer
        Get
            Return fStrgTLDicke
        End Get
        Set(ByVal value As Integer)
            fStrgTLDicke = value
        End Set
    End Property

    Public Property StrgTLPosition() As Boolean
        Get
            Return fStrgTLPosition
        End Get
        Set(ByVal value As Boolean)
            fStrgTLPosition = value
        End Set
    End Property

    Public Property StrgZS() As Boolean
        Get
            Return fStrgZS
        End Get
        Set(ByVal value As Boolean)
            fStrgZS = value
        End Set
    End Property

    Public Property StrgZSPosition() As Boolean
        Get
            Return fStrgZSPosition
        End Get
        Set(ByVal value As Boolean)
            fStrgZSPosition = value
        End Set
    End Property

    Public Property StrgZSText() As String
        Get
            Return fStrgZSText
        End Get
        Set(ByVal value As String)
            fStrgZSText = value
        End Set
    End Property

    Public Property UmsatzsteuerSatz() As Decimal
        Get
            Return fUmsatzsteuerSatz
        End Get
        Set(ByVal value As Decimal)
            fUmsatzsteuerSatz = value
        End Set
    End Property

    Public Property WarenGrpRabatt() As Boolean
        Get
            Return fWarenGrpRabatt
        End Get
        Set(ByVal value As Boolean)
            fWarenGrpRabatt = value
        End Set
    End Property

    ''' <summary>
    ''' Resets the object, then loads the row whose BuchDetailIdent equals pPrimarykey, returning
    ''' True only when a row was found and copied. When pDB is given, the caller's connection is
    ''' used and left open. Otherwise a connection from CApp.GetOpenDatenbank is used and closed
    ''' before the method returns.
    ''' </summary>
    Public Function InitByPrimarykey(ByVal pPrimarykey As Integer, Optional ByVal pDB As CDB = Nothing) As Boolean
        Dim vDB As CDB
        Dim vOK As Boolean = False
        Dim vRS As CRecordset
        Dim vSQL As String = ""

        ' Clearing first means a miss, such as key 0 or a key that matches nothing, leaves no
        ' values from an earlier load on the object.
        ClearData()

        ' For an Integer, Nothing is 0, so key 0 skips the database and InitByPrimarykey(0)
        ' returns False without a query. Negative keys still run the query.
        If pPrimarykey <> Nothing Then
            ' This test and the pDB Is Nothing test below both read pDB, so only a connection
            ' opened here is closed below.
            If pDB IsNot Nothing Then vDB = pDB Else vDB = CApp.GetOpenDatenbank()

            vSQL = "SELECT * FROM tblBuchungsDetails"
            ' The key is passed through CDB.MakeZahlenString and concatenated into the SQL text.
            ' For key 42, the statement selects rows whose BuchDetailIdent equals the number text
            ' that function returns for 42.
            vSQL &= " WHERE BuchDetailIdent= " & CDB.MakeZahlenString(pPrimarykey)

            vRS = vDB.GetRecordset(vSQL)
            ' EOR being False means the query produced a row. Only the row the recordset is
            ' currently on is copied, even if several rows shared the key.
            If vRS.EOR = False Then
                vOK = ReadFromRecordset(vRS)
            End If
            ' The recordset is closed whether or not a row was found, and before the connection it
            ' came from is closed.
            vRS.Close()
            If pDB Is Nothing Then vDB.Close(False, False)
        End If
        Return vOK
    End Function

    ''' <summary>
    ''' Copies each property from the same-named column of the recordset's current row, except
    ''' Primarykey, which comes from BuchDetailIdent. It returns True for any RS that is not
    ''' Nothing, so True does not mean the columns held data. Nothing in it moves the recordset to
    ''' another row.
    ''' </summary>
    Public Function ReadFromRecordset(ByVal RS As CRecordset) As Boolean
        Dim vRet As Boolean = False

        ' When RS is Nothing, the method returns False and leaves every field as it was. This
        ' method does not call ClearData itself.
        If RS IsNot Nothing Then
            ' Every property is assigned below, so calling this method on an already loaded object
            ' overwrites all of it, and no value from the previous row survives.
            AktionsRabatt = RS.GBoolFromInt("AktionsRabatt")
            AlternativProdukt = RS.GBoolFromInt("AlternativProdukt")
            ArtikelBeschreibung = RS.GString("ArtikelBeschreibung")
            ArtikelBezeichnung1 = RS.GString("ArtikelBezeichnung1")
            ArtikelBezeichnung2 = RS.GString("ArtikelBezeichnung2")
            ArtikelIdent = RS.GInt("ArtikelIdent")
            ArtikelNrLieferant = RS.GString("ArtikelNrLieferant")
            ArtikelNummer = RS.GString("ArtikelNummer")
            ArtikelRabatt = RS.GBoolFromInt("ArtikelRabatt")
            AutoBestandsanpassung = RS.GBoolFromInt("AutoBestandsanpassung")
            AutoBestellung = RS.GBoolFromInt("AutoBestellung")
            Bemerkung = RS.GString("Bemerkung")
            BestandAngepasst = RS.GBoolFromInt("BestandAngepasst")
            BuchungsDetailHGIdent = RS.GInt("BuchungsDetailHGIdent")
            BuchungsIdent = RS.GInt("BuchungsIdent")
            BuchungUnterbestand = RS.GBoolFromInt("BuchungUnterbestand")
            ' Dates go through GDate, decimals through GDec, integers through GInt and text
            ' through GString. How each of them handles a database null is decided by CRecordset,
            ' not here.
            DatenAnlageAm = RS.GDate("DatenAnlageAm")
            DatenAnlageVon = RS.GString("DatenAnlageVon")
            DatenAnpassungAm = RS.GDate("DatenAnpassungAm")
            DatenAnpassungVon = RS.GString("DatenAnpassungVon")
            DelFlag = RS.GBoolFromInt("DelFlag")
            DirektRabatt = RS.GDec("DirektRabatt")
            DirektrabattartIdent = RS.GInt("DirektrabattartIdent")
            DruckenBeschreibung = RS.GBoolFromInt("DruckenBeschreibung")
            DruckenMerkmale = RS.GBoolFromInt("DruckenMerkmale")
            FussInfo = RS.GString("FussInfo")
            InfoBasis = RS.GBoolFromInt("InfoBasis")
            KategorieRabatt = RS.GBoolFromInt("KategorieRabatt")
            KopfInfo = RS.GString("KopfInfo")
            KundenRabatt = RS.GBoolFromInt("KundenRabatt")
            Lagerhaltig = RS.GBoolFromInt("Lagerhaltig")
            LagerIdent = RS.GInt("LagerIdent")
            LieferantenIdent = RS.GInt("LieferantenIdent")
            MEIdent = RS.GInt("MEIdent")
            Menge = RS.GDec("Menge")
            Merkmale = RS.GString("Merkmale")
            PEGruppenIdent = RS.GInt("PEGruppenIdent")
            PEVerfahrenIdent = RS.GInt("PEVerfahrenIdent")
            PositionsNummer = RS.GString("PositionsNummer")
            Preis = RS.GDec("Preis")
            PreisGesamt = RS.GDec("PreisGesamt")
            PreisSTD = RS.GDec("PreisSTD")
            ' InitByPrimarykey filters on this same column, so an object loaded by key N reports
            ' Primarykey N.
            Primarykey = RS.GInt("BuchDetailIdent")
            Provision = RS.GBoolFromInt("Provision")
            QualID1 = RS.GString("QualID1")
            QualID2 = RS.GString("QualID2")
            Skonto = RS.GBoolFromInt("Skonto")
            StrgAS = RS.GBoolFromInt("StrgAS")
            StrgASHoehe = RS.GInt("StrgASHoehe")
            StrgASPosition = RS.GBoolFromInt("StrgASPosition")
            StrgFT = RS.GBoolFromInt("StrgFT")
            StrgFTBeschreibung = RS.GString("StrgFTBeschreibung")
            StrgFTPosition = RS.GBoolFromInt("StrgFTPosition")
            StrgSW = RS.GBoolFromInt("StrgSW")
            StrgSWPosition = RS.GBoolFromInt("StrgSWPosition")
            StrgTL = RS.GBoolFromInt("StrgTL")
            StrgTLDicke = RS.GInt("StrgTLDicke")
            StrgTLPosition = RS.GBoolFromInt("StrgTLPosition")
            StrgZS = RS.GBoolFromInt("StrgZS")
            StrgZSPosition = RS.GBoolFromInt("StrgZSPosition")
            StrgZSText = RS.GString("StrgZSText")
            UmsatzsteuerSatz = RS.GDec("UmsatzsteuerSatz")
            WarenGrpRabatt = RS.GBoolFromInt("WarenGrpRabatt")

            ' This line runs only after all assignments. An exception thrown by one of the getters
            ' above is not caught here and leaves this method before vRet is set.
            vRet = True
        End If
        Return vRet
    End Function

    ''' <summary>
    ''' Returns the key as text, for example "42" for Primarykey 42. After a load that found
    ''' nothing, the text reflects whatever ClearData left in Primarykey.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Primarykey.ToString
    End Function

    ''' <summary>
    ''' This method names no field, so adding a field does not require editing it. The reset each
    ''' field receives is decided by CGH.ClearObjectProperties.
    ''' </summary>
    Private Sub ClearData()
        CGH.ClearObjectProperties(Me)
    End Sub

End Class
