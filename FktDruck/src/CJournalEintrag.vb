''' <summary>
''' Represents one row of tblJournal, keyed by JournalIdent, as typed properties and fills them
''' either from a key or from a recordset row. InitByPrimarykey clears the object, queries the table
''' through a borrowed or freshly opened CDB connection and passes a found row to ReadFromRecordset,
''' which copies every column. The constructors wrap these two paths. Resetting is delegated to
''' CGH.ClearObjectProperties, and no method here writes data back.
''' </summary>
Friend Class CJournalEintrag
    ''' <summary>
    ''' InitByPrimarykey writes the table name as a literal, so this constant and the query must be
    ''' kept in agreement by hand.
    ''' </summary>
    Friend Const ctblJournal As String = "tblJournal"

    Private fAdressenIdent As Integer
    Private fAutoBuchung As Boolean
    Private fBemerkung As String
    Private fBuchungsDatum As Date
    Private fBuchungsIdent As Integer
    Private fBuchungsText As String
    Private fDatenAnlageAm As Date
    Private fDatenAnlageVon As String
    Private fDatenAnpassungAm As Date
    Private fDatenAnpassungVon As String
    Private fDelFlag As Boolean
    ''' <summary>
    ''' Soll and Haben are separate Decimal columns read with GDec, and the class computes no
    ''' balance between them. A row with Soll 100 and Haben 40 simply holds both numbers.
    ''' </summary>
    Private fHaben As Decimal
    ''' <summary>
    ''' LfdNr is read as a plain Integer, and the class assigns no numbering of its own.
    ''' </summary>
    Private fLfdNr As Integer
    Private fMahnBuchung As Boolean
    Private fNichtDrucken As Boolean
    Private fPrimarykey As Integer
    Private fSoll As Decimal

    Public Sub New()
        ClearData()
    End Sub

    ''' <summary>
    ''' The Boolean returned by InitByPrimarykey is dropped. A key of 0 or a key with no row leaves
    ''' a cleared object, so use InitByPrimarykey directly when the outcome matters.
    ''' </summary>
    Public Sub New(ByVal pPrimarykey As Integer, Optional ByVal pDB As CDB = Nothing)
        Me.New()
        InitByPrimarykey(pPrimarykey, pDB)
    End Sub

    Public Sub New(ByVal RS As CRecordset)
        Me.New()
        ReadFromRecordset(RS)
    End Sub

    Public Property AdressenIdent() As Integer
        Get
            Return fAdressenIdent
        End Get
        Set(ByVal value As Integer)
            fAdressenIdent = value
        End Set
    End Property

    Public Property AutoBuchung() As Boolean
        Get
            Return fAutoBuchung
        End Get
        Set(ByVal value As Boolean)
            fAutoBuchung = value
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

    Public Property BuchungsDatum() As Date
        Get
            Return fBuchungsDatum
        End Get
        Set(ByVal value As Date)
            fBuchungsDatum = value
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

    Public Property BuchungsText() As String
        Get
            Return fBuchungsText
        End Get
        Set(ByVal value As String)
            fBuchungsText = value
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

    Public Property Haben() As Decimal
        Get
            Return fHaben
        End Get
        Set(ByVal value As Decimal)
            fHaben = value
        End Set
    End Property

    Public Property LfdNr() As Integer
        Get
            Return fLfdNr
        End Get
        Set(ByVal value As Integer)
            fLfdNr = value
        End Set
    End Property

    Public Property MahnBuchung() As Boolean
        Get
            Return fMahnBuchung
        End Get
        Set(ByVal value As Boolean)
            fMahnBuchung = value
        End Set
    End Property

    Public Property NichtDrucken() As Boolean
        Get
            Return fNichtDrucken
        End Get
        Set(ByVal value As Boolean)
            fNichtDrucken = value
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

    Public Property Soll() As Decimal
        Get
            Return fSoll
        End Get
        Set(ByVal value As Decimal)
            fSoll = value
        End Set
    End Property

    Public Function InitByPrimarykey(ByVal pPrimarykey As Integer, Optional ByVal pDB As CDB = Nothing) As Boolean
        Dim vDB As CDB
        Dim vOK As Boolean = False
        Dim vRS As CRecordset
        Dim vSQL As String = ""

        ClearData()

        ' Integer Nothing is 0, so key 0 returns False without touching the database.
        If pPrimarykey <> Nothing Then
            If pDB IsNot Nothing Then vDB = pDB Else vDB = CApp.GetOpenDatenbank()

            vSQL = "SELECT * FROM tblJournal"
            ' The filter uses JournalIdent, the same column ReadFromRecordset maps to Primarykey,
            ' so loading key 7 gives Primarykey 7.
            vSQL &= " WHERE JournalIdent= " & CDB.MakeZahlenString(pPrimarykey)

            vRS = vDB.GetRecordset(vSQL)
            If vRS.EOR = False Then
                vOK = ReadFromRecordset(vRS)
            End If
            vRS.Close()
            ' Only a connection opened above via CApp.GetOpenDatenbank is closed. A pDB supplied
            ' by the caller stays open.
            If pDB Is Nothing Then vDB.Close(False, False)
        End If
        Return vOK
    End Function

    ''' <summary>
    ''' Copies all seventeen columns of the current row, taking Primarykey from JournalIdent and
    ''' reading the four flags through GBoolFromInt. A return of True means only that RS was not
    ''' Nothing.
    ''' </summary>
    Public Function ReadFromRecordset(ByVal RS As CRecordset) As Boolean
        Dim vRet As Boolean = False

        ' When RS is Nothing, nothing is changed and False is returned. ClearData is not called
        ' here, but every field is assigned below, so no old value survives a successful call.
        If RS IsNot Nothing Then
            AdressenIdent = RS.GInt("AdressenIdent")
            AutoBuchung = RS.GBoolFromInt("AutoBuchung")
            Bemerkung = RS.GString("Bemerkung")
            BuchungsDatum = RS.GDate("BuchungsDatum")
            BuchungsIdent = RS.GInt("BuchungsIdent")
            BuchungsText = RS.GString("BuchungsText")
            DatenAnlageAm = RS.GDate("DatenAnlageAm")
            DatenAnlageVon = RS.GString("DatenAnlageVon")
            DatenAnpassungAm = RS.GDate("DatenAnpassungAm")
            DatenAnpassungVon = RS.GString("DatenAnpassungVon")
            DelFlag = RS.GBoolFromInt("DelFlag")
            Haben = RS.GDec("Haben")
            LfdNr = RS.GInt("LfdNr")
            MahnBuchung = RS.GBoolFromInt("MahnBuchung")
            NichtDrucken = RS.GBoolFromInt("NichtDrucken")
            Primarykey = RS.GInt("JournalIdent")
            Soll = RS.GDec("Soll")

            vRet = True
        End If
        Return vRet
    End Function

    ''' <summary>
    ''' Returns the JournalIdent key as text, for example "7".
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Primarykey.ToString
    End Function

    ''' <summary>
    ''' The reset is left to CGH.ClearObjectProperties, and no field is named here.
    ''' </summary>
    Private Sub ClearData()
        CGH.ClearObjectProperties(Me)
    End Sub

End Class
