''' <summary>
''' Keeps one row of tblMahnungen in memory, loaded either by key through InitByPrimarykey or from
''' an open recordset through ReadFromRecordset. The properties only store or return their field.
''' All three constructors first call ClearData, which hands the instance to
''' CGH.ClearObjectProperties instead of assigning each field, and InitByPrimarykey clears again
''' before querying. A loaded record keeps its key in Primarykey, filled from the MahnungIdent
''' column, and ToString returns that key as text.
''' </summary>
Friend Class CMahnung
    ''' <summary>
    ''' Name of the table InitByPrimarykey reads; the query there spells the table name out again,
    ''' so a rename must touch both places.
    ''' </summary>
    Friend Const ctblMahnungen As String = "tblMahnungen"

    ''' <summary>
    ''' AdressenIdent and BuchungsIdent are kept as bare integer keys; nothing in this class loads
    ''' the records they point to.
    ''' </summary>
    Private fAdressenIdent As Integer
    Private fBemerkung As String
    Private fBuchungsIdent As Integer
    Private fDatenAnlageAm As Date
    Private fDatenAnlageVon As String
    Private fDatenAnpassungAm As Date
    Private fDatenAnpassungVon As String
    Private fDelFlag As Boolean
    Private fJournalausgabe As Boolean
    ''' <summary>
    ''' The only Decimal field; ReadFromRecordset fills it through GDec, the only column read that
    ''' way.
    ''' </summary>
    Private fMahnkosten As Decimal
    Private fMahnObertext As String
    Private fMahnstufe As Integer
    Private fMahnstufenDatum As Date
    Private fMahntextIdent As Integer
    Private fMahntitel As String
    Private fMahnUntertext As String
    ''' <summary>
    ''' MPAbbruch and MPAktiv each pair with a date field; ReadFromRecordset loads flag and date
    ''' from separate columns, and nothing here checks that they agree.
    ''' </summary>
    Private fMPAbbruch As Boolean
    Private fMPAbbruchDatum As Date
    Private fMPAktiv As Boolean
    Private fMPAktivDatum As Date
    Private fPrimarykey As Integer
    Private fSachbearbeiterIdent As Integer
    Private fSendungsartIdent As Integer
    Private fTageNeueStufe As Integer
    Private fVersendungsformIdent As Integer
    Private fVorausverfuegungsIdent As Integer

    Public Sub New()
        MyBase.New()
        ClearData()
    End Sub

    ''' <summary>
    ''' The Boolean result of InitByPrimarykey is dropped; a key of 0 or a missing row leaves the
    ''' instance in its cleared state.
    ''' </summary>
    Public Sub New(ByVal pPrimarykey As Integer, Optional ByVal pDB As CDB = Nothing)
        Me.New()
        InitByPrimarykey(pPrimarykey, pDB)
    End Sub

    Public Sub New(ByVal RS As CRecordset)
        Me.New()
        ReadFromRecordset(RS)
    End Sub

    ''' <summary>
    ''' These getters return by assigning to the property name, which Visual Basic treats as the
    ''' return value, the same as Return.
    ''' </summary>
    Public Property AdressenIdent() As Integer
        Set(ByVal value As Integer)
            fAdressenIdent = value
        End Set
        Get
            AdressenIdent = fAdressenIdent
        End Get
    End Property

    Public Property Bemerkung() As String
        Set(ByVal value As String)
            fBemerkung = value
        End Set
        Get
            Bemerkung = fBemerkung
        End Get
    End Property

    Public Property BuchungsIdent() As Integer
        Set(ByVal value As Integer)
            fBuchungsIdent = value
        End Set
        Get
            BuchungsIdent = fBuchungsIdent
        End Get
    End Property

    Public Property DatenAnlageAm() As Date
        Set(ByVal value As Date)
            fDatenAnlageAm = value
        End Set
        Get
            DatenAnlageAm = fDatenAnlageAm
        End Get
    End Property

    Public Property DatenAnlageVon() As String
        Set(ByVal value As String)
            fDatenAnlageVon = value
        End Set
        Get
            DatenAnlageVon = fDatenAnlageVon
        End Get
    End Property

    Public Property DatenAnpassungAm() As Date
        Set(ByVal value As Date)
            fDatenAnpassungAm = value
        End Set
        Get
            DatenAnpassungAm = fDatenAnpassungAm
        End Get
    End Property

    Public Property DatenAnpassungVon() As String
        Set(ByVal value As String)
            fDatenAnpassungVon = value
        End Set
        Get
            DatenAnpassungVon = fDatenAnpassungVon
        End Get
    End Property

    Public Property DelFlag() As Boolean
        Set(ByVal value As Boolean)
            fDelFlag = value
        End Set
        Get
            DelFlag = fDelFlag
        End Get
    End Property

    Public Property Journalausgabe() As Boolean
        Set(ByVal value As Boolean)
            fJournalausgabe = value
        End Set
        Get
            Journalausgabe = fJournalausgabe
        End Get
    End Property

    Public Property Mahnkosten() As Decimal
        Set(ByVal value As Decimal)
            fMahnkosten = value
        End Set
        Get
            Mahnkosten = fMahnkosten
        End Get
    End Property

    Public Property MahnObertext() As String
        Set(ByVal value As String)
            fMahnObertext = value
        End Set
        Get
            MahnObertext = fMahnObertext
        End Get
    End Property

    Public Property Mahnstufe() As Integer
        Set(ByVal value As Integer)
            fMahnstufe = value
        End Set
        Get
            Mahnstufe = fMahnstufe
        End Get
    End Property

    Public Property MahnstufenDatum() As Date
        Set(ByVal value As Date)
            fMahnstufenDatum = value
        End Set
        Get
            MahnstufenDatum = fMahnstufenDatum
        End Get
    End Property

    Public Property MahntextIdent() As Integer
        Set(ByVal value As Integer)
            fMahntextIdent = value
        End Set
        Get
            MahntextIdent = fMahntextIdent
        End Get
    End Property

    Public Property Mahntitel() As String
        Set(ByVal value As String)
            fMahntitel = value
        End Set
        Get
            Mahntitel = fMahntitel
        End Get
    End Property

    Public Property MahnUntertext() As String
        Set(ByVal value As String)
            fMahnUntertext = value
        End Set
        Get
            MahnUntertext = fMahnUntertext
        End Get
    End Property

    Public Property MPAbbruch() As Boolean
        Set(ByVal value As Boolean)
            fMPAbbruch = value
        End Set
        Get
            MPAbbruch = fMPAbbruch
        End Get
    End Property

    Public Property MPAbbruchDatum() As Date
        Set(ByVal value As Date)
            fMPAbbruchDatum = value
        End Set
        Get
            MPAbbruchDatum = fMPAbbruchDatum
        End Get
    End Property

    Public Property MPAktiv() As Boolean
        Set(ByVal value As Boolean)
            fMPAktiv = value
        End Set
        Get
            MPAktiv = fMPAktiv
        End Get
    End Property

    Public Property MPAktivDatum() As Date
        Set(ByVal value As Date)
            fMPAktivDatum = value
        End Set
        Get
            MPAktivDatum = fMPAktivDatum
        End Get
    End Property


    ''' <summary>
    ''' Changing the key does not reload the record; InitByPrimarykey does that.
    ''' </summary>
    Public Property Primarykey() As Integer
        Set(ByVal value As Integer)
            fPrimarykey = value
        End Set
        Get
            Primarykey = fPrimarykey
        End Get
    End Property

    Public Property SachbearbeiterIdent() As Integer
        Set(ByVal value As Integer)
            fSachbearbeiterIdent = value
        End Set
        Get
            SachbearbeiterIdent = fSachbearbeiterIdent
        End Get
    End Property

    Public Property SendungsartIdent() As Integer
        Set(ByVal value As Integer)
            fSendungsartIdent = value
        End Set
        Get
            SendungsartIdent = fSendungsartIdent
        End Get
    End Property

    Public Property TageNeueStufe() As Integer
        Set(ByVal value As Integer)
            fTageNeueStufe = value
        End Set
        Get
            TageNeueStufe = fTageNeueStufe
        End Get
    End Property

    Public Property VersendungsformIdent() As Integer
        Set(ByVal value As Integer)
            fVersendungsformIdent = value
        End Set
        Get
            VersendungsformIdent = fVersendungsformIdent
        End Get
    End Property

    Public Property VorausverfuegungsIdent() As Integer
        Set(ByVal value As Integer)
            fVorausverfuegungsIdent = value
        End Set
        Get
            VorausverfuegungsIdent = fVorausverfuegungsIdent
        End Get
    End Property

    ''' <summary>
    ''' Follows the same flow as the other lookups in this document: clear, pick a connection, query
    ''' tblMahnungen by MahnungIdent, read the row if rs.EOR is False, close the recordset, and
    ''' close the connection only when it came from CApp.GetOpenDatenbank. Returns False for key 0
    ''' or no matching row, and True after a successful read.
    ''' </summary>
    Public Function InitByPrimarykey(ByVal pPrimarykey As Integer, Optional ByVal pDB As CDB = Nothing) As Boolean
        Dim odb As FktDruck.CDB
        Dim erg As Boolean = False
        Dim rs As FktDruck.CRecordset
        Dim strSQL As String = ""

        ClearData()

        If pPrimarykey <> 0 Then
            ' pDB belongs to the caller and is left open; otherwise this method owns the
            ' connection it gets and closes it at the end.
            If pDB IsNot Nothing Then
                odb = pDB
            Else
                odb = FktDruck.CApp.GetOpenDatenbank
            End If
            strSQL = "SELECT * FROM tblMahnungen"
            ' CDB.MakeZahlenString formats the key for the SQL text instead of a plain ToString.
            strSQL = strSQL & " WHERE MahnungIdent= " & FktDruck.CDB.MakeZahlenString(pPrimarykey)
            rs = odb.GetRecordset(strSQL)
            If rs.EOR = False Then
                erg = ReadFromRecordset(rs)
            End If
            rs.Close()
            If pDB Is Nothing Then
                odb.Close(False, False)
            End If
        End If

        InitByPrimarykey = erg
    End Function

    ''' <summary>
    ''' Copies the columns below into the properties without clearing first. With a Nothing RS it
    ''' returns False and changes nothing. Closing RS stays the caller's task.
    ''' </summary>
    Public Function ReadFromRecordset(ByVal RS As CRecordset) As Boolean
        Dim erg As Boolean = False

        If RS IsNot Nothing Then

            Me.AdressenIdent = RS.GInt("AdressenIdent")
            Me.Bemerkung = RS.GString("Bemerkung")
            Me.BuchungsIdent = RS.GInt("BuchungsIdent")
            Me.DatenAnlageAm = RS.GDate("DatenAnlageAm")
            Me.DatenAnlageVon = RS.GString("DatenAnlageVon")
            Me.DatenAnpassungAm = RS.GDate("DatenAnpassungAm")
            Me.DatenAnpassungVon = RS.GString("DatenAnpassungVon")
            Me.DelFlag = RS.GBoolFromInt("DelFlag")
            ' Journalausgabe, like DelFlag and the two MP flags, is read through GBoolFromInt into
            ' a Boolean.
            Me.Journalausgabe = RS.GBoolFromInt("Journalausgabe")
            Me.Mahnkosten = RS.GDec("Mahnkosten")
            Me.MahnObertext = RS.GString("MahnObertext")
            Me.Mahnstufe = RS.GInt("Mahnstufe")
            Me.MahnstufenDatum = RS.GDate("MahnstufenDatum")
            Me.MahntextIdent = RS.GInt("MahntextIdent")
            Me.Mahntitel = RS.GString("Mahntitel")
            Me.MahnUntertext = RS.GString("MahnUntertext")
            Me.MPAbbruch = RS.GBoolFromInt("MPAbbruch")
            Me.MPAbbruchDatum = RS.GDate("MPAbbruchDatum")
            Me.MPAktiv = RS.GBoolFromInt("MPAktiv")
            Me.MPAktivDatum = RS.GDate("MPAktivDatum")
            ' The key column is MahnungIdent, matching the WHERE clause in InitByPrimarykey.
            Me.Primarykey = RS.GInt("MahnungIdent")
            Me.SachbearbeiterIdent = RS.GInt("SachbearbeiterIdent")
            Me.SendungsartIdent = RS.GInt("SendungsartIdent")
            Me.TageNeueStufe = RS.GInt("TageNeueStufe")
            Me.VersendungsformIdent = RS.GInt("VersendungsformIdent")
            Me.VorausverfuegungsIdent = RS.GInt("VorausverfuegungsIdent")
            erg = True
        End If
        ReadFromRecordset = erg
    End Function

    ''' <summary>
    ''' Returns the key as text; for example, Primarykey 42 gives "42".
    ''' </summary>
    Public Overrides Function ToString() As String
        ToString = Primarykey.ToString
    End Function

    ''' <summary>
    ''' The constructors and InitByPrimarykey depend on this running first, so that a failed load
    ''' leaves no values from an earlier record.
    ''' </summary>
    Private Sub ClearData()
        CGH.ClearObjectProperties(Me)
    End Sub
End Class
