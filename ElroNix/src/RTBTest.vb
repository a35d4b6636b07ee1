''' <summary>
''' Loads a hand-built RTF string into a RichTextBox on form load, giving a centred Arial block at
''' font size 17 half-points, which is 8.5 pt.
''' </summary>
Public Class RTBTest

    Private Sub RTBTest_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Erzeugung Stringrtf
        Dim rtf1 As String
        rtf1 = "{\rtf1\ansi\ansicpg1252\deff0\deflang1031{\fonttbl{\f0\fnil\fcharset0 Arial;}}" & _
               "\viewkind4\uc1\pard\qc\fs17\line Bank: Ihr Geld von uns" & _
               "\par Kontonummer: 123 456 789 0 " & _
               "\u9679? Bankleitzahl: 123 456 78\fs48\par \fs17" & _
               "\par}"

        Me.RichTextBox1.Rtf = rtf1
    End Sub
End Class
