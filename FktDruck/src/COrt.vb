''' <summary>
''' Keeps one row of tblOrte in memory and renders it as Postleitzahl followed by Ort. The
''' constructors and InitByPrimarykey clear all fields first. InitByPrimarykey then queries by
''' OrtIdent and hands a found row to ReadFromRecordset, which is also the path for a recordset the
''' caller already holds. A passed CDB stays open, while one taken from CApp.GetOpenDatenbank is
''' closed after use.
''' </summary>
Friend Class COrt

    Private fDatenAnlageAm As Date
    Private fDatenAnlageVon As String
    Private fDatenAnpassungAm As Date
    Private fDatenAnpassungVon As String
    ''' <summary>
    ''' ClearData sets LandIdent, SRF_Ort and SRF_Postleitzahl with Nothing, which for an Integer is
    ''' 0.
    ''' </summary>
    Private fLandIdent As Integer
    Private fOrt As String
    Private fPostfach As Boolean
    Private fPostleitzahl As String
    ''' <summary>
    ''' Filled from the OrtIdent column, the one InitByPrimarykey filters on; it is 0 after
    ''' ClearData.
    ''' </summary>
    Private fPrimarykey As Integer
    Private fSperre As Boolean
    Private fSRF_Ort As Integer
    Private fSRF_Postleitzahl As Integer

    Public Sub New()
        MyBase.New()
        ClearData()
    End Sub

    ''' <summary>
    ''' The Boolean from InitByPrimarykey is discarded; a key of 0 or an unmatched key leaves the
    ''' cleared fields, with Primarykey 0.
    ''' </summary>
    Public Sub New(ByVal parPrimarykey As Integer, Optional ByVal parDB As FktDruck.CDB = Nothing)
        Me.New()
        InitByPrimarykey(parPrimarykey, parDB)
    End Sub

    Public Sub New(ByVal RS As FktDruck.CRecordset)
        Me.New()
        ReadFromRecordset(RS)
    End Sub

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

    Public Property LandIdent() As Integer
        Set(ByVal value As Integer)
            fLandIdent = value
        End Set
        Get
            LandIdent = fLandIdent
        End Get
    End Property

    Public Property Ort() As String
        Set(ByVal value As String)
            fOrt = value
        End Set
        Get
            Return fOrt
        End Get
    End Property

    Public Property Postfach() As Boolean
        Set(ByVal value As Boolean)
            fPostfach = value
        End Set
        Get
            Postfach = fPostfach
        End Get
    End Property

    Public Property Postleitzahl() As String
        Set(ByVal value As String)
            fPostleitzahl = value
        End Set
        Get
            Postleitzahl = fPostleitzahl
        End Get
    End Property

    Public Property Primarykey() As Integer
        Set(ByVal value As Integer)
            fPrimarykey = value
        End Set
        Get
            Primarykey = fPrimarykey
        End Get
    End Property

    Public Property Sperre() As Boolean
        Set(ByVal value As Boolean)
            fSperre = value
        End Set
        Get
            Sperre = fSperre
        End Get
    End Property

    Public Property SRF_Ort() As Integer
        Set(ByVal value As Integer)
            fSRF_Ort = value
        End Set
        Get
            SRF_Ort = fSRF_Ort
        End Get
    End Property

    Public Property SRF_Postleitzahl() As Integer
        Set(ByVal value As Integer)
            fSRF_Postleitzahl = value
        End Set
        Get
            SRF_Postleitzahl = fSRF_Postleitzahl
        End Get
    End Property


    ''' <summary>
    ''' Returns True only when a row was found and read; key 0 returns False without any query.
    ''' </summary>
    Public Function InitByPrimarykey(ByVal parPrimarykey As Integer, Optional ByVal parDB As FktDruck.CDB = Nothing) As Boolean
        Dim odb As FktDruck.CDB
        Dim erg As Boolean = False
        Dim rs As FktDruck.CRecordset
        Dim strSQL As String = ""

        ClearData()

        If parPrimarykey <> 0 Then
            If parDB IsNot Nothing Then
                odb = parDB
            Else
                odb = FktDruck.CApp.GetOpenDatenbank
            End If
            strSQL = "SELECT * FROM tblOrte"
            ' The key text comes from CDB.MakeZahlenString and is appended straight into the SQL.
            strSQL = strSQL & " WHERE OrtIdent= " & FktDruck.CDB.MakeZahlenString(parPrimarykey)
            rs = odb.GetRecordset(strSQL)
            If rs.EOR = False Then
                erg = ReadFromRecordset(rs)
            End If
            rs.Close()
            ' Only a connection obtained in this method is closed; parDB is left as the caller
            ' passed it.
            If parDB Is Nothing Then
                odb.Close(False, False)
            End If
        End If

        InitByPrimarykey = erg
    End Function

    ''' <summary>
    ''' No clearing happens here; with RS Nothing it returns False and leaves the fields unchanged,
    ''' and RS stays open for the caller.
    ''' </summary>
    Public Function ReadFromRecordset(ByVal RS As CRecordset) As Boolean
        Dim erg As Boolean = False

        If RS IsNot Nothing Then

            Me.DatenAnlageAm = RS.GDate("DatenAnlageAm")
            Me.DatenAnlageVon = RS.GString("DatenAnlageVon")
            Me.DatenAnpassungAm = RS.GDate("DatenAnpassungAm")
            Me.DatenAnpassungVon = RS.GString("DatenAnpassungVon")
            Me.LandIdent = RS.GInt("LandIdent")
            Me.Ort = RS.GString("Ort")
            Me.Postfach = RS.GBoolFromInt("Postfach")
            Me.Postleitzahl = RS.GString("Postleitzahl")
            Me.Primarykey = RS.GInt("OrtIdent")
            Me.Sperre = RS.GBoolFromInt("Sperre")
            Me.SRF_Ort = RS.GInt("SRF_Ort")
            Me.SRF_Postleitzahl = RS.GInt("SRF_Postleitzahl")
            erg = True
        End If
        ReadFromRecordset = erg
    End Function


    ''' <summary>
    ''' Joins Postleitzahl and Ort with one space after passing each through CString.DeNull, then
    ''' trims the outer spaces. DeNull results "12345" and "Neustadt" give "12345 Neustadt"; results
    ''' "" and "Neustadt" join to " Neustadt", which trims to "Neustadt".
    ''' </summary>
    Public Overrides Function ToString() As String
        Dim erg As String = ""

        erg = (CString.DeNull(Postleitzahl) & " " & CString.DeNull(Ort)).Trim
        Return erg
    End Function

    ''' <summary>
    ''' Strings become "", Primarykey 0, and the other fields get Nothing, which means 0 for
    ''' Integers, False for Booleans and 1 January 0001 for Dates; runs before every load.
    ''' </summary>
    Private Sub ClearData()
        fDatenAnlageAm = Nothing
        fDatenAnlageVon = ""
        fDatenAnpassungAm = Nothing
        fDatenAnpassungVon = ""
        fLandIdent = Nothing
        fOrt = ""
        fPostfach = Nothing
        fPostleitzahl = ""
        fPrimarykey = 0
        fSperre = Nothing
        fSRF_Ort = Nothing
        fSRF_Postleitzahl = Nothing
    End Sub

End Class
