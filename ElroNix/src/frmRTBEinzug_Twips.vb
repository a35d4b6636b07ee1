' A dialog for editing three integer indent values: left, right and first line. The caller sets
' the three properties before showing it, and the Shown handler copies them into the input boxes.
' OK parses the boxes and writes them back only when at least one differs, returning OK; otherwise
' it returns No. The window position is read from settings on Load and saved when the form closes.
Option Compare Text
Imports System.Windows.Forms

Public Class frmRTBEinzug_Twips
    ''' <summary>
    ''' The caller sets these before showing the dialog; they change only when OK finds a differing
    ''' value.
    ''' </summary>
    Public Property RTBEinzugLinks As Integer
    Public Property RTBEinzugRechts As Integer
    Public Property RTBEinzugZeile1 As Integer

    Private Sub frmRTBEinzug_Twips_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        subLesenSettings()
        subControlStyle(Me, False, False)

        Me.Icon = My.Resources.Indent
        Me.nbEinzugLinks.Focus()
    End Sub

    Private Sub frmRTBEinzug_Twips_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        subSchreibenSettings()
    End Sub

    Sub subLesenSettings()
        Try
            ' If reading fails, the error is reported and Location is left unassigned, so the form
            ' keeps its default position.
            Me.Location = fctReadPoint("frmRTBEinzug_Location", "A"c, Nothing)
        Catch ex As Exception
            fctShowMessageError({Me.Name, "subLesenSettings", CStr(Err.Number), Err.Description, "Einstellungen für das Frame lassen sich nicht lesen"}, "Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Sub subSchreibenSettings()
        Try
            subWritePoint("frmRTBEinzug_Location", Me.Location, "A"c, Nothing)
        Catch ex As Exception
            fctShowMessageError({Me.Name, "subSchreibenSettings", CStr(Err.Number), Err.Description, "Einstellungen für das Frame lassen sich nicht schreiben"}, "Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub frmRTBEinzug_Twips_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        Me.nbEinzugLinks.Text = CStr(RTBEinzugLinks)
        Me.nbEinzugRechts.Text = CStr(RTBEinzugRechts)
        Me.nbEinzugZeile1.Text = CStr(RTBEinzugZeile1)

        ' Focus moves through each box in turn and ends on the left indent box.
        Me.nbEinzugRechts.Focus()
        Me.nbEinzugZeile1.Focus()
        Me.nbEinzugLinks.Focus()
    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        ' For example, properties 100, 0, 0 with boxes 100, 0, 50 store 50 as the first-line value
        ' and return OK. Identical values return No, so the caller can skip reapplying them.
        If RTBEinzugLinks <> CInt(Me.nbEinzugLinks.Text) Or RTBEinzugRechts <> CInt(Me.nbEinzugRechts.Text) Or RTBEinzugZeile1 <> CInt(Me.nbEinzugZeile1.Text) Then
            RTBEinzugLinks = CInt(Me.nbEinzugLinks.Text)
            RTBEinzugRechts = CInt(Me.nbEinzugRechts.Text)
            RTBEinzugZeile1 = CInt(Me.nbEinzugZeile1.Text)
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            Me.DialogResult = Windows.Forms.DialogResult.No
        End If
        Me.Close()
    End Sub

    Private Sub btnAbbrechen_Click(sender As System.Object, e As System.EventArgs) Handles btnAbbrechen.Click
        ' Cancel returns the same No as an unchanged OK, so the caller cannot tell the two apart.
        Me.DialogResult = Windows.Forms.DialogResult.No
        Me.Close()
    End Sub
End Class
