' Collects the application's SQL Server calls, made through SqlClient. Nearly every function
' follows the same steps: create its own connection and command, fill in parameters, execute, and
' copy the scalar or output parameters into a typed value or an Object array. In those arrays the
' slot order is the contract with the caller, and DBNull is mostly replaced by fixed defaults.
' Errors are caught inside each function and shown in a message box titled "Datenbankverbindung".
' The caller then gets a sentinel such as -1, 0, "" or Nothing instead of an exception, except
' that the login check closes the application. Some functions call subAktuelleDatenbank before
' reading the connection string, while others read modDB.strConnectionString directly. One
' function runs versioned SQL scripts from resources inside a single transaction, and one fills
' the module-wide DataSet dsCrossRefAdressen with lookup lists.
Option Compare Text

''' <summary>
''' Option Compare Text above makes every = and &lt;&gt; between strings in this module
''' case-insensitive, so a test such as strGruppe = "SA" also accepts "sa" or "Sa". It does not
''' affect String.Split, Hashtable keys or comparisons done inside SQL.
''' </summary>
Module modDBZugriffe

    '*******************************************
    '********** Subs und Funktionen ************
    '*******************************************

    ' Gibt den höchsten Wert des FeldNames + 1 zurück. Es dürfen keine Null-Werte vorhanden sein! Feldtyp: tinyint, smallint, int, money
    Public Function fctLastRecordInc(ByVal strTabelle As String, ByVal strFeldName As String) As Integer

        ' Returns MAX(strFeldName) + 1 over the rows this user created (DatenAnlageVon), or 1 when
        ' there are none. -1 means an error has already been shown. The table and column names go
        ' into the SQL text as given, and only the user name is a parameter, so they must be valid
        ' identifiers.
        Dim strUserName As String = ""
                                                                     ' Username ermitteln
        strUserName = fctUserName()

        ' Connectionstring auslesen 
        subAktuelleDatenbank()
        ' The connection string is copied only after subAktuelleDatenbank has run, so this query
        ' uses whatever that call leaves in modDB.strConnectionString.
        Dim strConnectionString As String = modDB.strConnectionString

        ' Receives the MAX value through an implicit conversion to Integer. For a money column
        ' Visual Basic rounds to the nearest even integer at .5, so a maximum of 7.5 becomes 8 and
        ' the function returns 9, while 6.5 becomes 6 and it returns 7.
        Dim Ident As Integer

        ' SQL Befehl ausfüllen
        Dim strSQL As String = _
           "SELECT ISNULL(MAX(" & strFeldName & "), 0) FROM " & strTabelle & _
            " WHERE DatenAnlageVon = @strUserName"

        ' Datenbankverbindung öffnen
        Using connection As New SqlClient.SqlConnection
            ' This Try covers only the assignment of the connection string. An unparsable string
            ' throws ArgumentException here, before any server is contacted, and is reported on
            ' its own.
            Try
                connection.ConnectionString = strConnectionString
            Catch etp As Exception
                Dim Fehlertext As String
                Dim Titel As String
                Titel = "Datenbankverbindung"
                ' Inside a Catch block Visual Basic loads the caught exception into the Err
                ' object, so Err.Number and Err.Description describe etp even though etp itself is
                ' not read. The same holds for every message built this way in this module.
                Fehlertext = "Funktion    : fctLastRecordInc" & vbNewLine & _
                             "Fehlernummer: " & Err.Number & vbNewLine & _
                             "Fehlertext  : " & Err.Description
                MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)

                ' Returning from inside the Using blocks still disposes the connection. On success
                ' the result is MAX + 1, which is at least 1 whenever the column holds no negative
                ' values, so -1 stands apart from real results.
                Return -1
            End Try

            ' SQL Kommando ausfüllen
            Using command As New SqlClient.SqlCommand
                Try
                    command.CommandText = strSQL
                    command.Connection = connection

                    ' Only the user name travels as a parameter. AddWithValue infers an nvarchar
                    ' parameter from the String type.
                    command.Parameters.AddWithValue("strUserName", strUserName)

                Catch etp As Exception
                    Dim Fehlertext As String
                    Dim Titel As String
                    Titel = "Datenbankverbindung"
                    Fehlertext = "Funktion    : fctLastRecordInc" & vbNewLine & _
                                 "Fehlernummer: " & Err.Number & vbNewLine & _
                                 "Fehlertext  : " & Err.Description
                    MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)

                    Return -1
                End Try

                ' SQL Kommando ausführen
                Try
                    ' Opening happens inside the same Try as the query, so login, network and SQL
                    ' errors all reach the Catch below.
                    connection.Open()

                    ' ExecuteScalar returns the first column of the first row. ISNULL in the SQL
                    ' turns "no matching rows" into 0, so the conversion never meets DBNull.
                    ' Example: if this user's rows hold 3 and 7, the scalar is 7 and the function
                    ' returns 8; with no rows the scalar is 0 and it returns 1.
                    Ident = command.ExecuteScalar

                Catch etf6 As Exception
                    Dim Fehlertext As String
                    Dim Titel As String
                    Titel = "Datenbankverbindung"
                    Fehlertext = "Funktion    : fctLastRecordInc" & vbNewLine & _
                                 "Fehlernummer: " & Err.Number & vbNewLine & _
                                 "Fehlertext  : " & Err.Description
                    MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)

                    Return -1
                Finally
                    ' Finally runs on success and also after the Return -1 in the Catch of this
                    ' Try, so the connection is closed before the Using disposes it.
                    connection.Close()
                End Try
            End Using
        End Using

        ' The number is computed but not reserved, because nothing is written. Two calls made
        ' before either caller inserts a row therefore return the same value.
        Return Ident + 1

    End Function

    ''' <summary>
    ''' Loads three lookup lists into a new dsCrossRefAdressen: titles and app salutations, each
    ''' with a leading placeholder row, plus every unlocked salutation. Errors are shown rather than
    ''' raised, so after a failure the DataSet may hold fewer than three tables.
    ''' </summary>
    Public Sub subCrossRefAdressen_2()

        ' Connectionstring auslesen 
        subAktuelleDatenbank()
        Dim strConnectionString As String = modDB.strConnectionString


        Dim strSQL_Anreden As String
        Dim strSQL_AnredenApp As String
        Dim strSQL_Titel As String

        ' Datenbankverbindung öffnen
        Using connection As New SqlClient.SqlConnection
            ' Unlike the functions below, this Catch does not leave the Sub. After the message,
            ' execution continues with the fill block further down.
            Try
                connection.ConnectionString = strConnectionString
            Catch etp As Exception
                Dim Fehlertext As String
                Dim Titel As String
                Titel = "Datenbankverbindung"
                Fehlertext = "Prozedur    : subCrossRefAdressen" & vbNewLine & _
                             "Fehlernummer: " & Err.Number & vbNewLine & _
                             "Fehlertext  : " & Err.Description
                MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            ' SQL Kommando ausfüllen
            Try
                ' Title
                strSQL_Titel = _
                  "SELECT TitelKennung, Titel, ISNULL(SRF, 255) AS SRF " & _
                   "FROM tblTitel " & _
                   "WHERE (Gesperrt = 0 OR Gesperrt IS NULL) " & _
                   "UNION " & _
                   "SELECT 0 AS TitelKennung, ' -- Bitte wählen -- ' as Titel, 0 as SRF " & _
                   "ORDER BY SRF, Titel"

                ' The UNION appends a placeholder row with key 0 and SRF 0. Rows whose SRF is NULL
                ' are given 255, so ORDER BY SRF puts the placeholder before them. Example: SRF
                ' values NULL and 5 plus the placeholder order as 0, 5, 255. UNION also removes
                ' exact duplicate rows. The adapter only stores the SQL and connection; nothing
                ' runs until Fill.
                Dim adaptertitel As New SqlClient.SqlDataAdapter(strSQL_Titel, connection)
                ' Anrede APP
                strSQL_AnredenApp = _
                   "SELECT AnredeKennung, Anrede, ISNULL(SRF, 255) AS SRF " & _
                   "FROM tblAnreden " & _
                   "WHERE ((APPSperre = 0 OR APPSperre IS NULL) AND " & _
                   "       (Gesperrt  = 0 OR Gesperrt  IS NULL)) " & _
                   "UNION " & _
                   "SELECT 0 AS TitelKennung, ' -- Bitte wählen -- ' as Titel, 0 as SRF " & _
                   "ORDER BY SRF, Anrede"

                ' The placeholder's aliases TitelKennung and Titel have no effect, because a UNION
                ' takes its column names from the first SELECT. The table therefore keeps the
                ' columns AnredeKennung, Anrede and SRF. Only salutations that are neither
                ' APP-locked nor locked are listed, and both flags count as unlocked when they are
                ' 0 or NULL.
                Dim adapterappanreden As New SqlClient.SqlDataAdapter(strSQL_AnredenApp, connection)

                '  Anrede
                strSQL_Anreden = _
                 "SELECT AnredeKennung, Anrede, ISNULL(SRF, 255) AS SRF " & _
                 "FROM tblAnreden " & _
                 "WHERE (Gesperrt = 0 OR Gesperrt IS NULL) " & _
                 "ORDER BY SRF, Anrede"

                ' This list has no placeholder row and ignores APPSperre, so it holds every
                ' salutation whose Gesperrt flag is 0 or NULL.
                Dim adapteranreden As New SqlClient.SqlDataAdapter(strSQL_Anreden, connection)

                ' A new DataSet replaces the previous one on every call. Anything still holding
                ' the old instance keeps seeing the old tables.
                dsCrossRefAdressen = New DataSet

                ' Opening once before the three fills makes them share one open connection. Fill
                ' on a closed connection would open and close it by itself for each table.
                connection.Open()

                ' Each Fill creates a DataTable under the given name: Titel, AnredenAPP and
                ' Anreden. If one fill throws, the later fills are skipped and the DataSet keeps
                ' only the tables filled so far.
                adaptertitel.Fill(dsCrossRefAdressen, "Titel")
                adapterappanreden.Fill(dsCrossRefAdressen, "AnredenAPP")
                adapteranreden.Fill(dsCrossRefAdressen, "Anreden")

            Catch etp As Exception
                Dim Fehlertext As String
                Dim Titel As String
                Titel = "Datenbankverbindung"
                Fehlertext = "Funktion    : subCrossRefAdressen" & vbNewLine & _
                             "Fehlernummer: " & Err.Number & vbNewLine & _
                             "Fehlertext  : " & Err.Description
                MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Close runs even when the connection never opened; calling Close on a closed
                ' connection does nothing.
                connection.Close()
            End Try
        End Using

    End Sub

    ''' <summary>
    ''' Counts the rows of strTabelle whose column strFeld equals strKey. 0 means the key is unused,
    ''' and -1 means an error was already shown. Table and column names are pasted into the SQL
    ''' text, and only the key is a parameter, so both names must be plain identifiers.
    ''' </summary>
    Public Function fctSuchenKey(ByVal strTabelle As String, ByVal strFeld As String, ByVal strKey As String) As Integer

        ' Connectionstring auslesen 
        subAktuelleDatenbank()
        Dim strConnectionString As String = modDB.strConnectionString

        Dim intCount As Integer

        ' Example: strTabelle "tblX" and strFeld "Nummer" give SELECT COUNT (Nummer) FROM tblX
        ' WHERE Nummer = @strKey. COUNT over a column skips NULLs, and the WHERE excludes them
        ' anyway, so the result is exactly the number of matches.
        Dim strSQL As String = _
           "SELECT COUNT (" & strFeld & ")" & _
            " FROM " & strTabelle & _
            " WHERE " & strFeld & " = @strKey "

        ' Datenbankverbindung öffnen
        Using connection As New SqlClient.SqlConnection
            Try
                ' A malformed connection string is reported here, before the command is built, and
                ' the function returns -1.
                connection.ConnectionString = strConnectionString
            Catch etp As Exception
                Dim Fehlertext As String
                Dim Titel As String
                Titel = "Datenbankverbindung"
                Fehlertext = "Funktion    : subCrossRefAdressen" & vbNewLine & _
                             "Fehlernummer: " & Err.Number & vbNewLine & _
                             "Fehlertext  : " & Err.Description
                MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)

                Return -1
            End Try

            ' SQL Kommando ausfüllen
            Using command As New SqlClient.SqlCommand
                Try
                    command.CommandText = strSQL
                    command.Connection = connection

                    ' The parameter name includes the @ used in the SQL text. AddWithValue sends
                    ' the String as nvarchar, and the server converts it when it compares it with
                    ' the column.
                    command.Parameters.AddWithValue("@strKey", strKey)

                Catch etp As Exception
                    Dim Fehlertext As String
                    Dim Titel As String
                    Titel = "Datenbankverbindung"
                    Fehlertext = "Funktion    : subCrossRefAdressen" & vbNewLine & _
                                 "Fehlernummer: " & Err.Number & vbNewLine & _
                                 "Fehlertext  : " & Err.Description
                    MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)

                    Return -1
                End Try

                ' SQL Kommando ausführen
                Try
                    connection.Open()

                    ' COUNT returns an int even when nothing matches, so the conversion to Integer
                    ' never meets DBNull.
                    intCount = command.ExecuteScalar

                Catch etf6 As Exception
                    Dim Fehlertext As String
                    Dim Titel As String
                    Titel = "Datenbankverbindung"
                    Fehlertext = "Funktion    : subCrossRefAdressen" & vbNewLine & _
                                 "Fehlernummer: " & Err.Number & vbNewLine & _
                                 "Fehlertext  : " & Err.Description
                    MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)

                    Return -1
                Finally
                    connection.Close()
                End Try
            End Using
        End Using

        ' Reached only after the query succeeded. Every failure path has already returned -1.
        Return intCount

    End Function

    ' Gibt den letzen Identwert aus der Tabelle tblAdressen zurück.
    Public Function fctIdentityNewAdressen() As Integer

        ' Stays 0 unless the output parameter is read. The Catch below falls off the end of the
        ' function without a Return, so after an error Visual Basic also returns the Integer
        ' default 0.
        Dim Counter As Integer = 0

        ' One Try wraps the whole Using block, so any failure, from opening the connection to
        ' reading the output, ends in the same message.
        Try
            ' Datenbankverbindung öffnen
            Using connection As New SqlClient.SqlConnection
                ' Reads modDB.strConnectionString directly and does not call subAktuelleDatenbank
                ' first, so that field must already be set when this function runs.
                connection.ConnectionString = modDB.strConnectionString

                ' SQL Kommando ausfüllen
                Using command As New SqlClient.SqlCommand
                    command.Connection = connection
                    ' With CommandType.StoredProcedure the CommandText is the procedure name, and
                    ' parameters are matched to the procedure by name, not by the order in which
                    ' they are added.
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                       "usp_IdentityNewAdressen"

                    With command.Parameters
                        ' An Output parameter needs no input value. After execution it holds
                        ' whatever usp_IdentityNewAdressen assigned to @identity.
                        .Add("@identity", SqlDbType.Int).Direction = ParameterDirection.Output
                    End With

                    ' A freshly created connection is always Closed, so this test always leads to
                    ' Open.
                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    ' ExecuteScalar's own result is discarded; only the output parameter is used.
                    ' Output values become available once the result stream has been read, which
                    ' ExecuteScalar finishes before it returns.
                    command.ExecuteScalar()

                    ' Closing before reading the parameter does no harm, because the output values
                    ' stay on the command object.
                    connection.Close()

                    ' The Object is converted to Integer implicitly. If the procedure leaves
                    ' @identity NULL, DBNull cannot be converted, the exception reaches the Catch,
                    ' and the caller gets 0 after a message.
                    Counter = command.Parameters("@identity").Value

                End Using
            End Using

            ' Return Wert
            Return Counter

        Catch etp As Exception
            Dim Fehlertext As String
            Dim Titel As String
            Titel = "Datenbankverbindung"
            Fehlertext = "Funktion    : fctIdentityNewAdressen" & vbNewLine & _
                         "Fehlernummer: " & Err.Number & vbNewLine & _
                         "Fehlertext  : " & Err.Description
            MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function

    ' Gibt den letzen Identwert aus der Tabelle tblLieferanten zurück.
    Public Function fctIdentityNewLieferant() As Integer

        ' Same sequence as fctIdentityNewAdressen, but with usp_IdentityNewLieferanten. An error
        ' or a NULL output both show a message and end with the default return value 0.
        Dim Counter As Integer = 0

        Try
            ' Datenbankverbindung öffnen
            Using connection As New SqlClient.SqlConnection
                ' Depends on modDB.strConnectionString having been set earlier, since
                ' subAktuelleDatenbank is not called here.
                connection.ConnectionString = modDB.strConnectionString

                ' SQL Kommando ausfüllen
                Using command As New SqlClient.SqlCommand
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                       "usp_IdentityNewLieferanten"

                    With command.Parameters
                        .Add("@identity", SqlDbType.Int).Direction = ParameterDirection.Output
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    ' Only the output parameter carries the result, and ExecuteScalar's own value
                    ' is ignored.
                    command.ExecuteScalar()

                    connection.Close()

                    ' A NULL @identity cannot be converted to Integer. That exception ends in the
                    ' Catch below, and 0 is returned after the message.
                    Counter = command.Parameters("@identity").Value

                End Using
            End Using

            ' Return Wert
            Return Counter

        Catch etp As Exception
            Dim Fehlertext As String
            Dim Titel As String
            Titel = "Datenbankverbindung"
            Fehlertext = "Funktion    : fctIdentityNewLieferanten" & vbNewLine & _
                         "Fehlernummer: " & Err.Number & vbNewLine & _
                         "Fehlertext  : " & Err.Description
            MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Function

    Public Function fctIdentityNewBuchungen() As Integer

        Dim Counter As Integer = 0

        Try
            ' Datenbankverbindung öffnen
            Using connection As New SqlClient.SqlConnection
                connection.ConnectionString = modDB.strConnectionString

                ' SQL Kommando ausfüllen
                Using command As New SqlClient.SqlCommand
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                       "usp_IdentityNewBuchungen"

                    With command.Parameters
                        ' Declared Output, so no value is sent. The procedure fills it, and it is
                        ' read after the call.
                        .Add("@identity", SqlDbType.Int).Direction = ParameterDirection.Output
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteScalar()

                    connection.Close()

                    ' Converts the output to Integer. A NULL output throws into the Catch and the
                    ' function then yields 0.
                    Counter = command.Parameters("@identity").Value

                End Using
            End Using

            ' Return Wert
            Return Counter

        Catch etp As Exception
            Dim Fehlertext As String
            Dim Titel As String
            Titel = "Datenbankverbindung"
            Fehlertext = "Funktion    : fctIdentityNewBuchungen" & vbNewLine & _
                         "Fehlernummer: " & Err.Number & vbNewLine & _
                         "Fehlertext  : " & Err.Description
            MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Function

    ' Gibt den letzen Identwert aus der Tabelle tblArtikel zurück.
    Public Function fctIdentityNewArtikel() As Integer

        ' Starts at 0, which is also what the function yields when the Catch ends it without a
        ' Return.
        Dim Counter As Integer = 0

        Try
            ' Datenbankverbindung öffnen
            Using connection As New SqlClient.SqlConnection
                connection.ConnectionString = modDB.strConnectionString

                ' SQL Kommando ausfüllen
                Using command As New SqlClient.SqlCommand
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                       "usp_IdentityNewArtikel"

                    With command.Parameters
                        .Add("@identity", SqlDbType.Int).Direction = ParameterDirection.Output
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    ' The stored procedure's result sets, if any, are not used; only @identity is
                    ' read afterwards.
                    command.ExecuteScalar()

                    connection.Close()

                    ' A NULL output makes this conversion throw, which leads to the message and a
                    ' result of 0.
                    Counter = command.Parameters("@identity").Value

                End Using
            End Using

            ' Return Wert
            Return Counter

        Catch etp As Exception
            Dim Fehlertext As String
            Dim Titel As String
            Titel = "Datenbankverbindung"
            Fehlertext = "Funktion    : fctIdentityNewArtikel" & vbNewLine & _
                         "Fehlernummer: " & Err.Number & vbNewLine & _
                         "Fehlertext  : " & Err.Description
            MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function

    ' Soundex Funktion Server seitig 
    Public Function fctSoundexServer(ByVal strNachname As String) As String

        ' Connectionstring auslesen 
        subAktuelleDatenbank()
        ' Read only after subAktuelleDatenbank has run, as in fctLastRecordInc.
        Dim strConnectionString As String = modDB.strConnectionString

        ' The function is declared As String, while the error paths below Return -1. With implicit
        ' conversion the caller then receives the text "-1" instead of a Soundex code.
        Dim strSoundex As String

        ' SOUNDEX runs on the server and returns a four-character code made of a letter and three
        ' digits. Passing the name as a parameter means apostrophes or other quote characters in a
        ' name cannot alter the statement.
        Dim strSQL As String = _
           "SELECT SOUNDEX (@strNachname)"

        ' Datenbankverbindung öffnen
        Using connection As New SqlClient.SqlConnection
            Try
                connection.ConnectionString = strConnectionString
            Catch etp As Exception
                Dim Fehlertext As String
                Dim Titel As String
                Titel = "Datenbankverbindung"
                Fehlertext = "Funktion    : fctSoundexServer" & vbNewLine & _
                             "Fehlernummer: " & Err.Number & vbNewLine & _
                             "Fehlertext  : " & Err.Description
                MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)

                Return -1
            End Try

            ' SQL Kommando ausfüllen
            Using command As New SqlClient.SqlCommand
                Try
                    command.CommandText = strSQL
                    command.Connection = connection

                    ' AddWithValue sends the name as nvarchar, with its length taken from the
                    ' string.
                    command.Parameters.AddWithValue("@strNachname", strNachname)

                Catch etp As Exception
                    Dim Fehlertext As String
                    Dim Titel As String
                    Titel = "Datenbankverbindung"
                    Fehlertext = "Funktion    : fctSoundexServer" & vbNewLine & _
                                 "Fehlernummer: " & Err.Number & vbNewLine & _
                                 "Fehlertext  : " & Err.Description
                    MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)

                    Return -1
                End Try

                ' SQL Kommando ausführen
                Try
                    connection.Open()

                    ' The code is read from the single scalar value and converted to String.
                    strSoundex = command.ExecuteScalar

                Catch etf6 As Exception
                    Dim Fehlertext As String
                    Dim Titel As String
                    Titel = "Datenbankverbindung"
                    Fehlertext = "Funktion    : fctSoundexServer" & vbNewLine & _
                                 "Fehlernummer: " & Err.Number & vbNewLine & _
                                 "Fehlertext  : " & Err.Description
                    MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)

                    Return -1
                Finally
                    ' Runs after success and after each Return -1 in the Catch of this Try.
                    connection.Close()
                End Try
            End Using
        End Using

        Return strSoundex

    End Function


    ''' <summary>
    ''' Looks up the internal ident for an address number through usp_SearchAdressenNummer. 0 comes
    ''' back after an error, including the case where the procedure leaves the ident NULL, because
    ''' converting DBNull to Integer throws into the Catch.
    ''' </summary>
    Public Function fctSearchAdressenNummer(ByVal strAdressenNummer As String) As Integer

        Dim AdressenIdent As Integer = 0

        Try
            ' Datenbankverbindung öffnen
            Using connection As New SqlClient.SqlConnection
                connection.ConnectionString = modDB.strConnectionString

                ' SQL Kommando ausfüllen
                Using command As New SqlClient.SqlCommand
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                       "usp_SearchAdressenNummer"

                    With command.Parameters
                        ' A fixed size of 30 means a longer number is cut to its first 30
                        ' characters before it is sent.
                        .Add("@AdressenNummer", SqlDbType.VarChar, 30).Value = strAdressenNummer
                        .Add("@AdressenIdent", SqlDbType.Int).Direction = ParameterDirection.Output
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteScalar()

                    connection.Close()

                    ' Reading after Close works, because the output value stays on the parameter
                    ' object.
                    AdressenIdent = command.Parameters("@AdressenIdent").Value

                End Using
            End Using

            ' Return Wert
            Return AdressenIdent

        Catch etp As Exception
            Dim Fehlertext As String
            Dim Titel As String
            Titel = "Datenbankverbindung"
            Fehlertext = "Funktion    : fctSearchAdressenNummer" & vbNewLine & _
                         "Fehlernummer: " & Err.Number & vbNewLine & _
                         "Fehlertext  : " & Err.Description
            MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function

    ''' <summary>
    ''' Finds the ident of a booking by its booking number through usp_SearchBuchungsNummer. Errors
    ''' and a NULL output both give 0 after a message.
    ''' </summary>
    Public Function fctSearchBuchungsNummer(ByVal strBuchungsNummer As String) As Integer

        Dim BuchungsIdent As Integer = 0

        Try
            ' Datenbankverbindung öffnen
            Using connection As New SqlClient.SqlConnection
                connection.ConnectionString = modDB.strConnectionString

                ' SQL Kommando ausfüllen
                Using command As New SqlClient.SqlCommand
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                       "usp_SearchBuchungsNummer"

                    With command.Parameters
                        ' The number is sent as VarChar(30), so input beyond 30 characters is cut
                        ' off.
                        .Add("@BuchungsNummer", SqlDbType.VarChar, 30).Value = strBuchungsNummer
                        .Add("@BuchungsIdent", SqlDbType.Int).Direction = ParameterDirection.Output
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteScalar()

                    connection.Close()

                    ' Implicit conversion to Integer; DBNull cannot be converted and lands in the
                    ' Catch.
                    BuchungsIdent = command.Parameters("@BuchungsIdent").Value

                End Using
            End Using

            ' Return Wert
            Return BuchungsIdent

        Catch etp As Exception
            Dim Fehlertext As String
            Dim Titel As String
            Titel = "Datenbankverbindung"
            Fehlertext = "Funktion    : fctSearchBuchungsNummer" & vbNewLine & _
                         "Fehlernummer: " & Err.Number & vbNewLine & _
                         "Fehlertext  : " & Err.Description
            MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function


    ''' <summary>
    ''' Finds the ident of an article by its article number. Errors and a NULL output give 0,
    ''' because the Catch ends without a Return.
    ''' </summary>
    Public Function fctSearchArtikelNummer(ByVal strArtikelNummer As String) As Integer

        Dim ArtikelIdent As Integer = 0

        Try
            ' Datenbankverbindung öffnen
            Using connection As New SqlClient.SqlConnection
                connection.ConnectionString = modDB.strConnectionString

                ' SQL Kommando ausfüllen
                Using command As New SqlClient.SqlCommand
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                       "usp_SearchArtikelNummer"

                    With command.Parameters
                        ' VarChar(30): longer article numbers are cut to 30 characters before the
                        ' lookup.
                        .Add("@ArtikelNummer", SqlDbType.VarChar, 30).Value = strArtikelNummer
                        .Add("@ArtikelIdent", SqlDbType.Int).Direction = ParameterDirection.Output
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteScalar()

                    connection.Close()

                    ArtikelIdent = command.Parameters("@ArtikelIdent").Value

                    ' Returning inside the Using blocks disposes the command and connection on the
                    ' way out, just as returning after them would.
                    Return ArtikelIdent

                End Using
            End Using

        Catch etp As Exception
            Dim Fehlertext As String
            Dim Titel As String
            Titel = "Datenbankverbindung"
            Fehlertext = "Funktion    : fctSearchArtikelNummer" & vbNewLine & _
                         "Fehlernummer: " & Err.Number & vbNewLine & _
                         "Fehlertext  : " & Err.Description
            MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function

    ''' <summary>
    ''' Finds the ident of a supplier by its supplier number through usp_SearchLieferantenNummer. 0
    ''' after an error message.
    ''' </summary>
    Public Function fctSearchLieferantenNummer(ByVal strLieferantenNummer As String) As Integer

        Dim LieferantenIdent As Integer = 0

        Try
            ' Datenbankverbindung öffnen
            Using connection As New SqlClient.SqlConnection
                connection.ConnectionString = modDB.strConnectionString

                ' SQL Kommando ausfüllen
                Using command As New SqlClient.SqlCommand
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                       "usp_SearchLieferantenNummer"

                    With command.Parameters
                        ' Sent as VarChar(30), so input longer than that is truncated.
                        .Add("@LieferantenNummer", SqlDbType.VarChar, 30).Value = strLieferantenNummer
                        .Add("@LieferantenIdent", SqlDbType.Int).Direction = ParameterDirection.Output
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteScalar()

                    connection.Close()

                    ' A NULL output throws on this conversion, which leads to the message and 0.
                    LieferantenIdent = command.Parameters("@LieferantenIdent").Value

                End Using
            End Using

            ' Return Wert
            Return LieferantenIdent

        Catch etp As Exception
            Dim Fehlertext As String
            Dim Titel As String
            Titel = "Datenbankverbindung"
            Fehlertext = "Funktion    : fctSearchLieferantenNummer" & vbNewLine & _
                         "Fehlernummer: " & Err.Number & vbNewLine & _
                         "Fehlertext  : " & Err.Description
            MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function


    ''' <summary>
    ''' Does the reverse of fctSearchLieferantenNummer: takes a supplier ident and returns its
    ''' supplier number, or "" after an error.
    ''' </summary>
    Public Function fctSearchLieferantenIdent(ByVal intLieferantenIdent As Integer) As String

        Dim LieferantenNummer As String = ""

        Try
            ' Datenbankverbindung öffnen
            Using connection As New SqlClient.SqlConnection
                connection.ConnectionString = modDB.strConnectionString

                ' SQL Kommando ausfüllen
                Using command As New SqlClient.SqlCommand
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                       "usp_SearchLieferantenIdent"

                    With command.Parameters
                        .Add("@LieferantenIdent", SqlDbType.Int).Value = intLieferantenIdent
                        ' Output buffer of 30 characters for the supplier number.
                        .Add("@LieferantenNummer", SqlDbType.VarChar, 30).Direction = ParameterDirection.Output
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteScalar()

                    connection.Close()

                    ' If the procedure sets no number, DBNull cannot be converted to String. The
                    ' Catch then shows a message and returns "".
                    LieferantenNummer = command.Parameters("@LieferantenNummer").Value

                End Using
            End Using

            ' Return Wert
            Return LieferantenNummer

        Catch etp As Exception
            Dim Fehlertext As String
            Dim Titel As String
            Titel = "Datenbankverbindung"
            Fehlertext = "Funktion    : fctSearchLieferantenIdent" & vbNewLine & _
                         "Fehlernummer: " & Err.Number & vbNewLine & _
                         "Fehlertext  : " & Err.Description
            MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)

            ' Still "" here, because LieferantenNummer is assigned only after a successful call.
            Return LieferantenNummer

        End Try

    End Function

    ''' <summary>
    ''' Returns the article number for an article ident, or "" after an error message.
    ''' </summary>
    Public Function fctSearchArtikelIdent(ByVal intArtikelIdent As Integer) As String

        Dim ArtikelNummer As String = ""

        Try
            ' Datenbankverbindung öffnen
            Using connection As New SqlClient.SqlConnection
                connection.ConnectionString = modDB.strConnectionString

                ' SQL Kommando ausfüllen
                Using command As New SqlClient.SqlCommand
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                       "usp_SearchArtikelIdent"

                    With command.Parameters
                        .Add("@ArtikelIdent", SqlDbType.Int).Value = intArtikelIdent
                        .Add("@ArtikelNummer", SqlDbType.VarChar, 30).Direction = ParameterDirection.Output
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteScalar()

                    connection.Close()

                    ' A NULL output is not converted quietly. It raises an exception that ends in
                    ' the Catch, which returns "".
                    ArtikelNummer = command.Parameters("@ArtikelNummer").Value

                End Using
            End Using

            ' Return Wert
            Return ArtikelNummer

        Catch etp As Exception
            Dim Fehlertext As String
            Dim Titel As String
            Titel = "Datenbankverbindung"
            Fehlertext = "Funktion    : fctSearchArtikelIdent" & vbNewLine & _
                         "Fehlernummer: " & Err.Number & vbNewLine & _
                         "Fehlertext  : " & Err.Description
            MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)

            ' The initial "" is returned, since the assignment above did not complete.
            Return ArtikelNummer

        End Try

    End Function

    ''' <summary>
    ''' Returns the address number for an address ident, or "" after an error message.
    ''' </summary>
    Public Function fctSearchAdressenIdent(ByVal intAdressenIdent As Integer) As String

        Dim AdressenNummer As String = ""

        Try
            ' Datenbankverbindung öffnen
            Using connection As New SqlClient.SqlConnection
                connection.ConnectionString = modDB.strConnectionString

                ' SQL Kommando ausfüllen
                Using command As New SqlClient.SqlCommand
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                       "usp_SearchAdressenIdent"

                    With command.Parameters
                        .Add("@AdressenIdent", SqlDbType.Int).Value = intAdressenIdent
                        .Add("@AdressenNummer", SqlDbType.VarChar, 30).Direction = ParameterDirection.Output
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteScalar()

                    connection.Close()

                    ' Converting a NULL output throws, so an unknown ident ends in the message and
                    ' "" rather than in an empty result without a message.
                    AdressenNummer = command.Parameters("@AdressenNummer").Value

                End Using
            End Using

            ' Return Wert
            Return AdressenNummer

        Catch etp As Exception
            Dim Fehlertext As String
            Dim Titel As String
            Titel = "Datenbankverbindung"
            Fehlertext = "Funktion    : fctSearchAdressenIdent" & vbNewLine & _
                         "Fehlernummer: " & Err.Number & vbNewLine & _
                         "Fehlertext  : " & Err.Description
            MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)

            Return AdressenNummer

        End Try

    End Function


    ''' <summary>
    ''' Asks usp_LastAdressennummer for an address number, which it returns through its only
    ''' parameter. No input is sent.
    ''' </summary>
    Public Function fctLastAdressenNummer() As String

        Dim AdressenNummer As String = ""

        Try
            ' Datenbankverbindung öffnen
            Using connection As New SqlClient.SqlConnection
                connection.ConnectionString = modDB.strConnectionString

                ' SQL Kommando ausfüllen
                Using command As New SqlClient.SqlCommand
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                       "usp_LastAdressennummer"

                    With command.Parameters
                        .Add("@AdressenNummer", SqlDbType.VarChar, 30).Direction = ParameterDirection.Output
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteScalar()

                    connection.Close()

                    ' No IsDBNull test here, so a NULL output goes through the Catch and the
                    ' caller gets "" after a message.
                    AdressenNummer = command.Parameters("@AdressenNummer").Value

                End Using
            End Using

            ' Return Wert
            Return AdressenNummer

        Catch etp As Exception
            Dim Fehlertext As String
            Dim Titel As String
            Titel = "Datenbankverbindung"
            Fehlertext = "Funktion    : fctLastAdressenNummer" & vbNewLine & _
                         "Fehlernummer: " & Err.Number & vbNewLine & _
                         "Fehlertext  : " & Err.Description
            MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)

            ' Returns the initial "", because the assignment above is the only place the variable
            ' changes.
            Return AdressenNummer

        End Try

    End Function

    ''' <summary>
    ''' Asks usp_LastArtikelnummer for an article number through its single output parameter.
    ''' </summary>
    Public Function fctLastArtikelNummer() As String

        Dim ArtikelNummer As String = ""

        Try
            ' Datenbankverbindung öffnen
            Using connection As New SqlClient.SqlConnection
                connection.ConnectionString = modDB.strConnectionString

                ' SQL Kommando ausfüllen
                Using command As New SqlClient.SqlCommand
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                       "usp_LastArtikelnummer"

                    With command.Parameters
                        .Add("@ArtikelNummer", SqlDbType.VarChar, 30).Direction = ParameterDirection.Output
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteScalar()

                    connection.Close()

                    ' A NULL output throws on conversion; the Catch shows a message and returns
                    ' "".
                    ArtikelNummer = command.Parameters("@ArtikelNummer").Value

                End Using
            End Using

            ' Return Wert
            Return ArtikelNummer

        Catch etp As Exception
            Dim Fehlertext As String
            Dim Titel As String
            Titel = "Datenbankverbindung"
            Fehlertext = "Funktion    : fctLastArtikelNummer" & vbNewLine & _
                         "Fehlernummer: " & Err.Number & vbNewLine & _
                         "Fehlertext  : " & Err.Description
            MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)

            Return ArtikelNummer

        End Try

    End Function


    ''' <summary>
    ''' Asks usp_MaxArtikelnummerWithFormat for the highest article number that fits strFormat. A
    ''' NULL output becomes "" without any message, while an error shows a message and also returns
    ''' "".
    ''' </summary>
    Public Function fctMaxArtikelNummerWithFormat(ByVal strFormat As String) As String

        Dim ArtikelNummer As String = ""

        Try
            ' Datenbankverbindung öffnen
            Using connection As New SqlClient.SqlConnection
                connection.ConnectionString = modDB.strConnectionString

                ' SQL Kommando ausfüllen
                Using command As New SqlClient.SqlCommand
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                       "usp_MaxArtikelnummerWithFormat"

                    With command.Parameters
                        ' The format is sent as VarChar(200); longer text is cut to 200
                        ' characters.
                        .Add("@Format", SqlDbType.VarChar, 200).Value = strFormat
                        .Add("@ArtikelNummer", SqlDbType.VarChar, 30).Direction = ParameterDirection.Output
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteScalar()

                    connection.Close()

                    ' The If operator evaluates only the branch it picks, and the IsDBNull test
                    ' stops a NULL from reaching the String conversion. This is why an empty
                    ' result here brings no message, unlike fctLastArtikelNummer.
                    ArtikelNummer = If(IsDBNull(command.Parameters("@ArtikelNummer").Value), "", command.Parameters("@ArtikelNummer").Value)

                End Using
            End Using

            ' Return Wert
            Return ArtikelNummer

        Catch etp As Exception
            Dim Fehlertext As String
            Dim Titel As String
            Titel = "Datenbankverbindung"
            Fehlertext = "Funktion    : fctMaxtArtikelNummerWithFormat" & vbNewLine & _
                         "Fehlernummer: " & Err.Number & vbNewLine & _
                         "Fehlertext  : " & Err.Description
            MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)

            Return ArtikelNummer

        End Try

    End Function


    ''' <summary>
    ''' Same as fctMaxArtikelNummerWithFormat, but for address numbers through
    ''' usp_MaxAdressennummerWithFormat.
    ''' </summary>
    Public Function fctMaxAdressenNummerWithFormat(ByVal strFormat As String) As String

        Dim AdressenNummer As String = ""

        Try
            ' Datenbankverbindung öffnen
            Using connection As New SqlClient.SqlConnection
                connection.ConnectionString = modDB.strConnectionString

                ' SQL Kommando ausfüllen
                Using command As New SqlClient.SqlCommand
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                       "usp_MaxAdressennummerWithFormat"

                    With command.Parameters
                        .Add("@Format", SqlDbType.VarChar, 200).Value = strFormat
                        .Add("@AdressenNummer", SqlDbType.VarChar, 30).Direction = ParameterDirection.Output
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteScalar()

                    connection.Close()

                    ' NULL becomes "" directly; only real exceptions lead to the message below.
                    AdressenNummer = If(IsDBNull(command.Parameters("@AdressenNummer").Value), "", command.Parameters("@AdressenNummer").Value)

                End Using
            End Using

            ' Return Wert
            Return AdressenNummer

        Catch etp As Exception
            Dim Fehlertext As String
            Dim Titel As String
            Titel = "Datenbankverbindung"
            Fehlertext = "Funktion    : fctMaxAdressenNummerWithFormat" & vbNewLine & _
                         "Fehlernummer: " & Err.Number & vbNewLine & _
                         "Fehlertext  : " & Err.Description
            MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)

            Return AdressenNummer

        End Try

    End Function


    ''' <summary>
    ''' Same as the article and address variants, for supplier numbers through
    ''' usp_MaxLieferantennummerWithFormat.
    ''' </summary>
    Public Function fctMaxLieferantenNummerWithFormat(ByVal strFormat As String) As String

        Dim LieferantenNummer As String = ""

        Try
            ' Datenbankverbindung öffnen
            Using connection As New SqlClient.SqlConnection
                connection.ConnectionString = modDB.strConnectionString

                ' SQL Kommando ausfüllen
                Using command As New SqlClient.SqlCommand
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                       "usp_MaxLieferantennummerWithFormat"

                    With command.Parameters
                        .Add("@Format", SqlDbType.VarChar, 200).Value = strFormat
                        .Add("@LieferantenNummer", SqlDbType.VarChar, 30).Direction = ParameterDirection.Output
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteScalar()

                    connection.Close()

                    ' The IsDBNull test makes "no matching number" a quiet "".
                    LieferantenNummer = If(IsDBNull(command.Parameters("@LieferantenNummer").Value), "", command.Parameters("@LieferantenNummer").Value)

                End Using
            End Using

            ' Return Wert
            Return LieferantenNummer

        Catch etp As Exception
            Dim Fehlertext As String
            Dim Titel As String
            Titel = "Datenbankverbindung"
            Fehlertext = "Funktion    : fctMaxLieferantenNummerWithFormat" & vbNewLine & _
                         "Fehlernummer: " & Err.Number & vbNewLine & _
                         "Fehlertext  : " & Err.Description
            MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)

            Return LieferantenNummer

        End Try

    End Function


    ''' <summary>
    ''' Same as the other WithFormat functions, but also narrows the search by the booking type
    ''' ident intBAI.
    ''' </summary>
    Public Function fctMaxBuchungsNummerWithFormat(ByVal strFormat As String, ByVal intBAI As Integer) As String

        Dim BuchungsNummer As String = ""

        Try
            ' Datenbankverbindung öffnen
            Using connection As New SqlClient.SqlConnection
                connection.ConnectionString = modDB.strConnectionString

                ' SQL Kommando ausfüllen
                Using command As New SqlClient.SqlCommand
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                       "usp_MaxBuchungsnummerWithFormat"

                    With command.Parameters
                        .Add("@Format", SqlDbType.VarChar, 200).Value = strFormat
                        ' TinyInt holds 0 to 255. An intBAI outside that range fails when the call
                        ' runs, so the function shows a message and returns "".
                        .Add("@BuchungsartIdent", SqlDbType.TinyInt).Value = intBAI
                        .Add("@BuchungsNummer", SqlDbType.VarChar, 30).Direction = ParameterDirection.Output
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteScalar()

                    connection.Close()

                    ' A NULL output gives "" without a message.
                    BuchungsNummer = If(IsDBNull(command.Parameters("@BuchungsNummer").Value), "", command.Parameters("@BuchungsNummer").Value)

                End Using
            End Using

            ' Return Wert
            Return BuchungsNummer

        Catch etp As Exception
            Dim Fehlertext As String
            Dim Titel As String
            Titel = "Datenbankverbindung"
            Fehlertext = "Funktion    : fctMaxBuchungsNummerWithFormat" & vbNewLine & _
                         "Fehlernummer: " & Err.Number & vbNewLine & _
                         "Fehlertext  : " & Err.Description
            MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)

            Return BuchungsNummer

        End Try

    End Function

    ''' <summary>
    ''' Reads a supplier number from usp_LastLieferantennummer through its single output parameter.
    ''' </summary>
    Public Function fctLastLieferantenNummer() As String

        Dim LieferantenNummer As String = ""

        Try
            ' Datenbankverbindung öffnen
            Using connection As New SqlClient.SqlConnection
                connection.ConnectionString = modDB.strConnectionString

                ' SQL Kommando ausfüllen
                Using command As New SqlClient.SqlCommand
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                       "usp_LastLieferantennummer"

                    With command.Parameters
                        .Add("@LieferantenNummer", SqlDbType.VarChar, 30).Direction = ParameterDirection.Output
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteScalar()

                    connection.Close()

                    ' Converting a NULL output throws, so the caller gets "" after a message.
                    LieferantenNummer = command.Parameters("@LieferantenNummer").Value

                End Using
            End Using

            ' Return Wert
            Return LieferantenNummer

        Catch etp As Exception
            Dim Fehlertext As String
            Dim Titel As String
            Titel = "Datenbankverbindung"
            Fehlertext = "Funktion    : fctLastLieferantenNummer" & vbNewLine & _
                         "Fehlernummer: " & Err.Number & vbNewLine & _
                         "Fehlertext  : " & Err.Description
            MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)

            Return LieferantenNummer

        End Try

    End Function

    ''' <summary>
    ''' Returns a booking number for one booking type from usp_LastBuchungsnummer, or "" after an
    ''' error.
    ''' </summary>
    Public Function fctLastBuchungsNummer(ByVal intBuchungsartIdent As Integer) As String

        Dim BuchungsNummer As String = ""

        Try
            ' Datenbankverbindung öffnen
            Using connection As New SqlClient.SqlConnection
                connection.ConnectionString = modDB.strConnectionString

                ' SQL Kommando ausfüllen
                Using command As New SqlClient.SqlCommand
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                       "usp_LastBuchungsnummer"

                    With command.Parameters
                        ' Sent as Int here, while fctMaxBuchungsNummerWithFormat sends the same
                        ' parameter name as TinyInt.
                        .Add("@BuchungsartIdent", SqlDbType.Int).Value = intBuchungsartIdent
                        .Add("@BuchungsNummer", SqlDbType.VarChar, 30).Direction = ParameterDirection.Output
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteScalar()

                    connection.Close()

                    ' A NULL output throws on conversion and ends in the message and "".
                    BuchungsNummer = command.Parameters("@BuchungsNummer").Value

                End Using
            End Using

            ' Return Wert
            Return BuchungsNummer

        Catch etp As Exception
            Dim Fehlertext As String
            Dim Titel As String
            Titel = "Datenbankverbindung"
            Fehlertext = "Funktion    : fctLastBuchungsNummer" & vbNewLine & _
                         "Fehlernummer: " & Err.Number & vbNewLine & _
                         "Fehlertext  : " & Err.Description
            MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)

            Return BuchungsNummer

        End Try

    End Function


    ''' <summary>
    ''' Returns a running number from usp_LastAlternativAdressen_LfdNummer for the ident and group.
    ''' NULL gives 0, and an error gives 0 after a message. strGruppe defaults to "A" when the
    ''' caller omits it.
    ''' </summary>
    Public Function fctLastAlternativAdressen_LfdNummer(ByVal intIdent As Integer, Optional ByVal strGruppe As String = "A") As Integer

        Dim LfdNummer As Integer = 0

        ' Sets the implicit return value to 0. The explicit Returns below override it on every
        ' path.
        fctLastAlternativAdressen_LfdNummer = 0

        Try
            ' Datenbankverbindung öffnen
            Using connection As New SqlClient.SqlConnection
                connection.ConnectionString = modDB.strConnectionString

                ' SQL Kommando ausfüllen
                Using command As New SqlClient.SqlCommand
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                       "usp_LastAlternativAdressen_LfdNummer"

                    With command.Parameters
                        .Add("@Ident", SqlDbType.Int).Value = intIdent
                        ' With Char and size 1, only the first character is sent, so "SA" would
                        ' arrive as "S".
                        .Add("@Gruppe", SqlDbType.Char, 1).Value = strGruppe
                        ' SmallInt output, range -32768 to 32767, which arrives as Int16 and
                        ' widens to Integer.
                        .Add("@LfdNummer", SqlDbType.SmallInt).Direction = ParameterDirection.Output
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteScalar()

                    connection.Close()

                    ' IIf evaluates both branches before it chooses. Reading .Value twice has no
                    ' side effect, and a NULL becomes 0.
                    LfdNummer = IIf(IsDBNull(command.Parameters("@LfdNummer").Value), 0, command.Parameters("@LfdNummer").Value)

                End Using
            End Using

            ' Return Wert
            Return LfdNummer

        Catch etp As Exception
            Dim Fehlertext As String
            Dim Titel As String
            Titel = "Datenbankverbindung"
            Fehlertext = "Funktion    : fctLastAlternativAdressen_LfdNummer" & vbNewLine & _
                         "Fehlernummer: " & Err.Number & vbNewLine & _
                         "Fehlertext  : " & Err.Description
            MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Reached after the Catch, and LfdNummer is still 0 then.
        Return LfdNummer

    End Function

    ''' <summary>
    ''' Returns a formatted address text for an address ident from usp_FormatAdresse. A NULL output
    ''' and an error both give "", and only the error shows a message.
    ''' </summary>
    Public Function fctFormatAdresse(ByVal intAdressenIdent As Integer) As String

        Dim FormatAdresse As String = ""

        Try
            ' Datenbankverbindung öffnen
            Using connection As New SqlClient.SqlConnection
                connection.ConnectionString = modDB.strConnectionString

                ' SQL Kommando ausfüllen
                Using command As New SqlClient.SqlCommand
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                       "usp_FormatAdresse"

                    With command.Parameters
                        .Add("@AdressenIdent", SqlDbType.Int).Value = intAdressenIdent
                        ' Output parameters of variable length need a size; 500 characters are
                        ' reserved here for the formatted text.
                        .Add("@FormatAdresse", SqlDbType.VarChar, 500).Direction = ParameterDirection.Output
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteScalar()

                    connection.Close()

                    ' IIf turns a NULL into "", so an unknown ident gives "" without a message.
                    FormatAdresse = IIf(IsDBNull(command.Parameters("@FormatAdresse").Value), "", command.Parameters("@FormatAdresse").Value)

                End Using
            End Using

            ' Return Wert
            Return FormatAdresse

        Catch etp As Exception
            Dim Fehlertext As String
            Dim Titel As String
            Titel = "Datenbankverbindung"
            Fehlertext = "Funktion    : fctFormatAdresse" & vbNewLine & _
                         "Fehlernummer: " & Err.Number & vbNewLine & _
                         "Fehlertext  : " & Err.Description
            MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' After an error the Catch falls through to here and returns the initial "".
        Return FormatAdresse

    End Function

    ''' <summary>
    ''' Returns a formatted text for an alternative address ident from usp_FormatAA, or "".
    ''' </summary>
    Public Function fctFormatAA(ByVal intAAIdent As Integer) As String

        Dim FormatAA As String = ""

        Try
            ' Datenbankverbindung öffnen
            Using connection As New SqlClient.SqlConnection
                connection.ConnectionString = modDB.strConnectionString

                ' SQL Kommando ausfüllen
                Using command As New SqlClient.SqlCommand
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                       "usp_FormatAA"

                    With command.Parameters
                        .Add("@AAIdent", SqlDbType.Int).Value = intAAIdent
                        .Add("@FormatAA", SqlDbType.VarChar, 500).Direction = ParameterDirection.Output
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteScalar()

                    connection.Close()

                    ' NULL becomes "" quietly, as in fctFormatAdresse.
                    FormatAA = IIf(IsDBNull(command.Parameters("@FormatAA").Value), "", command.Parameters("@FormatAA").Value)

                End Using
            End Using

            ' Return Wert
            Return FormatAA

        Catch etp As Exception
            Dim Fehlertext As String
            Dim Titel As String
            Titel = "Datenbankverbindung"
            Fehlertext = "Funktion    : fctFormatAA" & vbNewLine & _
                         "Fehlernummer: " & Err.Number & vbNewLine & _
                         "Fehlertext  : " & Err.Description
            MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Also the exit for the error path, with FormatAA still "".
        Return FormatAA

    End Function

    ''' <summary>
    ''' Returns a formatted text from usp_FormatAP. bolAdressForm is passed as a flag that selects
    ''' between the procedure's forms.
    ''' </summary>
    Public Function fctFormatAP(ByVal intAPIdent As Integer, ByVal bolAdressForm As Boolean) As String

        Dim FormatAP As String = ""

        Try
            ' Datenbankverbindung öffnen
            Using connection As New SqlClient.SqlConnection
                connection.ConnectionString = modDB.strConnectionString

                ' SQL Kommando ausfüllen
                Using command As New SqlClient.SqlCommand
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                       "usp_FormatAP"

                    With command.Parameters
                        ' The ident given as intAPIdent is sent under the parameter name
                        ' @AdressenIdent.
                        .Add("@AdressenIdent", SqlDbType.Int).Value = intAPIdent
                        ' Bit parameter: True is sent as 1 and False as 0.
                        .Add("@AdressForm", SqlDbType.Bit).Value = bolAdressForm
                        .Add("@FormatAP", SqlDbType.VarChar, 200).Direction = ParameterDirection.Output
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteScalar()

                    connection.Close()

                    ' A NULL output gives "" without a message.
                    FormatAP = IIf(IsDBNull(command.Parameters("@FormatAP").Value), "", command.Parameters("@FormatAP").Value)

                End Using
            End Using

            ' Return Wert
            Return FormatAP

        Catch etp As Exception
            Dim Fehlertext As String
            Dim Titel As String
            Titel = "Datenbankverbindung"
            Fehlertext = "Funktion    : fctFormatAP" & vbNewLine & _
                         "Fehlernummer: " & Err.Number & vbNewLine & _
                         "Fehlertext  : " & Err.Description
            MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return FormatAP

    End Function

    ''' <summary>
    ''' No return type is declared, so the function returns Object. On success that is a String
    ''' array with three slots: 0 the formatted text, 1 the description, 2 the leader.
    ''' </summary>
    Public Function fctFormatAAMitZusatz(ByVal intAAIdent As Integer, ByVal bolAdressForm As Boolean)

        Dim FormatAA = ""
        Dim strFinal(2) As String

        ' Assigning to the function name sets the value returned when the Catch falls off the end.
        ' After an error the caller therefore gets the String "" instead of an array and has to
        ' check the type before indexing.
        fctFormatAAMitZusatz = ""

        strFinal(0) = ""
        strFinal(1) = ""
        ' These start values are replaced on success, and on an error the array itself is not
        ' returned.
        strFinal(2) = ""

        Try
            ' Datenbankverbindung öffnen
            Using connection As New SqlClient.SqlConnection
                connection.ConnectionString = modDB.strConnectionString

                ' SQL Kommando ausfüllen
                Using command As New SqlClient.SqlCommand
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                       "usp_FormatAAMitZusatz"

                    With command.Parameters
                        .Add("@AAIdent", SqlDbType.Int).Value = intAAIdent
                        .Add("@AdressForm", SqlDbType.Bit).Value = bolAdressForm
                        .Add("@FormatAA", SqlDbType.VarChar, 500).Direction = ParameterDirection.Output
                        ' Size -1 declares NVarChar(max), so the description output has no length
                        ' limit.
                        .Add("@PrjBeschreibung", SqlDbType.NVarChar, -1).Direction = ParameterDirection.Output
                        .Add("@PrjLeiter", SqlDbType.VarChar, 200).Direction = ParameterDirection.Output
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteScalar()

                    connection.Close()

                    ' Each NULL output becomes "", so slots are never Nothing or DBNull on
                    ' success.
                    strFinal(0) = IIf(IsDBNull(command.Parameters("@FormatAA").Value), "", command.Parameters("@FormatAA").Value)
                    strFinal(1) = IIf(IsDBNull(command.Parameters("@PrjBeschreibung").Value), "", command.Parameters("@PrjBeschreibung").Value)
                    strFinal(2) = IIf(IsDBNull(command.Parameters("@PrjLeiter").Value), "", command.Parameters("@PrjLeiter").Value)

                End Using
            End Using

            ' Return Wert
            Return strFinal

        Catch etp As Exception
            Dim Fehlertext As String
            Dim Titel As String
            Titel = "Datenbankverbindung"
            Fehlertext = "Funktion    : fctFormatAAMitZusatz" & vbNewLine & _
                         "Fehlernummer: " & Err.Number & vbNewLine & _
                         "Fehlertext  : " & Err.Description
            MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function

    ' ####################################################################################

    Public Function fctDBMeAlle(ByVal intArtikelIdent As Integer)

        ' [dbo].[usp_MeAlle]
        '(
        '@ArtikelIdent int = null,
        '@VKMe smallint = null output,
        '@EKMe smallint = null output,
        '@BasisMe smallint = null output,
        '@LagerMe smallint = null output

        Dim lngUserName As String = ""
        Dim lngUserIdent As Short
        Dim lngGeschlecht As Boolean
        Dim shortIdent As Short

        ' Four Short slots in the order of the output parameters: 0 VKMe, 1 EKMe, 2 BasisMe, 3
        ' LagerMe.
        Dim fctAllMe(3) As Short

        ' The function returns Object. This "" is what the caller receives when the Catch ends the
        ' function; on success it gets the Short array.
        fctDBMeAlle = ""

        ' Typenwerte übergeben
        fctAllMe(0) = 0
        fctAllMe(1) = 0
        fctAllMe(2) = 0
        fctAllMe(3) = 0

        Try
            ' Datenbankverbindung öffnen
            Using connection As New SqlClient.SqlConnection
                connection.ConnectionString = modDB.strConnectionString

                ' SQL Kommando ausfüllen
                Using command As New SqlClient.SqlCommand
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                       "usp_MeAlle"

                    With command.Parameters
                        ' Each unit is read from a SmallInt output, which fits the Short slots
                        ' without loss.
                        .Add("@ArtikelIdent", SqlDbType.Int).Value = intArtikelIdent
                        .Add("@VKMe", SqlDbType.SmallInt).Direction = ParameterDirection.Output
                        .Add("@EKMe", SqlDbType.SmallInt).Direction = ParameterDirection.Output
                        .Add("@BasisMe", SqlDbType.SmallInt).Direction = ParameterDirection.Output
                        .Add("@LagerMe", SqlDbType.SmallInt).Direction = ParameterDirection.Output
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteScalar()

                    connection.Close()

                    ' NULL units become 0 in each slot.
                    fctAllMe(0) = IIf(IsDBNull(command.Parameters("@VKMe").Value), 0, command.Parameters("@VKMe").Value)
                    fctAllMe(1) = IIf(IsDBNull(command.Parameters("@EKMe").Value), 0, command.Parameters("@EKMe").Value)
                    fctAllMe(2) = IIf(IsDBNull(command.Parameters("@BasisMe").Value), 0, command.Parameters("@BasisMe").Value)
                    fctAllMe(3) = IIf(IsDBNull(command.Parameters("@LagerMe").Value), 0, command.Parameters("@LagerMe").Value)

                End Using
            End Using

            ' Return Wert
            Return fctAllMe

        Catch etp As Exception
            Dim Fehlertext As String
            Dim Titel As String
            Titel = "Datenbankverbindung"
            Fehlertext = "Funktion    : fctAlleAktiveMe" & vbNewLine & _
                         "Fehlernummer: " & Err.Number & vbNewLine & _
                         "Fehlertext  : " & Err.Description
            MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally

        End Try

    End Function

    ''' <summary>
    ''' Returns the one unit ident that usp_UDF_MeDirekt gives for the unit kind strMe. A NULL
    ''' result or any error gives 0, the latter after a message.
    ''' </summary>
    Public Function fctDBMeDirekt(ByVal intArtikelIdent As Integer, ByVal strMe As String) As Short

        Dim lngUserName As String = ""
        Dim lngUserIdent As Short
        Dim lngGeschlecht As Boolean
        Dim shortIdent As Short

        Try
            ' Datenbankverbindung öffnen
            Using connection As New SqlClient.SqlConnection
                connection.ConnectionString = modDB.strConnectionString

                ' SQL Kommando ausfüllen
                Using command As New SqlClient.SqlCommand
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                       "usp_UDF_MeDirekt"

                    With command.Parameters
                        .Add("@ArtikelIdent", SqlDbType.Int).Value = intArtikelIdent
                        ' VarChar(5): a longer unit kind is cut to its first five characters.
                        .Add("@MeTyp", SqlDbType.VarChar, 5).Value = strMe
                        .Add("@MeIdent", SqlDbType.SmallInt).Direction = ParameterDirection.Output
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteScalar()

                    connection.Close()

                    ' Converting DBNull to Short throws. That exception lands in the Catch, and
                    ' the function then yields the default 0.
                    shortIdent = command.Parameters("@MeIdent").Value

                End Using
            End Using

            ' Return Wert
            Return shortIdent

        Catch etp As Exception
            Dim Fehlertext As String
            Dim Titel As String
            Titel = "Datenbankverbindung"
            Fehlertext = "Funktion    : fctDBMeDirekt" & vbNewLine & _
                         "Fehlernummer: " & Err.Number & vbNewLine & _
                         "Fehlertext  : " & Err.Description
            MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally

        End Try

    End Function


    ''' <summary>
    ''' Returns a price text for an article from usp_UDF_FormatPreiseDC, or "" when the output is
    ''' NULL or an error occurred.
    ''' </summary>
    Public Function fctDBFormatPreiseDC(ByVal intArtikelIdent As Integer) As String

        ' [dbo].[usp_UDF_FormatPreiseDC]
        '	@ArtikelIdent int,
        '	@PreisText varchar(max) output

        Dim PreisText As String = ""
        Dim strPreisText As String = ""

        ' The value that remains when the Catch below ends the function, so errors give "".
        fctDBFormatPreiseDC = ""

        Try
            ' Datenbankverbindung öffnen
            Using connection As New SqlClient.SqlConnection
                connection.ConnectionString = modDB.strConnectionString

                ' SQL Kommando ausfüllen
                Using command As New SqlClient.SqlCommand
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                       "usp_UDF_FormatPreiseDC"

                    With command.Parameters
                        .Add("@ArtikelIdent", SqlDbType.Int).Value = intArtikelIdent
                        ' Size -1 declares VarChar(max), matching the procedure's varchar(max)
                        ' output.
                        .Add("@PreisText", SqlDbType.VarChar, -1).Direction = ParameterDirection.Output
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteScalar()

                    connection.Close()

                    ' A NULL text becomes "".
                    strPreisText = IIf(IsDBNull(command.Parameters("@PreisText").Value), "", command.Parameters("@PreisText").Value)

                End Using
            End Using

            ' Return Wert
            Return strPreisText

        Catch etp As Exception
            Dim Fehlertext As String
            Dim Titel As String
            Titel = "Datenbankverbindung"
            Fehlertext = "Funktion    : fctDBFormatPreisDC" & vbNewLine & _
                         "Fehlernummer: " & Err.Number & vbNewLine & _
                         "Fehlertext  : " & Err.Description
            MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function

    Public Function fctDBFormatSMLDC(ByVal intArtikelIdent As Integer, ByVal intFENBETOIdent As Integer) As String

        ' [dbo].[usp_UDF_FormatSMLDC]
        '	@ArtikelIdent int,
        '	@FENBETOIdent int,
        '	@Merkmaltext varchar(max) output

        Dim strVerkaufspreise As String = ""
        Dim MerkmalText As String = ""

        ' Return value used on the error path, since the Catch ends without a Return.
        fctDBFormatSMLDC = ""

        Try
            ' Datenbankverbindung öffnen
            Using connection As New SqlClient.SqlConnection
                connection.ConnectionString = modDB.strConnectionString

                ' SQL Kommando ausfüllen
                Using command As New SqlClient.SqlCommand
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                       "usp_UDF_FormatSMLDC"

                    With command.Parameters
                        .Add("@ArtikelIdent", SqlDbType.Int).Value = intArtikelIdent
                        ' SmallInt takes -32768 to 32767. A larger intFENBETOIdent fails on execution
                        ' and gives "".
                        .Add("@FENBETOIdent", SqlDbType.SmallInt).Value = intFENBETOIdent
                        .Add("@MerkmalText", SqlDbType.VarChar, -1).Direction = ParameterDirection.Output
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteScalar()

                    connection.Close()

                    ' A NULL characteristic text becomes "" without a message.
                    MerkmalText = IIf(IsDBNull(command.Parameters("@MerkmalText").Value), "", command.Parameters("@MerkmalText").Value)

                End Using
            End Using

            ' Return Wert
            Return MerkmalText

        Catch etp As Exception
            Dim Fehlertext As String
            Dim Titel As String
            Titel = "Datenbankverbindung"
            Fehlertext = "Funktion    : fctDBFormatSMLDC" & vbNewLine & _
                         "Fehlernummer: " & Err.Number & vbNewLine & _
                         "Fehlertext  : " & Err.Description
            MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function

    ''' <summary>
    ''' Returns an Object array with six slots from usp_SelectBuchDetails_InfoBasis_Artikel: 0 the
    ''' original InfoBasis flag, 1 Bezeichnung1, 2 Bezeichnung2, 3 Serie, 4 Beschreibung, 5 Drucken.
    ''' After an error it returns "" instead of the array.
    ''' </summary>
    Public Function fctBuchDetails_InfoBasis_Artikel(ByVal ArtikelIdent As Integer, ByVal InfoBasis As Boolean, ByVal DelFlag As Boolean)

        '[dbo].[usp_SelectBuchDetails_InfoBasis_Artikel]
        '(
        '@ArtikelIdent int,
        '@InfoBasis  bit,
        '@DelFlag bit,
        '@InfoBasis_Original bit output,
        '@Bezeichnung1 varchar(70) output,
        '@Bezeichnung2 varchar(70) output,
        '@Serie varchar(50) output,
        '@Beschreibung varchar(max) output,
        '@Drucken bit output


        Dim strUDF As String = ""
        Dim obArtikelInfo(5)

        fctBuchDetails_InfoBasis_Artikel = ""

        ' On success all six slots are overwritten. On error the function returns "", so callers
        ' never see these start values.
        obArtikelInfo(0) = 0
        obArtikelInfo(1) = " "
        obArtikelInfo(2) = " "
        obArtikelInfo(3) = " "
        obArtikelInfo(4) = " "
        obArtikelInfo(5) = 0

        Try
            ' Datenbankverbindung öffnen
            Using connection As New SqlClient.SqlConnection
                connection.ConnectionString = modDB.strConnectionString

                ' SQL Kommando ausfüllen
                Using command As New SqlClient.SqlCommand
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                        "usp_SelectBuchDetails_InfoBasis_Artikel"

                    With command.Parameters
                        .Add("@ArtikelIdent", SqlDbType.Int).Value = ArtikelIdent
                        .Add("@InfoBasis", SqlDbType.Bit).Value = InfoBasis
                        .Add("@DelFlag", SqlDbType.Bit).Value = DelFlag
                        ' The Bit outputs arrive as Boolean values when set, and as DBNull when
                        ' the procedure leaves them NULL.
                        .Add("@InfoBasis_Original", SqlDbType.Bit).Direction = ParameterDirection.Output
                        .Add("@Bezeichnung1", SqlDbType.VarChar, 70).Direction = ParameterDirection.Output
                        .Add("@Bezeichnung2", SqlDbType.VarChar, 70).Direction = ParameterDirection.Output
                        .Add("@Serie", SqlDbType.VarChar, 50).Direction = ParameterDirection.Output
                        ' VarChar(max) for the description, with no size limit.
                        .Add("@Beschreibung", SqlDbType.VarChar, -1).Direction = ParameterDirection.Output
                        .Add("@Drucken", SqlDbType.Bit).Direction = ParameterDirection.Output
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteScalar()

                    connection.Close()

                    ' A NULL original flag becomes the Integer 1, while a set flag stays a
                    ' Boolean. Slot 0 can therefore hold either type, and callers convert it
                    ' before comparing.
                    obArtikelInfo(0) = IIf(IsDBNull(command.Parameters("@InfoBasis_Original").Value), 1, command.Parameters("@InfoBasis_Original").Value)
                    ' Missing texts become a single space, not an empty string, so a test for
                    ' Length = 0 or = "" treats them as filled.
                    obArtikelInfo(1) = IIf(IsDBNull(command.Parameters("@Bezeichnung1").Value), " ", command.Parameters("@Bezeichnung1").Value)
                    obArtikelInfo(2) = IIf(IsDBNull(command.Parameters("@Bezeichnung2").Value), " ", command.Parameters("@Bezeichnung2").Value)
                    obArtikelInfo(3) = IIf(IsDBNull(command.Parameters("@Serie").Value), " ", command.Parameters("@Serie").Value)
                    obArtikelInfo(4) = IIf(IsDBNull(command.Parameters("@Beschreibung").Value), " ", command.Parameters("@Beschreibung").Value)
                    ' A NULL print flag becomes 0, the opposite default of slot 0.
                    obArtikelInfo(5) = IIf(IsDBNull(command.Parameters("@Drucken").Value), 0, command.Parameters("@Drucken").Value)

                End Using
            End Using

            ' Return Wert
            Return obArtikelInfo

        Catch etp As Exception
            Dim Fehlertext As String
            Dim Titel As String
            Titel = "Datenbankverbindung"
            Fehlertext = "Funktion    : fctBuchDetails_InfoBasis_Artikel" & vbNewLine & _
                         "Fehlernummer: " & Err.Number & vbNewLine & _
                         "Fehlertext  : " & Err.Description
            MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function

    ''' <summary>
    ''' Computes a selling price through usp_CompVKPreisErmittlung and returns a six-slot Object
    ''' array: 0 standard price, 1 price, 2 total, 3 group, 4 method, 5 error text. After an error
    ''' it returns "" instead.
    ''' </summary>
    Public Function fctVKPreisErmittlung(ByVal ArtikelIdent As Integer, ByVal AdressenIdent As Integer, ByVal QualID1 As String, ByVal QualID2 As String, ByVal Menge As Single, ByVal MEIdent As Byte, _
                                        ByVal QualID1_Aktiv As Boolean, ByVal QualID2_Aktiv As Boolean)

        Dim strVKGruppe As String = ""
        Dim strVKVerfahren As String = ""
        Dim strVKError As String = " "
        Dim obVKPreis(5)

        ' The result used when the Catch ends the function, so callers have to check whether they
        ' got an array.
        fctVKPreisErmittlung = ""

        obVKPreis(0) = 0.0
        obVKPreis(1) = 0.0
        obVKPreis(2) = 0.0
        obVKPreis(3) = " "
        obVKPreis(4) = " "
        obVKPreis(5) = " "

        Try
            ' Datenbankverbindung öffnen
            Using connection As New SqlClient.SqlConnection
                connection.ConnectionString = modDB.strConnectionString

                ' SQL Kommando ausfüllen
                Using command As New SqlClient.SqlCommand
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                       "usp_CompVKPreisErmittlung"

                    With command.Parameters
                        .Add("@ArtikelIdent", SqlDbType.Int).Value = ArtikelIdent
                        .Add("@AdressenIdent", SqlDbType.Int).Value = AdressenIdent
                        .Add("@QualID1", SqlDbType.VarChar, 10).Value = QualID1
                        .Add("@QualID2", SqlDbType.VarChar, 10).Value = QualID2
                        .Add("@Menge", SqlDbType.Decimal, 9).Value = Menge
                        ' TinyInt accepts 0 to 255, which is the full range of the Byte argument.
                        .Add("@MEIdent", SqlDbType.TinyInt).Value = MEIdent
                        .Add("@QualID1_Aktiv", SqlDbType.Bit).Value = QualID1_Aktiv
                        .Add("@QualID2_Aktiv", SqlDbType.Bit).Value = QualID2_Aktiv
                        ' SmallMoney holds -214,748.3648 to 214,748.3647 with four decimals. The
                        ' total uses Money for its larger range.
                        .Add("@VKPreisStd", SqlDbType.SmallMoney).Direction = ParameterDirection.Output
                        .Add("@VKPreis", SqlDbType.SmallMoney).Direction = ParameterDirection.Output
                        .Add("@VKPreisGesamt", SqlDbType.Money).Direction = ParameterDirection.Output
                        ' Char outputs have a fixed length, so a shorter group code comes back
                        ' padded with spaces, for example "A" as "A" plus two spaces. The same
                        ' applies to the four-character method.
                        .Add("@VKGruppe", SqlDbType.Char, 3).Direction = ParameterDirection.Output
                        .Add("@VKVerfahren", SqlDbType.Char, 4).Direction = ParameterDirection.Output
                        .Add("@VKError", SqlDbType.VarChar, 100).Direction = ParameterDirection.Output
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteScalar()

                    connection.Close()

                    ' The three amounts default to the Integer 0 when NULL; otherwise they arrive
                    ' as Decimal.
                    obVKPreis(0) = IIf(IsDBNull(command.Parameters("@VKPreisStd").Value), 0, command.Parameters("@VKPreisStd").Value)
                    obVKPreis(1) = IIf(IsDBNull(command.Parameters("@VKPreis").Value), 0, command.Parameters("@VKPreis").Value)
                    obVKPreis(2) = IIf(IsDBNull(command.Parameters("@VKPreisGesamt").Value), 0, command.Parameters("@VKPreisGesamt").Value)
                    obVKPreis(3) = IIf(IsDBNull(command.Parameters("@VKGruppe").Value), " ", command.Parameters("@VKGruppe").Value)
                    obVKPreis(4) = IIf(IsDBNull(command.Parameters("@VKVerfahren").Value), " ", command.Parameters("@VKVerfahren").Value)
                    ' A NULL error text becomes a single space, so "no error" appears as " " in
                    ' slot 5.
                    obVKPreis(5) = IIf(IsDBNull(command.Parameters("@VKError").Value), " ", command.Parameters("@VKError").Value)

                End Using
            End Using

            ' Return Wert
            Return obVKPreis

        Catch etp As Exception
            Dim Fehlertext As String
            Dim Titel As String
            Titel = "Datenbankverbindung"
            Fehlertext = "Funktion    : fctVKPreisErmittlung" & vbNewLine & _
                         "Fehlernummer: " & Err.Number & vbNewLine & _
                         "Fehlertext  : " & Err.Description
            MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function

    ''' <summary>
    ''' Computes a preview price and total through usp_CompRabattArtikel from an explicit price and
    ''' rebate settings. It returns an Object array with 0 price, 1 total and 2 method, or "" after
    ''' an error.
    ''' </summary>
    Public Function fctVKPreisVorschau(ByVal ArtikelIdent As Integer, ByVal QualID1 As String, ByVal Menge As Decimal, ByVal MEIdent As Byte, ByVal Preis As Decimal, _
                                       ByVal QualID1_Aktiv As Boolean, ByVal ArtikelrabattBasis As SByte, ByVal ArtikelrabattArt As SByte, ByVal ArtikelrabattVerfahren As SByte, ByVal AnzDezPreisNetto As Byte)
        '@ArtikelIdent int,
        '@QualID1 VARCHAR(10),
        '@MEIdent smallint,
        '@Preis smallmoney,
        '@Menge decimal(9,2),
        '@ArtikelrabattBasis TinyINT,
        '@ArtikelrabattVerfahren TinyINT,
        '@ArtikelrabattArt TinyINT,
        '@QualID1_Aktiv BIT,
        '@AnzDezPreisNetto TINYINT,

        '@VKPreis MONEY output,
        '@VKPreisGesamt MONEY output,
        '@VKVerfahren CHAR(4) output)'

        Dim strVerkaufspreise As String = ""
        Dim MerkmalText As String = ""
        Dim strVKVerfahren As String = " "
        ' Declared with four slots, but only slots 0 to 2 are filled, so slot 3 is Nothing in
        ' every result.
        Dim obVKPreis(3)

        fctVKPreisVorschau = ""

        obVKPreis(0) = 0.0
        obVKPreis(1) = 0.0
        obVKPreis(2) = " "

        Try
            ' Datenbankverbindung öffnen
            Using connection As New SqlClient.SqlConnection
                connection.ConnectionString = modDB.strConnectionString

                ' SQL Kommando ausfüllen
                Using command As New SqlClient.SqlCommand
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                       "usp_CompRabattArtikel"

                    With command.Parameters
                        .Add("@ArtikelIdent", SqlDbType.Int).Value = ArtikelIdent
                        .Add("@QualID1", SqlDbType.VarChar, 10).Value = QualID1
                        ' MEIdent is a Byte but is sent as SmallInt here, whereas
                        ' fctVKPreisErmittlung sends it as TinyInt. Both types hold every Byte
                        ' value.
                        .Add("@MEIdent", SqlDbType.SmallInt).Value = MEIdent
                        .Add("@Preis", SqlDbType.SmallMoney).Value = Preis
                        .Add("@Menge", SqlDbType.Decimal, 9).Value = Menge
                        ' The rebate arguments are SByte (-128 to 127) and are sent as TinyInt (0
                        ' to 255). A negative value cannot be represented, and the call then fails
                        ' into the Catch.
                        .Add("@ArtikelrabattBasis", SqlDbType.TinyInt).Value = ArtikelrabattBasis
                        .Add("@ArtikelrabattVerfahren", SqlDbType.TinyInt).Value = ArtikelrabattVerfahren
                        .Add("@ArtikelrabattArt", SqlDbType.TinyInt).Value = ArtikelrabattArt
                        .Add("@QualID1_Aktiv", SqlDbType.Bit).Value = QualID1_Aktiv
                        ' The number of decimals for the net price is taken from the argument
                        ' AnzDezPreisNetto.
                        .Add("@AnzDezPreisNetto", SqlDbType.TinyInt).Value = AnzDezPreisNetto
                        ' The outputs are matched by name, so the order of these Adds differs from
                        ' the procedure's list without effect.
                        .Add("@VKPreis", SqlDbType.Money).Direction = ParameterDirection.Output
                        .Add("@VKPreisGesamt", SqlDbType.Money).Direction = ParameterDirection.Output
                        .Add("@VKVerfahren", SqlDbType.Char, 4).Direction = ParameterDirection.Output
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteScalar()

                    connection.Close()

                    ' A NULL price or total becomes 0, and a NULL method becomes a single space.
                    obVKPreis(0) = IIf(IsDBNull(command.Parameters("@VKPreis").Value), 0, command.Parameters("@VKPreis").Value)
                    obVKPreis(1) = IIf(IsDBNull(command.Parameters("@VKPreisGesamt").Value), 0, command.Parameters("@VKPreisGesamt").Value)
                    obVKPreis(2) = IIf(IsDBNull(command.Parameters("@VKVerfahren").Value), " ", command.Parameters("@VKVerfahren").Value)

                End Using
            End Using

            ' Return Wert
            Return obVKPreis

        Catch etp As Exception
            Dim Fehlertext As String
            Dim Titel As String
            Titel = "Datenbankverbindung"
            Fehlertext = "Funktion    : fctVKPreisVorschau" & vbNewLine & _
                         "Fehlernummer: " & Err.Number & vbNewLine & _
                         "Fehlertext  : " & Err.Description
            MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function


    ''' <summary>
    ''' Reads customer address data for one booking into a 22-slot Object array. strGruppe "SA"
    ''' selects the main-address procedure, and any other value selects the alternative-address one.
    ''' After an error it returns "".
    ''' </summary>
    Public Function fctSelectBuchungen_KD_Adresse_AA(ByVal strGruppe As String, ByVal intIdent As Integer, ByVal bolDelFlag As Boolean)

        ' Slots follow the output parameters in order, from 0 AdressenIdent to 21
        ' BuchungsbasisIdent.
        Dim obInfo(21)

        fctSelectBuchungen_KD_Adresse_AA = ""

        Try
            ' Datenbankverbindung öffnen
            Using connection As New SqlClient.SqlConnection
                connection.ConnectionString = modDB.strConnectionString

                ' SQL Kommando ausfüllen
                Using command As New SqlClient.SqlCommand
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    ' Because of Option Compare Text, "sa" or "Sa" also pick the main-address
                    ' procedure. Every other group, including an empty string, goes to the
                    ' alternative one.
                    command.CommandText = IIf(strGruppe = "SA", "usp_SelectBuchungen_KD_Adresse", "usp_SelectBuchungen_KD_AlternativAdresse")

                    With command.Parameters
                        .Add("@Ident", SqlDbType.Int).Value = intIdent
                        .Add("@DelFlag", SqlDbType.Bit).Value = bolDelFlag
                        ' Both procedures are called with the same set of parameters, so each must
                        ' accept every name added here.
                        .Add("@AdressenIdent", SqlDbType.Int).Direction = ParameterDirection.Output
                        .Add("@AlternativadressenIdent", SqlDbType.Int).Direction = ParameterDirection.Output
                        .Add("@LfdNummer", SqlDbType.SmallInt).Direction = ParameterDirection.Output
                        .Add("@AdressenNummer", SqlDbType.VarChar, 30).Direction = ParameterDirection.Output
                        .Add("@AdressTyp", SqlDbType.Bit).Direction = ParameterDirection.Output
                        .Add("@Anrede", SqlDbType.VarChar, 40).Direction = ParameterDirection.Output
                        .Add("@Berufsbezeichnung", SqlDbType.VarChar, 30).Direction = ParameterDirection.Output
                        .Add("@Titel", SqlDbType.VarChar, 30).Direction = ParameterDirection.Output
                        .Add("@Adresse", SqlDbType.VarChar, 50).Direction = ParameterDirection.Output
                        .Add("@Adresse2", SqlDbType.VarChar, 50).Direction = ParameterDirection.Output
                        .Add("@Adressenzusatz", SqlDbType.VarChar, 50).Direction = ParameterDirection.Output
                        .Add("@Strasse", SqlDbType.VarChar, 50).Direction = ParameterDirection.Output
                        .Add("@Plz", SqlDbType.VarChar, 10).Direction = ParameterDirection.Output
                        .Add("@Ort", SqlDbType.VarChar, 40).Direction = ParameterDirection.Output
                        .Add("@PFPlz", SqlDbType.VarChar, 10).Direction = ParameterDirection.Output
                        .Add("@Postfach", SqlDbType.VarChar, 10).Direction = ParameterDirection.Output
                        .Add("@PFPrivileg", SqlDbType.Bit).Direction = ParameterDirection.Output
                        .Add("@Land", SqlDbType.VarChar, 30).Direction = ParameterDirection.Output
                        .Add("@SkontobasisIdent", SqlDbType.TinyInt).Direction = ParameterDirection.Output
                        .Add("@SkontoIdent", SqlDbType.TinyInt).Direction = ParameterDirection.Output
                        .Add("@UmsatzsteuerBefreit", SqlDbType.Bit).Direction = ParameterDirection.Output
                        .Add("@BuchungsbasisIdent", SqlDbType.TinyInt).Direction = ParameterDirection.Output

                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteScalar()

                    connection.Close()

                    ' Numeric idents default to 0 and texts to "" when NULL.
                    obInfo(0) = IIf(IsDBNull(command.Parameters("@AdressenIdent").Value), 0, command.Parameters("@AdressenIdent").Value)
                    obInfo(1) = IIf(IsDBNull(command.Parameters("@AlternativadressenIdent").Value), 0, command.Parameters("@AlternativadressenIdent").Value)
                    obInfo(2) = IIf(IsDBNull(command.Parameters("@LfdNummer").Value), 0, command.Parameters("@LfdNummer").Value)
                    obInfo(3) = IIf(IsDBNull(command.Parameters("@AdressenNummer").Value), "", command.Parameters("@AdressenNummer").Value)
                    ' A NULL address type defaults to 1, not 0.
                    obInfo(4) = IIf(IsDBNull(command.Parameters("@AdressTyp").Value), 1, command.Parameters("@AdressTyp").Value)
                    obInfo(5) = IIf(IsDBNull(command.Parameters("@Anrede").Value), "", command.Parameters("@Anrede").Value)
                    obInfo(6) = IIf(IsDBNull(command.Parameters("@Berufsbezeichnung").Value), "", command.Parameters("@Berufsbezeichnung").Value)
                    obInfo(7) = IIf(IsDBNull(command.Parameters("@Titel").Value), "", command.Parameters("@Titel").Value)
                    obInfo(8) = IIf(IsDBNull(command.Parameters("@Adresse").Value), "", command.Parameters("@Adresse").Value)
                    obInfo(9) = IIf(IsDBNull(command.Parameters("@Adresse2").Value), "", command.Parameters("@Adresse2").Value)
                    obInfo(10) = IIf(IsDBNull(command.Parameters("@Adressenzusatz").Value), "", command.Parameters("@Adressenzusatz").Value)
                    obInfo(11) = IIf(IsDBNull(command.Parameters("@Strasse").Value), "", command.Parameters("@Strasse").Value)
                    obInfo(12) = IIf(IsDBNull(command.Parameters("@Plz").Value), "", command.Parameters("@Plz").Value)
                    obInfo(13) = IIf(IsDBNull(command.Parameters("@Ort").Value), "", command.Parameters("@Ort").Value)
                    obInfo(14) = IIf(IsDBNull(command.Parameters("@PFPlz").Value), "", command.Parameters("@PFPlz").Value)
                    obInfo(15) = IIf(IsDBNull(command.Parameters("@Postfach").Value), "", command.Parameters("@Postfach").Value)
                    obInfo(16) = IIf(IsDBNull(command.Parameters("@PFPrivileg").Value), 0, command.Parameters("@PFPrivileg").Value)
                    obInfo(17) = IIf(IsDBNull(command.Parameters("@Land").Value), "", command.Parameters("@Land").Value)
                    ' A NULL discount basis defaults to 2.
                    obInfo(18) = IIf(IsDBNull(command.Parameters("@SkontobasisIdent").Value), 2, command.Parameters("@SkontobasisIdent").Value)
                    ' OrElse skips the comparison when the value is NULL, so the = 0 test never
                    ' sees DBNull. Both NULL and 0 become 1. Example: 0 gives 1, 3 gives 3.
                    obInfo(19) = IIf(IsDBNull(command.Parameters("@SkontoIdent").Value) OrElse command.Parameters("@SkontoIdent").Value = 0, 1, command.Parameters("@SkontoIdent").Value)
                    obInfo(20) = IIf(IsDBNull(command.Parameters("@UmsatzsteuerBefreit").Value), 0, command.Parameters("@UmsatzsteuerBefreit").Value)
                    ' A NULL booking basis defaults to 1.
                    obInfo(21) = IIf(IsDBNull(command.Parameters("@BuchungsbasisIdent").Value), 1, command.Parameters("@BuchungsbasisIdent").Value)

                End Using
            End Using

            ' Return Wert
            Return obInfo

        Catch etp As Exception
            Dim Fehlertext As String
            Dim Titel As String
            Titel = "Datenbankverbindung"
            Fehlertext = "Funktion    : fctSelectBuchungen_KD_Adresse_AA" & vbNewLine & _
                         "Fehlernummer: " & Err.Number & vbNewLine & _
                         "Fehlertext  : " & Err.Description
            MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function

    ''' <summary>
    ''' Supplier counterpart of fctSelectBuchungen_KD_Adresse_AA, choosing between the supplier
    ''' main-address and alternative-address procedures by strGruppe = "SA". It returns the array,
    ''' or "" after an error.
    ''' </summary>
    Public Function fctSelectBuchungen_LI_Adresse_AA(ByVal strGruppe As String, ByVal intIdent As Integer, ByVal bolDelFlag As Boolean)
        '@Ident Int,
        '@DelFlag             bit,

        '@AdressenIdent Int = null output,
        '@AlternativadressenIdent Int = null output ,
        '@LfdNummer smallint = null output,
        '@AdressenNummer varchar(30) = null output,
        '@AdressTyp bit = null output,
        '@Anrede varchar(40) = null output,
        '@Berufsbezeichnung VARCHAR(30) = null output,
        '@Titel VARCHAR(30) = null output,
        '@Adresse VARCHAR(50) = null output,
        '@Adresse2 VARCHAR(50) = null output,
        '@Adressenzusatz VARCHAR(50) = null output,
        '@Strasse VARCHAR(50) = null output,
        '@Plz VARCHAR(10) = null output,
        '@Ort VARCHAR(40) = null output,
        '@PFPlz VARCHAR(10) = null output,
        '@Postfach VARCHAR(10) = null output,
        '@PFPrivileg bit = null output,
        '@Land VARCHAR(30) = null output

        Dim obInfo(21)
        Dim Gruppe As String

        fctSelectBuchungen_LI_Adresse_AA = ""

        Try
            ' Datenbankverbindung öffnen
            Using connection As New SqlClient.SqlConnection
                connection.ConnectionString = modDB.strConnectionString

                ' SQL Kommando ausfüllen
                Using command As New SqlClient.SqlCommand
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    ' The same case-insensitive test as in the customer variant.
                    command.CommandText = IIf(strGruppe = "SA", "usp_SelectBuchungen_LI_Adresse", "usp_SelectBuchungen_LI_AlternativAdresse")

                    With command.Parameters
                        .Add("@Ident", SqlDbType.Int).Value = intIdent
                        .Add("@DelFlag", SqlDbType.Bit).Value = bolDelFlag
                        .Add("@AdressenIdent", SqlDbType.Int).Direction = ParameterDirection.Output
                        .Add("@AlternativadressenIdent", SqlDbType.Int).Direction = ParameterDirection.Output
                        .Add("@LfdNummer", SqlDbType.SmallInt).Direction = ParameterDirection.Output
                        .Add("@AdressenNummer", SqlDbType.VarChar, 30).Direction = ParameterDirection.Output
                        .Add("@AdressTyp", SqlDbType.Bit).Direction = ParameterDirection.Output
                        .Add("@Anrede", SqlDbType.VarChar, 40).Direction = ParameterDirection.Output
                        .Add("@Berufsbezeichnung", SqlDbType.VarChar, 30).Direction = ParameterDirection.Output
                        .Add("@Titel", SqlDbType.VarChar, 30).Direction = ParameterDirection.Output
                        .Add("@Adresse", SqlDbType.VarChar, 50).Direction = ParameterDirection.Output
                        .Add("@Adresse2", SqlDbType.VarChar, 50).Direction = ParameterDirection.Output
                        .Add("@Adressenzusatz", SqlDbType.VarChar, 50).Direction = ParameterDirection.Output
                        .Add("@Strasse", SqlDbType.VarChar, 50).Direction = ParameterDirection.Output
                        .Add("@Plz", SqlDbType.VarChar, 10).Direction = ParameterDirection.Output
                        .Add("@Ort", SqlDbType.VarChar, 40).Direction = ParameterDirection.Output
                        .Add("@PFPlz", SqlDbType.VarChar, 10).Direction = ParameterDirection.Output
                        .Add("@Postfach", SqlDbType.VarChar, 10).Direction = ParameterDirection.Output
                        .Add("@PFPrivileg", SqlDbType.Bit).Direction = ParameterDirection.Output
                        .Add("@Land", SqlDbType.VarChar, 30).Direction = ParameterDirection.Output

                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteScalar()

                    connection.Close()

                    ' Slot numbers and NULL defaults match the customer variant for slots 0 to 17.
                    obInfo(0) = IIf(IsDBNull(command.Parameters("@AdressenIdent").Value), 0, command.Parameters("@AdressenIdent").Value)
                    obInfo(1) = IIf(IsDBNull(command.Parameters("@AlternativadressenIdent").Value), 0, command.Parameters("@AlternativadressenIdent").Value)
                    obInfo(2) = IIf(IsDBNull(command.Parameters("@LfdNummer").Value), 0, command.Parameters("@LfdNummer").Value)
                    obInfo(3) = IIf(IsDBNull(command.Parameters("@AdressenNummer").Value), "", command.Parameters("@AdressenNummer").Value)
                    obInfo(4) = IIf(IsDBNull(command.Parameters("@AdressTyp").Value), 1, command.Parameters("@AdressTyp").Value)
                    obInfo(5) = IIf(IsDBNull(command.Parameters("@Anrede").Value), "", command.Parameters("@Anrede").Value)
                    obInfo(6) = IIf(IsDBNull(command.Parameters("@Berufsbezeichnung").Value), "", command.Parameters("@Berufsbezeichnung").Value)
                    obInfo(7) = IIf(IsDBNull(command.Parameters("@Titel").Value), "", command.Parameters("@Titel").Value)
                    obInfo(8) = IIf(IsDBNull(command.Parameters("@Adresse").Value), "", command.Parameters("@Adresse").Value)
                    obInfo(9) = IIf(IsDBNull(command.Parameters("@Adresse2").Value), "", command.Parameters("@Adresse2").Value)
                    obInfo(10) = IIf(IsDBNull(command.Parameters("@Adressenzusatz").Value), "", command.Parameters("@Adressenzusatz").Value)
                    obInfo(11) = IIf(IsDBNull(command.Parameters("@Strasse").Value), "", command.Parameters("@Strasse").Value)
                    obInfo(12) = IIf(IsDBNull(command.Parameters("@Plz").Value), "", command.Parameters("@Plz").Value)
                    obInfo(13) = IIf(IsDBNull(command.Parameters("@Ort").Value), "", command.Parameters("@Ort").Value)
                    obInfo(14) = IIf(IsDBNull(command.Parameters("@PFPlz").Value), "", command.Parameters("@PFPlz").Value)
                    obInfo(15) = IIf(IsDBNull(command.Parameters("@Postfach").Value), "", command.Parameters("@Postfach").Value)
                    obInfo(16) = IIf(IsDBNull(command.Parameters("@PFPrivileg").Value), 0, command.Parameters("@PFPrivileg").Value)
                    ' Only slots 0 to 17 are filled. Slots 18 to 21 stay Nothing, because no
                    ' discount or booking-basis outputs are requested in this call.
                    obInfo(17) = IIf(IsDBNull(command.Parameters("@Land").Value), "", command.Parameters("@Land").Value)

                End Using
            End Using

            ' Return Wert
            Return obInfo

        Catch etp As Exception
            Dim Fehlertext As String
            Dim Titel As String
            Titel = "Datenbankverbindung"
            Fehlertext = "Funktion    : fctSelectBuchungen_LI_Adresse_AA" & vbNewLine & _
                         "Fehlernummer: " & Err.Number & vbNewLine & _
                         "Fehlertext  : " & Err.Description
            MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function


    ''' <summary>
    ''' Returns "" for every input without touching the database; the arguments and locals are not
    ''' read.
    ''' </summary>
    Public Function fctBuchungen_AlternativAdresse(ByVal AlternativAdressenIdent As Integer, ByVal DelFlag As Boolean)
        Dim Dok_Pos As Integer = 0
        Dim AdressenIdent As Integer = 0
        Dim LfdNummer As Integer = 0
        Dim Info As String = ""
        fctBuchungen_AlternativAdresse = ""

    End Function

    ''' <summary>
    ''' Calls usp_SelectBuchungenSMMultiCount for an ident and group and returns a three-slot array:
    ''' 0 the document count, 1 a booking ident, 2 a booking type ident. After an error it returns
    ''' Nothing.
    ''' </summary>
    Public Function fctBuchungenCount(ByVal intIdent As Integer, ByVal strGruppe As String)

        Dim obInfo(2)
        ' Starts as Nothing and is set to the array only after the call succeeds, which is how the
        ' error case gives Nothing.
        Dim varInfo = Nothing

        Try
            ' Datenbankverbindung öffnen
            Using connection As New SqlClient.SqlConnection
                connection.ConnectionString = modDB.strConnectionString

                ' SQL Kommando ausfüllen
                Using command As New SqlClient.SqlCommand
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                       "usp_SelectBuchungenSMMultiCount"

                    With command.Parameters
                        .Add("@Ident", SqlDbType.Int).Value = intIdent
                        ' Char(3): shorter group codes are padded, longer ones cut to three
                        ' characters.
                        .Add("@Gruppe", SqlDbType.Char, 3).Value = strGruppe
                        .Add("@CountDok", SqlDbType.Int).Direction = ParameterDirection.Output
                        .Add("@BuchungsIdent", SqlDbType.Int).Direction = ParameterDirection.Output
                        .Add("@BuchungsartIdent", SqlDbType.TinyInt).Direction = ParameterDirection.Output
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteScalar()

                    connection.Close()

                    ' Each NULL output becomes 0.
                    obInfo(0) = IIf(IsDBNull(command.Parameters("@CountDok").Value), 0, command.Parameters("@CountDok").Value)
                    obInfo(1) = IIf(IsDBNull(command.Parameters("@BuchungsIdent").Value), 0, command.Parameters("@BuchungsIdent").Value)
                    obInfo(2) = IIf(IsDBNull(command.Parameters("@BuchungsartIdent").Value), 0, command.Parameters("@BuchungsartIdent").Value)

                End Using
            End Using

            ' Return Wert
            varInfo = obInfo

        Catch etp As Exception
            Dim Fehlertext As String
            Dim Titel As String
            Titel = "Datenbankverbindung"
            Fehlertext = "Funktion    : fctBuchungenDok" & vbNewLine & _
                         "Fehlernummer: " & Err.Number & vbNewLine & _
                         "Fehlertext  : " & Err.Description
            MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally

        End Try

        ' The single exit for both outcomes: the array on success, Nothing after the message.
        Return varInfo

    End Function


    ''' <summary>
    ''' Starts usp_UtilDB_Backup with a target path and returns the procedure's return code. A
    ''' SqlException gives 1 without a message, and any other error gives -1 after a message.
    ''' </summary>
    Public Function fctDBBackup(ByVal strPfad As String) As Integer

        ' Wert zurückgeben
        Dim Value As Integer = -1
        Dim Counter As Integer

        Try

            ' Datenbankverbindung öffnen
            Using connection As New SqlClient.SqlConnection
                connection.ConnectionString = modDB.strConnectionString

                ' SQL Kommando ausfüllen
                Using command As New SqlClient.SqlCommand
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                       "usp_UtilDB_Backup"

                    With command.Parameters
                        .Add("@Pfad", SqlDbType.VarChar, 500).Value = strPfad
                        ' A ReturnValue parameter receives the integer from the procedure's RETURN
                        ' statement. Its name is only a label here and is not matched against the
                        ' procedure's parameters.
                        .Add("@RetValue", SqlDbType.Int).Direction = ParameterDirection.ReturnValue
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteScalar()

                    connection.Close()

                    ' A return status of a completed procedure is an integer. The NULL branch maps
                    ' the unusual case to 1, the same code as a SQL error.
                    Counter = IIf(IsDBNull(command.Parameters("@RetValue").Value), 1, command.Parameters("@RetValue").Value)

                    Value = Counter

                    Return Value

                End Using
            End Using

        Catch SqlException As SqlClient.SqlException

            ' SQL errors, for example a path the server cannot write to, are reported to the
            ' caller only as 1, with no message.
            Value = 1

        Catch etp As Exception
            Dim Fehlertext As String
            Dim Titel As String
            Titel = "Datenbankverbindung"
            Fehlertext = "Prozedur    : fctDBBackup" & vbNewLine & _
                         "Fehlernummer: " & Err.Number & vbNewLine & _
                         "Fehlertext  : " & Err.Description
            MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Reached after a Catch: 1 after a SqlException, -1 after any other exception.
        Return Value

    End Function

    ''' <summary>
    ''' Starts usp_UtilDB_Restore with a source path and returns its return code, or 1 on a
    ''' SqlException.
    ''' </summary>
    Public Function fctDBRestore(ByVal strPfad As String) As Integer

        ' Wert zurückgeben
        Dim Counter As Integer

        Try

            ' Datenbankverbindung öffnen
            Using connection As New SqlClient.SqlConnection
                connection.ConnectionString = modDB.strConnectionString

                ' SQL Kommando ausfüllen
                Using command As New SqlClient.SqlCommand
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                       "usp_UtilDB_Restore"

                    With command.Parameters
                        .Add("@Pfad", SqlDbType.VarChar, 500).Value = strPfad
                        .Add("@RetValue", SqlDbType.Int).Direction = ParameterDirection.ReturnValue
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteScalar()

                    connection.Close()

                    ' Maps a NULL status to 1.
                    Counter = IIf(IsDBNull(command.Parameters("@RetValue").Value), 1, command.Parameters("@RetValue").Value)

                    Return Counter

                End Using
            End Using

        Catch SqlException As SqlClient.SqlException

            ' SQL errors give 1 without a message.
            Return 1

        Catch etp As Exception
            Dim Fehlertext As String
            Dim Titel As String
            Titel = "Datenbankverbindung"
            Fehlertext = "Prozedur    : fctDBRestore" & vbNewLine & _
                         "Fehlernummer: " & Err.Number & vbNewLine & _
                         "Fehlertext  : " & Err.Description
            ' After this message the function ends without a Return, so the caller gets the
            ' Integer default 0.
            MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function

    ''' <summary>
    ''' Runs the SQL scripts listed for the application's version inside one transaction. It returns
    ''' 0 after a commit, including when no version matches, and -1 after a rollback and message.
    ''' </summary>
    Public Function fctDBExecuteSQLUpdate() As Integer

        Using connection As New SqlClient.SqlConnection
            Using command As New SqlClient.SqlCommand
                ' Starts as Nothing so the Catch can tell whether a transaction was begun before
                ' the failure.
                Dim transaction As SqlClient.SqlTransaction = Nothing

                Try

                    '                                                           ' Datenbankverbindung öffnen
                    connection.ConnectionString = modDB.strConnectionString

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    ' Every statement below runs in this one transaction. Either all script parts
                    ' of the matching version take effect, or an exception undoes all of them.
                    transaction = connection.BeginTransaction("UpDateTran")

                    command.Connection = connection
                    command.CommandType = CommandType.Text
                    ' SqlClient requires the command's Transaction to be set while the connection
                    ' has a pending local transaction; without it ExecuteNonQuery throws.
                    command.Transaction = transaction

                    ' Verfügbare SQL-Skripte
                    ' 2.0.1.0 GO.sql
                    ' 2.0.2.0 Datei3; Datei4; 
                    '
                    Dim AktuelleVersionen(1) As String

                    ' Pflegen
                    AktuelleVersionen(0) = "2.0.1.0"
                    ' Each version listed here must also be a key in hsTable below. A missing key
                    ' returns Nothing from the Hashtable, and the Split on it throws, which rolls
                    ' everything back.
                    AktuelleVersionen(1) = "2.0.2.0"

                    ' Pflegen: Dateiliste
                    Dim hsTable As New Hashtable

                    ' Pflegen: Dateiliste anpassen
                    hsTable.Add("2.0.1.0", "GO.sql")
                    ' Values are resource names separated by semicolons. The trailing "; "
                    ' produces an entry that becomes empty after Trim and is then skipped.
                    hsTable.Add("2.0.2.0", "Datei3;Datei4; ")

                    ' Reads the setting SysDBVersion for user ident 1; slot 3 of the returned
                    ' array holds its Wert. If that lookup fails it returns 0 instead of an array,
                    ' and indexing 0 throws, so the update rolls back with -1.
                    Dim ArrayInfo As Object = fctDBSearchSetting("SysDBVersion", 1)

                    ' Bestimmen, welche SQLDatei ausgeführt werden muss
                    Dim VersionName As String = fctVersionFormatiert(ArrayInfo(3))
                    ' Both sides are passed through fctVersionFormatiert before comparing, and
                    ' Option Compare Text makes the = comparison case-insensitive.
                    Dim AppName As String = fctVersionFormatiert(My.Settings.Version)
                    Dim arrDateien() As String
                    Dim strDatei As String
                    For Each strTempVersion In AktuelleVersionen
                        If fctVersionFormatiert(strTempVersion) = AppName Then

                            ' Theoretisch könnten in der Hashtable mehrere Dateien stehen
                            ' Gibt es mehr als eine, muss durch das Array gelaufen werden.
                            arrDateien = hsTable(strTempVersion).Split(";")

                            ' SQL-Datei lesen und ausführen
                            For Each strSQLDatei In arrDateien
                                ' Leerzeichen entfernen
                                strSQLDatei = strSQLDatei.Trim              ' Leerzeichen entfernen

                                ' SQL-Datei gefüllt?
                                If strSQLDatei.Length > 0 Then

                                    ' Dateiendung trennen
                                    strSQLDatei = strSQLDatei.Split(".")(0)

                                    ' Datei aus Resssource lesen
                                    Dim SqlDateiContent = My.Resources.ResourceManager.GetString(strSQLDatei)

                                    ' Zerlegen nach GO-Befehl
                                    Dim SqlDatei1() As String = {"GO"}
                                    ' The resource name is the file name up to its first dot, so
                                    ' "GO.sql" looks up the resource "GO". GetString returns
                                    ' Nothing for an unknown name, and the Split below then
                                    ' throws. The content is cut at every occurrence of the exact,
                                    ' case-sensitive text "GO", and empty pieces are dropped.
                                    Dim SqlDatei2() As String = SqlDateiContent.Split(SqlDatei1, StringSplitOptions.RemoveEmptyEntries)
                                    ' Pieces run one by one in file order. A failing piece stops
                                    ' the loop, and the Catch undoes the pieces that already ran.
                                    For Each strSQLTeil As String In SqlDatei2
                                        ' Wird ausgeführt
                                        If strSQLTeil.Length > 0 Then
                                            ' SQL-Befehl wird ausgeführt
                                            command.CommandText = strSQLTeil
                                            ' The connection was opened before BeginTransaction
                                            ' and is not closed in the loop, so this test finds it
                                            ' open.
                                            If connection.State = ConnectionState.Closed Then
                                                connection.Open()
                                            End If
                                            ' Each piece goes through ExecuteNonQuery; row counts
                                            ' are not checked.
                                            command.ExecuteNonQuery()
                                        End If
                                    Next
                                End If
                                
                            Next

                        End If

                    Next

                    ' Commits only after every file for the matching version has run without an
                    ' exception.
                    transaction.Commit()
                    Return 0

                Catch etp As Exception
                    Dim Fehlertext As String
                    Dim Titel As String

                    ' Rollback is needed only if BeginTransaction succeeded. If Open failed, there
                    ' is nothing to undo.
                    If transaction IsNot Nothing Then
                        transaction.Rollback()
                    End If

                    Titel = "Datenbankverbindung"
                    Fehlertext = "Prozedur    : fctDBExecuteSQLUpdate" & vbNewLine & _
                                 "Fehlernummer: " & Err.Number & vbNewLine & _
                                 "Fehlertext  : " & Err.Description
                    MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)

                    Return -1

                Finally
                    ' Runs after both Return statements, before the Using blocks dispose the
                    ' command and connection.
                    connection.Close()
                End Try
            End Using
        End Using


    End Function

    ''' <summary>
    ''' Has an empty body, so calling it does nothing with scriptFile.
    ''' </summary>
    Public Sub ExecuteSQLScriptd(ByVal scriptFile As String)
    End Sub


    ' [dbo].[usp_SearchSetting]
    ' (
    'c	@Name varchar(70),
    'c	@AnwenderIdent smallint,
    '
    'c	@Typ char(10) = null output,
    'c	@Bereich char(1) = null output,
    'c	@DefaultWert nvarchar(max) = null output,
    'c	@Wert nvarchar(max) = null output
    ')
    Public Function fctDBSearchSetting(ByVal strName As String, ByVal intAnwenderIdent As Integer)

        ' Seven slots in output order: 0 Typ, 1 Bereich, 2 DefaultWert, 3 Wert, 4 Sperre, 5 Aktiv,
        ' 6 Bemerkung. fctDBExecuteSQLUpdate reads slot 3.
        Dim obSetting(6)

        ' These spaces are overwritten on success, and after an error the function returns 0
        ' instead of the array.
        obSetting(0) = " "            ' Typ
        obSetting(1) = " "            ' Bereich
        obSetting(2) = " "            ' obDefaultWert
        obSetting(3) = " "            ' obWert
        obSetting(4) = " "            ' obSperre
        obSetting(5) = " "            ' obAktiv
        obSetting(6) = " "            ' obBemerkung

        Try
            ' Datenbankverbindung öffnen
            Using connection As New SqlClient.SqlConnection
                connection.ConnectionString = modDB.strConnectionString

                ' SQL Kommando ausfüllen
                Using command As New SqlClient.SqlCommand
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = "usp_SearchSetting"

                    With command.Parameters
                        .Add("@Name", SqlDbType.VarChar, 70).Value = strName
                        .Add("@AnwenderIdent", SqlDbType.SmallInt).Value = intAnwenderIdent
                        ' Char(10) output: a shorter type name comes back padded with spaces to
                        ' ten characters.
                        .Add("@Typ", SqlDbType.Char, 10).Direction = ParameterDirection.Output
                        .Add("@Bereich", SqlDbType.Char, 1).Direction = ParameterDirection.Output
                        ' Size -1 declares NVarChar(max) for the default value, the value and the
                        ' remark.
                        .Add("@DefaultWert", SqlDbType.NVarChar, -1).Direction = ParameterDirection.Output
                        .Add("@Wert", SqlDbType.NVarChar, -1).Direction = ParameterDirection.Output
                        .Add("@Sperre", SqlDbType.Bit).Direction = ParameterDirection.Output
                        .Add("@Aktiv", SqlDbType.Bit).Direction = ParameterDirection.Output
                        .Add("@Bemerkung", SqlDbType.NVarChar, -1).Direction = ParameterDirection.Output

                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteScalar()

                    connection.Close()

                    ' Unlike most functions here, the values are copied unchanged, so a NULL
                    ' output stays DBNull.Value in its slot. Callers test with IsDBNull before
                    ' converting.
                    obSetting(0) = command.Parameters("@Typ").Value
                    obSetting(1) = command.Parameters("@Bereich").Value
                    obSetting(2) = command.Parameters("@DefaultWert").Value
                    obSetting(3) = command.Parameters("@Wert").Value
                    obSetting(4) = command.Parameters("@Sperre").Value
                    obSetting(5) = command.Parameters("@Aktiv").Value
                    obSetting(6) = command.Parameters("@Bemerkung").Value

                End Using
            End Using

            ' Return Wert
            Return obSetting

        Catch etp As Exception
            Dim Fehlertext As String
            Dim Titel As String
            Titel = "Datenbankverbindung"
            Fehlertext = "Funktion    : fctDBSearchSetting" & vbNewLine & _
                         "Fehlernummer: " & Err.Number & vbNewLine & _
                         "Fehlertext  : " & Err.Description
            MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Returns the Integer 0 instead of an array. The function has no declared type, so
            ' this is allowed, but a caller that indexes the result then fails.
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Checks a 12-character key with usp_CheckAnwenderKey and returns a six-slot array: 0 key
    ''' kind, 1 licence count, 2 demo extension, 3 extension days, 4 reset number, 5 the procedure's
    ''' return code.
    ''' </summary>
    Public Function fctCheckAnwenderKey(ByVal KeyInformation As String) As Object()

        ' Wert zurückgeben

        Dim strKeyInformation As String = ""
        Dim strKeyArt As String
        Dim intAnzLizenzen As Integer = 0
        Dim intDemoExtension As Integer = 0
        Dim intAnzExtTage As Integer = 0
        Dim intResetNr As Integer = 0
        Dim intCounter As Integer

        ' Filled only after a successful call. On an error the same array is returned with every
        ' slot Nothing.
        Dim obInfo_Rueckgabe_Inhaltstyp(5) As Object

        Using connection As New SqlClient.SqlConnection
            Using command As New SqlClient.SqlCommand
                Try
                    '                                                           ' Datenbankverbindung öffnen
                    connection.ConnectionString = modDB.strConnectionString

                    ' SQL Kommando ausfüllen
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                       "usp_CheckAnwenderKey"

                    With command.Parameters
                        ' Char(12): a longer key is cut to 12 characters, and a shorter one is
                        ' padded with spaces.
                        .Add("@KeyInformation", SqlDbType.Char, 12).Value = KeyInformation
                        .Add("@KeyArt", SqlDbType.Char, 1).Direction = ParameterDirection.Output
                        .Add("@AnzLizenzen", SqlDbType.SmallInt).Direction = ParameterDirection.Output
                        .Add("@DemoExtension", SqlDbType.TinyInt).Direction = ParameterDirection.Output
                        .Add("@AnzExtTage", SqlDbType.TinyInt).Direction = ParameterDirection.Output
                        .Add("@ResetNr", SqlDbType.TinyInt).Direction = ParameterDirection.Output
                        .Add("@RetValue", SqlDbType.Int).Direction = ParameterDirection.ReturnValue
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    ' ExecuteNonQuery is enough here, since only output and return values are
                    ' used.
                    command.ExecuteNonQuery()
                    strKeyArt = IIf(IsDBNull(command.Parameters("@KeyArt").Value), "", command.Parameters("@KeyArt").Value)
                    ' NULL counts become 0, and the TinyInt and SmallInt outputs widen to Integer.
                    intAnzLizenzen = IIf(IsDBNull(command.Parameters("@AnzLizenzen").Value), 0, command.Parameters("@AnzLizenzen").Value)
                    intDemoExtension = IIf(IsDBNull(command.Parameters("@DemoExtension").Value), 0, command.Parameters("@DemoExtension").Value)
                    intAnzExtTage = IIf(IsDBNull(command.Parameters("@AnzExtTage").Value), 0, command.Parameters("@AnzExtTage").Value)
                    intResetNr = IIf(IsDBNull(command.Parameters("@ResetNr").Value), 0, command.Parameters("@ResetNr").Value)
                    ' A NULL return status becomes -1. A procedure that ends without RETURN
                    ' reports 0.
                    intCounter = IIf(IsDBNull(command.Parameters("@RetValue").Value), -1, command.Parameters("@RetValue").Value)

                    obInfo_Rueckgabe_Inhaltstyp(0) = strKeyArt
                    obInfo_Rueckgabe_Inhaltstyp(1) = intAnzLizenzen
                    obInfo_Rueckgabe_Inhaltstyp(2) = intDemoExtension
                    obInfo_Rueckgabe_Inhaltstyp(3) = intAnzExtTage
                    obInfo_Rueckgabe_Inhaltstyp(4) = intResetNr
                    obInfo_Rueckgabe_Inhaltstyp(5) = intCounter

                    Return obInfo_Rueckgabe_Inhaltstyp

                Catch etp As Exception
                    Dim Fehlertext As String
                    Dim Titel As String
                    Titel = "Datenbankverbindung"
                    Fehlertext = "Prozedur    : fctCheckAnwenderKey" & vbNewLine & _
                                 "Fehlernummer: " & Err.Number & vbNewLine & _
                                 "Fehlertext  : " & Err.Description
                    MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)

                Finally
                    connection.Close()
                End Try
            End Using
        End Using

        ' Reached only after the Catch, so the array's slots are all still Nothing.
        Return obInfo_Rueckgabe_Inhaltstyp

    End Function

    ' [dbo].[usp_CheckAnwenderLogin]
    '	(
    '  		@MaxLizenzen smallint = null output,
    '  		@AktuelleLogin smallint = null output,
    '
    '		@RetValue int output
    '	)
    Public Function fctCheckAnwenderLogin() As Object()

        ' Wert zurückgeben
        Dim intMaxLizenzen As Integer = 0
        Dim intAktuelleLogin As Integer = 0
        Dim intCounter As Integer

        ' Three slots: 0 maximum licences, 1 current logins, 2 the procedure's return code.
        Dim obInfo_Rueckgabe_Inhaltstyp(2) As Object

        Using connection As New SqlClient.SqlConnection
            Using command As New SqlClient.SqlCommand
                Try

                    ' Datenbankverbindung öffnen
                    connection.ConnectionString = modDB.strConnectionString

                    ' SQL Kommando ausfüllen
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                       "usp_CheckAnwenderLogin"

                    With command.Parameters
                        .Add("@MaxLizenzen", SqlDbType.SmallInt).Direction = ParameterDirection.Output
                        .Add("@AktuelleLogin", SqlDbType.SmallInt).Direction = ParameterDirection.Output
                        ' The return code is read after the call and lands in slot 2, with -1 if
                        ' it is NULL.
                        .Add("@RetValue", SqlDbType.Int).Direction = ParameterDirection.ReturnValue

                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteNonQuery()

                    ' NULL counts become 0.
                    intMaxLizenzen = IIf(IsDBNull(command.Parameters("@MaxLizenzen").Value), 0, command.Parameters("@MaxLizenzen").Value)
                    intAktuelleLogin = IIf(IsDBNull(command.Parameters("@AktuelleLogin").Value), 0, command.Parameters("@AktuelleLogin").Value)
                    intCounter = IIf(IsDBNull(command.Parameters("@RetValue").Value), -1, command.Parameters("@RetValue").Value)

                    obInfo_Rueckgabe_Inhaltstyp(0) = intMaxLizenzen
                    obInfo_Rueckgabe_Inhaltstyp(1) = intAktuelleLogin
                    obInfo_Rueckgabe_Inhaltstyp(2) = intCounter

                    Return obInfo_Rueckgabe_Inhaltstyp

                Catch etp As Exception
                    Dim Fehlertext As String
                    Dim Titel As String
                    Titel = "Datenbankverbindung"
                    Fehlertext = "Prozedur    : fctCheckAnwenderLogin" & vbNewLine & _
                                 "Fehlernummer: " & Err.Number & vbNewLine & _
                                 "Fehlertext  : " & Err.Description
                    MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)

                Finally
                    connection.Close()
                End Try
            End Using
        End Using

        ' Reached only after an error. The array then has every slot Nothing, because it is filled
        ' only after the call.
        Return obInfo_Rueckgabe_Inhaltstyp

    End Function

    ' [dbo].[usp_UDF_MD5]
    '	(
    '@Wert varchar(max),
    '@MD5Code char(32) output
    Public Function fctDBMakePWWithMD5(ByVal strWert As String) As String

        ' Stays Nothing on the error path, so an error returns Nothing, while a NULL hash below
        ' returns "".
        Dim strPassword As String = Nothing


        Using connection As New SqlClient.SqlConnection
            Using command As New SqlClient.SqlCommand
                Try

                    ' Datenbankverbindung öffnen
                    connection.ConnectionString = modDB.strConnectionString

                    ' SQL Kommando ausfüllen
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                       "usp_UDF_MD5"

                    With command.Parameters
                        ' VarChar(8000): input longer than 8000 characters is cut before it is
                        ' hashed.
                        .Add("@Wert", SqlDbType.VarChar, 8000).Value = strWert
                        ' Char(32) matches the 32 hexadecimal digits of an MD5 digest.
                        .Add("@MD5Code", SqlDbType.Char, 32).Direction = ParameterDirection.Output
                        .Add("@RetValue", SqlDbType.Int).Direction = ParameterDirection.ReturnValue
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteNonQuery()

                    ' A NULL output becomes "".
                    strPassword = IIf(IsDBNull(command.Parameters("@MD5Code").Value), "", command.Parameters("@MD5Code").Value)

                    Return strPassword

                Catch etp As Exception
                    Dim Fehlertext As String
                    Dim Titel As String
                    Titel = "Datenbankverbindung"
                    Fehlertext = "Prozedur    : fctDBMakePWWithMD5" & vbNewLine & _
                                 "Fehlernummer: " & Err.Number & vbNewLine & _
                                 "Fehlertext  : " & Err.Description
                    MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' Returns Nothing, because strPassword was never assigned.
                    Return strPassword

                Finally
                    connection.Close()
                End Try
            End Using
        End Using

    End Function

    ''' <summary>
    ''' Returns the counter that usp_UDF_AALfdNr writes for an ident and a customer/supplier flag,
    ''' or 0 when it is NULL or an error occurred.
    ''' </summary>
    Public Function fctDBAALfdNr(ByVal intIdent As Integer, ByVal bolIstKunde As Boolean) As Integer

        ' System.Data.SqlDbType.VarChar, 10 Länge in Datenbank angeben
        ' Wert zurückgeben
        Dim intCounter As Integer = 0

        Using connection As New SqlClient.SqlConnection
            Using command As New SqlClient.SqlCommand
                Try

                    ' Datenbankverbindung öffnen
                    connection.ConnectionString = modDB.strConnectionString

                    ' SQL Kommando ausfüllen
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                       "usp_UDF_AALfdNr"

                    With command.Parameters
                        .Add("@Ident", SqlDbType.Int).Value = intIdent
                        ' Bit: True is sent as 1, False as 0.
                        .Add("@IstKunde", SqlDbType.Bit).Value = bolIstKunde
                        .Add("@Counter", SqlDbType.Int).Direction = ParameterDirection.Output
                        .Add("@RetValue", SqlDbType.Int).Direction = ParameterDirection.ReturnValue
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteNonQuery()

                    ' A NULL counter becomes 0; the procedure's return code is registered but not
                    ' read.
                    intCounter = IIf(IsDBNull(command.Parameters("@Counter").Value), 0, command.Parameters("@Counter").Value)

                    Return intCounter

                Catch etp As Exception
                    Dim Fehlertext As String
                    Dim Titel As String
                    Titel = "Datenbankverbindung"
                    Fehlertext = "Prozedur    : fctDBAALfdNr" & vbNewLine & _
                                 "Fehlernummer: " & Err.Number & vbNewLine & _
                                 "Fehlertext  : " & Err.Description
                    MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' Still 0 here, since the assignment above did not complete.
                    Return intCounter

                Finally
                    connection.Close()
                End Try
            End Using
        End Using

    End Function


    ''' <summary>
    ''' Runs caller-built SQL text as a plain batch. No value parameters are added, so the text must
    ''' be complete and correctly quoted by the caller. It returns -1 after an error.
    ''' </summary>
    Public Function fctDBExecuteSQL(ByVal strSQL As String) As Integer

        ' Wert zurückgeben
        Dim Counter As Integer

        Using connection As New SqlClient.SqlConnection
            Using command As New SqlClient.SqlCommand
                Try

                    ' Datenbankverbindung öffnen
                    connection.ConnectionString = modDB.strConnectionString

                    ' SQL Kommando ausfüllen
                    command.Connection = connection
                    ' CommandType.Text: the whole string is sent to the server as one batch.
                    command.CommandType = CommandType.Text
                    command.CommandText = strSQL

                    With command.Parameters
                        .Add("@RetValue", SqlDbType.Int).Direction = ParameterDirection.ReturnValue
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteNonQuery()

                    Counter = IIf(IsDBNull(command.Parameters("@RetValue").Value), -1, command.Parameters("@RetValue").Value)

                    Return Counter

                Catch etp As Exception
                    Dim Fehlertext As String
                    Dim Titel As String
                    Titel = "Datenbankverbindung"
                    Fehlertext = "Prozedur    : fctDBExecuteSQL" & vbNewLine & _
                                 "Fehlernummer: " & Err.Number & vbNewLine & _
                                 "Fehlertext  : " & Err.Description
                    MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' -1 after the message. The Finally still closes the connection.
                    Return -1

                Finally
                    connection.Close()
                End Try
            End Using
        End Using

    End Function

    ''' <summary>
    ''' Calls usp_SetLogInAktivCurrentTime for one user-detail ident and returns its return code, -1
    ''' if that is NULL, or -1 after an error.
    ''' </summary>
    Public Function fctSetLogInAktivCurrentTime(ByVal AnwenderdetailsIdent As Integer) As Integer

        ' Wert zurückgeben
        Dim Counter As Integer

        Using connection As New SqlClient.SqlConnection
            Using command As New SqlClient.SqlCommand
                Try

                    ' Called inside the Try, so an exception from subAktuelleDatenbank is reported
                    ' by the Catch below. The unqualified strConnectionString is read right after
                    ' it.
                    subAktuelleDatenbank()

                    ' Datenbankverbindung öffnen
                    connection.ConnectionString = strConnectionString

                    ' SQL Kommando ausfüllen
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                       "usp_SetLogInAktivCurrentTime"

                    With command.Parameters
                        ' SmallInt holds up to 32767. A larger ident fails when the call runs and
                        ' leads to -1.
                        .Add("@AnwenderdetailsIdent", SqlDbType.SmallInt).Value = AnwenderdetailsIdent
                        .Add("@RetValue", SqlDbType.Int).Direction = ParameterDirection.ReturnValue
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteNonQuery()

                    ' A NULL status becomes -1, the same value as the error path.
                    Counter = IIf(IsDBNull(command.Parameters("@RetValue").Value), -1, command.Parameters("@RetValue").Value)

                    Return Counter

                Catch etp As Exception
                    Dim Fehlertext As String
                    Dim Titel As String
                    Titel = "Datenbankverbindung"
                    Fehlertext = "Prozedur    : fctSetLogInAktivCurrentTime" & vbNewLine & _
                                 "Fehlernummer: " & Err.Number & vbNewLine & _
                                 "Fehlertext  : " & Err.Description
                    MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return -1

                Finally
                    connection.Close()
                End Try
            End Using
        End Using

    End Function

    ''' <summary>
    ''' Calls usp_CheckLoginAktivCurrentTime and returns its return code, or -1 if that is NULL. Any
    ''' exception shows a message and asks the application to exit.
    ''' </summary>
    Public Function fctCheckLogInAktivCurrentTime() As Integer
        Using connection As New SqlClient.SqlConnection
            Using command As New SqlClient.SqlCommand
                Try

                    ' Called inside the Try, so its exceptions also lead to the exit path.
                    subAktuelleDatenbank()

                    '                                                           ' Datenbankverbindung öffnen
                    connection.ConnectionString = strConnectionString

                    ' SQL Kommando ausfüllen
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                       "usp_CheckLoginAktivCurrentTime"

                    With command.Parameters
                        .Add("@RetValue", SqlDbType.Int).Direction = ParameterDirection.ReturnValue
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteNonQuery()

                    ' Returns straight from the Try. There is no Finally here, and the Using
                    ' blocks close and dispose the connection.
                    Return IIf(IsDBNull(command.Parameters("@RetValue").Value), -1, command.Parameters("@RetValue").Value)

                Catch SqlException As SqlClient.SqlException

                    ' A SqlException message gets the code A6584 together with the text from
                    ' fctDBInstanzen. Application.Exit asks the message loops to close and then
                    ' returns, so this function ends without a Return and its caller receives 0.
                    MessageBox.Show("A6584 " & SqlException.Message & vbNewLine & vbNewLine & fctDBInstanzen() & vbNewLine & vbNewLine & "Bitte setzen Sie sich mit dem Systemadministrator in Verbindung!" & vbNewLine & vbNewLine & _
                                "Die Anwendung wird beendet!", _
                                "Zugriff verweigert", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Application.Exit()

                Catch etp As Exception
                    ' Any other exception gets the code A6585 and takes the same exit path, again
                    ' yielding 0 to the caller.
                    MessageBox.Show("A6585 " & etp.Message & vbNewLine & vbNewLine & fctDBInstanzen() & vbNewLine & vbNewLine & "Bitte setzen Sie sich mit dem Systemadministrator in Verbindung!" & vbNewLine & vbNewLine & _
                                    "Die Anwendung wird beendet!", _
                                    "Zugriff verweigert", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Application.Exit()

                End Try
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Calls usp_DB_AnwenderNew with a login name and returns the procedure's return code. It
    ''' returns -1 if that is NULL or an error occurred.
    ''' </summary>
    Public Function fctDB_AnwenderNew(ByVal LogInName As String) As Integer

        Using connection As New SqlClient.SqlConnection
            Using command As New SqlClient.SqlCommand
                Try

                    subAktuelleDatenbank()

                    '                                                           ' Datenbankverbindung öffnen
                    connection.ConnectionString = strConnectionString

                    ' SQL Kommando ausfüllen
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                       "usp_DB_AnwenderNew"

                    With command.Parameters
                        ' VarChar(20): a longer login name is cut to 20 characters before it
                        ' reaches the procedure.
                        .Add("@LogInName", SqlDbType.VarChar, 20).Value = LogInName
                        .Add("@RetValue", SqlDbType.Int).Direction = ParameterDirection.ReturnValue
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteNonQuery()

                    ' IIf yields an Object that converts to Integer for the return.
                    Return IIf(IsDBNull(command.Parameters("@RetValue").Value), -1, command.Parameters("@RetValue").Value)

                Catch etp As Exception
                    Dim Fehlertext As String
                    Dim Titel As String
                    Titel = "Datenbankverbindung"
                    Fehlertext = "Prozedur    : fctDB_AnwenderNew" & vbNewLine & _
                                 "Fehlernummer: " & Err.Number & vbNewLine & _
                                 "Fehlertext  : " & Err.Description
                    MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' -1 after the message. The Finally then closes the connection.
                    Return -1

                Finally
                    connection.Close()
                End Try
            End Using
        End Using

    End Function

    ''' <summary>
    ''' Calls usp_DB_AnwenderDelete with a login name and returns its return code, or -1 on NULL or
    ''' error.
    ''' </summary>
    Public Function fctDB_AnwenderDelete(ByVal LogInName As String) As Integer

        Using connection As New SqlClient.SqlConnection
            Using command As New SqlClient.SqlCommand
                Try

                    subAktuelleDatenbank()

                    '                                                           ' Datenbankverbindung öffnen
                    connection.ConnectionString = strConnectionString

                    ' SQL Kommando ausfüllen
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                       "usp_DB_AnwenderDelete"

                    With command.Parameters
                        ' The same 20-character limit as in fctDB_AnwenderNew, so a name that was
                        ' cut there is cut the same way here.
                        .Add("@LogInName", SqlDbType.VarChar, 20).Value = LogInName
                        .Add("@RetValue", SqlDbType.Int).Direction = ParameterDirection.ReturnValue
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteNonQuery()

                    Return IIf(IsDBNull(command.Parameters("@RetValue").Value), -1, command.Parameters("@RetValue").Value)

                Catch etp As Exception
                    Dim Fehlertext As String
                    Dim Titel As String
                    Titel = "Datenbankverbindung"
                    Fehlertext = "Prozedur    : fctDB_AnwenderDelete" & vbNewLine & _
                                 "Fehlernummer: " & Err.Number & vbNewLine & _
                                 "Fehlertext  : " & Err.Description
                    MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return -1

                Finally
                    connection.Close()
                End Try
            End Using
        End Using

    End Function


    ''' <summary>
    ''' Fetches an RTF text for a document kind, graphic area and booking from usp_UDF_RTFText. It
    ''' returns "" when the output is NULL and Nothing after an error.
    ''' </summary>
    Public Function fctDBRTFText(ByVal DokuArt As String, ByVal GrafikBereich As Byte, ByVal BuchungsIdent As Integer) As String

        Dim PrintText As String = Nothing

        Using connection As New SqlClient.SqlConnection
            Using command As New SqlClient.SqlCommand
                Try

                    ' Datenbankverbindung öffnen
                    connection.ConnectionString = modDB.strConnectionString

                    ' SQL Kommando ausfüllen
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                       "usp_UDF_RTFText"

                    With command.Parameters
                        ' VarChar(3): the document kind is cut to three characters.
                        .Add("@DokuArt", SqlDbType.VarChar, 3).Value = DokuArt
                        .Add("@GrafikBereich", SqlDbType.TinyInt).Value = GrafikBereich
                        .Add("@BuchungsIdent", SqlDbType.Int).Value = BuchungsIdent
                        ' NVarChar(max) keeps any Unicode characters of the RTF text.
                        .Add("@RTFText", SqlDbType.NVarChar, -1).Direction = ParameterDirection.Output
                        .Add("@RetValue", SqlDbType.Int).Direction = ParameterDirection.ReturnValue
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteNonQuery()

                    ' A NULL text becomes "".
                    PrintText = IIf(IsDBNull(command.Parameters("@RTFText").Value), "", command.Parameters("@RTFText").Value)
                    Dim Counter As Integer = IIf(IsDBNull(command.Parameters("@RetValue").Value), -1, command.Parameters("@RetValue").Value)

                    Return PrintText

                Catch etp As Exception
                    Dim Fehlertext As String
                    Dim Titel As String
                    Titel = "Datenbankverbindung"
                    Fehlertext = "Prozedur    : fctDBRTFText" & vbNewLine & _
                                 "Fehlernummer: " & Err.Number & vbNewLine & _
                                 "Fehlertext  : " & Err.Description
                    MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' Returns Nothing, the initial value, since the assignment above did not
                    ' complete.
                    Return PrintText

                Finally
                    connection.Close()
                End Try
            End Using
        End Using

    End Function

    ''' <summary>
    ''' Fetches an RTF text for a dunning notice and text area from usp_UDF_RTFTextMahnung. It
    ''' returns "" for NULL and Nothing after an error.
    ''' </summary>
    Public Function fctDBRTFTextMahnung(ByVal MahntextBereich As Byte, ByVal MahnungIdent As Integer) As String

        Dim MahnungText As String = Nothing

        Using connection As New SqlClient.SqlConnection
            Using command As New SqlClient.SqlCommand
                Try

                    ' Datenbankverbindung öffnen
                    connection.ConnectionString = modDB.strConnectionString

                    ' SQL Kommando ausfüllen
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                       "usp_UDF_RTFTextMahnung"

                    With command.Parameters
                        .Add("@MahntextBereich", SqlDbType.TinyInt).Value = MahntextBereich
                        .Add("@MahnungIdent", SqlDbType.Int).Value = MahnungIdent
                        ' VarChar(max) here, while fctDBRTFText uses NVarChar(max).
                        .Add("@RTFText", SqlDbType.VarChar, -1).Direction = ParameterDirection.Output
                        .Add("@RetValue", SqlDbType.Int).Direction = ParameterDirection.ReturnValue
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteNonQuery()

                    ' The If operator evaluates only the chosen branch, so a NULL gives "" without
                    ' touching the conversion.
                    MahnungText = If(IsDBNull(command.Parameters("@RTFText").Value), "", command.Parameters("@RTFText").Value)
                    Dim Counter As Integer = IIf(IsDBNull(command.Parameters("@RetValue").Value), -1, command.Parameters("@RetValue").Value)

                    Return MahnungText

                Catch etp As Exception
                    Dim Fehlertext As String
                    Dim Titel As String
                    Titel = "Datenbankverbindung"
                    Fehlertext = "Prozedur    : fctDBRTFTextMahnung" & vbNewLine & _
                                "Fehlernummer: " & Err.Number & vbNewLine & _
                                "Fehlertext  : " & Err.Description
                    MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return MahnungText

                Finally
                    connection.Close()
                End Try
            End Using
        End Using

    End Function

    ''' <summary>
    ''' Converts a booking quantity between units through usp_CompMengeUmrechnungMe. Results come
    ''' back through the ByRef arguments. The function result is 0 when the call completed and -1
    ''' after an error, and the procedure's own status arrives separately in RetValue.
    ''' </summary>
    Public Function fctDBMengenUmrechnungMe(ArtikelIdent As Integer, Aktion As String, InMe As String, BuchungsMenge As Decimal, ByRef NewBuchMenge As Decimal, ByRef Start_Bez As String, ByRef Stopp_Bez As String, ByRef Error_Text As String, ByRef RetValue As Integer) As Integer

        Using connection As New SqlClient.SqlConnection
            Using command As New SqlClient.SqlCommand
                Try

                    ' Datenbankverbindung öffnen
                    connection.ConnectionString = modDB.strConnectionString

                    ' SQL Kommando ausfüllen
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                        "usp_CompMengeUmrechnungMe"

                    With command.Parameters
                        .Add("@ArtikelIdent", SqlDbType.Int).Value = ArtikelIdent
                        ' Char(5) for both the action and the unit, so shorter values are padded
                        ' with spaces and longer ones cut.
                        .Add("@Aktion", SqlDbType.Char, 5).Value = Aktion
                        .Add("@INMe", SqlDbType.Char, 5).Value = InMe
                        .Add("@BuchMenge", SqlDbType.Decimal, 9).Value = BuchungsMenge
                        ' The converted quantity comes back as Money, with four decimals, and is
                        ' assigned to the Decimal argument.
                        .Add("@NeueMenge", SqlDbType.Money).Direction = ParameterDirection.Output
                        .Add("@Start_Bez", SqlDbType.VarChar, 30).Direction = ParameterDirection.Output
                        .Add("@Stopp_Bez", SqlDbType.VarChar, 30).Direction = ParameterDirection.Output
                        .Add("@Error_Text", SqlDbType.VarChar, 500).Direction = ParameterDirection.Output
                        .Add("@RetValue", SqlDbType.Int).Direction = ParameterDirection.ReturnValue
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteNonQuery()

                    ' These ByRef arguments are written only after a successful call. After an
                    ' error they keep the values the caller passed in.
                    NewBuchMenge = IIf(IsDBNull(command.Parameters("@NeueMenge").Value), 0, command.Parameters("@NeueMenge").Value)
                    Start_Bez = IIf(IsDBNull(command.Parameters("@Start_Bez").Value), "", command.Parameters("@Start_Bez").Value)
                    Stopp_Bez = IIf(IsDBNull(command.Parameters("@Stopp_Bez").Value), "", command.Parameters("@Stopp_Bez").Value)
                    Error_Text = IIf(IsDBNull(command.Parameters("@Error_Text").Value), "", command.Parameters("@Error_Text").Value)
                    ' The procedure's return code goes to RetValue, with -1 if it is NULL. The
                    ' caller checks it in addition to this function's own result.
                    RetValue = IIf(IsDBNull(command.Parameters("@RetValue").Value), -1, command.Parameters("@RetValue").Value)
                    Return 0
                Catch etp As Exception
                    Dim Fehlertext As String
                    Dim Titel As String
                    Titel = "Datenbankverbindung"
                    Fehlertext = "Prozedur    : fctDBMengeUmrechnungMe" & vbNewLine & _
                                 "Fehlernummer: " & Err.Number & vbNewLine & _
                                 "Fehlertext  : " & Err.Description
                    MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' -1 means the call itself failed, not that the procedure reported an error.
                    Return -1

                Finally
                    connection.Close()
                End Try
            End Using
        End Using

    End Function

    ''' <summary>
    ''' Returns the count that usp_CountJournal writes for a booking ident, or 0 after an error.
    ''' </summary>
    Public Function fcCountJournal(ByVal Ident As Integer) As Integer

        Dim CountJournal As Integer = 0

        Try
            ' Datenbankverbindung öffnen
            Using connection As New SqlClient.SqlConnection
                connection.ConnectionString = modDB.strConnectionString

                ' SQL Kommando ausfüllen
                Using command As New SqlClient.SqlCommand
                    command.Connection = connection
                    command.CommandType = CommandType.StoredProcedure
                    command.CommandText = _
                       "usp_CountJournal"

                    With command.Parameters
                        .Add("@BuchungsIdent", SqlDbType.Int).Value = Ident
                        .Add("@CountJournal", SqlDbType.Int).Direction = ParameterDirection.Output
                    End With

                    If connection.State = ConnectionState.Closed Then
                        connection.Open()
                    End If

                    command.ExecuteScalar()

                    connection.Close()

                    ' A NULL count cannot be converted to Integer. That leads to the message and a
                    ' return of 0.
                    CountJournal = command.Parameters("@CountJournal").Value


                End Using
            End Using

            ' Return Wert
            Return CountJournal

        Catch etp As Exception
            Dim Fehlertext As String
            Dim Titel As String
            Titel = "Datenbankverbindung"
            Fehlertext = "Funktion    : fctCountJournal" & vbNewLine & _
                         "Fehlernummer: " & Err.Number & vbNewLine & _
                         "Fehlertext  : " & Err.Description
            MessageBox.Show(Fehlertext, Titel, MessageBoxButtons.OK, MessageBoxIcon.Error)

            Return CountJournal

        End Try

    End Function

    ''' <summary>
    ''' Shows one message box per SQL Server instance that SqlDataSourceEnumerator finds on the
    ''' local network, giving the server name and, for named instances, the instance name.
    ''' </summary>
    Public Sub subInstanzen()
        'My object to hold all the available sql instances of DBEngine running on this machine
        Dim mydt As DataTable = System.Data.Sql.SqlDataSourceEnumerator.Instance.GetDataSources

        ' Rows are indexed from 0 to Count - 1. An empty result shows no message at all.
        Dim I As Integer
        For I = 0 To mydt.Rows.Count - 1
            Dim dr As DataRow = mydt.Rows(I)
            ' ServerName is converted with CType. A named instance adds its name, prefixed with a
            ' backslash, in the next step.
            Dim strServer As String = CType(dr("ServerName"), String)
            Dim strInstance As String = ""
            'A named instance will have the Servername\InstanceName 
            If dr("InstanceName") IsNot DBNull.Value Then
                ' Example: server SRV1 with instance SQLEXPRESS shows "Instance: \SQLEXPRESS". A
                ' default instance has a NULL InstanceName and shows an empty instance text.
                strInstance = "\" & dr("InstanceName")
            End If
            MessageBox.Show("Werte: Server: " & strServer.ToString & " Instance: " & strInstance.ToString)
        Next
    End Sub

End Module
