' Holds one row of table tblAnreden in memory. It loads that row either by key or from a recordset
' already positioned on a row. A key lookup runs InitByPrimarykey, which clears the fields,
' queries tblAnreden by AnredeIdent and hands the row to ReadFromRecordset. The recordset
' constructor calls ReadFromRecordset directly. Every constructor goes through New() first, so
' ClearData runs before any load, and an object whose load reads nothing keeps the cleared values.
' ToString supplies the Anrede text as the display value.
Option Explicit On
Option Infer Off

Friend Class CAnrede


#Region "Member"
    Private fAnrede As String
    Private fAnredeKurzbezeichnung As String
    ''' <summary>
    ''' After ClearData the Date fields hold Date.MinValue, because Nothing converts to a Date's
    ''' default value, so a date that was never loaded equals Date.MinValue.
    ''' </summary>
    Private fDatenAnlageAm As Date
    Private fDatenAnlageVon As String
    Private fDatenAnpassungAm As Date
    Private fDatenAnpassungVon As String
    Private fPrimarykey As Integer
    Private fSperre As Boolean
    Private fSperreAPP As Boolean
    Private fSRF As Integer
    ''' <summary>
    ''' StdBriefanredeIdent and StdBriefgrussIdent are plain integers read from the columns of the
    ''' same name; both are 0 after ClearData.
    ''' </summary>
    Private fStdBriefanredeIdent As Integer
    Private fStdBriefgrussIdent As Integer
#End Region

#Region "Konstructor"
    Public Sub New()
        ClearData()
    End Sub
    ''' <summary>
    ''' The Boolean result of InitByPrimarykey is dropped here, so check Primarykey afterwards: it
    ''' stays 0 when no row was read, either because the key was 0 or because nothing matched.
    ''' </summary>
    Public Sub New(ByVal parPrimarykey As Integer, Optional ByVal parDB As CDB = Nothing)
        Me.New()
        InitByPrimarykey(parPrimarykey, parDB)
    End Sub
    ''' <summary>
    ''' Passing Nothing is allowed: ReadFromRecordset then changes nothing, and the object stays as
    ''' ClearData left it.
    ''' </summary>
    Public Sub New(ByVal RS As CRecordset)
        Me.New()
        ReadFromRecordset(RS)
    End Sub
#End Region

#Region "Properties"
    Public Property Anrede As String
        Get
            Return fAnrede
        End Get
        Set(value As String)
            fAnrede = value
        End Set
    End Property
    Public Property AnredeKurzbezeichnung As String
        Get
            Return fAnredeKurzbezeichnung
        End Get
        Set(value As String)
            fAnredeKurzbezeichnung = value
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
    Public Property SperreAPP As Boolean
        Get
            Return fSperreAPP
        End Get
        Set(value As Boolean)
            fSperreAPP = value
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
    Public Property StdBriefanredeIdent As Integer
        Get
            Return fStdBriefanredeIdent
        End Get
        Set(value As Integer)
            fStdBriefanredeIdent = value
        End Set
    End Property
    Public Property StdBriefgrussIdent As Integer
        Get
            Return fStdBriefgrussIdent
        End Get
        Set(value As Integer)
            fStdBriefgrussIdent = value
        End Set
    End Property
#End Region

#Region "Funktions"
    ''' <summary>
    ''' Loads the row whose AnredeIdent equals the key and returns True only when a row was read.
    ''' Clearing comes first, so a zero key or a missing row leaves an empty object and returns
    ''' False; for example, InitByPrimarykey(0) never touches the database.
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
            ' A database passed in belongs to the caller and is reused without being closed here.
            ' Otherwise one is obtained from CApp.GetOpenDatenbank and closed below. Passing one
            ' CDB lets many lookups share it.
            If parDB IsNot Nothing Then
                DB = parDB
            Else
                DB = CApp.GetOpenDatenbank()
            End If

            strSQL = "SELECT * FROM tblAnreden"
            ' The key goes through CDB.MakeZahlenString before it is concatenated into the SQL
            ' text.
            strSQL &= " WHERE AnredeIdent= " & CDB.MakeZahlenString(parPrimarykey)
            RS = DB.GetRecordset(strSQL)
            ' Only the row at the recordset's current position is read; when EOR is already true
            ' nothing is read and the result stays False.
            If Not RS.EOR Then
                InitByPrimarykey = ReadFromRecordset(RS)
            End If
            ' The recordset is closed on both the found and the not-found path, and always before
            ' the database is closed.
            RS.Close()
            '----- Close DB
            If parDB Is Nothing Then
                DB.Close(False, False)
            End If
        End If
    End Function
    ''' <summary>
    ''' Copies the current row's columns into the properties by column name. It returns False only
    ''' when RS is Nothing, and in that case no field is touched, not even cleared. Sperre and
    ''' SperreAPP come from integer columns through GBoolFromInt, and Primarykey comes from the
    ''' AnredeIdent column.
    ''' </summary>
    Public Function ReadFromRecordset(ByVal RS As CRecordset) As Boolean
        ReadFromRecordset = False
        If RS IsNot Nothing Then
            Anrede = RS.GString("Anrede")
            AnredeKurzbezeichnung = RS.GString("AnredeKurzbezeichnung")
            DatenAnlageAm = RS.GDate("DatenAnlageAm")
            DatenAnlageVon = RS.GString("DatenAnlageVon")
            DatenAnpassungAm = RS.GDate("DatenAnpassungAm")
            DatenAnpassungVon = RS.GString("DatenAnpassungVon")
            Primarykey = RS.GInt("AnredeIdent")
            Sperre = RS.GBoolFromInt("Sperre")
            SperreAPP = RS.GBoolFromInt("SperreAPP")
            SRF = RS.GInt("SRF")
            StdBriefanredeIdent = RS.GInt("StdBriefanredeIdent")
            StdBriefgrussIdent = RS.GInt("StdBriefgrussIdent")
            ReadFromRecordset = True
        End If
    End Function
    ''' <summary>
    ''' The display text is the Anrede value passed through CString.DeNull.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return CString.DeNull(Anrede)
    End Function

    ''' <summary>
    ''' Resets every field: strings to empty, integers to 0, Dates to Date.MinValue and Booleans to
    ''' False, since Nothing converts to each value type's default.
    ''' </summary>
    Private Sub ClearData()
        fAnrede = ""
        fAnredeKurzbezeichnung = ""
        fDatenAnlageAm = Nothing
        fDatenAnlageVon = ""
        fDatenAnpassungAm = Nothing
        fDatenAnpassungVon = ""
        fPrimarykey = 0
        fSperre = Nothing
        fSperreAPP = Nothing
        fSRF = 0
        fStdBriefanredeIdent = 0
        fStdBriefgrussIdent = 0
    End Sub
#End Region


End Class
