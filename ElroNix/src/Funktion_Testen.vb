' Test form for several helpers. Loading it calls MakeDatenPool(False) and subControlStyle on
' itself, and Button1 calls MakeDatenPool(False) again and then subSettingPool. Entering rtbNeu
' fills it with a small tab-separated sample table. Three mail routines each build a MailMessage,
' send it through an SmtpClient with SSL and credentials, dispose both, and report the result in a
' message box; they differ in who chooses the addresses and in how a failure is handled.
Imports System.Net.Mail
Public Class Funktion_Testen
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        MakeDatenPool(False)
        subSettingPool()
    End Sub

    Private Sub Funktion_Testen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MakeDatenPool(False)
        subControlStyle(Me, False, False)
    End Sub

    ''' <summary>
    ''' This runs each time the box gains focus, so the Rtf assignment discards whatever it held and
    ''' reloads the sample.
    ''' </summary>
    Private Sub rtbNeu_Enter(sender As Object, e As EventArgs) Handles rtbNeu.Enter
        Try
            With rtbNeu
                .AcceptsTab = True
                .Rtf = "{\rtf1\ansi\ansicpg1252\deff0\deflang1031{\fonttbl{\f0\fnil\fcharset0Microsoft Sans Serif;}} \viewkind4\uc1\pard\f0\fs17 \tab Breakfast\tab Lunch\tab Dinner\par " & vbCrLf & "Coffee\tab Soda\tab Wine\par " & vbCrLf & "Sandwich\tab Salat\tab Burger\par}"
                ' Selecting everything first makes the tab stops below apply to every paragraph,
                ' not only the one holding the caret.
                .SelectAll()
                ' Stops are in pixels. In the header row the leading tab puts Breakfast at 3,
                ' Lunch at 60 and Dinner at 140. In the other rows the first word starts at 0 and
                ' runs past 3, so its tab jumps to 60 and the columns line up.
                .SelectionTabs = New Integer() {3, 60, 140, 220}
            End With
        Catch ex As Exception

        End Try
    End Sub
    Sub eMail2()
        Try
            Dim betreff As String = "Das ist ein Test"
            Dim nachricht As String = "Das ist die Nachricht"
            Dim absender As New MailAddress("kontakt.firma@example.com")
            Dim empfänger As New MailAddress("kontakt.firma@example.com")
            Dim eMail As New MailMessage
            eMail.From = absender
            eMail.To.Add(empfänger)
            eMail.Subject = betreff
            eMail.Body = nachricht
            Dim SmtpMail As New SmtpClient
            SmtpMail.Host = "smtp.googlemail.com"
            SmtpMail.Port = 587  '587 oder 465
            SmtpMail.Credentials = New System.Net.NetworkCredential("kontakt.firma@example.com", "<PASSWORD>")
            SmtpMail.EnableSsl = True 'dank Google muss man hier auf True stellen oder aber es muss eine Einstellung bei Google gemacht werden.Bei gmail sign in weak access aktivieren.. also erlauben
            ' The inner Finally disposes client and message whether Send succeeds or throws; a
            ' throw then goes to the outer Catch, so "gesendet" appears only after a successful
            ' send.
            Try
                SmtpMail.Send(eMail)
            Finally
                SmtpMail.Dispose()
                eMail.Dispose()
            End Try
            MessageBox.Show("gesendet")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' Any failure in this routine, such as a malformed address or a rejected send, closes
            ' the whole application once the message is dismissed.
            Application.Exit()
        End Try
    End Sub
    Sub eMail3()
        Dim eMail As New MailMessage()
        Try
            With eMail
                .From = New MailAddress("Max.Mustermann@example.com")
                .To.Add("Max.Mustermann@example.com")
                .Bcc.Add("erika@mustermann.example")
                .Subject = "Versuch Bcc"
                .Body = "Hallo Freunde"
            End With
            Using smtp As New SmtpClient("mail.arcor.de")
                ' The same message goes out twenty times through one client with only its subject
                ' changing, so the mails are titled "Mail 1" through "Mail 20".
                For i As Integer = 1 To 20
                    eMail.Subject = "Mail " & i.ToString
                    With smtp
                        .EnableSsl = True
                        .Credentials = New System.Net.NetworkCredential("max.mustermann@example.com", "<PASSWORD>")
                        .Send(eMail)
                    End With
                Next
            End Using
        Catch ex As Exception
            MsgBox(ErrorToString)
        Finally
            eMail.Dispose()
        End Try
    End Sub
    Private Sub SendeMail(ByVal absender As MailAddress, ByVal empfänger As MailAddress, ByVal betreff As String, ByVal inhalt As String)
        Try
            Dim nachricht As New MailMessage(absender, empfänger)
            nachricht.Subject = betreff
            nachricht.Body = inhalt
            Dim smtp As New SmtpClient("smtp.googlemail.com")
            smtp.Port = 587
            smtp.Credentials = New System.Net.NetworkCredential("kontakt.firma@example.com", "<PASSWORD>")
            smtp.EnableSsl = True
            Try
                smtp.Send(nachricht)
            Finally
                smtp.Dispose()
                nachricht.Dispose()
            End Try
            MsgBox("E-Mail gesendet...")
        Catch ex As Exception
            ' Unlike eMail2, a failure here only shows the message and leaves the application
            ' running.
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
