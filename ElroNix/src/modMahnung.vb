' Wraps six stored procedures that each act on a single Mahnung record: activating it, the
' Abbruch/Reakt call, stepping to the next or previous level, setting the level directly, and
' deleting it. Every function takes the same path. It creates a fresh connection from
' strConnectionString and binds its arguments as typed, named parameters. It then runs the
' procedure with ExecuteNonQuery, copies the output parameters into ByRef arguments and returns
' the procedure's return value. No state is kept between calls, and nothing in this module
' requires the functions to be called in a particular order. Exceptions are not passed to the
' caller; they are shown in a message box and the function returns 0.
Option Compare Text

''' <summary>
''' Module members are shared and can be called unqualified from anywhere in the project.
''' </summary>
Module modMahnung
    ''' <summary>
    ''' Runs usp_DoMahnungAktivieren for MahnungIdent on behalf of AnwenderIdent. Three kinds of
    ''' result reach the caller: the procedure's own return code, -1 when the return value came back
    ''' as DBNull, or 0 after a caught exception. In the exception case, MahntextIdent and ErrorText
    ''' keep whatever values the caller passed in.
    ''' </summary>
    Public Function fctDoMahnungAktivieren( _
        ByVal MahnungIdent As Integer, _
        ByVal DelFlag As Boolean, _
        ByVal AnwenderIdent As Integer, _
        ByRef MahntextIdent As Integer, _
        ByRef ErrorText As String _
        ) As Integer

        ' Deklarationsteil:
        Dim SqlErrorText As String
        Dim Caption As String
        ' Integer locals start at 0, which is what the function returns if the Try block fails
        ' before this variable is assigned.
        Dim lngRetValue As Integer

        ' Ablaufteil:
        Using cnDB As New SqlClient.SqlConnection, _
                cmdDB As New SqlClient.SqlCommand
            ' Connection and command are created per call and disposed at End Using. The Finally
            ' below closes the connection even when the Return inside the Try leaves early.
            Try
                ' strConnectionString is read on each call, so a change to it takes effect on the
                ' next call.
                cnDB.ConnectionString = strConnectionString
                cmdDB.Connection = cnDB

                With cmdDB
                    ' With StoredProcedure, CommandText is the procedure name and SqlClient binds
                    ' parameters by name. Each name added below must therefore match a parameter
                    ' of the procedure, while the order of the Add calls does not matter.
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "usp_DoMahnungAktivieren"

                    With .Parameters
                        ' Input-Parameters:
                        .Add("@MahnungIdent", SqlDbType.Int).Value _
                            = MahnungIdent
                        ' Boolean maps to Bit, so True is sent as 1 and False as 0.
                        .Add("@DelFlag", SqlDbType.Bit).Value _
                            = DelFlag
                        .Add("@AnwenderIdent", SqlDbType.Int).Value _
                            = AnwenderIdent

                        ' Output-/Return-Value Paramters:
                        .Add("@MahntextIdent", SqlDbType.Int).Direction _
                            = ParameterDirection.Output

                        ' A VarChar output parameter needs an explicit size. Text longer than 200
                        ' characters written by the procedure arrives cut to that length.
                        .Add("@ErrorText", SqlDbType.VarChar, 200).Direction _
                            = ParameterDirection.Output

                        ' ReturnValue receives the integer from the procedure's RETURN statement.
                        ' Its name is not sent to the server, so it need not match anything in the
                        ' procedure.
                        .Add("@RetValue", SqlDbType.Int).Direction _
                            = ParameterDirection.ReturnValue
                    End With

                    ' Connection aufbauen, falls geschlossen:
                    If cnDB.State = ConnectionState.Closed Then cnDB.Open()

                    ' Datenbank-Query ausführen:
                    .ExecuteNonQuery()

                    ' Output-Parameter aus Command auf Variablen legen, da 
                    ' Dataset nicht zurückkommt!
                    MahntextIdent = CInt(IIf(IsDBNull(.Parameters("@MahntextIdent").Value), 0, _
                        .Parameters("@MahntextIdent").Value))

                    ' DBNull becomes an empty string, so ErrorText = "" covers a procedure that
                    ' never set @ErrorText.
                    ErrorText = CStr(IIf(IsDBNull(.Parameters("@ErrorText").Value), "", _
                        .Parameters("@ErrorText").Value))

                    ' Return-Value-Parameter auf Variable legen, da 
                    ' Dataset nicht zurückkommt!
                    lngRetValue = CInt(IIf(IsDBNull(.Parameters("@RetValue").Value), -1, _
                        .Parameters("@RetValue").Value))

                    ' Return-Value zurückgeben:
                    Return lngRetValue
                End With

            Catch ex As Exception
                ' Fehler anzeigen mit allen Infos:
                SqlErrorText = "Prozedur    : fctDoMahnungAktivieren" & ControlChars.CrLf _
                    & "Fehlernummer: " & Err.Number & ControlChars.CrLf _
                        & "Fehlertext  : " & Err.Description
                ' In a Catch block VB fills Err from the caught exception, so the number and text
                ' describe ex. The same box appears for any failure in the Try, not only
                ' connection problems, including an error raised by the procedure itself.
                Caption = "Datenbankverbindung"
                MessageBox.Show(SqlErrorText, Caption, _
                                MessageBoxButtons.OK, MessageBoxIcon.Error)

            Finally
                ' Verbindung zur Datenbank auflösen:
                cnDB.Close()
            End Try
        End Using

        ' Reached only after an exception, because the successful path returns inside the With
        ' block. The value here is 0, since lngRetValue is assigned directly before the inner
        ' Return and nothing in between can throw.
        Return lngRetValue
    End Function

    ''' <summary>
    ''' Same sequence as fctDoMahnungAktivieren, run against usp_DoMahnungAbbruch_Reakt. It adds the
    ''' Abbruch flag and has no MahntextIdent output, so the caller learns the outcome only through
    ''' the return value and ErrorText.
    ''' </summary>
    Public Function fctDoMahnungAbbruch_Reakt( _
        ByVal MahnungIdent As Integer, _
        ByVal Abbruch As Boolean, _
        ByVal DelFlag As Boolean, _
        ByVal AnwenderIdent As Integer, _
        ByRef ErrorText As String _
        ) As Integer

        ' Deklarationsteil:
        Dim SqlErrorText As String
        Dim Caption As String
        ' Stays 0 when an exception is caught before the return value is read.
        Dim lngRetValue As Integer

        ' Ablaufteil:
        Using cnDB As New SqlClient.SqlConnection, _
                cmdDB As New SqlClient.SqlCommand
            Try
                cnDB.ConnectionString = strConnectionString
                cmdDB.Connection = cnDB

                With cmdDB
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "usp_DoMahnungAbbruch_Reakt"

                    With .Parameters
                        ' Input-Parameters:
                        .Add("@MahnungIdent", SqlDbType.Int).Value _
                            = MahnungIdent
                        ' Abbruch is passed through unchanged as a Bit; whichever action it
                        ' selects is decided inside the procedure.
                        .Add("@Abbruch", SqlDbType.Bit).Value _
                            = Abbruch
                        .Add("@DelFlag", SqlDbType.Bit).Value _
                            = DelFlag
                        .Add("@AnwenderIdent", SqlDbType.Int).Value _
                            = AnwenderIdent

                        ' Output-/Return-Value Paramters:
                        .Add("@ErrorText", SqlDbType.VarChar, 200).Direction _
                            = ParameterDirection.Output

                        ' A DBNull return value is mapped to -1 below, which keeps it apart from
                        ' the 0 produced by the exception path.
                        .Add("@RetValue", SqlDbType.Int).Direction _
                            = ParameterDirection.ReturnValue
                    End With

                    ' Connection aufbauen, falls geschlossen:
                    If cnDB.State = ConnectionState.Closed Then cnDB.Open()

                    ' Datenbank-Query ausführen:
                    .ExecuteNonQuery()

                    ' Output-Parameter aus Command auf Variablen legen, da 
                    ' Dataset nicht zurückkommt!
                    ErrorText = CStr(IIf(IsDBNull(.Parameters("@ErrorText").Value), "", _
                        .Parameters("@ErrorText").Value))

                    ' Return-Value-Parameter auf Variable legen, da 
                    ' Dataset nicht zurückkommt!
                    lngRetValue = CInt(IIf(IsDBNull(.Parameters("@RetValue").Value), -1, _
                        .Parameters("@RetValue").Value))

                    ' Return-Value zurückgeben:
                    Return lngRetValue
                End With

            Catch ex As Exception
                ' Fehler anzeigen mit allen Infos:
                SqlErrorText = "Prozedur    : fctDoMahnungAbbruch_Reakt" & ControlChars.CrLf _
                    & "Fehlernummer: " & Err.Number & ControlChars.CrLf _
                        & "Fehlertext  : " & Err.Description
                Caption = "Datenbankverbindung"
                ' After the box is closed, execution falls through to the Return below, and
                ' ErrorText still holds the caller's original value rather than the exception
                ' text.
                MessageBox.Show(SqlErrorText, Caption, _
                                MessageBoxButtons.OK, MessageBoxIcon.Error)

            Finally
                ' Verbindung zur Datenbank auflösen:
                cnDB.Close()
            End Try
        End Using

        ' Reached only through the Catch branch, with lngRetValue still 0.
        Return lngRetValue
    End Function

    ''' <summary>
    ''' Calls usp_DoMahnungNextLevel with MahnstufeAusOV as an extra input and returns the resulting
    ''' MahntextIdent through the ByRef argument. Apart from the procedure name it matches
    ''' fctDoMahnungPreviousLevel parameter for parameter.
    ''' </summary>
    Public Function fctDoMahnungNextLevel(
        ByVal MahnungIdent As Integer,
        ByVal MahnstufeAusOV As Integer,
        ByVal DelFlag As Boolean,
        ByVal AnwenderIdent As Integer,
        ByRef MahntextIdent As Integer,
        ByRef ErrorText As String
        ) As Integer

        ' Deklarationsteil:
        Dim SqlErrorText As String
        Dim Caption As String
        Dim lngRetValue As Integer

        ' Ablaufteil:
        Using cnDB As New SqlClient.SqlConnection,
                cmdDB As New SqlClient.SqlCommand
            Try
                cnDB.ConnectionString = strConnectionString
                cmdDB.Connection = cnDB

                With cmdDB
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "usp_DoMahnungNextLevel"

                    With .Parameters
                        ' Input-Parameters:
                        .Add("@MahnungIdent", SqlDbType.Int).Value = MahnungIdent
                        ' TinyInt holds 0 to 255, so MahnstufeAusOV must lie in that range. A
                        ' value such as 300 or -1 cannot be converted when the command executes,
                        ' and it ends in the Catch branch with a return of 0.
                        .Add("@MahnstufeAusOV", SqlDbType.TinyInt).Value = MahnstufeAusOV
                        .Add("@DelFlag", SqlDbType.Bit).Value = DelFlag
                        .Add("@AnwenderIdent", SqlDbType.Int).Value = AnwenderIdent

                        ' Output-/Return-Value Paramters:
                        .Add("@MahntextIdent", SqlDbType.Int).Direction = ParameterDirection.Output
                        ' Output values exist only after ExecuteNonQuery has run, so they are read
                        ' after the call and never before.
                        .Add("@ErrorText", SqlDbType.VarChar, 200).Direction = ParameterDirection.Output
                        .Add("@RetValue", SqlDbType.Int).Direction = ParameterDirection.ReturnValue
                    End With

                    ' Connection aufbauen, falls geschlossen:
                    If cnDB.State = ConnectionState.Closed Then cnDB.Open()

                    ' Datenbank-Query ausführen:
                    .ExecuteNonQuery()

                    ' Output-Parameter aus Command auf Variablen legen, da
                    ' Dataset nicht zurückkommt!
                    MahntextIdent = CInt(IIf(IsDBNull(.Parameters("@MahntextIdent").Value), 0,
                        .Parameters("@MahntextIdent").Value))

                    ' ErrorText is copied before the return value is read, so on success both
                    ' ByRef outputs are set even if the return value turns out to be DBNull.
                    ErrorText = CStr(IIf(IsDBNull(.Parameters("@ErrorText").Value), "",
                        .Parameters("@ErrorText").Value))

                    ' Return-Value-Parameter auf Variable legen, da
                    ' Dataset nicht zurückkommt!
                    lngRetValue = CInt(IIf(IsDBNull(.Parameters("@RetValue").Value), -1,
                        .Parameters("@RetValue").Value))

                    ' Return-Value zurückgeben:
                    Return lngRetValue
                End With

            Catch ex As Exception
                ' Fehler anzeigen mit allen Infos:
                SqlErrorText = "Prozedur    : fctDoMahnungNextLevel" & ControlChars.CrLf _
                    & "Fehlernummer: " & Err.Number & ControlChars.CrLf _
                        & "Fehlertext  : " & Err.Description
                Caption = "Datenbankverbindung"
                MessageBox.Show(SqlErrorText, Caption,
                                MessageBoxButtons.OK, MessageBoxIcon.Error)

            Finally
                ' Verbindung zur Datenbank auflösen:
                cnDB.Close()
            End Try
        End Using

        ' Only the exception path gets here, so the result is 0.
        Return lngRetValue
    End Function

    ''' <summary>
    ''' Mirror of fctDoMahnungNextLevel that calls usp_DoMahnungPreviousLevel. It uses the same
    ''' parameters and the same result rules: -1 for a DBNull return value, 0 after a caught
    ''' exception, and 0 for a DBNull MahntextIdent.
    ''' </summary>
    Public Function fctDoMahnungPreviousLevel(
        ByVal MahnungIdent As Integer,
        ByVal MahnstufeAusOV As Integer,
        ByVal DelFlag As Boolean,
        ByVal AnwenderIdent As Integer,
        ByRef MahntextIdent As Integer,
        ByRef ErrorText As String
        ) As Integer

        ' Deklarationsteil:
        Dim SqlErrorText As String
        Dim Caption As String
        Dim lngRetValue As Integer

        ' Ablaufteil:
        Using cnDB As New SqlClient.SqlConnection,
                cmdDB As New SqlClient.SqlCommand
            Try
                cnDB.ConnectionString = strConnectionString
                cmdDB.Connection = cnDB

                With cmdDB
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "usp_DoMahnungPreviousLevel"

                    With .Parameters
                        ' Input-Parameters:
                        .Add("@MahnungIdent", SqlDbType.Int).Value = MahnungIdent
                        ' The same 0 to 255 limit as in fctDoMahnungNextLevel applies to this
                        ' TinyInt input.
                        .Add("@MahnstufeAusOV", SqlDbType.TinyInt).Value = MahnstufeAusOV
                        .Add("@DelFlag", SqlDbType.Bit).Value = DelFlag
                        .Add("@AnwenderIdent", SqlDbType.Int).Value = AnwenderIdent

                        ' Output-/Return-Value Paramters:
                        .Add("@MahntextIdent", SqlDbType.Int).Direction = ParameterDirection.Output
                        .Add("@ErrorText", SqlDbType.VarChar, 200).Direction = ParameterDirection.Output
                        .Add("@RetValue", SqlDbType.Int).Direction = ParameterDirection.ReturnValue
                    End With

                    ' Connection aufbauen, falls geschlossen:
                    If cnDB.State = ConnectionState.Closed Then cnDB.Open()

                    ' Datenbank-Query ausführen:
                    .ExecuteNonQuery()

                    ' Output-Parameter aus Command auf Variablen legen, da
                    ' Dataset nicht zurückkommt!
                    MahntextIdent = CInt(IIf(IsDBNull(.Parameters("@MahntextIdent").Value), 0,
                        .Parameters("@MahntextIdent").Value))

                    ' Because DBNull is mapped to 0 just above, a 0 in MahntextIdent covers both a
                    ' NULL from the procedure and a stored value of 0.
                    ErrorText = CStr(IIf(IsDBNull(.Parameters("@ErrorText").Value), "",
                        .Parameters("@ErrorText").Value))

                    ' Return-Value-Parameter auf Variable legen, da
                    ' Dataset nicht zurückkommt!
                    lngRetValue = CInt(IIf(IsDBNull(.Parameters("@RetValue").Value), -1,
                        .Parameters("@RetValue").Value))

                    ' Return-Value zurückgeben:
                    Return lngRetValue
                End With

            Catch ex As Exception
                ' Fehler anzeigen mit allen Infos:
                SqlErrorText = "Prozedur    : fctDoMahnungPreviousLevel" & ControlChars.CrLf _
                    & "Fehlernummer: " & Err.Number & ControlChars.CrLf _
                        & "Fehlertext  : " & Err.Description
                Caption = "Datenbankverbindung"
                MessageBox.Show(SqlErrorText, Caption,
                                MessageBoxButtons.OK, MessageBoxIcon.Error)

            Finally
                ' Verbindung zur Datenbank auflösen:
                cnDB.Close()
            End Try
        End Using

        ' Only the exception path gets here, after the message box, with 0 as the result.
        Return lngRetValue
    End Function

    ''' <summary>
    ''' Calls usp_DoMahnungDirektSetzen with two text identifiers, MahntextIdentAusOV and
    ''' MahntextIdentFuture, in addition to MahnungIdent, DelFlag and AnwenderIdent. The resulting
    ''' MahntextIdent comes back through the ByRef argument.
    ''' </summary>
    Public Function fctDoMahnungDirektSetzen(
        ByVal MahnungIdent As Integer,
        ByVal MahntextIdentAusOV As Integer,
        ByVal MahntextIdentFuture As Integer,
        ByVal DelFlag As Boolean,
        ByVal AnwenderIdent As Integer,
        ByRef MahntextIdent As Integer,
        ByRef ErrorText As String
        ) As Integer

        ' Deklarationsteil:
        Dim SqlErrorText As String
        Dim Caption As String
        Dim lngRetValue As Integer

        ' Ablaufteil:
        Using cnDB As New SqlClient.SqlConnection,
                cmdDB As New SqlClient.SqlCommand
            Try
                cnDB.ConnectionString = strConnectionString
                cmdDB.Connection = cnDB

                With cmdDB
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "usp_DoMahnungDirektSetzen"

                    With .Parameters
                        ' Input-Parameters:
                        .Add("@MahnungIdent", SqlDbType.Int).Value = MahnungIdent
                        ' Both identifier inputs are sent as TinyInt while the MahntextIdent
                        ' output is read as Int, so each input must lie between 0 and 255. For
                        ' example, 256 would fail when the command executes and end in the Catch
                        ' branch.
                        .Add("@MahntextIdentAusOV", SqlDbType.TinyInt).Value = MahntextIdentAusOV
                        .Add("@MahntextIdentFuture", SqlDbType.TinyInt).Value = MahntextIdentFuture
                        .Add("@DelFlag", SqlDbType.Bit).Value = DelFlag
                        .Add("@AnwenderIdent", SqlDbType.Int).Value = AnwenderIdent

                        ' Output-/Return-Value Paramters:
                        .Add("@MahntextIdent", SqlDbType.Int).Direction = ParameterDirection.Output
                        .Add("@ErrorText", SqlDbType.VarChar, 200).Direction = ParameterDirection.Output
                        ' As in the other functions, the return code is read from this parameter
                        ' after execution, with DBNull mapped to -1.
                        .Add("@RetValue", SqlDbType.Int).Direction = ParameterDirection.ReturnValue
                    End With

                    ' Connection aufbauen, falls geschlossen:
                    If cnDB.State = ConnectionState.Closed Then cnDB.Open()

                    ' Datenbank-Query ausführen:
                    .ExecuteNonQuery()

                    ' Output-Parameter aus Command auf Variablen legen, da
                    ' Dataset nicht zurückkommt!
                    MahntextIdent = CInt(IIf(IsDBNull(.Parameters("@MahntextIdent").Value), 0,
                        .Parameters("@MahntextIdent").Value))

                    ' Set only when ExecuteNonQuery succeeds; after an exception the caller's own
                    ' value is left in place.
                    ErrorText = CStr(IIf(IsDBNull(.Parameters("@ErrorText").Value), "",
                        .Parameters("@ErrorText").Value))

                    ' Return-Value-Parameter auf Variable legen, da
                    ' Dataset nicht zurückkommt!
                    lngRetValue = CInt(IIf(IsDBNull(.Parameters("@RetValue").Value), -1,
                        .Parameters("@RetValue").Value))

                    ' Return-Value zurückgeben:
                    Return lngRetValue
                End With

            Catch ex As Exception
                ' Fehler anzeigen mit allen Infos:
                SqlErrorText = "Prozedur    : fctDoMahnungDirektSetzen" & ControlChars.CrLf _
                    & "Fehlernummer: " & Err.Number & ControlChars.CrLf _
                        & "Fehlertext  : " & Err.Description
                ' The procedure name built into the message text is what tells this box apart from
                ' the other functions' otherwise identical boxes.
                Caption = "Datenbankverbindung"
                MessageBox.Show(SqlErrorText, Caption,
                                MessageBoxButtons.OK, MessageBoxIcon.Error)

            Finally
                ' Verbindung zur Datenbank auflösen:
                cnDB.Close()
            End Try
        End Using

        ' Only the exception path gets here, so the result is 0.
        Return lngRetValue
    End Function

    ''' <summary>
    ''' Calls usp_DoMahnungDelete with only the Mahnung and user identifiers. It has no DelFlag
    ''' input and no MahntextIdent output, so success or failure shows only in the return value and
    ''' ErrorText.
    ''' </summary>
    Public Function fctDoMahnungDelete(
        ByVal MahnungIdent As Integer,
        ByVal AnwenderIdent As Integer,
        ByRef ErrorText As String
        ) As Integer

        ' Deklarationsteil:
        Dim SqlErrorText As String
        Dim Caption As String
        Dim lngRetValue As Integer

        ' Ablaufteil:
        Using cnDB As New SqlClient.SqlConnection,
                cmdDB As New SqlClient.SqlCommand
            Try
                cnDB.ConnectionString = strConnectionString
                cmdDB.Connection = cnDB

                With cmdDB
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "usp_DoMahnungDelete"

                    With .Parameters
                        ' Input-Parameters:
                        .Add("@MahnungIdent", SqlDbType.Int).Value = MahnungIdent
                        ' AnwenderIdent is passed on as on every other call in this module; what
                        ' the procedure does with it is up to the procedure.
                        .Add("@AnwenderIdent", SqlDbType.Int).Value = AnwenderIdent

                        ' Output-/Return-Value Paramters:
                        .Add("@ErrorText", SqlDbType.VarChar, 200).Direction = ParameterDirection.Output
                        ' A DBNull here becomes -1 below, while a caught exception yields 0.
                        .Add("@RetValue", SqlDbType.Int).Direction = ParameterDirection.ReturnValue
                    End With

                    ' Connection aufbauen, falls geschlossen:
                    If cnDB.State = ConnectionState.Closed Then cnDB.Open()

                    ' Datenbank-Query ausführen:
                    .ExecuteNonQuery()

                    ' Output-Parameter aus Command auf Variablen legen, da
                    ' Dataset nicht zurückkommt!
                    ErrorText = CStr(IIf(IsDBNull(.Parameters("@ErrorText").Value), "",
                        .Parameters("@ErrorText").Value))

                    ' Return-Value-Parameter auf Variable legen, da
                    ' Dataset nicht zurückkommt!
                    lngRetValue = CInt(IIf(IsDBNull(.Parameters("@RetValue").Value), -1,
                        .Parameters("@RetValue").Value))

                    ' Return-Value zurückgeben:
                    Return lngRetValue
                End With

            Catch ex As Exception
                ' Fehler anzeigen mit allen Infos:
                SqlErrorText = "Prozedur    : fctDoMahnungDelete" & ControlChars.CrLf _
                    & "Fehlernummer: " & Err.Number & ControlChars.CrLf _
                        & "Fehlertext  : " & Err.Description
                ' Any exception, from opening the connection to reading the outputs, ends here,
                ' and the user sees the box before the function returns.
                Caption = "Datenbankverbindung"
                MessageBox.Show(SqlErrorText, Caption,
                                MessageBoxButtons.OK, MessageBoxIcon.Error)

            Finally
                ' Verbindung zur Datenbank auflösen:
                cnDB.Close()
            End Try
        End Using

        ' Reached only after the message box, with the result still 0.
        Return lngRetValue
    End Function

End Module
