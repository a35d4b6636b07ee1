' Holds one row of tblZustellungsvermerke: the note text, a group name, creation and change date
' and user, a lock flag and an SRF number. Loading works as in CTitel. InitByPrimarykey builds a
' query on ZustellungsvermerkIdent and hands the row to ReadFromRecordset, and a recordset can
' also be passed in directly. ClearData runs in every constructor and before each key lookup, so a
' failed lookup leaves Primarykey 0 and empty strings.
Imports combit.ListLabel17

Friend Class CZustellungsvermerk
    Public Sub New()
        'Alle Komponenten auf Anfangswerte setzen
        ClearData()
    End Sub
    ''' <summary>
    ''' The Boolean result is ignored. Primarykey staying 0 is the visible sign that nothing was
    ''' loaded.
    ''' </summary>
    Public Sub New(ByVal parPrimarykey As Integer, _
                          Optional ByVal parDB As CDB = Nothing)
        'Alle Komponenten auf Anfangswerte setzen
        Me.New()
        If Me.InitByPrimarykey(parPrimarykey, parDB) = True Then
        End If
    End Sub
    ''' <summary>
    ''' Takes the recordset's current row. Passing Nothing leaves the cleared defaults.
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
        Set(ByVal value As Date)
            Me.fDatenAnlageAm = value
        End Set
    End Property
    Private fDatenAnlageVon As String
    Public Property DatenAnlageVon As String
        Get
            Return Me.fDatenAnlageVon
        End Get
        Set(ByVal value As String)
            Me.fDatenAnlageVon = value
        End Set
    End Property
    Private fDatenAnpassungAm As Date
    Public Property DatenAnpassungAm As Date
        Get
            Return Me.fDatenAnpassungAm
        End Get
        Set(ByVal value As Date)
            Me.fDatenAnpassungAm = value
        End Set
    End Property
    Private fDatenAnpassungVon As String
    Public Property DatenAnpassungVon As String
        Get
            Return Me.fDatenAnpassungVon
        End Get
        Set(ByVal value As String)
            Me.fDatenAnpassungVon = value
        End Set
    End Property
    Private fGruppe As String
    Public Property Gruppe As String
        Get
            Return Me.fGruppe
        End Get
        Set(ByVal value As String)
            Me.fGruppe = value
        End Set
    End Property
    Private fPrimarykey As Integer
    Public Property Primarykey As Integer
        Get
            Return Me.fPrimarykey
        End Get
        Set(ByVal value As Integer)
            Me.fPrimarykey = value
        End Set
    End Property
    Private fSperre As Boolean
    Public Property Sperre As Boolean
        Get
            Return Me.fSperre
        End Get
        Set(ByVal value As Boolean)
            Me.fSperre = value
        End Set
    End Property
    Private fSRF As Integer
    Public Property SRF As Integer
        Get
            Return Me.fSRF
        End Get
        Set(ByVal value As Integer)
            Me.fSRF = value
        End Set
    End Property
    Private fZustellungsvermerk As String
    Public Property Zustellungsvermerk As String
        Get
            Return Me.fZustellungsvermerk
        End Get
        Set(ByVal value As String)
            Me.fZustellungsvermerk = value
        End Set
    End Property
    ''' <summary>
    ''' Returns True only when a row with this key exists and was read. A key of 0 returns False
    ''' without opening any connection.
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
            ' A connection supplied by the caller is used as is and left open. Otherwise one is
            ' opened here and closed at the end.
            If parDB IsNot Nothing Then
                DB = parDB
            Else
                DB = CApp.GetOpenDatenbank
            End If
            strSQL = "SELECT * FROM tblZustellungsvermerke"
            ' The numeric key is formatted through CDB.MakeZahlenString before being appended to
            ' the WHERE clause.
            strSQL = strSQL & " WHERE ZustellungsvermerkIdent= " & CDB.MakeZahlenString(parPrimarykey)
            RS = DB.GetRecordset(strSQL)
            ' Only the current row is read when EOR reports data.
            If RS.EOR = False Then
                bReadOK = Me.ReadFromRecordset(RS)
            End If
            RS.Close()
            ' Closing happens only for a connection this method obtained from CApp, after the
            ' recordset is closed.
            If parDB Is Nothing Then
                DB.Close(False, False)
            End If
        End If
        Return bReadOK
    End Function
    ''' <summary>
    ''' Maps the columns of the current row onto the properties. Sperre is stored as an integer and
    ''' converted by GBoolFromInt, and the key column is ZustellungsvermerkIdent. A Nothing
    ''' recordset yields False with no change.
    ''' </summary>
    Public Function ReadFromRecordset(ByVal RS As CRecordset) As Boolean
        Dim bReadOK As Boolean
        bReadOK = False
        If RS IsNot Nothing Then
            Me.DatenAnlageAm = RS.GDate("DatenAnlageAm")
            Me.DatenAnlageVon = RS.GString("DatenAnlageVon")
            Me.DatenAnpassungAm = RS.GDate("DatenAnpassungAm")
            Me.DatenAnpassungVon = RS.GString("DatenAnpassungVon")
            Me.Gruppe = RS.GString("Gruppe")
            Me.Primarykey = RS.GInt("ZustellungsvermerkIdent")
            Me.Sperre = RS.GBoolFromInt("Sperre")
            Me.SRF = RS.GInt("SRF")
            Me.Zustellungsvermerk = RS.GString("Zustellungsvermerk")
            bReadOK = True
        End If
        Return bReadOK
    End Function
    ''' <summary>
    ''' Returns the note text directly. Unlike CTitel, it does not pass the text through
    ''' CString.DeNull.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Zustellungsvermerk
    End Function
    ''' <summary>
    ''' Resets the fields without going through the property setters. MinValue dates and key 0 mark
    ''' an object with no row read.
    ''' </summary>
    Private Sub ClearData()
        Me.fDatenAnlageAm = System.DateTime.MinValue
        Me.fDatenAnlageVon = ""
        Me.fDatenAnpassungAm = System.DateTime.MinValue
        Me.fDatenAnpassungVon = ""
        Me.fGruppe = ""
        Me.fPrimarykey = 0
        Me.fSperre = False
        Me.fSRF = 0
        Me.fZustellungsvermerk = ""
    End Sub
End Class
