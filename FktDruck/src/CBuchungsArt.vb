' Represents one row of tblBuchungsArten in memory. The row is loaded by its BuchungsartIdent key
' through InitByPrimarykey or straight from a positioned recordset through ReadFromRecordset. Each
' constructor first runs New(), which calls ClearData, and InitByPrimarykey clears again before
' querying. As a result, an instance never carries values from an earlier row after a new lookup.
' ToString shows the BuchungsArt text.
Option Explicit On
Option Infer Off
Friend Class CBuchungsArt
#Region "Member"
    Private fBuchungsArt As String
    ''' <summary>
    ''' BuchungsArtKB is the only text field trimmed on read; the other strings keep the column
    ''' value as GString returns it.
    ''' </summary>
    Private fBuchungsArtKB As String
    Private fDatenAnlageAm As Date
    Private fDatenAnlageVon As String
    Private fDatenAnpassungAm As Date
    Private fDatenAnpassungVon As String
    Private fPrimarykey As Integer
    Private fSperre As Boolean
    Private fSRF As Integer
#End Region '"Member"

#Region "Konstructor"
    Public Sub New()
        ClearData()
    End Sub
    ''' <summary>
    ''' The success flag of InitByPrimarykey is lost here; a Primarykey of 0 after construction
    ''' means nothing was loaded.
    ''' </summary>
    Public Sub New(ByVal parPrimarykey As Integer, Optional ByVal parDB As CDB = Nothing)
        Me.New()
        InitByPrimarykey(parPrimarykey, parDB)
    End Sub
    Public Sub New(ByVal RS As CRecordset)
        Me.New()
        ReadFromRecordset(RS)
    End Sub
#End Region

#Region "Properties"
    Public Property BuchungsArt As String
        Get
            Return fBuchungsArt
        End Get
        Set(value As String)
            fBuchungsArt = value
        End Set
    End Property
    Public Property BuchungsArtKB As String
        Get
            Return fBuchungsArtKB
        End Get
        Set(value As String)
            fBuchungsArtKB = value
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
    Public Property Primarykey As Integer
        Get
            Return fPrimarykey
        End Get
        Set(value As Integer)
            fPrimarykey = value
        End Set
    End Property
    Public Property Sperre As Boolean
        Get
            Return fSperre
        End Get
        Set(value As Boolean)
            fSperre = value
        End Set
    End Property
    Public Property SRF As Integer
        Get
            Return fSRF
        End Get
        Set(value As Integer)
            fSRF = value
        End Set
    End Property
#End Region '"Properties"

#Region "Functions"
    ''' <summary>
    ''' Returns True only if a row with this BuchungsartIdent was read. A key of 0 returns False
    ''' with no database access and leaves the object cleared.
    ''' </summary>
    Public Function InitByPrimarykey(ByVal parPrimarykey As Integer, Optional ByVal parDB As CDB = Nothing) As Boolean
        InitByPrimarykey = False
        Dim DB As CDB
        Dim RS As CRecordset
        Dim strSQL As String = ""
        '----- Daten loeschen
        ClearData()
        '----- Init only when Primarykey<>0
        If parPrimarykey <> 0 Then
            ' A CDB passed in stays open for the caller; a database taken from
            ' CApp.GetOpenDatenbank is closed once the recordset has been closed.
            If parDB IsNot Nothing Then
                DB = parDB
            Else
                DB = CApp.GetOpenDatenbank()
            End If

            strSQL = "SELECT * FROM tblBuchungsArten"
            strSQL &= " WHERE BuchungsartIdent= " & CDB.MakeZahlenString(parPrimarykey)
            RS = DB.GetRecordset(strSQL)
            ' When EOR is true there is no matching row, so the fields stay cleared and the result
            ' remains False.
            If Not RS.EOR Then
                InitByPrimarykey = ReadFromRecordset(RS)
            End If
            RS.Close()
            '----- Close DB
            If parDB Is Nothing Then
                DB.Close(False, False)
            End If
        End If
    End Function
    ''' <summary>
    ''' Reads the current row into the properties, with Sperre converted by GBoolFromInt from an
    ''' integer column and Primarykey taken from BuchungsartIdent. When RS is Nothing it returns
    ''' False and leaves the fields untouched.
    ''' </summary>
    Public Function ReadFromRecordset(ByVal RS As CRecordset) As Boolean
        ReadFromRecordset = False
        If RS IsNot Nothing Then
            BuchungsArt = RS.GString("BuchungsArt")
            ' Trim strips leading and trailing whitespace, so a value stored as "AB  " is held as
            ' "AB".
            BuchungsArtKB = RS.GString("BuchungsArtKB").Trim
            DatenAnlageAm = RS.GDate("DatenAnlageAm")
            DatenAnlageVon = RS.GString("DatenAnlageVon")
            DatenAnpassungAm = RS.GDate("DatenAnpassungAm")
            DatenAnpassungVon = RS.GString("DatenAnpassungVon")
            Primarykey = RS.GInt("BuchungsartIdent")
            Sperre = RS.GBoolFromInt("Sperre")
            SRF = RS.GInt("SRF")
            ReadFromRecordset = True
        End If
    End Function
    ''' <summary>
    ''' The display text is the BuchungsArt value passed through CString.DeNull.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return CString.DeNull(BuchungsArt)
    End Function

    ''' <summary>
    ''' Nothing gives False for fSperre and Date.MinValue for the two Date fields.
    ''' </summary>
    Private Sub ClearData()
        fBuchungsArt = ""
        fBuchungsArtKB = ""
        fDatenAnlageAm = Nothing
        fDatenAnlageVon = ""
        fDatenAnpassungAm = Nothing
        fDatenAnpassungVon = ""
        fPrimarykey = 0
        fSperre = Nothing
        fSRF = 0
    End Sub
#End Region

End Class
