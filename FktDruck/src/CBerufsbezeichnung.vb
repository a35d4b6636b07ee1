' Keeps one row of tblBerufsbezeichnungen in memory. The row is loaded either by its
' BerufsbezeichnungsIdent key through InitByPrimarykey or from an already positioned recordset
' through ReadFromRecordset. All constructors run New() first, so ClearData resets the fields
' before any load. InitByPrimarykey clears again itself, so reusing an instance for another key
' never mixes values from two rows. ToString returns the Berufsbezeichnung text.
Option Explicit On
Option Infer Off
Friend Class CBerufsbezeichnung
#Region "Member"
    Private fBerufsbezeichnung As String
    Private fDatenAnlageAm As Date
    Private fDatenAnlageVon As String
    Private fDatenAnpassungAm As Date
    Private fDatenAnpassungVon As String
    ''' <summary>
    ''' DelFlag and Sperre come from integer columns converted by GBoolFromInt; both are False after
    ''' ClearData.
    ''' </summary>
    Private fDelFlag As Boolean
    Private fPrimarykey As Integer
    Private fSperre As Boolean
    Private fSRF As Integer
#End Region '"Member"

#Region "Konstructor"
    Public Sub New()
        ClearData()
    End Sub
    ''' <summary>
    ''' The result of InitByPrimarykey is ignored here; a Primarykey of 0 afterwards means no row
    ''' was read.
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
    Public Property Berufsbezeichnung As String
        Get
            Return fBerufsbezeichnung
        End Get
        Set(value As String)
            fBerufsbezeichnung = value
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
    Public Property DelFlag As Boolean
        Get
            Return fDelFlag
        End Get
        Set(value As Boolean)
            fDelFlag = value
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
    ''' Returns True only when a row with the given BerufsbezeichnungsIdent was found and read. A
    ''' key of 0 returns False without opening or querying any database, and the fields stay
    ''' cleared.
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
            ' A CDB supplied by the caller is used and left open; only a database fetched here
            ' through CApp.GetOpenDatenbank is closed after the query.
            If parDB IsNot Nothing Then
                DB = parDB
            Else
                DB = CApp.GetOpenDatenbank()
            End If

            strSQL = "SELECT * FROM tblBerufsbezeichnungen"
            strSQL &= " WHERE BerufsbezeichnungsIdent= " & CDB.MakeZahlenString(parPrimarykey)
            RS = DB.GetRecordset(strSQL)
            ' When there is no matching row, the fields keep their cleared values and the result
            ' stays False.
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
    ''' Copies the current row into the properties by column name, with Primarykey taken from
    ''' BerufsbezeichnungsIdent. When RS is Nothing it returns False and leaves the existing values
    ''' as they are rather than clearing them.
    ''' </summary>
    Public Function ReadFromRecordset(ByVal RS As CRecordset) As Boolean
        ReadFromRecordset = False
        If RS IsNot Nothing Then
            Berufsbezeichnung = RS.GString("Berufsbezeichnung")
            DatenAnlageAm = RS.GDate("DatenAnlageAm")
            DatenAnlageVon = RS.GString("DatenAnlageVon")
            DatenAnpassungAm = RS.GDate("DatenAnpassungAm")
            DatenAnpassungVon = RS.GString("DatenAnpassungVon")
            DelFlag = RS.GBoolFromInt("DelFlag")
            Primarykey = RS.GInt("BerufsbezeichnungsIdent")
            Sperre = RS.GBoolFromInt("Sperre")
            SRF = RS.GInt("SRF")
            ReadFromRecordset = True
        End If
    End Function
    Public Overrides Function ToString() As String
        Return CString.DeNull(Berufsbezeichnung)
    End Function

    ''' <summary>
    ''' Nothing assigned to the Boolean fields gives False, and assigned to the Date fields gives
    ''' Date.MinValue.
    ''' </summary>
    Private Sub ClearData()
        fBerufsbezeichnung = ""
        fDatenAnlageAm = Nothing
        fDatenAnlageVon = ""
        fDatenAnpassungAm = Nothing
        fDatenAnpassungVon = ""
        fDelFlag = Nothing
        fPrimarykey = 0
        fSperre = Nothing
        fSRF = 0
    End Sub
#End Region


End Class
