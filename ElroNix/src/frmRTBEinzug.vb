' Dialog for editing the left, right and first-line indents of a rich text box. The caller fills
' the three properties, Shown copies them into the numeric fields, and OK writes the converted
' entries back through fctMillimeterToTwips. DialogResult is OK only when at least one value
' changed; otherwise it is No. The window position is restored on Load and saved on FormClosing
' under the same key.
Option Compare Text

Public Class frmRTBEinzug

    Public Property RTBEinzugLinks As Integer
    Public Property RTBEinzugRechts As Integer
    Public Property RTBEinzugZeile1 As Integer

    Private Sub frmRTBEinzug_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        subLesenSettings()
        subControlStyle(Me, False, False)
        Me.Icon = My.Resources.Indent
        nupEinzugLinks.Focus()
    End Sub

    Private Sub frmRTBEinzug_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        subSchreibenSettings()
    End Sub

    Overloads Sub subLesenSettings()
        Try
            ' If reading the stored point fails, an error message is shown and the form keeps its
            ' default location.
            Me.Location = fctReadPoint("frmRTBEinzug_Location", "A"c, Nothing)
        Catch ex As Exception
            fctShowMessageError(New String() {Me.Name, "subLesenSettings", Err.Number, Err.Description, "Einstellungen für das Frame lassen sich nicht lesen"}, "Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Overloads Sub subSchreibenSettings()
        Try
            subWritePoint("frmRTBEinzug_Location", Me.Location, "A"c, Nothing)
        Catch ex As Exception
            fctShowMessageError(New String() {Me.Name, "subSchreibenSettings", Err.Number, Err.Description, "Einstellungen für das Frame lassen sich nicht schreiben"}, "Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub frmRTBEinzug_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' Each property's Integer value is put into the matching field as text, with "0" as the
        ' fallback.
        nupEinzugLinks.Text = If(String.IsNullOrEmpty(RTBEinzugLinks), "0", RTBEinzugLinks)
        nupEinzugRechts.Text = If(String.IsNullOrEmpty(RTBEinzugRechts), "0", RTBEinzugRechts)
        nupEinzugZeile1.Text = If(String.IsNullOrEmpty(RTBEinzugZeile1), "0", RTBEinzugZeile1)
        ' The last Focus call wins, so the left indent field ends up focused.
        nupEinzugRechts.Focus()
        nupEinzugZeile1.Focus()
        nupEinzugLinks.Focus()
    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        ' Or does not short-circuit, so all three CInt conversions always run, and non-numeric
        ' text in any field throws.
        If RTBEinzugLinks <> CInt(nupEinzugLinks.Text) Or _
            RTBEinzugRechts <> CInt(nupEinzugRechts.Text) Or _
            RTBEinzugZeile1 <> CInt(nupEinzugZeile1.Text) Then

            RTBEinzugLinks = fctMillimeterToTwips(Me, CInt(nupEinzugLinks.Text.Trim))
            RTBEinzugRechts = fctMillimeterToTwips(Me, CInt(nupEinzugRechts.Text.Trim))
            RTBEinzugZeile1 = fctMillimeterToTwips(Me, CInt(nupEinzugZeile1.Text.Trim))
            Me.DialogResult = DialogResult.OK
        Else
            ' Unchanged values give No, the same result as cancelling.
            Me.DialogResult = DialogResult.No
        End If
        Me.Close()
    End Sub

    Private Sub btnAbbrechen_Click(sender As System.Object, e As System.EventArgs) Handles btnAbbrechen.Click
        Me.DialogResult = DialogResult.No
        Me.Close()
    End Sub

End Class
