' Holds one row of tblTitel: the title text, creation and change date and user, a delete flag, two
' lock flags and an SRF number. An object is filled either from a primary key, which runs a query,
' or from a recordset the caller already has; both paths end in ReadFromRecordset, which maps
' column names onto properties. Every constructor runs ClearData first. So if no row is read, the
' object stays empty with Primarykey 0 and empty strings.
Imports combit.ListLabel17

Friend Class CTitel
    Public Sub New()
        'Alle Komponenten auf Anfangswerte setzen
        ClearData()
    End Sub
    ''' <summary>
    ''' The result of InitByPrimarykey is discarded here. A caller can check Primarykey afterwards:
    ''' it is still 0 when the key was 0 or no matching row exists.
    ''' </summary>
    Public Sub New(ByVal parPrimarykey As Integer, _
                          Optional ByVal parDB As CDB = Nothing)
        'Alle Komponenten auf Anfangswerte setzen
        Me.New()
        If Me.InitByPrimarykey(parPrimarykey, parDB) = True Then
        End If
    End Sub
    ''' <summary>
    ''' Reads the recordset's current row. A Nothing recordset leaves the cleared defaults in place.
    ''' </summary>
    Public Sub New(ByVal RS As CRecordset)
        'Alle Komponenten auf Anfangswerte setzen
        Me.New()
        If Me.ReadFromRecordset(RS) = True Then
        End If
    End Sub
    Private fDatenAnlageAm As Date
    Public Property DatenAnlageAm As Date
        Get
            Return Me.fDatenAnlageAm
        End Get
        Set(ByVal Value As Date)
            Me.fDatenAnlageAm = Value
        End Set
    End Property
    Private fDatenAnlageVon As String
    Public Property DatenAnlageVon As String
        Get
            Return Me.fDatenAnlageVon
        End Get
        Set(ByVal Value As String)
            Me.fDatenAnlageVon = Value
        End Set
    End Property
    Private fDatenAnpassungAm As Date
    Public Property DatenAnpassungAm As Date
        Get
            Return Me.fDatenAnpassungAm
        End Get
        Set(ByVal Value As Date)
            Me.fDatenAnpassungAm = Value
        End Set
    End Property
    Private fDatenAnpassungVon As String
    Public Property DatenAnpassungVon As String
        Get
            Return Me.fDatenAnpassungVon
        End Get
        Set(ByVal Value As String)
            Me.fDatenAnpassungVon = Value
        End Set
    End Property
    Private fDelFlag As Boolean
    Public Property DelFlag As Boolean
        Get
            Return Me.fDelFlag
        End Get
        Set(ByVal Value As Boolean)
            Me.fDelFlag = Value
        End Set
    End Property
    Private fPrimarykey As Integer
    Public Property Primarykey As Integer
        Get
            Return Me.fPrimarykey
        End Get
        Set(ByVal Value As Integer)
            Me.fPrimarykey = Value
        End Set
    End Property
    Private fSperre As Boolean
    Public Property Sperre As Boolean
        Get
            Return Me.fSperre
        End Get
        Set(ByVal Value As Boolean)
            Me.fSperre = Value
        End Set
    End Property
    Private fSperreAPP As Boolean
    Public Property SperreAPP As Boolean
        Get
            Return Me.fSperreAPP
        End Get
        Set(ByVal Value As Boolean)
            Me.fSperreAPP = Value
        End Set
    End Property
    Private fSRF As Integer
    Public Property SRF As Integer
        Get
            Return Me.fSRF
        End Get
        Set(ByVal Value As Integer)
            Me.fSRF = Value
        End Set
    End Property
    Private fTitel As String
    Public Property Titel As String
        Get
            Return Me.fTitel
        End Get
        Set(ByVal Value As String)
            Me.fTitel = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns True only when a row with this TitelIdent was found and read. A key of 0 skips the
    ''' database entirely and returns False.
    ''' </summary>
    Public Function InitByPrimarykey(ByVal parPrimarykey As Integer, Optional ByVal parDB As CDB = Nothing) As Boolean
        Dim bReadOK As Boolean
        Dim DB As CDB = Nothing
        Dim RS As CRecordset
        Dim strSQL As String
        bReadOK = False
        strSQL = ""
        'Alle Komponenten erst mal auf leer setzen, falls kein gültiges Objekt gelesen wird
        ClearData()
        If parPrimarykey <> 0 Then
            ' A connection passed in by the caller is only borrowed. Without one, a connection is
            ' taken from CApp.GetOpenDatenbank and must be closed below.
            If parDB IsNot Nothing Then
                DB = parDB
            Else
                DB = CApp.GetOpenDatenbank
            End If
            strSQL = "SELECT * FROM tblTitel"
            ' The key is inserted through CDB.MakeZahlenString rather than by plain concatenation.
            ' For key 42, the query asks for TitelIdent equal to that formatted number.
            strSQL = strSQL & " WHERE TitelIdent= " & CDB.MakeZahlenString(parPrimarykey)
            RS = DB.GetRecordset(strSQL)
            ' EOR False means at least one row came back; only the current row is read.
            If RS.EOR = False Then
                bReadOK = Me.ReadFromRecordset(RS)
            End If
            ' The recordset is closed before the connection it came from.
            RS.Close()
            ' Closes only the connection this method opened itself, never one the caller supplied.
            If parDB Is Nothing Then
                DB.Close(False, False)
            End If
        End If
        Return bReadOK
    End Function
    ''' <summary>
    ''' Copies the current row's columns into the properties. The three flag columns are read as
    ''' integers and turned into Booleans by GBoolFromInt, and the key comes from column TitelIdent.
    ''' Returns False only when RS is Nothing.
    ''' </summary>
    Public Function ReadFromRecordset(ByVal RS As CRecordset) As Boolean
        Dim bReadOK As Boolean
        bReadOK = False
        If RS IsNot Nothing Then
            Me.DatenAnlageAm = RS.GDate("DatenAnlageAm")
            Me.DatenAnlageVon = RS.GString("DatenAnlageVon")
            Me.DatenAnpassungAm = RS.GDate("DatenAnpassungAm")
            Me.DatenAnpassungVon = RS.GString("DatenAnpassungVon")
            Me.DelFlag = RS.GBoolFromInt("DelFlag")
            Me.Primarykey = RS.GInt("TitelIdent")
            Me.Sperre = RS.GBoolFromInt("Sperre")
            Me.SperreAPP = RS.GBoolFromInt("SperreAPP")
            Me.SRF = RS.GInt("SRF")
            Me.Titel = RS.GString("Titel")
            bReadOK = True
        End If
        Return bReadOK
    End Function
    ''' <summary>
    ''' Shows the object as its title text, passed through CString.DeNull, for example when it is
    ''' listed.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return CString.DeNull(Titel)
    End Function
    ''' <summary>
    ''' Writes the fields directly. A date of DateTime.MinValue and a key of 0 are what an unread
    ''' object holds.
    ''' </summary>
    Private Sub ClearData()
        Me.fDatenAnlageAm = System.DateTime.MinValue
        Me.fDatenAnlageVon = ""
        Me.fDatenAnpassungAm = System.DateTime.MinValue
        Me.fDatenAnpassungVon = ""
        Me.fDelFlag = False
        Me.fPrimarykey = 0
        Me.fSperre = False
        Me.fSperreAPP = False
        Me.fSRF = 0
        Me.fTitel = ""
    End Sub
End Class
