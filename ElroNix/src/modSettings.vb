' Keeps program settings as text in the cached DataSet dsSettingPool and offers typed read and
' write pairs on top of it. Area "A" uses the AnwenderSets table and any other area uses
' SystemSets. Every typed reader goes through fctLesenSetting, which looks the name up and falls
' back to a per-type default. Every writer turns its value into text and hands it to
' subSchreibenSetting, which updates or appends the cached row. Size is stored as
' "width;height:flag" and Point as "x;y", both cut out of the structure's ToString text, while
' fctReadOldSettings copies all My.Settings entries into the Anwender table; Option Compare Text
' makes the string comparisons and Select Case matches here case-insensitive.
Option Compare Text
Imports System.Data.SqlClient

Module modSettings


    ''' <summary>
    ''' Adds one row per My.Settings property to a view over the Anwender table, with UserIdent 0,
    ''' area "A", not locked and not active. It then saves the Anwender table through daSettingPool
    ''' and shows the row count; any error is only shown in a message box.
    ''' </summary>
    Public Function fctReadOldSettings() As Integer
        '-- Einmalig um die Settings aus dem Setting-File nach SQL-Server übernehmen
        '--
        Try
            Dim strName As String = Nothing
            Dim intAnzahl = 0
            Dim arrTyp As String()
            Dim arrSize As String()
            Dim arrPoint As String()
            Dim dvSetting As New DataView(dsSettingPool.Tables("Anwender")) '-- das Schema in den Anwendersettings
            Dim objItem As System.Configuration.SettingsProperty
            Dim row As DataRowView
            '-- Jetzt alle vorhandenen Settings der entsprechenden Namespace-Gruppe
            '-- Settings lesen

            For Each objItem In My.Settings.Properties


                row = dvSetting.AddNew
                row.Item("Name") = objItem.Name
                row.Item("UserIdent") = 0
                ' The type name is cut at its dots, so System.Drawing.Size becomes "Size" and
                ' System.String becomes "String"; this short name is both stored and used to pick
                ' the case below.
                arrTyp = objItem.PropertyType.ToString.Split(".")

                row.Item("Typ") = arrTyp(arrTyp.Length - 1)

                Select Case arrTyp(arrTyp.Length - 1)
                    Case "Size"
                        If objItem.DefaultValue Is Nothing Then
                            row.Item("DefaultWert") = "..."
                        Else
                            ' The default text is split at commas and its first two parts are
                            ' joined with ";"; a default without a comma makes arrSize(1) throw,
                            ' which ends the whole import in the Catch.
                            arrSize = objItem.DefaultValue.ToString.Split(",")
                            row.Item("DefaultWert") = arrSize(0) & ";" & arrSize(1)
                        End If
                        If My.Settings(objItem.Name) Is Nothing Then
                            row.Item("Wert") = "..."
                        Else
                            ' Size.ToString gives "{Width=800, Height=600}", which splits at ",",
                            ' "=" and "}" into "{Width", "800", " Height", "600", "", so parts 1
                            ' and 3 are the numbers; the ":False" suffix fits the "w;h:flag"
                            ' layout that fctReadSize cuts off at the colon.
                            Dim strSize As String() = My.Settings(objItem.Name).ToString().Split(","c, "="c, "}"c)
                            row.Item("Wert") = strSize(1) & ";" & strSize(3) & ":" & "False"
                        End If

                        row.Item("Bereich") = "A"
                        row.Item("Gesperrt") = False
                        row.Item("Aktiv") = False
                    Case "Point"
                        If objItem.DefaultValue Is Nothing Then
                            row.Item("DefaultWert") = "..."
                        Else
                            arrPoint = objItem.DefaultValue.ToString.Split(",")
                            row.Item("DefaultWert") = arrPoint(0) & ";" & arrPoint(1)
                        End If
                        If My.Settings(objItem.Name) Is Nothing Then
                            row.Item("Wert") = "..."
                        Else
                            ' "{X=10,Y=20}" splits into "{X", "10", "Y", "20", "", giving "10;20"
                            ' with no flag, because fctReadPoint splits only at ";".
                            Dim strPoint As String() = My.Settings(objItem.Name).ToString().Split(","c, "="c, "}"c)
                            row.Item("Wert") = strPoint(1) & ";" & strPoint(3)
                        End If
                        row.Item("Bereich") = "A"
                        row.Item("Gesperrt") = False
                        row.Item("Aktiv") = False
                    Case Else
                        ' Every other type is stored as its plain ToString text, and a missing
                        ' default or value is stored as "...".
                        row.Item("DefaultWert") = If(objItem.DefaultValue Is Nothing, "...", objItem.DefaultValue.ToString)
                        row.Item("Wert") = If(My.Settings(objItem.Name) Is Nothing, "...", My.Settings(objItem.Name).ToString)
                        row.Item("Bereich") = "A"
                        row.Item("Gesperrt") = False
                        row.Item("Aktiv") = False
                End Select

                ' EndEdit commits the new row into the table, so it counts as a pending change for
                ' HasChanges and Update.
                row.EndEdit()
            Next

            If dsSettingPool.HasChanges Then
                daSettingPool.Update(dsSettingPool, "Anwender")
            End If
            MessageBox.Show("DataSet jetzt " & dvSetting.Count.ToString)

            fctReadOldSettings = 0

        Catch ex As Exception
            MessageBox.Show("Fehler: " & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Reads only from the cached tables, never from the database. With a SetUGName the key is name
    ''' and sub-name joined by "_", e.g. "FormSize" and "Main" give "FormSize_Main".
    ''' </summary>
    Public Function fctLesenSetting(ByVal SetTyp As String, ByVal SetName As String, ByVal SetBereich As Char, Optional ByVal SetUGName As String = Nothing) As String
        Dim dv As DataView
        Dim RecNo As Integer
        fctLesenSetting = Nothing
        Dim strSetName = If(IsNothing(SetUGName), SetName, SetName & "_" & SetUGName)
        '-- Lesen des Wertes aus dem Cache
        If SetBereich = "A" Then
            dv = New DataView(dsSettingPool.Tables("AnwenderSets")) '-- das Schema in den Anwendersettings
        Else
            dv = New DataView(dsSettingPool.Tables("SystemSets"))
        End If
        ' Find needs the view sorted on the searched column; it returns the row's index in the
        ' sorted view, or -1 when no Name matches.
        dv.Sort = "Name"
        RecNo = dv.Find(strSetName)
        If RecNo <> -1 Then
            ' A stored DBNull value comes back as an empty string.
            fctLesenSetting = If(IsDBNull(dv.Item(RecNo)("Wert")), "", dv.Item(RecNo)("Wert"))
        Else
            '-- falls kein Eintrag vorhanden, default-Wert nehmen
            Select Case SetTyp
                ' These fallbacks for a missing row are texts the typed readers can convert: Size
                ' and Point give "0;0" (a 0x0 size or the origin), Boolean gives "False", String
                ' gives "", and every other type name gives "0".
                Case "Size"
                    fctLesenSetting = "0;0"
                Case "Point"
                    fctLesenSetting = "0;0"
                Case "Boolean"
                    fctLesenSetting = "False"
                Case "String"
                    fctLesenSetting = ""
                Case Else
                    fctLesenSetting = "0"
            End Select
        End If
    End Function


    ''' <summary>
    ''' Uses the same key and area rules as fctLesenSetting. An existing row only gets a new Wert
    ''' and Aktiv set to True, while a new row is appended with the current projAnwenderIdent. Any
    ''' exception is reported through fctShowMessageError and is not passed on to the caller.
    ''' </summary>
    Public Sub subSchreibenSetting(ByVal SetTyp As String, ByVal SetName As String, ByVal SetWert As String, Optional ByVal SetBereich As Char = "A", Optional ByVal SetUGName As String = Nothing)

        Try
            Dim strKey As String = Nothing
            Dim strSetName As String = If(IsNothing(SetUGName), SetName, SetName & "_" & SetUGName)
            Dim intAnwenderIdent = projAnwenderIdent
            Dim dv As DataView
            Dim RecNo As Integer
            Dim row As DataRowView
            If SetBereich = "A" Then
                dv = New DataView(dsSettingPool.Tables("AnwenderSets")) '-- das Schema in den Anwendersettings
            Else
                dv = New DataView(dsSettingPool.Tables("SystemSets"))
            End If
            dv.Sort = "Name"

            '--
            '-- Suchen, ob Wert bereits vorhanden ist
            RecNo = dv.Find(strSetName)
            ' Updating returns at once, so the stored procedure below runs only when a row is
            ' newly added.
            If RecNo <> -1 Then
                dv.Item(RecNo).BeginEdit()
                dv.Item(RecNo)("Wert") = SetWert
                dv.Item(RecNo)("Aktiv") = True
                dv.Item(RecNo).EndEdit()
                Return
            End If

            '--
            '-- Wert existiert nicht, also anfügen
            row = dv.AddNew()
            row.Item("Name") = strSetName
            row.Item("AnwenderIdent") = projAnwenderIdent
            row.Item("Typ") = SetTyp
            row.Item("Bereich") = SetBereich
            row.Item("Wert") = SetWert
            row.Item("Sperre") = False
            row.Item("Aktiv") = True
            row.EndEdit()

            ' For a new user-area setting of any user other than ident 1, the same name, type,
            ' area and value also go to usp_IdentityNewSettings with AnwenderIdent fixed to 1. And
            ' evaluates both conditions, because it does not short-circuit.
            If projAnwenderIdent <> 1 And SetBereich = "A" Then

                    Dim SqlSelectCmd As New SqlCommand
                    Dim SqlCb As New SqlCommandBuilder
                    ' Using disposes the connection even when ExecuteNonQuery throws; that
                    ' exception then reaches the Catch below.
                    Using sqlconn As New SqlConnection
                    sqlconn.ConnectionString = strConnectionString

                    Dim sqlCmd As New SqlCommand
                    sqlCmd.Connection = sqlconn
                    sqlCmd.CommandType = CommandType.StoredProcedure
                    sqlCmd.CommandText = "usp_IdentityNewSettings"

                    With sqlCmd.Parameters
                        .Add("@Name", SqlDbType.VarChar, 70).Value = strSetName
                        .Add("@AnwenderIdent", SqlDbType.SmallInt).Value = 1
                        .Add("@Typ", SqlDbType.Char, 10).Value = SetTyp
                        .Add("@Bereich", SqlDbType.Char, 1).Value = SetBereich
                        .Add("@Wert", SqlDbType.Text).Value = SetWert
                        .Add("@Aktiv", SqlDbType.Bit).Value = True

                    End With

                    If sqlconn.State = ConnectionState.Closed Then sqlconn.Open()
                    sqlCmd.ExecuteNonQuery()

                    sqlconn.Close()
                    End Using
            End If
        Catch ex As Exception
            Dim strPrgPath As String = "Setzen Setting"
            ' Err.Number is turned into text so it fits the String array, which
            ' fctShowMessageError receives together with module, method and message.
            Dim strError As String() = {"modSettings", "subSchreibenSetting", Err.Number, Err.Description, "Fehler beim Schreiben des Settings"}
            fctShowMessageError(strError, strPrgPath, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub


    ''' <summary>
    ''' Keeps only the text before the colon and takes width and height from its two ";" parts; CInt
    ''' throws if either part is not numeric.
    ''' </summary>
    Public Function fctReadSize(ByVal SetName As String, Optional ByVal SetBereich As Char = "A", Optional ByVal SetUGName As String = Nothing) As System.Drawing.Size
        Dim strWert As String = fctLesenSetting("Size", SetName, SetBereich, SetUGName)
        Dim arrSizeWert As String() = strWert.Split(":")
        Dim arrSizeValues As String() = arrSizeWert(0).Split(";")
        Dim sizWert As New Size(CInt(arrSizeValues(0)), CInt(arrSizeValues(1)))
        Dim sizHoechst As Size = SystemInformation.PrimaryMonitorMaximizedWindowSize
        ' If either side is larger than the primary monitor's maximized window size, that whole
        ' size is returned: a stored "3000;500" with a maximum of 1920x1040 yields 1920x1040, not
        ' 1920x500.
        If sizWert.Height > sizHoechst.Height Or sizWert.Width > sizHoechst.Width Then
            Return sizHoechst
        Else
            Return sizWert
        End If

    End Function
    Public Sub subWriteSize(ByVal SetName As String, ByVal SetWert As System.Drawing.Size, Optional ByVal SetBereich As Char = "A", Optional ByVal SetUGName As String = Nothing)
        Dim strWert As String = SetWert.ToString()
        Dim strSize As String() = strWert.Split(","c, "="c, "}"c)
        ' Size {Width=800, Height=600} is stored as "800;600:True"; fctReadSize discards the flag.
        Dim strSetting As String = strSize(1) & ";" & strSize(3) & ":" & "True"
        subSchreibenSetting("Size", SetName, strSetting, SetBereich, SetUGName)
    End Sub


    ''' <summary>
    ''' "10;20" gives Point(10, 20); unlike fctReadSize, this neither strips a ":" suffix nor limits
    ''' the point to the screen.
    ''' </summary>
    Public Function fctReadPoint(ByVal SetName As String, Optional ByVal SetBereich As Char = "A", Optional ByVal SetUGName As String = Nothing) As System.Drawing.Point
        Dim strWert As String = fctLesenSetting("Point", SetName, SetBereich, SetUGName)
        Dim arrPointWert As String() = strWert.Split(";")
        Return New Point(CInt(arrPointWert(0)), CInt(arrPointWert(1)))
    End Function
    Public Sub subWritePoint(ByVal SetName As String, ByVal SetWert As System.Drawing.Point, Optional ByVal SetBereich As Char = "A", Optional ByVal SetUGName As String = Nothing)
        Dim strWert As String = SetWert.ToString()
        Dim strPoint As String() = strWert.Split(","c, "="c, "}"c)
        Dim strSetting As String = strPoint(1) & ";" & strPoint(3)
        subSchreibenSetting("Point", SetName, strSetting, SetBereich, SetUGName)
    End Sub


    Public Function fctReadString(ByVal SetName As String, Optional ByVal SetBereich As Char = "A", Optional ByVal SetUGName As String = Nothing) As String
        fctReadString = fctLesenSetting("String", SetName, SetBereich, SetUGName)
    End Function
    Public Sub subWriteString(ByVal SetName As String, ByVal SetWert As String, Optional ByVal SetBereich As Char = "A", Optional ByVal SetUGName As String = Nothing)
        subSchreibenSetting("String", SetName, SetWert, SetBereich, SetUGName)
    End Sub


    Public Function subReadBoolean(ByVal SetName As String, Optional ByVal SetBereich As Char = "A", Optional ByVal SetUGName As String = Nothing) As Boolean
        ' CBool accepts the "True"/"False" text that subWriteBoolean writes, and a missing setting
        ' reads as False.
        subReadBoolean = CBool(fctLesenSetting("Boolean", SetName, SetBereich, SetUGName))
    End Function
    Public Sub subWriteBoolean(ByVal SetName As String, ByVal SetWert As Boolean, Optional ByVal SetBereich As Char = "A", Optional ByVal SetUGName As String = Nothing)
        subSchreibenSetting("Boolean", SetName, CStr(SetWert), SetBereich, SetUGName)
    End Sub


    Public Function fctReadInt32(ByVal SetName As String, Optional ByVal SetBereich As Char = "A", Optional ByVal SetUGName As String = Nothing) As System.Int32
        ' A missing setting reads as 0 through the "0" fallback.
        fctReadInt32 = CInt(fctLesenSetting("Int32", SetName, SetBereich, SetUGName))
    End Function
    Public Sub subWriteInt32(ByVal SetName As String, ByVal SetWert As System.Int32, Optional ByVal SetBereich As Char = "A", Optional ByVal SetUGName As String = Nothing)
        subSchreibenSetting("Int32", SetName, CStr(SetWert), SetBereich, SetUGName)
    End Sub


    Public Function fctReadByte(ByVal SetName As String, Optional ByVal SetBereich As Char = "A", Optional ByVal SetUGName As String = Nothing) As Byte
        ' CByte throws for text outside 0 to 255, which values written by subWriteByte never
        ' produce.
        fctReadByte = CByte(fctLesenSetting("Byte", SetName, SetBereich, SetUGName))
    End Function
    Public Sub subWriteByte(ByVal SetName As String, ByVal SetWert As Byte, Optional ByVal SetBereich As Char = "A", Optional ByVal SetUGName As String = Nothing)
        subSchreibenSetting("Byte", SetName, CStr(SetWert), SetBereich, SetUGName)
    End Sub


    Public Function fctReadDecimal(ByVal SetName As String, Optional ByVal SetBereich As Char = "A", Optional ByVal SetUGName As String = Nothing) As Decimal
        ' CStr and CDec both use the current culture's number format, so a value round-trips when
        ' it is written and read under the same culture.
        fctReadDecimal = CDec(fctLesenSetting("Decimal", SetName, SetBereich, SetUGName))
    End Function
    Public Sub subWriteDecimal(ByVal SetName As String, ByVal SetWert As Decimal, Optional ByVal SetBereich As Char = "A", Optional ByVal SetUGName As String = Nothing)
        subSchreibenSetting("Decimal", SetName, CStr(SetWert), SetBereich, SetUGName)
    End Sub


    Public Function fctReadInt16(ByVal SetName As String, Optional ByVal SetBereich As Char = "A", Optional ByVal SetUGName As String = Nothing) As Short
        fctReadInt16 = CShort(fctLesenSetting("Int16", SetName, SetBereich, SetUGName))
    End Function
    Public Sub subWriteInt16(ByVal SetName As String, ByVal SetWert As Int16, Optional ByVal SetBereich As Char = "A", Optional ByVal SetUGName As String = Nothing)
        subSchreibenSetting("Int16", SetName, CStr(SetWert), SetBereich, SetUGName)
    End Sub


End Module
