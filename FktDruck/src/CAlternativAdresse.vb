''' <summary>
''' Holds one row of tblAlternativAdressen as typed properties, loaded either by looking up
''' AlternativAdressenIdent or from a recordset row the caller supplies. The flow matches CAdresse:
''' construction runs ClearData, InitByPrimarykey queries and passes the first row to
''' ReadFromRecordset, and only a connection opened internally is closed afterwards.
''' </summary>
Friend Class CAlternativAdresse
    ''' <summary>
    ''' Table name spliced into the SELECT built by InitByPrimarykey.
    ''' </summary>
    Friend Const ctblAlternativAdressen = "tblAlternativAdressen"

#Region "Public Properties"
    Property AdressartIdent As Integer
    Property Adresse As String
    Property Adresse2 As String
    ''' <summary>
    ''' Read from the AdressenIdent column; in this table that column is not the key, since
    ''' Primarykey comes from AlternativAdressenIdent.
    ''' </summary>
    Property AdressenIdent As Integer
    Property Adressenzusatz As String
    Property AdressTyp As Boolean
    Property AnredeIdent As Integer
    Property Bemerkung As String
    Property BerufsbezeichnungsIdent As Integer
    Property BriefanredeIdent As Integer
    Property BriefgrussIdent As Integer
    Property DatenAnlageAm As Date
    Property DatenAnlageVon As String
    Property DatenAnpassungAm As Date
    Property DatenAnpassungVon As String
    Property DelFlag As Boolean
    ''' <summary>
    ''' Filled through GBoolFromInt from an integer column, like the other Boolean properties of
    ''' this class.
    ''' </summary>
    Property DelFlagLieferantenIdent As Boolean
    Property LfdNummer As Integer
    Property LieferantenIdent As Integer
    Property OrtIdent As Integer
    Property PFOrtIdent As Integer
    Property PFPrivileg As Boolean
    Property Postfach As String
    Property Primarykey As Integer
    Property ProjektBeschreibung As String
    Property ProjektleiterIdent As Integer
    Property ProjektNr As String
    Property Strasse As String
    Property TitelIdent As Integer

#End Region

#Region "Construction / Destruction"
    Public Sub New()
        ClearData()
    End Sub

    ''' <summary>
    ''' The Boolean from InitByPrimarykey is dropped, so construction alone does not show whether a
    ''' row was found.
    ''' </summary>
    Public Sub New(ByVal pPrimarykey As Integer, Optional ByVal pDB As CDB = Nothing)
        Me.New()
        InitByPrimarykey(pPrimarykey, pDB)
    End Sub

    Public Sub New(ByVal RS As CRecordset)
        Me.New()
        ReadFromRecordset(RS)
    End Sub
#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Returns True only when a matching row was found and read; ClearData runs first, so a miss
    ''' leaves no values from an earlier record.
    ''' </summary>
    Public Function InitByPrimarykey(ByVal pPrimarykey As Integer, Optional ByVal pDB As CDB = Nothing) As Boolean
        Dim TmpDB As CDB
        Dim OK As Boolean = False
        Dim RS As CRecordset
        Dim tmpSQL As String = ""

        ClearData()

        ' Zero skips the query and yields False; any non-zero value, negative included, is looked
        ' up.
        If pPrimarykey Then
            'DB aufmachen
            If pDB IsNot Nothing Then
                TmpDB = pDB
            Else
                ' Closed again below only because it was opened here; a caller-supplied pDB stays
                ' open.
                TmpDB = CApp.GetOpenDatenbank()
            End If

            tmpSQL = "SELECT * FROM " & ctblAlternativAdressen
            tmpSQL = tmpSQL & " WHERE " & "AlternativAdressenIdent= " & CDB.MakeZahlenString(pPrimarykey)
            RS = TmpDB.GetRecordset(tmpSQL)
            ' Only the row the recordset sits on after the query is read; further matches are
            ' ignored.
            If Not RS.EOR Then
                OK = ReadFromRecordset(RS)
            End If

            RS.Close()
            If pDB Is Nothing Then
                TmpDB.Close()
            End If
        End If

        Return OK
    End Function

    ''' <summary>
    ''' Copies the current row of RS into the properties without moving or closing RS; returns False
    ''' and changes nothing when RS is Nothing.
    ''' </summary>
    Public Function ReadFromRecordset(ByVal RS As CRecordset) As Boolean
        Dim OK As Boolean = False

        If RS IsNot Nothing Then
            AdressartIdent = RS.GInt("AdressartIdent")
            Adresse = RS.GString("Adresse")
            Adresse2 = RS.GString("Adresse2")
            AdressenIdent = RS.GInt("AdressenIdent")
            Adressenzusatz = RS.GString("Adressenzusatz")
            AdressTyp = RS.GBoolFromInt("AdressTyp")
            AnredeIdent = RS.GInt("AnredeIdent")
            Bemerkung = RS.GString("Bemerkung")
            BerufsbezeichnungsIdent = RS.GInt("BerufsbezeichnungsIdent")
            BriefanredeIdent = RS.GInt("BriefanredeIdent")
            BriefgrussIdent = RS.GInt("BriefgrussIdent")
            DatenAnlageAm = RS.GDate("DatenAnlageAm")
            DatenAnlageVon = RS.GString("DatenAnlageVon")
            DatenAnpassungAm = RS.GDate("DatenAnpassungAm")
            DatenAnpassungVon = RS.GString("DatenAnpassungVon")
            DelFlag = RS.GBoolFromInt("DelFlag")
            DelFlagLieferantenIdent = RS.GBoolFromInt("DelFlagLieferantenIdent")
            LfdNummer = RS.GInt("LfdNummer")
            LieferantenIdent = RS.GInt("LieferantenIdent")
            OrtIdent = RS.GInt("OrtIdent")
            PFOrtIdent = RS.GInt("PFOrtIdent")
            PFPrivileg = RS.GBoolFromInt("PFPrivileg")
            Postfach = RS.GString("Postfach")
            Primarykey = RS.GInt("AlternativAdressenIdent")
            ProjektBeschreibung = RS.GString("ProjektBeschreibung")
            ProjektleiterIdent = RS.GInt("ProjektleiterIdent")
            ProjektNr = RS.GString("ProjektNr")
            Strasse = RS.GString("Strasse")
            TitelIdent = RS.GInt("TitelIdent")
            OK = True
        End If

        Return OK
    End Function

    ''' <summary>
    ''' Display text is the Adresse property as read from the recordset.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Adresse
    End Function

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Hands this instance to CGH.ClearObjectProperties; every constructor and InitByPrimarykey
    ''' pass through here first.
    ''' </summary>
    Private Sub ClearData()
        CGH.ClearObjectProperties(Me)
    End Sub

#End Region

End Class
