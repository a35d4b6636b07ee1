' Collects a record's column values as ready-made SQL literal text, keyed by column name, together
' with the table name, the key column name and the key value. AddFeld turns a .NET value into
' literal text using CDB's formatting helpers and stores it through FeldHinzufuegen.
' CDB.SaveDatensatz reads Felder and the key properties. It builds an INSERT when PrimaryKey is 0
' and an UPDATE on the key column otherwise.
Option Explicit On

Friend Class CDatensatz
    Private mPrimaryKey As Integer
    Private mPKFeldname As String
    Private mTabellenname As String
    ''' <summary>
    ''' Created on the first FeldHinzufuegen call, so Felder returns Nothing until a field has been
    ''' added.
    ''' </summary>
    Private mFelder As Dictionary(Of String, CDatensatzFeld)

    ''' <summary>
    ''' Wrapping a Date in this structure makes AddFeld write date and time ("dd.MM.yyyy HH:mm:ss");
    ''' a bare Date gives only "dd.MM.yyyy".
    ''' </summary>
    Friend Structure DatumMitUhrzeit
        Dim Value As Date
        Sub New(ByVal parDatumMitUhrzeit As Date)
            MyClass.New()
            Value = parDatumMitUhrzeit
        End Sub
    End Structure

#Region "Konstruktor / Destruktor"

    Sub New()
        MyBase.New()
        mPKFeldname = ""
        mPrimaryKey = 0
        mTabellenname = ""
    End Sub

    Sub New(ByVal parTabellenname As String, ByVal parPKFeldname As String)
        Me.New()
        mTabellenname = parTabellenname
        mPKFeldname = parPKFeldname
    End Sub

    ''' <summary>
    ''' A nonzero key here makes CDB.SaveDatensatz update that row instead of inserting.
    ''' </summary>
    Sub New(ByVal parTabellenname As String, ByVal parPKFeldname As String, ByVal parPrimaryKey As Integer)
        Me.New(parTabellenname, parPKFeldname)
        mPrimaryKey = parPrimaryKey
    End Sub

#End Region 'Konstruktor / Destruktor

    Public Property PKFeldname() As String
        Get
            Return mPKFeldname
        End Get
        Set(ByVal Value As String)
            mPKFeldname = Value
        End Set
    End Property

    Public Property PrimaryKey() As Integer
        Get
            Return mPrimaryKey
        End Get
        Set(ByVal Value As Integer)
            mPrimaryKey = Value
        End Set
    End Property

    Public Property Tabellenname() As String
        Get
            Return mTabellenname
        End Get
        Set(ByVal Value As String)
            mTabellenname = Value
        End Set
    End Property

    Public Function AddFeld(ByVal Feldname As String, ByVal Value As Object) As Boolean
        Dim Feldwert As String
        Dim tmpDatumMitUhrzeit As New DatumMitUhrzeit()

        ' Nothing becomes a quoted empty string, not SQL null.
        If Value Is Nothing Then
            Feldwert = CDB.MakeSQLString("")
        Else
            Feldwert = ""
            Select Case True
                Case TypeOf Value Is String
                    Feldwert = CDB.MakeSQLString(Value.ToString())
                Case TypeOf Value Is System.Boolean
                    ' CInt(True) is -1 in VB, so Abs turns True into "1"; False stays "0".
                    Dim Absolutwert As Int32 = Math.Abs(CInt(Value))
                    Feldwert = Absolutwert.ToString()
                Case TypeOf Value Is System.Int32 OrElse TypeOf Value Is System.Int64
                    Feldwert = Value.ToString()
                Case TypeOf Value Is Decimal
                    Feldwert = CDB.MakeZahlenString(CDec(Value))
                Case TypeOf Value Is Date
                    ' A Date that DateIsEmpty accepts is written as the unquoted keyword null.
                    ' Other dates are quoted as day.month.year, which matches the SET DATEFORMAT
                    ' dmy that CDB.Open sends.
                    If DateIsEmpty(CDate(Value)) Then
                        Feldwert = "null"
                    Else
                        Feldwert = CDB.MakeDatumsString(CDate(Value))
                    End If
                Case TypeOf Value Is DatumMitUhrzeit
                    tmpDatumMitUhrzeit = CType(Value, DatumMitUhrzeit)
                    If DateIsEmpty(tmpDatumMitUhrzeit.Value) Then
                        Feldwert = "null"
                    Else
                        Feldwert = CDB.MakeDatumZeitString(tmpDatumMitUhrzeit.Value)
                    End If
                Case TypeOf Value Is Guid
                    Feldwert = "'" & Value.ToString() & "'"
                Case Value Is Nothing
                ' Any other type is stored as its quoted ToString text.
                Case Else
                    Feldwert = CDB.MakeSQLString(Value.ToString())
            End Select
        End If
        Return FeldHinzufuegen(Feldname, Feldwert)
    End Function

    Public Function Felder() As Dictionary(Of String, CDatensatzFeld)
        Return mFelder
    End Function

    Private Function FeldHinzufuegen(ByVal Feldname As String, ByVal SQLFormattedValue As String) As Boolean
        Dim Returnwert As Boolean = False
        Dim neFeld As CDatensatzFeld

        If mFelder Is Nothing Then
            mFelder = New Dictionary(Of String, CDatensatzFeld)
        End If

        ' Removing first lets a repeated name replace the earlier value instead of throwing on a
        ' duplicate key.
        If mFelder.ContainsKey(Feldname) Then
            mFelder.Remove(Feldname)
        End If

        neFeld = New CDatensatzFeld(Feldname, SQLFormattedValue)
        mFelder.Add(Feldname, neFeld)
        ' Returnwert is never changed, so this always returns False.
        Return Returnwert
    End Function
End Class
