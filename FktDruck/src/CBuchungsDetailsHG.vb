''' <summary>
''' Loads one row of tblBuchungsDetailsHG, matched on BuchDetailHGIdent, into nine typed properties.
''' The row comes either by key through InitByPrimarykey or from an open CRecordset through
''' ReadFromRecordset. Both paths begin from ClearData, which sets each field explicitly, and the
''' key path uses a borrowed or freshly opened CDB connection, closing only one it opened.
''' </summary>
Friend Class CBuchungsDetailsHG
    Private fBuchungsIdent As Integer
    Private fDatenAnlageAm As Date
    Private fDatenAnlageVon As String
    Private fDelFlag As Boolean
    Private fHGKennung As String
    Private fHGText As String
    Private fPrimarykey As Integer
    ''' <summary>
    ''' Sperre is read via GBoolFromInt and only stored. InitByPrimarykey returns the row whether or
    ''' not Sperre is set.
    ''' </summary>
    Private fSperre As Boolean
    Private fSRF As Integer

    Public Sub New()
        ClearData()
    End Sub

    ''' <summary>
    ''' This constructor ignores InitByPrimarykey's result. With parPrimarykey 0 or an unknown key,
    ''' the object keeps its cleared values, so HGText is "" and Primarykey is 0.
    ''' </summary>
    Public Sub New(ByVal parPrimarykey As Integer, Optional ByVal parDB As CDB = Nothing)
        Me.new()
        InitByPrimarykey(parPrimarykey, parDB)
    End Sub

    Public Sub New(ByVal RS As CRecordset)
        Me.new()
        ReadFromRecordset(RS)
    End Sub

    Public Property BuchungsIdent() As Integer
        Get
            Return fBuchungsIdent
        End Get
        Set(ByVal value As Integer)
            fBuchungsIdent = value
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

    Public Property DelFlag() As Boolean
        Get
            Return fDelFlag
        End Get
        Set(ByVal value As Boolean)
            fDelFlag = value
        End Set
    End Property

    Public Property HGKennung() As String
        Get
            Return fHGKennung
        End Get
        Set(ByVal value As String)
            fHGKennung = value
        End Set
    End Property

    Public Property HGText() As String
        Get
            Return fHGText
        End Get
        Set(ByVal value As String)
            fHGText = value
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

    Public Function InitByPrimarykey(ByVal parPrimarykey As Integer, Optional ByVal parDB As CDB = Nothing) As Boolean
        Dim vDB As CDB
        Dim vOK As Boolean = False
        Dim vRS As CRecordset
        Dim vSQL As String = ""

        ClearData()

        ' Key 0 equals Nothing for an Integer, so no query runs and False is returned.
        If parPrimarykey <> Nothing Then
            If parDB IsNot Nothing Then vDB = parDB Else vDB = CApp.GetOpenDatenbank()

            vSQL = "SELECT * FROM tblBuchungsDetailsHG"
            ' The lookup column is BuchDetailHGIdent, and ReadFromRecordset fills Primarykey from
            ' that same column.
            vSQL &= " WHERE BuchDetailHGIdent= " & CDB.MakeZahlenString(parPrimarykey)

            vRS = vDB.GetRecordset(vSQL)
            If Not vRS.EOR Then
                vOK = ReadFromRecordset(vRS)
            End If
            vRS.Close()
            ' Only a connection obtained from CApp.GetOpenDatenbank is closed. A connection passed
            ' in as parDB stays open for the caller.
            If parDB Is Nothing Then vDB.Close(False, False)
        End If
        Return vOK
    End Function

    ''' <summary>
    ''' Overwrites all nine fields from the current row, taking Primarykey from BuchDetailHGIdent
    ''' and reading the two flags via GBoolFromInt. It returns False only when RS is Nothing.
    ''' </summary>
    Public Function ReadFromRecordset(ByVal RS As CRecordset) As Boolean
        Dim vRet As Boolean = False

        If RS IsNot Nothing Then
            BuchungsIdent = RS.GInt("BuchungsIdent")
            DatenAnlageAm = RS.GDate("DatenAnlageAm")
            DatenAnlageVon = RS.GString("DatenAnlageVon")
            DelFlag = RS.GBoolFromInt("DelFlag")
            HGKennung = RS.GString("HGKennung")
            HGText = RS.GString("HGText")
            Primarykey = RS.GInt("BuchDetailHGIdent")
            Sperre = RS.GBoolFromInt("Sperre")
            SRF = RS.GInt("SRF")

            vRet = True
        End If
        Return vRet
    End Function

    ''' <summary>
    ''' ToString yields HGText, which is "" after a failed load because ClearData sets it so.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return HGText
    End Function

    ''' <summary>
    ''' Every field is listed by hand: strings get "", Booleans get False, and Integer and Date
    ''' fields get Nothing, which is 0 and the default Date value. A new field must be added here,
    ''' or it keeps its old value across InitByPrimarykey.
    ''' </summary>
    Private Sub ClearData()
        fBuchungsIdent = Nothing
        fDatenAnlageAm = Nothing
        fDatenAnlageVon = ""
        fDelFlag = False
        fHGKennung = ""
        fHGText = ""
        fPrimarykey = Nothing
        fSperre = False
        fSRF = Nothing
    End Sub

End Class
