''' <summary>
''' Holds one row of tblLaender, keyed by LandIdent, in twelve typed properties. InitByPrimarykey
''' resets the object with ClearData, queries by key through a given or newly opened CDB connection
''' and copies a found row through ReadFromRecordset. The constructors wrap these paths. ClearData
''' sets each field explicitly, and ToString yields the Land text.
''' </summary>
Friend Class CLand
    Private fDatenAnlageAm As Date
    Private fDatenAnlageVon As String
    Private fDatenAnpassungAm As Date
    Private fDatenAnpassungVon As String
    Private fKennung As String
    Private fLand As String
    Private fLandKurzbezeichnung As String
    Private fPrimarykey As Integer
    ''' <summary>
    ''' Sperre and SRF are only carried. No method here skips a row because Sperre is True.
    ''' </summary>
    Private fSperre As Boolean
    Private fSRF As Integer
    Private fWaehrung As String
    ''' <summary>
    ''' Wechselkurs is a Decimal read with GDec and stored as is. The class converts no amount with
    ''' it.
    ''' </summary>
    Private fWechselkurs As Decimal

    Public Sub New()
        ClearData()
    End Sub

    ''' <summary>
    ''' The result of InitByPrimarykey is discarded. With key 0 or no matching row, the object keeps
    ''' ClearData's values, so Land is "" and Primarykey is 0.
    ''' </summary>
    Public Sub New(ByVal parPrimarykey As Integer, Optional ByVal parDB As CDB = Nothing)
        Me.new()
        InitByPrimarykey(parPrimarykey, parDB)
    End Sub

    Public Sub New(ByVal RS As CRecordset)
        Me.new()
        ReadFromRecordset(RS)
    End Sub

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

    Public Property Kennung() As String
        Get
            Return fKennung
        End Get
        Set(ByVal value As String)
            fKennung = value
        End Set
    End Property

    Public Property Land() As String
        Get
            Return fLand
        End Get
        Set(ByVal value As String)
            fLand = value
        End Set
    End Property

    Public Property LandKurzbezeichnung() As String
        Get
            Return fLandKurzbezeichnung
        End Get
        Set(ByVal value As String)
            fLandKurzbezeichnung = value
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

    Public Property Sperre() As Boolean
        Get
            Return fSperre
        End Get
        Set(ByVal value As Boolean)
            fSperre = value
        End Set
    End Property

    Public Property SRF() As Integer
        Get
            Return fSRF
        End Get
        Set(ByVal value As Integer)
            fSRF = value
        End Set
    End Property

    Public Property Waehrung() As String
        Get
            Return fWaehrung
        End Get
        Set(ByVal value As String)
            fWaehrung = value
        End Set
    End Property

    Public Property Wechselkurs() As Decimal
        Get
            Return fWechselkurs
        End Get
        Set(ByVal value As Decimal)
            fWechselkurs = value
        End Set
    End Property

    Public Function InitByPrimarykey(ByVal parPrimarykey As Integer, Optional ByVal parDB As CDB = Nothing) As Boolean
        Dim vDB As CDB
        Dim vOK As Boolean = False
        Dim vRS As CRecordset
        Dim vSQL As String = ""

        ClearData()

        ' Key 0 equals Integer Nothing, so the query is skipped and False is returned.
        If parPrimarykey <> Nothing Then
            If parDB IsNot Nothing Then vDB = parDB Else vDB = CApp.GetOpenDatenbank()

            vSQL = "SELECT * FROM tblLaender"
            ' The key column LandIdent is also the column ReadFromRecordset puts into Primarykey.
            vSQL &= " WHERE LandIdent= " & CDB.MakeZahlenString(parPrimarykey)

            vRS = vDB.GetRecordset(vSQL)
            If Not vRS.EOR Then
                vOK = ReadFromRecordset(vRS)
            End If
            vRS.Close()
            ' Only a connection this method opened is closed. A caller's parDB stays open.
            If parDB Is Nothing Then vDB.Close(False, False)
        End If
        Return vOK
    End Function

    ''' <summary>
    ''' Assigns all twelve properties from the current row, reading Sperre through GBoolFromInt and
    ''' taking Primarykey from LandIdent. It returns False only for a Nothing RS.
    ''' </summary>
    Public Function ReadFromRecordset(ByVal RS As CRecordset) As Boolean
        Dim vRet As Boolean = False

        If RS IsNot Nothing Then
            DatenAnlageAm = RS.GDate("DatenAnlageAm")
            DatenAnlageVon = RS.GString("DatenAnlageVon")
            DatenAnpassungAm = RS.GDate("DatenAnpassungAm")
            DatenAnpassungVon = RS.GString("DatenAnpassungVon")
            Kennung = RS.GString("Kennung")
            Land = RS.GString("Land")
            LandKurzbezeichnung = RS.GString("LandKurzbezeichnung")
            Primarykey = RS.GInt("LandIdent")
            Sperre = RS.GBoolFromInt("Sperre")
            SRF = RS.GInt("SRF")
            Waehrung = RS.GString("Waehrung")
            Wechselkurs = RS.GDec("Wechselkurs")

            vRet = True
        End If
        Return vRet
    End Function

    ''' <summary>
    ''' Land is passed through CString.DeNull rather than returned directly. After ClearData the
    ''' field holds "".
    ''' </summary>
    Public Overrides Function ToString() As String
        Return CString.DeNull(Land)
    End Function

    ''' <summary>
    ''' Each field is reset by hand: strings to "", Sperre to False, and the Integer, Decimal and
    ''' Date fields to Nothing, which gives 0, 0 and the default Date. A new field needs a line
    ''' here, or a failed InitByPrimarykey keeps its old value.
    ''' </summary>
    Private Sub ClearData()
        fDatenAnlageAm = Nothing
        fDatenAnlageVon = ""
        fDatenAnpassungAm = Nothing
        fDatenAnpassungVon = ""
        fKennung = ""
        fLand = ""
        fLandKurzbezeichnung = ""
        fPrimarykey = Nothing
        fSperre = False
        fSRF = Nothing
        fWaehrung = ""
        fWechselkurs = Nothing
    End Sub

End Class
