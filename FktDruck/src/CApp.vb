''' <summary>
''' Holds program-wide shared values and writes error records. ErrorLogPath is filled from
''' CGH.GetAppDir on the first read while it is still empty, and that value is then reused. File
''' names are appended to it directly, so it must end with a path separator. WriteErrorToProtocol
''' opens two files there in append mode: fehler.txt gets one line with program name, version, time,
''' intro text and the exception message; fehler2.txt gets a separator line and the same header with
''' the full ex.ToString. ShowFehlermeldung logs through WriteErrorToProtocol first.
''' GetOpenDatenbank always throws, so code that needs a database has to receive a CDB from its
''' caller.
''' </summary>
Public Class CApp

    Private Shared fErrorLogPath As String

    Friend Shared Property ErrorLogPath() As String
        Get
            If CString.IstLeer(fErrorLogPath) Then
                fErrorLogPath = CGH.GetAppDir()
            End If
            Return fErrorLogPath
        End Get
        Set(ByVal Value As String)
            fErrorLogPath = Value
        End Set
    End Property

    Friend Shared ReadOnly Property ProgramName() As String
        Get
            Return "FktDruck"
        End Get
    End Property

    Friend Shared ReadOnly Property ProgramVersion() As String
        Get
            Return CGH.FileVersion
        End Get
    End Property


    Public Shared Function GetOpenDatenbank() As CDB
        Throw New Exception("Datenbank muss gesetzt werden und kann nicht automatisch ermittelt werden.")
    End Function

    Friend Shared Sub ShowFehlermeldung(ByVal Einleitungstext As String, ByVal ex As Exception, _
        ByVal parNurProtokollieren As Boolean)
        WriteErrorToProtocol(Einleitungstext, ex)

        parNurProtokollieren = True 'weil User es doch als irritierend empfindet, z.B. bei Pg Authentifizierung

        If Not parNurProtokollieren Then

            Dim s As String

            s = Einleitungstext
            If s.Length = 0 Then
                s = "Es ist ein Fehler aufgetreten:"
            End If

            If Not ex Is Nothing Then
                s = s & vbCrLf & ex.Message
            End If

            MessageBox.Show(s, ProgramName)
        End If
    End Sub

    Friend Shared Sub WriteErrorToProtocol(ByVal Einleitungstext As String, ByVal ex As Exception)
        Dim MsgText As String = ""
        Dim SR As System.IO.StreamWriter
        Dim ex1 As Exception

        Try

            SR = New System.IO.StreamWriter(ErrorLogPath & "fehler.txt", True)

            If Not ex Is Nothing Then MsgText = ex.Message

            SR.WriteLine(ProgramName & "(" & ProgramVersion & ") " & Now.ToString & " " & Einleitungstext & ":" & MsgText)

            SR.Close()

            SR = New System.IO.StreamWriter(ErrorLogPath & "fehler2.txt", True)
            SR.WriteLine(vbCrLf + "---------------------------------------------------------------------------------------------")

            If Not ex Is Nothing Then MsgText = ex.ToString

            SR.WriteLine(ProgramName & "(" & ProgramVersion & ") " & Now.ToString & " " & Einleitungstext & " " & MsgText)

            SR.Close()

        Catch ex1
        End Try
    End Sub
End Class
