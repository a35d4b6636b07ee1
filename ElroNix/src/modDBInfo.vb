' Lists the SQL Server instances that SqlDataSourceEnumerator finds, either as one message box per
' value or as a numbered German text report of server and instance names.
Option Compare Text

Imports Microsoft.VisualBasic
Imports System.Data.Sql

Module modDBInfo

    ''' <summary>
    ''' Shows one dialog for each column of each row, so 2 servers with 4 columns give 8 dialogs;
    ''' enumeration errors are not caught here.
    ''' </summary>
    Sub subInstanzen()
        Dim srvtable As DataTable = _
          SqlDataSourceEnumerator.Instance.GetDataSources()
        Dim row As DataRow
        Dim col As DataColumn

        For Each row In srvtable.Rows
            For Each col In srvtable.Columns
                MessageBox.Show(col.ColumnName _
                                    & ": " & row(col).ToString())
            Next col
        Next row
    End Sub

    Public Function fctDBInstanzen() As String
        Dim s As String = Nothing
        s = s & "Folgende MSSQL-Instanzen konnten festgestellt werden: " & vbNewLine

        Dim srvtable As DataTable
        Try
            ' If enumeration throws, the caller receives only the header line.
            srvtable = SqlDataSourceEnumerator.Instance.GetDataSources()
        Catch ex As Exception
            ' Kein Verzeichnis der Instanzen (z.B. Mono: nicht implementiert)
            Return s
        End Try
        Dim ZE As Integer = 0
        Dim row As DataRow
        Dim strServer As String
        Dim strInstance As String

        For i As Integer = 0 To srvtable.Rows.Count - 1
            ' Numbering starts at 1, so the third row is reported as "Server-Name 3".
            ZE += 1
            row = srvtable.Rows(i)
            strServer = CStr(row("ServerName"))
            strInstance = ""
            ' A default instance has no instance name and is listed under the server name alone.
            If row("InstanceName") IsNot System.DBNull.Value Then
                ' For example, instance SQLEXPRESS becomes "\SQLEXPRESS".
                strInstance = CStr("\" & row("InstanceName"))
            End If
            s = s & "Server-Name " & ZE.ToString & ": " & vbTab & strServer.ToString & vbNewLine
            s = s & "Instanzen-Name " & ZE.ToString & ": " & vbTab & strInstance.ToString & vbNewLine
            row = Nothing
        Next

        Return s

    End Function

End Module
