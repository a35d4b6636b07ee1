' Keeps one row of tblMe in memory, loaded either by key through InitByPrimarykey, which queries
' the MeIdent column, or from an open recordset through ReadFromRecordset. The constructors and
' InitByPrimarykey call ClearData first, and it resets through CGH.ClearObjectProperties, so a
' failed load leaves no earlier values. The properties only store and return their fields, and
' ToString gives the key as text. The CGH import allows its members to be named without the
' prefix, although ClearData still writes CGH.
Imports FktDruck.CGH


Friend Class CMengeneinheit
    ''' <summary>
    ''' Table name that InitByPrimarykey reads; its query repeats the literal, so a rename must
    ''' change both places.
    ''' </summary>
    Friend Const ctblMe As String = "tblMe"

    ''' <summary>
    ''' BasisfaktorPotenz, BasisfaktorWert, BasisMe and BasisMeIdent are stored exactly as read; no
    ''' conversion is computed from them in this class.
    ''' </summary>
    Private fBasisfaktorPotenz As Integer
    Private fBasisfaktorWert As Long
    Private fBasisMe As Boolean
    Private fBasisMeIdent As Integer
    Private fDatenAnlageAm As Date
    Private fDatenAnlageVon As String
    Private fDatenAnpassungAm As Date
    Private fDatenAnpassungVon As String
    Private fDelFlag As Boolean
    Private fMeBezeichnung As String
    Private fMeBezeichnungKurz As String
    Private fMeGruppe As String
    Private fPrimarykey As Integer
    Private fSperre As Boolean
    Private fSRF As Integer
    Private fSRFGruppe As Integer

    Public Sub New()
        MyBase.New()
        ClearData()
    End Sub

    ''' <summary>
    ''' Drops the Boolean returned by InitByPrimarykey; call InitByPrimarykey directly when the
    ''' result matters.
    ''' </summary>
    Public Sub New(ByVal pPrimarykey As Integer, Optional ByVal pDB As CDB = Nothing)
        Me.New()
        InitByPrimarykey(pPrimarykey, pDB)
    End Sub

    Public Sub New(ByVal RS As CRecordset)
        Me.New()
        ReadFromRecordset(RS)
    End Sub

    Public Property BasisfaktorPotenz() As Integer
        Set(ByVal value As Integer)
            fBasisfaktorPotenz = value
        End Set
        Get
            BasisfaktorPotenz = fBasisfaktorPotenz
        End Get
    End Property

    Public Property BasisfaktorWert() As Long
        Set(ByVal value As Long)
            fBasisfaktorWert = value
        End Set
        Get
            BasisfaktorWert = fBasisfaktorWert
        End Get
    End Property

    Public Property BasisMe() As Boolean
        Set(ByVal value As Boolean)
            fBasisMe = value
        End Set
        Get
            BasisMe = fBasisMe
        End Get
    End Property

    Public Property BasisMeIdent() As Integer
        Set(ByVal value As Integer)
            fBasisMeIdent = value
        End Set
        Get
            BasisMeIdent = fBasisMeIdent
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

    Public Property MeBezeichnung() As String
        Set(ByVal value As String)
            fMeBezeichnung = value
        End Set
        Get
            MeBezeichnung = fMeBezeichnung
        End Get
    End Property

    Public Property MeBezeichnungKurz() As String
        Set(ByVal value As String)
            fMeBezeichnungKurz = value
        End Set
        Get
            MeBezeichnungKurz = fMeBezeichnungKurz
        End Get
    End Property

    Public Property MeGruppe() As String
        Set(ByVal value As String)
            fMeGruppe = value
        End Set
        Get
            MeGruppe = fMeGruppe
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

    Public Property SRF() As Integer
        Set(ByVal value As Integer)
            fSRF = value
        End Set
        Get
            SRF = fSRF
        End Get
    End Property

    Public Property SRFGruppe() As Integer
        Set(ByVal value As Integer)
            fSRFGruppe = value
        End Set
        Get
            SRFGruppe = fSRFGruppe
        End Get
    End Property

    ''' <summary>
    ''' Returns True only after a row with MeIdent equal to pPrimarykey was read; key 0 skips the
    ''' database entirely and returns False. A passed pDB stays open, while a connection from
    ''' CApp.GetOpenDatenbank is closed after the recordset.
    ''' </summary>
    Public Function InitByPrimarykey(ByVal pPrimarykey As Integer, Optional ByVal pDB As CDB = Nothing) As Boolean
        Dim odb As FktDruck.CDB
        Dim erg As Boolean = False
        Dim rs As FktDruck.CRecordset
        Dim strSQL As String = ""

        ClearData()

        If pPrimarykey <> 0 Then
            If pDB IsNot Nothing Then
                odb = pDB
            Else
                odb = FktDruck.CApp.GetOpenDatenbank
            End If
            strSQL = "SELECT * FROM tblMe"
            strSQL = strSQL & " WHERE MeIdent= " & FktDruck.CDB.MakeZahlenString(pPrimarykey)
            rs = odb.GetRecordset(strSQL)
            ' When rs.EOR is True nothing is read and the fields stay as ClearData left them.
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
    ''' Does not clear first; with RS Nothing it returns False and the fields keep what they had.
    ''' The caller closes RS.
    ''' </summary>
    Public Function ReadFromRecordset(ByVal RS As CRecordset) As Boolean
        Dim erg As Boolean = False

        If RS IsNot Nothing Then

            Me.BasisfaktorPotenz = RS.GInt("BasisfaktorPotenz")
            Me.BasisfaktorWert = RS.GInt("BasisfaktorWert")
            ' BasisMe, DelFlag and Sperre come from their columns through GBoolFromInt.
            Me.BasisMe = RS.GBoolFromInt("BasisMe")
            Me.BasisMeIdent = RS.GInt("BasisMeIdent")
            Me.DatenAnlageAm = RS.GDate("DatenAnlageAm")
            Me.DatenAnlageVon = RS.GString("DatenAnlageVon")
            Me.DatenAnpassungAm = RS.GDate("DatenAnpassungAm")
            Me.DatenAnpassungVon = RS.GString("DatenAnpassungVon")
            Me.DelFlag = RS.GBoolFromInt("DelFlag")
            Me.MeBezeichnung = RS.GString("MeBezeichnung")
            Me.MeBezeichnungKurz = RS.GString("MeBezeichnungKurz")
            Me.MeGruppe = RS.GString("MeGruppe")
            ' Key column MeIdent, the same one the WHERE clause in InitByPrimarykey uses.
            Me.Primarykey = RS.GInt("MeIdent")
            Me.Sperre = RS.GBoolFromInt("Sperre")
            Me.SRF = RS.GInt("SRF")
            Me.SRFGruppe = RS.GInt("SRFGruppe")

            erg = True
        End If
        ReadFromRecordset = erg
    End Function

    ''' <summary>
    ''' Key as text; for example, Primarykey 7 gives "7".
    ''' </summary>
    Public Overrides Function ToString() As String
        ToString = Primarykey.ToString
    End Function

    ''' <summary>
    ''' Shared reset used by every constructor and by InitByPrimarykey before any load.
    ''' </summary>
    Private Sub ClearData()
        CGH.ClearObjectProperties(Me)
    End Sub

End Class
