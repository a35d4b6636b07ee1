Option Explicit On

Imports System.Data.SqlClient

''' <summary>
''' Wraps one SqlConnection for the print module. Open and Close are counted so nested callers can
''' each open and close. The physical connection closes only on the last Close, or on a Close with
''' CloseComplete.
''' </summary>
Public Class CDB

    Private fUse_recGUID_statt_Identity As Boolean   'Wegen Replikation die neue Methode verwenden!

    Private fConnectionString As String
    Private fConnectionTimeoutInSek As Integer
    Private fFeldname_recGUID As String
    Private fNetworkLibrary As String
    Private fDBName As String
    Private fServerName As String
    Private fUserName As String         'SQLServer
    Private fPassword As String         'SQLServer
    Private fLockingTabelle As String
    Private fSQLWildcard As String
    Private fDBConnection As SqlClient.SqlConnection

    Private fCurrentTransaction As SqlClient.SqlTransaction
    ''' <summary>
    ''' Number of Open calls not yet matched by a Close; 0 means closed. ExecuteSQL, GetRecordset,
    ''' SaveDatensatz and the delete methods refuse to run while it is 0.
    ''' </summary>
    Private mOpenCounter As Integer

#Region "Konstruktor/Destruktor"

    Sub New()
        MyBase.New()
        fSQLWildcard = "%"
        fFeldname_recGUID = "recGUID"
        fLockingTabelle = "tblLocking"
        ' NetworkLibrary, ConnectionTimeoutInSek, user name and password are only used when no
        ' ConnectionString is set.
        fNetworkLibrary = "DBMSSOCN"
        fConnectionTimeoutInSek = 15
        fUserName = ""
        fPassword = ""
        mOpenCounter = 0
    End Sub

    Sub New(ByVal parServername As String, ByVal parDatenbankname As String, ByVal parUsername As String, ByVal parPassword As String)
        Me.New()
        fServerName = parServername
        fDBName = parDatenbankname
        fUserName = parUsername
        fPassword = parPassword
    End Sub

    ''' <summary>
    ''' In Open, a connection string given here takes precedence over server, database and
    ''' credentials.
    ''' </summary>
    Sub New(ByVal parConnectionString As String)
        Me.New()
        fConnectionString = parConnectionString
    End Sub

#End Region

    Public Property ConnectionString() As String
        Get
            Return fConnectionString
        End Get
        Set(ByVal Value As String)
            fConnectionString = Value
        End Set
    End Property

    Public Property ConnectionTimeoutInSek() As Integer
        Get
            Return fConnectionTimeoutInSek
        End Get
        Set(ByVal Value As Integer)
            fConnectionTimeoutInSek = Value
        End Set
    End Property

    Public ReadOnly Property DBConnection() As SqlClient.SqlConnection
        Get
            Return fDBConnection
        End Get
    End Property

    Public Property DBName() As String
        Get
            Return fDBName
        End Get
        Set(ByVal Value As String)
            fDBName = Value
        End Set
    End Property

    Public ReadOnly Property CurrenctTransaction() As SqlClient.SqlTransaction
        Get
            Return fCurrentTransaction
        End Get
    End Property

    Public Property Feldname_recGUID() As String
        Get
            Return fFeldname_recGUID
        End Get
        Set(ByVal Value As String)
            fFeldname_recGUID = Value
        End Set
    End Property

    Public Property LockingTabelle() As String
        Get
            Return fLockingTabelle
        End Get
        Set(ByVal Value As String)
            fLockingTabelle = Value
        End Set
    End Property

    Public Property NetworkLibrary() As String
        Get
            Return fNetworkLibrary
        End Get
        Set(ByVal Value As String)
            fNetworkLibrary = Value
        End Set
    End Property

    Public Property Servername() As String
        Get
            Return fServerName
        End Get
        Set(ByVal Value As String)
            fServerName = Value
        End Set
    End Property

    ''' <summary>
    ''' 1900-01-01 is the base date of the SQL Server datetime type.
    ''' </summary>
    Public Shared Function SQLServerNullDatum() As Date
        Return New Date(1900, 1, 1)
    End Function

    Public Property SQLWildcard() As String
        Get
            Return fSQLWildcard
        End Get
        Set(ByVal Value As String)
            fSQLWildcard = Value
        End Set
    End Property

    Public Property Username() As String
        Get
            Return fUserName
        End Get
        Set(ByVal Value As String)
            fUserName = Value
        End Set
    End Property

    ''' <summary>
    ''' There is no getter, but Clone still hands the stored password on to the copy.
    ''' </summary>
    Public WriteOnly Property Password() As String
        Set(ByVal Value As String)
            fPassword = Value
        End Set
    End Property

    ''' <summary>
    ''' Needs a connection from Open. Later commands pick up the stored transaction. A failure shows
    ''' a message and returns False instead of throwing.
    ''' </summary>
    Public Function BeginTransaction() As Boolean
        Dim Returnwert As Boolean = False
        Try
            If Not fDBConnection Is Nothing Then
                fCurrentTransaction = fDBConnection.BeginTransaction()
                Returnwert = True
            End If
        Catch ex As Exception
            ShowFehlermeldung("Programmfehler beim Erstellen einer Transaktion:", ex, True)
        End Try
        Return Returnwert
    End Function

    Public Function CancelTransaction(Optional FehlerIgnorieren As Boolean = False) As Boolean
        Dim Returnwert As Boolean = False
        Try
            If Not fDBConnection Is Nothing AndAlso Not fCurrentTransaction Is Nothing Then
                fCurrentTransaction.Rollback()
                Returnwert = True
            End If
        Catch ex As Exception
            ShowFehlermeldung("Programmfehler beim Abbrechen einer Transaktion:", ex, False)
        End Try
        Return Returnwert
    End Function

    ''' <summary>
    ''' Removes one leading "and " and one trailing " and", ignoring case. With the flag it then
    ''' also removes one leading "or " and one trailing " or". Example: "and a=1 and" gives "a=1".
    ''' The result is not trimmed again, and input without content gives an empty string.
    ''' </summary>
    Public Shared Function CheckWherePart(ByVal WherePart As String, Optional ByVal AuchAufORPruefen As Boolean = False) As String
        'Entfernt "and" oder "or" vor und nach dem Where-Part
        'WherePart   :Der zu untersuchende WherePart
        'Return Wert :der korrigierte WHERE-Part
        Dim URWert As String = ""
        If HatInhalt(WherePart) Then
            URWert = WherePart.Trim()
            If URWert.Length > 0 Then
                If URWert.StartsWith("and ", StringComparison.OrdinalIgnoreCase) Then
                    URWert = URWert.Substring(4, URWert.Length - 4)
                End If
                If URWert.EndsWith(" and", StringComparison.OrdinalIgnoreCase) Then
                    URWert = URWert.Substring(0, URWert.Length - 4)
                End If
            End If
            If AuchAufORPruefen Then
                If HatInhalt(URWert) Then
                    If URWert.StartsWith("or ", StringComparison.OrdinalIgnoreCase) Then
                        URWert = URWert.Substring(3, URWert.Length - 3)
                    End If
                    If URWert.EndsWith(" or", StringComparison.OrdinalIgnoreCase) Then
                        URWert = URWert.Substring(0, URWert.Length - 3)
                    End If
                End If
            End If
        End If
        Return URWert
    End Function

    ''' <summary>
    ''' With NurWerteProperties the copy gets the settings but no connection, transaction or open
    ''' count. The connection string is not copied, so the copy connects from server, database and
    ''' credentials. Otherwise MemberwiseClone shares the same SqlConnection and transaction and
    ''' starts with the same open count, so closing either one closes the connection for both.
    ''' </summary>
    Public Function Clone(Optional ByVal NurWerteProperties As Boolean = True) As CDB

        Dim Returnwert As CDB
        If NurWerteProperties Then
            Returnwert = New CDB(fServerName, fDBName, fUserName, fPassword)
            Returnwert.ConnectionTimeoutInSek = fConnectionTimeoutInSek
            Returnwert.Feldname_recGUID = fFeldname_recGUID
            Returnwert.LockingTabelle = fLockingTabelle
            Returnwert.NetworkLibrary = fNetworkLibrary
            Returnwert.SQLWildcard = fSQLWildcard
        Else
            Returnwert = CType(MemberwiseClone(), CDB)
        End If
        Return Returnwert
    End Function


    ''' <summary>
    ''' Always returns True. With a count of 3, the first two calls only lower it to 1 and the third
    ''' closes the connection. With a count of 0, an existing connection is closed anyway. Errors
    ''' are rethrown unless FehlerIgnorieren is set.
    ''' </summary>
    Public Function Close(Optional ByVal CloseComplete As Boolean = False, Optional ByVal FehlerIgnorieren As Boolean = False) As Boolean
        'Führt einen Close aus
        'Mit folgenden Parameter wird der Closevorgang beeinflusst:
        'CloseComplete = True                   Schließt die Verbindung auch dann, wenn fOpenCounter > 0
        Dim dlgClose As Action = Sub()
                                     If Not fDBConnection Is Nothing Then
                                         Try
                                             fDBConnection.Close()
                                             ' Clearing the reference makes the next Open create a
                                             ' new connection.
                                             fDBConnection = Nothing
                                         Finally
                                         End Try
                                         mOpenCounter = 0
                                     End If
                                 End Sub

        Try
            'Falls eine Verbindung besteht
            If mOpenCounter > 0 Then
                'Nur ausführen, wenn dies der letzte Close ist, oder Complete angefordert wurde.
                If mOpenCounter = 1 OrElse CloseComplete Then
                    dlgClose.Invoke()
                Else
                    'Durch diesen Open-Close-Vorgang verringern wir den OpenCounter
                    mOpenCounter = mOpenCounter - 1
                End If
            Else
                dlgClose.Invoke()
            End If
        Catch Ex As Exception
            'Fehler beim Closen der Datenbank
            If FehlerIgnorieren = False Then
                Throw Ex
            End If
        End Try

        Return True
    End Function

    Public Function CommitTransaction() As Boolean
        Dim Returnwert As Boolean = False
        Try
            If Not fDBConnection Is Nothing AndAlso Not fCurrentTransaction Is Nothing Then
                fCurrentTransaction.Commit()
                Returnwert = True
            End If
        Catch ex As Exception
            ShowFehlermeldung("Programmfehler beim Beenden einer Transaktion:", ex, False)
        End Try
        Return Returnwert
    End Function

    ''' <summary>
    ''' Opens and closes itself, so it works whether or not the caller has already opened, and it
    ''' leaves the caller's count as it was.
    ''' </summary>
    Friend Function DatenbankExistiert(ByVal DatenbankName As String) As Boolean
        'Prüft, ob die DB schon in der Master\sysdatabases vorhanden ist.

        Dim rsTest As CRecordset
        Dim SQL As String = ""

        Open()
        Try
            SQL = "SELECT name FROM master.dbo.sysdatabases WHERE name = " & MakeSQLString(DatenbankName)
            rsTest = GetRecordset(SQL)
            If rsTest.EOR Then
                DatenbankExistiert = False
            Else
                DatenbankExistiert = True
            End If
            rsTest.Close()
        Finally
            Close()
        End Try
    End Function

    ''' <summary>
    ''' Needs an open connection and runs inside the current transaction if there is one. Returns
    ''' the number of affected rows.
    ''' </summary>
    Public Function DeleteRecordByPK(ByVal TabellenName As String, ByVal PrimaryKey As Long, ByVal PKFeldname As String) As Long
        Dim SQL As String
        Dim CMD As SqlClient.SqlCommand
        Dim Returnwert As Integer = -1

        If mOpenCounter > 0 AndAlso Not fDBConnection Is Nothing Then
            SQL = "DELETE " & TabellenName
            SQL = SQL & " WHERE " & PKFeldname & "=" & PrimaryKey.ToString()
            If Not fCurrentTransaction Is Nothing Then
                CMD = New SqlCommand(SQL, fDBConnection, fCurrentTransaction)
            Else
                CMD = New SqlCommand(SQL, fDBConnection)
            End If
            Returnwert = CMD.ExecuteNonQuery()
        Else
            'Die Verbindung zur Datenbank ist geschlossen, der Datensatz kann nicht gelöscht werden.
            Throw New System.Exception("Die Verbindung zur Datenbank ist geschlossen.")
        End If
        Return Returnwert
    End Function

    ''' <summary>
    ''' An empty WHERE part deletes every row of the table or view.
    ''' </summary>
    Public Function DeleteRecords(ByVal parTableViewName As String, ByVal parWHEREPart As String) As Long
        Dim SQL As String
        Dim CMD As SqlClient.SqlCommand
        Dim Returnwert As Integer = -1

        If mOpenCounter > 0 AndAlso Not fDBConnection Is Nothing Then
            SQL = "DELETE " & parTableViewName
            If HatInhalt(parWHEREPart) Then
                SQL = SQL & " WHERE " & parWHEREPart
            End If
            If Not fCurrentTransaction Is Nothing Then
                CMD = New SqlCommand(SQL, fDBConnection, fCurrentTransaction)
            Else
                CMD = New SqlCommand(SQL, fDBConnection)
            End If
            Returnwert = CMD.ExecuteNonQuery()
        Else
            'Die Verbindung zur Datenbank ist geschlossen, die Datensätze können nicht gelöscht werden.
            Throw New System.Exception("Die Verbindung zur Datenbank ist geschlossen.")
        End If
        Return Returnwert
    End Function

    Friend Sub DeleteView(ByVal Viewname As String, Optional ByVal FehlerIgnorieren As Boolean = False)
        ExecuteSQL("DROP VIEW [" & Viewname & "]", FehlerIgnorieren)
    End Sub

    ''' <summary>
    ''' -1 comes back both when an ignored error occurred and when the statement reports no row
    ''' count, so -1 alone does not mean failure.
    ''' </summary>
    Public Function ExecuteSQL(ByVal SQLBefehl As String, Optional ByVal FehlerIgnorieren As Boolean = False) As Integer
        Dim CMD As SqlClient.SqlCommand
        Dim Returnwert As Integer = -1

        If mOpenCounter > 0 AndAlso Not fDBConnection Is Nothing Then
            ' Passes fCurrentTransaction even when it is Nothing. While a transaction is open on
            ' the connection, SqlClient rejects commands that don't carry it.
            CMD = New SqlCommand(SQLBefehl, fDBConnection, fCurrentTransaction)
            Try
                Returnwert = CMD.ExecuteNonQuery()
            Catch ex As Exception
                If FehlerIgnorieren = False Then
                    Throw ex
                End If
            End Try
        Else
            Throw New System.Exception("Die Verbindung zur Datenbank ist geschlossen.")
        End If
        Return Returnwert
    End Function

    ''' <summary>
    ''' Does its own Open and Close. With a field name it counts only the non-NULL values of that
    ''' field; "Nr" with DoDistinctCount gives "SELECT COUNT(DISTINCT Nr) AS Anzahl". WherePart must
    ''' not be Nothing, because its Length is read.
    ''' </summary>
    Friend Function GetAnzahlRecords(ByVal TabellenViewName As String, Optional ByVal WherePart As String = "", Optional ByVal Feldname As String = "*", Optional ByVal DoDistinctCount As Boolean = False) As Integer
        'Führt ein Select Count(*) auf die DB aus

        Dim Returnwert As Integer = 0
        Dim rsDaten As CRecordset
        Dim SQL As String = ""

        SQL = "SELECT COUNT(*) AS Anzahl"
        If HatInhalt(Feldname) AndAlso DeNull(Feldname) <> "*" Then
            If DoDistinctCount Then
                SQL = Replace(SQL, "*", "DISTINCT " & Feldname)
            Else
                SQL = Replace(SQL, "*", Feldname)
            End If
        End If
        SQL = SQL & " FROM " & TabellenViewName
        If WherePart.Length > 0 Then
            SQL = SQL & " WHERE  " & WherePart
        End If
        Open()
        Try
            rsDaten = GetRecordset(SQL)
            If Not rsDaten.EOR Then
                Returnwert = rsDaten.GInt("Anzahl")
            Else
                Returnwert = 0
            End If
            rsDaten.Close()
        Finally
            Close()
        End Try
        Return Returnwert
    End Function

    ''' <summary>
    ''' Reads the comma-separated Status text from sp_helpdb. Returns what follows "=" in the first
    ''' entry starting with "Collation": "Collation=X" gives "X", or " COLLATE X" with the flag.
    ''' Returns an empty string when there is no such entry.
    ''' </summary>
    Friend Function GetCollationName(Optional ByVal RueckgabeMitKeywordCollate As Boolean = False) As String
        'Holt die Collation der FibuDB

        Dim Returnwert As String
        Dim Status As String = ""
        Dim rsEinstellungen As CRecordset
        Dim SQL As String
        Dim Teile() As String

        Open()
        SQL = "sp_helpdb [" & If(HatInhalt(DBName), DBName, fDBConnection.Database) & "]"
        rsEinstellungen = GetRecordset(SQL)
        If Not rsEinstellungen.EOR Then
            Returnwert = rsEinstellungen.GString("Status")
            For Each Teil As String In Split(Returnwert, ",")
                Teil = Teil.Trim()
                If Teil.Length >= "Collation".Length Then
                    If Teil.Substring(0, "Collation".Length).ToLower = "collation" Then
                        Teile = Split(Teil, "=")
                        If Teile.Length >= 1 Then
                            Status = Teile(1)
                            If RueckgabeMitKeywordCollate Then
                                Status = " COLLATE " & Status
                            End If
                            Exit For
                        End If
                    End If
                End If
            Next
        End If
        rsEinstellungen.Close()
        Close()

        Return Status
    End Function

    ''' <summary>
    ''' Does not open the connection itself; the caller must already have opened it. MinNr and MaxNr
    ''' only filter when they are above 0. The result starts at MinNr (0 when MinNr is negative) and
    ''' is replaced only by a maximum of at least MinNr. Example: MinNr 100, MaxNr 199 and numbers
    ''' 100 to 150 in use give 150.
    ''' </summary>
    Public Function GetMaxNr(ByVal TabellenName As String, ByVal Feldname As String, Optional ByVal WherePart As String = "", Optional ByVal MinNr As Integer = 0, Optional ByVal MaxNr As Integer = 0) As Integer
        'Gibt die maximale aktuell verwendete Nummer aus
        '     TabellenName  :In der DB verwendete Tabellenname
        '     Feldname      :In Tabelle verwendeter Feldname
        '     WherePart     :Optionale Bedingungen welche Zeilen berücksichtigt werden sollen
        '     MinNr         :Es wird ab diesem Wert gesucht
        '     MaxNr         :Maximale Nummer, die gefunden werden darf
        '     Rückgabewert  :Die maximal gefundene Nummer.
        Dim Returnwert As Integer = 0
        Dim rsTest As CRecordset
        Dim SQL As String

        SQL = "SELECT MAX(" & Feldname & ") AS MaxNr"
        SQL = SQL & " FROM " & TabellenName
        'Bedingungen zusammenbauen und anfügen falls vorhanden
        Dim Bedingungen As String = ""
        If MinNr > 0 Then
            If Bedingungen.Length > 0 Then
                Bedingungen &= " AND "
            End If
            Bedingungen &= " " & Feldname & " >= " & MinNr
        End If
        If MaxNr > 0 Then
            If Bedingungen.Length > 0 Then
                Bedingungen &= " AND "
            End If
            Bedingungen &= " " & Feldname & " <= " & MaxNr
        End If
        If WherePart <> "" Then
            If Bedingungen.Length > 0 Then
                Bedingungen &= " AND "
            End If
            Bedingungen = Bedingungen & "(" & WherePart & ")"
        End If

        If Bedingungen.Length > 0 Then
            SQL = SQL & " WHERE " & Bedingungen
        End If

        If MinNr >= 0 Then
            Returnwert = MinNr
        Else
            Returnwert = 0
        End If
        rsTest = GetRecordset(SQL)
        If Not rsTest.EOR AndAlso rsTest.GInt("MaxNr") >= MinNr Then
            Returnwert = rsTest.GInt("MaxNr")
        End If
        rsTest.Close()
        Return Returnwert
    End Function

    ''' <summary>
    ''' Runs one query per number, starting at MinNr, and returns the first number for which no row
    ''' matches. Example: with 1, 2, 3 and 5 in use and MinNr 1, it returns 4 after four queries.
    ''' MaxNr 0 means no upper limit; otherwise 0 is returned once MinNr passes MaxNr. The database
    ''' used must already be open.
    ''' </summary>
    Public Function GetNextAvailableNumber(ByVal TabellenName As String, ByVal Feldname As String, Optional ByVal WherePart As String = "", Optional ByVal MinNr As Integer = 1, Optional ByVal MaxNr As Integer = 0, Optional ByVal parDB As CDB = Nothing) As Integer
        'Gibt die nächste verfügbare Nummer aus.
        '
        '     TabellenName  :In der DB verwendete Tabellenname
        '     Feldname      :In Tabelle verwendeter Feldname
        '     WherePart     :Optionale Bedingungen welche Zeilen berücksichtigt werden sollen
        '     MinNr         :Es wird ab diesem Wert gesucht
        '     MaxNr         :Maximale Nummer, die gefunden werden darf
        '     parDB         :Optionale Datenbank, auf welche abgefragt werden soll (d.h. andere Datenbank als die im Modul aktuell geöffnete)
        '     Rückgabewert  :Die nächste nicht-verwendete Nummer oder 0, falls keine gefunden wurde.

        Dim Datenbank As CDB
        Dim Returnwert As Integer = 0

        If parDB Is Nothing Then
            Datenbank = Me
            Datenbank.Open()
        Else
            Datenbank = parDB
        End If

        Do While MinNr <= MaxNr OrElse MaxNr = 0
            Dim rsTest As CRecordset
            Dim SQL As String = "SELECT " & Feldname
            SQL = SQL & " FROM " & TabellenName
            'Bedingungen zusammenbauen und anfügen falls vorhanden
            Dim Bedingungen As String = ""
            ' With MinNr 0 or below, the number is not part of the filter, so MinNr is returned
            ' only when no row matches WherePart at all.
            If MinNr > 0 Then
                If Bedingungen <> "" Then
                    Bedingungen &= " AND "
                End If
                Bedingungen &= " " & Feldname & " = " & MakeZahlenString(MinNr)
            End If
            If WherePart <> "" Then
                If Bedingungen <> "" Then
                    Bedingungen &= " AND "
                End If
                Bedingungen = Bedingungen & "(" & WherePart & ")"
            End If
            If Bedingungen <> "" Then
                SQL = SQL & " WHERE " & Bedingungen
            End If

            rsTest = Datenbank.GetRecordset(SQL)
            If rsTest.EOR Then
                'Neue Nummer ist nicht vergeben
                Returnwert = MinNr
                rsTest.Close()
                Exit Do
            End If
            MinNr = MinNr + 1
            rsTest.Close()
        Loop
        ' Without parDB this Close matches the Open above, so the caller's count stays as it
        ' was. A passed parDB is left open.
        If parDB Is Nothing Then
            Datenbank.Close()
        End If
        Return Returnwert
    End Function

    ''' <summary>
    ''' Checks only the open count, not the connection object.
    ''' </summary>
    Friend Function GetRecordset(ByVal SelectSQL As String) As CRecordset
        Dim Returnwert As CRecordset

        If mOpenCounter > 0 Then
            Returnwert = New CRecordset(SelectSQL, Me)
        Else
            Throw New Exception("GetRecordset kann nicht bei einer geschlossenen Datenbank angewandt werden.")
        End If
        Return Returnwert
    End Function

    ''' <summary>
    ''' Day comes first, which matches the SET DATEFORMAT dmy that Open sets on every new
    ''' connection.
    ''' </summary>
    Friend Shared Function MakeDatumsString(ByVal Datum As Date) As String
        MakeDatumsString = "'" & Datum.ToString("dd.MM.yyyy") & "'"
    End Function

    ''' <summary>
    ''' Same day-first order as MakeDatumsString, with 24-hour time.
    ''' </summary>
    Friend Shared Function MakeDatumZeitString(ByVal Datum As Date) As String
        MakeDatumZeitString = "'" & Datum.ToString("dd.MM.yyyy HH:mm:ss") & "'"
    End Function

    ''' <summary>
    ''' MakeINPart(True, 1, 2, 3) gives "(1,2,3)". With no values the result is empty, or "()" when
    ''' MitKlammern is set.
    ''' </summary>
    Friend Shared Function MakeINPart(ByVal MitKlammern As Boolean, ByVal ParamArray Werte As Integer()) As String
        'Bastelt einen IN-Part aus den übergebenen Werten zusammen
        'Eingabe:
        '   MitKlammern:Flag, ob der IN-Part mit Klammern übergeben werden soll
        '   Werte()   :Array der Zahlen
        'Rückgabe:
        '   Ein in einen IN-Part umgewandelter String-Wert

        Dim URWert As String = ""
        Dim i As Integer

        For i = Werte.GetLowerBound(0) To Werte.GetUpperBound(0)
            If URWert.Length > 0 Then URWert = URWert & ","
            URWert = URWert & MakeZahlenString(Werte(i))
        Next
        If MitKlammern Then URWert = "(" & URWert & ")"
        Return URWert
    End Function

    ''' <summary>
    ''' Each text is quoted by MakeSQLString, so "a" and "b" give "('a','b')".
    ''' </summary>
    Friend Shared Function MakeINPart(ByVal MitKlammern As Boolean, ByVal ParamArray Texte As String()) As String
        'Bastelt einen IN-Part aus den übergebenen Texten zusammen
        'Eingabe:
        '   MitKlammern:Flag, ob der IN-Part mit Klammern übergeben werden soll
        '   Texte()   :Array der Werte als Text
        'Rückgabe:
        '   Ein in einen IN-Part umgewandelter String-Wert

        Dim URWert As String = ""
        Dim i As Integer

        For i = Texte.GetLowerBound(0) To Texte.GetUpperBound(0)
            If URWert.Length > 0 Then URWert = URWert & ","
            URWert = URWert & MakeSQLString(Texte(i))
        Next
        If MitKlammern Then URWert = "(" & URWert & ")"
        Return URWert
    End Function

    ''' <summary>
    ''' The value must not be Nothing. Apostrophes at both ends are removed before the inner ones
    ''' are doubled, so "it's" gives "'it''s'" and "'x'" gives "'x'".
    ''' </summary>
    Friend Shared Function MakeSQLString(ByVal sql As String, Optional ByVal ReplaceSternchenMitWildcard As Boolean = False) As String
        'Macht aus einem Textstring einen korrekten SQL-Textstring
        '   Parameter: sql: zu formatierender Textstring
        'Ersetzt:   einzelne "'" durch "''"
        '           Umschließt den Wert mit ''
        'Wenn ReplaceSternchen=True     :Tauscht Sternchen gegen DB-Wildcard aus

        MakeSQLString = sql.Trim(New Char() {"'"c})
        MakeSQLString = MakeSQLString.Replace("'", "''")
        MakeSQLString = "'" & MakeSQLString & "'"
        If ReplaceSternchenMitWildcard Then
            ' A new CDB always has "%", so a SQLWildcard set on an instance does not apply here.
            MakeSQLString = MakeSQLString.Replace("*", (New CDB()).SQLWildcard)
        End If
    End Function

    ''' <summary>
    ''' Only "-", "+", "." and "\" are removed, so "A-B.C" gives "ABC". All other characters pass
    ''' through unchanged.
    ''' </summary>
    Public Shared Function MakeValidViewName(ByVal Viewname As String, Optional ByVal Ersatzzeichen As String = "") As String
        'Wandelt einen möglichen Viewnamen um, sodass er tatsächlich als solcher verwendet werden kann.
        'Eingabe:
        '   Viewname            :Ist der zu prüfende Viewname
        'Entfernt die Zeichen '-', '+', '.' und '\'
        'Rückgabewert:
        '       Der bereinigte Viewname
        Viewname = Replace(Viewname, "-", "")
        Viewname = Replace(Viewname, "+", "")
        Viewname = Replace(Viewname, ".", "")
        Viewname = Replace(Viewname, "\", "")
        Return Viewname
    End Function

    ''' <summary>
    ''' CStr follows the current culture. A comma is turned into a point, so 12,5 is written as
    ''' "12.5".
    ''' </summary>
    Friend Shared Function MakeZahlenString(ByVal Zahl As Decimal) As String
        MakeZahlenString = Replace(CStr(Zahl), ",", ".")
    End Function

    ''' <summary>
    ''' Returns False when a new connection was opened and True when only the count went up. A set
    ''' ConnectionString wins over the single settings. An empty user name connects with integrated
    ''' security.
    ''' </summary>
    Public Function Open() As Boolean
        'Stellt die Verbindung zu der gewählten Datenbank/Mandant her (via lokalen-SQL-Server)
        'Returnwert:
        '       True        :falls die Datenbank bereits geöffnet war, sonst False
        Dim ConStr As String
        Dim CmdConn As SqlClient.SqlCommand
        Dim Returnwert As Boolean

        ' If the connection object is missing, a new one is opened even when the count is above 0,
        ' and the count is then reset to 1.
        If mOpenCounter = 0 OrElse fDBConnection Is Nothing Then
            fDBConnection = New SqlClient.SqlConnection
            With fDBConnection
                If HatInhalt(fConnectionString) Then
                    .ConnectionString = fConnectionString
                Else
                    ConStr = "Data Source=" & fServerName
                    ConStr = ConStr & ";Initial Catalog =" & fDBName
                    If fNetworkLibrary.Length > 0 Then
                        ConStr = ConStr & ";Network Library=" & fNetworkLibrary
                    End If
                    If fUserName.Length = 0 Then
                        'Wenn kein User angegeben ist, verwenden wir Integrated Security
                        ConStr = ConStr & ";Integrated Security = SSPI"
                    Else
                        'DB mit Authentifizierung verbinden
                        Dim Anmeldung As New SqlClient.SqlConnectionStringBuilder()
                        Anmeldung.UserID = fUserName
                        Anmeldung.Password = fPassword
                        ConStr = ConStr & ";" & Anmeldung.ConnectionString
                    End If
                    ConStr = ConStr & ";Connect Timeout=" & fConnectionTimeoutInSek.ToString()
                    .ConnectionString = ConStr
                End If
                .Open()

                'SET DATEFORMAT importiert englische Datumsangaben, z. B. zum  Nachimport nach einem Update.

                '-öffnen der Datenbank 
                CmdConn = New SqlClient.SqlCommand("SET DATEFORMAT dmy", fDBConnection)
                ' SET DATEFORMAT holds only for this session, so it runs on every new connection
                ' before any date literal is sent.
                CmdConn.ExecuteNonQuery()

            End With
            mOpenCounter = 1
        Else
            'Der OpenCounter wird sonst dazu verwendet um die genauen Open/Close-Vorgänge zu zählen
            mOpenCounter = mOpenCounter + 1
            Returnwert = True
        End If
        Return Returnwert
    End Function

    ''' <summary>
    ''' PrimaryKey 0 means INSERT; otherwise it is an UPDATE by PKFeldname. The connection must be
    ''' open, and the record needs at least one field, because Felder stays Nothing until AddFeld is
    ''' called. The new key is looked up only for an INSERT with a GUID field,
    ''' ReturnPrimarykeyAfterSave set and a PKFeldname; otherwise a new record returns 0.
    ''' </summary>
    Friend Function SaveDatensatz(ByVal Datensatz As CDatensatz, Optional ByVal ReturnPrimarykeyAfterSave As Boolean = True) As Integer
        'Speichert einen Datensatz in der DB
        '   Datensatz:          Zu speichernder Datensatz
        '   ReturnPrimarykeyAfterSave:
        '       True                True:
        '                           Wird der Datensatz neu angelegt, wird ein PK zurückgegeben
        '                           Wird ein bestehender Datensatz bearbeitet, wird der existierende PK zurückgegeben
        '                           Wird die Eigenschaft Datensatz.PKFeldname nicht gefüllt, so wird 0 zurückgegeben
        '       False               False:
        '                           Es wird 0 zurückgegeben, das Feld Datensatz.PrimaryKey muss selber ermittelt werden.
        '
        '   Rückgabewert:         der vergebene Primarykey

        Dim SQL As String
        Dim Feldliste As String
        Dim Werteliste As String
        Dim Feld As CDatensatzFeld
        Dim CMD As SqlClient.SqlCommand
        Dim Returnwert As Integer = 0
        Dim AutoGUID As Guid
        'Datenbankfelder wenn Inhalt vorhanden

        If mOpenCounter > 0 AndAlso Not fDBConnection Is Nothing Then
            'Datensatz speichern
            If Datensatz.PrimaryKey = 0 Then
                'Neue Daten hinzufügen
                'Automatisch GUID vergeben
                'PrKeys meistens immer noch alle auf Identity und kann dann nicht nachgezogen werden, die Log-GUID wird dafür verwendet
                If ReturnPrimarykeyAfterSave AndAlso fFeldname_recGUID.Length > 0 Then
                    ' The GUID is added to the record itself before the field lists are built, so
                    ' the INSERT writes it and the new row can be found by it afterwards. It stays
                    ' in Felder after the save.
                    AutoGUID = Guid.NewGuid()
                    Datensatz.AddFeld(fFeldname_recGUID, AutoGUID)
                End If
                'SQL-INSERT formatieren
                Dim Feldwertpaare As String = ""
                For Each Feld In Datensatz.Felder.Values
                    If Feldwertpaare.Length > 0 Then Feldwertpaare = Feldwertpaare & ","
                    Feldwertpaare = Feldwertpaare & "[" & Feld.Feldname & "]=" & Feld.SQLFormattedValue
                Next
                Feldliste = ""
                Werteliste = ""
                ' Names and values are built in the same pass, so their order matches.
                For Each Feld In Datensatz.Felder.Values
                    If Feldliste.Length > 0 Then
                        Feldliste = Feldliste & ","
                        Werteliste = Werteliste & ","
                    End If
                    Feldliste = Feldliste & "[" & Feld.Feldname & "]"
                    Werteliste = Werteliste & Feld.SQLFormattedValue
                Next
                SQL = "INSERT INTO " & Datensatz.Tabellenname
                SQL = SQL & "(" & Feldliste & ")"
                SQL = SQL & " VALUES(" & Werteliste & ")"
            Else
                'Bestehenden Datensatz bearbeiten
                Dim Feldwertpaare As String = ""
                For Each Feld In Datensatz.Felder.Values
                    If Feldwertpaare.Length > 0 Then Feldwertpaare = Feldwertpaare & ","
                    Feldwertpaare = Feldwertpaare & "[" & Feld.Feldname & "]=" & Feld.SQLFormattedValue
                Next
                SQL = "UPDATE " & Datensatz.Tabellenname & " SET " & Feldwertpaare
                SQL = SQL & " WHERE " & Datensatz.PKFeldname & "=" & Datensatz.PrimaryKey.ToString()
                'Der PrimaryKey ist der selbe wie vorher
                Returnwert = Datensatz.PrimaryKey
            End If
            ' Runs inside the current transaction if there is one, so the key lookup below sees
            ' the inserted row.
            CMD = New SqlCommand(SQL, fDBConnection, fCurrentTransaction)
            CMD.ExecuteNonQuery()
            'Den neuen PRIMARY KEY holen, falls der Datensatz neu angelegt wurde
            If ReturnPrimarykeyAfterSave AndAlso Not Datensatz.PKFeldname.Length = 0 AndAlso Datensatz.PrimaryKey = 0 AndAlso fFeldname_recGUID.Length > 0 Then
                'Wenn wir die recGUID verwenden, können wir so den Primarykey zurückgeben.
                SQL = "SELECT " & Datensatz.PKFeldname & " FROM " & Datensatz.Tabellenname
                SQL = SQL & " WHERE " & fFeldname_recGUID & "='" & AutoGUID.ToString() & "'"
                Dim rsTest As CRecordset = GetRecordset(SQL)
                If Not rsTest.EOR Then
                    Datensatz.PrimaryKey = rsTest.GInt(Datensatz.PKFeldname)
                End If
                rsTest.Close()
            End If
            Returnwert = Datensatz.PrimaryKey
        Else            'Die Verbindung zur Datenbank ist geschlossen, der Datensatz kann nicht gespeichert werden.
            Throw New Exception("Die Verbindung zur Datenbank ist geschlossen, der Datensatz kann nicht gespeichert werden.")
        End If
        Return Returnwert
    End Function

    ''' <summary>
    ''' Only tables in the dbo schema count; ViewExistiert does the same for views. Both open and
    ''' close the connection themselves.
    ''' </summary>
    Friend Function TabelleExistiert(ByVal TabellenName As String) As Boolean

        Dim Returnwert As Boolean = False
        Dim rsTest As CRecordset
        Dim SQL As String

        Open()
        SQL = "select * from dbo.sysobjects where id = object_id(N'[dbo].[" & TabellenName & "]')"
        SQL = SQL & " and OBJECTPROPERTY(id, N'IsTable') = 1"
        Try
            rsTest = GetRecordset(SQL)
            Returnwert = Not rsTest.EOR
            rsTest.Close()
        Finally
            Close()
        End Try
        Return Returnwert
    End Function

    Friend Function ViewExistiert(ByVal ViewName As String) As Boolean

        Dim Returnwert As Boolean = False
        Dim rsTest As CRecordset
        Dim SQL As String

        Open()
        SQL = "select * from dbo.sysobjects where id = object_id(N'[dbo].[" & ViewName & "]')"
        SQL = SQL & " and OBJECTPROPERTY(id, N'IsView') = 1"
        Try
            rsTest = GetRecordset(SQL)
            Returnwert = Not rsTest.EOR
            rsTest.Close()
        Finally
            Close()
        End Try
        Return Returnwert
    End Function
End Class
