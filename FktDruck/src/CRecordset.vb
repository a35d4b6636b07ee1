Imports System.Data.SqlClient

''' <summary>
''' Forward-only wrapper over a SqlDataReader: rows are read once, in order, and the field accessors
''' act on the current row only.
''' </summary>
Friend Class CRecordset

    ''' <summary>
    ''' Stays True until a query returns a row, so an instance built without SQL reads as empty.
    ''' </summary>
    Private mEOR As Boolean = True
    Private mDBReader As SqlDataReader

    Sub New()
    End Sub

    ' neues Recordset mit SQL-String erzeugen.
    ' Bsp.: rs = new CRecordset("SELECT * FROM ABC WHERE x=1", DB.dbConnection);
    Sub New(ByVal SelectSQL As String, ByVal DBConnection As SqlConnection)
        ' Runs the query at once and moves to the first row; EOR is True for an empty result. The
        ' open reader blocks further commands on that connection until Close, unless MARS is
        ' enabled.
        Me.New()

        ' Hier den Datenbank Anbieter wählen und die Datenbank/Datei angeben
        Dim cmd As New SqlCommand(SelectSQL, DBConnection)

        'Verbindung und Abfrage erstellen und Daten holen
        mDBReader = cmd.ExecuteReader
        'Prüfe ob Datei leer
        EOR = Not mDBReader.Read()
    End Sub

    ' neues Recordset mit SQL-String erzeugen.
    ' Bsp.: rs = new CRecordset("SELECT * FROM ABC WHERE x=1", DB);
    Sub New(ByVal SelectSQL As String, ByVal DB As CDB)
        ' The command must carry the connection's pending transaction, otherwise SqlClient refuses
        ' to execute it.
        Me.New()

        ' Hier den Datenbank Anbieter wählen und die Datenbank/Datei angeben
        Dim cmd As New SqlCommand(SelectSQL, DB.DBConnection, DB.CurrenctTransaction)

        'Verbindung und Abfrage erstellen und Daten holen
        mDBReader = cmd.ExecuteReader
        ' bool EOR = false => File not empty
        EOR = Not mDBReader.Read
    End Sub

    Public Property EOR() As Boolean
        Get
            Return mEOR
        End Get
        Set(value As Boolean)
            mEOR = value
        End Set
    End Property

    Public Sub Close()
        'Verbindung Trennen
        If mDBReader IsNot Nothing Then
            Try
                'Aufräumen der Resourcen
                mDBReader.Close()
            Catch ex As Exception

            End Try
        End If
    End Sub

    Public Function AnzahlFelder() As Integer
        Return mDBReader.FieldCount
    End Function

    Public Function FieldNameByIndex(Index As Integer) As String
        FieldNameByIndex = mDBReader.GetName(Index)
    End Function

    ''' <summary>
    ''' Case-insensitive match over all columns; an unknown name gives False instead of an
    ''' exception.
    ''' </summary>
    Public Function FieldExists(Feldname As String) As Boolean
        Dim i As Integer

        FieldExists = False

        i = 0
        For i = 0 To AnzahlFelder() - 1
            If String.Equals(mDBReader.GetName(i), Feldname, StringComparison.OrdinalIgnoreCase) Then
                FieldExists = True
                Exit For
            End If
        Next
    End Function

    Public Function FieldNames() As List(Of String)
        FieldNames = New List(Of String)
        For i = 0 To AnzahlFelder() - 1
            FieldNames.Add(mDBReader.GetName(i))
        Next
    End Function

    ''' <summary>
    ''' NULL gives False, the same as 0; any non-zero value is True.
    ''' </summary>
    Public Function GBoolFromInt(Feldname As String) As Boolean
        '' Methode leer oder nicht oder wahlweise Konvertierung falls nötig
        If IsDBNull(mDBReader(Feldname)) Then
            GBoolFromInt = Nothing
        ElseIf CType(mDBReader(Feldname), Integer) = 0 Then
            GBoolFromInt = False
        Else
            GBoolFromInt = True
        End If
    End Function

    ''' <summary>
    ''' Both NULL and CDB.SQLServerNullDatum map to EmptyDate.
    ''' </summary>
    Public Function GDate(Feldname As String) As DateTime
        ' Methode leer oder nicht oder wahlweise Konvertierung falls nötig
        If IsDBNull(mDBReader(Feldname)) _
           OrElse (CType(mDBReader(Feldname), DateTime) = CDB.SQLServerNullDatum() _
           ) Then
            GDate = CKalender.EmptyDate
        Else
            GDate = CType(mDBReader(Feldname), DateTime)
        End If
    End Function

    ''' <summary>
    ''' NULL returns 0, indistinguishable from a stored 0; GInt and GLong behave the same and GGuid
    ''' gives Guid.Empty.
    ''' </summary>
    Public Function GDec(Feldname As String) As Decimal
        If IsDBNull(mDBReader(Feldname)) Then
            Return Nothing
        End If
        Return CType(mDBReader(Feldname), Decimal)
    End Function

    ''' <summary>
    ''' GetOrdinal throws IndexOutOfRangeException for an unknown name; FieldExists lets callers
    ''' test first.
    ''' </summary>
    Public Function GetFeldindex(Feldname As String) As Integer
        GetFeldindex = mDBReader.GetOrdinal(Feldname)
    End Function

    Public Function GetFeldname(FeldIndex As Integer) As String
        Return mDBReader.GetName(FeldIndex)
    End Function

    Public Function GetFeldtypAsName(Feldname As String) As String
        Return mDBReader.GetFieldType(GetFeldindex(Feldname)).ToString
    End Function

    Public Function GGuid(Feldname As String) As Guid
        ' Methode leer oder nicht oder wahlweise Konvertierung falls nötig
        If IsDBNull(mDBReader(Feldname)) Then
            Return Nothing
        End If
        Return mDBReader(Feldname)
    End Function

    Public Function GInt(Feldname As String) As Integer
        ' Methode leer oder nicht oder wahlweise Konvertierung falls nötig
        If IsDBNull(mDBReader(Feldname)) Then
            Return Nothing
        End If
        ' The conversion goes through the VB runtime; values outside the Integer range throw
        ' OverflowException.
        Return CType(mDBReader(Feldname), Integer)
    End Function

    Public Function GLong(Feldname As String) As Long
        ' Methode leer oder nicht oder wahlweise Konvertierung falls nötig
        If IsDBNull(mDBReader(Feldname)) Then
            Return Nothing
        End If
        Return CType(mDBReader(Feldname), Long)
    End Function

    Public Function GString(Feldname As String) As String
        ' Methode leer oder nicht oder wahlweise Konvertierung falls nötig
        If IsDBNull(mDBReader(Feldname)) Then
            ' NULL returns an empty string, not Nothing.
            Return ""
        End If
        Return mDBReader(Feldname).ToString
    End Function

    ''' <summary>
    ''' Returns EOR, True once past the last row, which is the inverse of SqlDataReader.Read.
    ''' </summary>
    Public Function MoveNext() As Boolean
        ' neuer Datensatz
        mEOR = Not mDBReader.Read()
        Return mEOR
    End Function

End Class
