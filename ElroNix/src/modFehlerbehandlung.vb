' Shows messages and handles unhandled exceptions on Windows Forms threads. Main registers
' GeneralErrorHandler for Application.ThreadException, and that handler reports the error and ends
' the application.
Option Strict On

Imports VB = Microsoft.VisualBasic

Module modFehlerbehandlung

    ''' <summary>
    ''' Only the text before the first semicolon is shown, so "Fehler;Details" displays "Fehler".
    ''' The user's button choice is returned.
    ''' </summary>
    Public Function fctShowMessage(ByVal Text As String, _
                                                   ByVal Caption As String, _
                                                   ByVal Buttons As System.Windows.Forms.MessageBoxButtons, _
                                                   ByVal Icon As System.Windows.Forms.MessageBoxIcon, _
                                                   Optional ByVal DefaultButton As system.Windows.Forms.MessageBoxDefaultButton = System.Windows.Forms.MessageBoxDefaultButton.Button1) As System.Windows.Forms.DialogResult
        Dim strTexte() As String
        strTexte = Text.Split(";"c)
        Return MessageBox.Show(strTexte(0), Caption, Buttons, Icon, DefaultButton)
    End Function
    Public Sub Main()
        AddHandler Application.ThreadException, AddressOf GeneralErrorHandler
    End Sub

    Private Sub GeneralErrorHandler(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs)
        MsgBox("Unerwarteter Anwendungsfehler: " & vbCrLf & e.Exception.Message.ToString & _
            vbCrLf & vbCrLf & "Source: " & e.Exception.StackTrace.ToString & _
            vbCrLf & vbCrLf & "Bitte kontaktieren Sie den Hersteller", MsgBoxStyle.Critical, "Fehler...")
        ' Reached once the message box is closed, so any unhandled UI-thread exception ends the
        ' application after the user sees the message and stack trace.
        Application.Exit()
    End Sub
    
End Module
