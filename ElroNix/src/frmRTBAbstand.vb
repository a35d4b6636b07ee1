' A dialog for editing the two spacing values (Abstand vor and danach) exchanged with the caller
' through RTBsbWert and RTBsaWert. The caller sets both values before showing the form, and Shown
' copies them into the numeric fields. OK converts both fields from millimetres to twips, writes
' them back and returns DialogResult.OK, but only if a field differs from its incoming text.
' Otherwise, and on cancel, the result is No. The window location is restored on Load and stored
' on FormClosing under the key "frmRTBAbstand_Location".
Option Compare Text

Public Class frmRTBAbstand

    ' deklarieren der Eigenschaften
    Public Property RTBsbPosition As Integer
    ''' <summary>
    ''' Holds the text shown in nudAbstandVor on entry and the twips value as text after an OK with
    ''' changes. RTBsaWert does the same for nudAbstandDanach.
    ''' </summary>
    Public Property RTBsbWert As String
    Public Property RTBsaPosition As Integer
    Public Property RTBsaWert As String

    Private Sub frmRTBAbstand_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        Call subLesenSettings()
        Call modStyleAndEvents.subControlStyle(Me, False, False)

        Me.Icon = My.Resources.Indent

    End Sub

    Private Sub frmRTBAbstand_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Runs on every close path, including both buttons and the window's close box, so the
        ' location is always saved.
        Call subSchreibenSettings()

    End Sub

    Sub subLesenSettings()

        ' Position des Fensters aus der Registry oder Datei laden
        Try
            Me.Location = fctReadPoint("frmRTBAbstand_Location", "A"c, Nothing)
        Catch Fehler As Exception
            ' A read failure only shows a message, so the form still opens at its default
            ' location.
            Call fctShowMessageError(New String() {Me.Name,
                                                  "subLesenSettings",
                                                  CStr(Err.Number),
                                                  Err.Description,
                                                  "Einstellungen für das Frame lassen sich nicht lesen"},
                                     "Einstellungen",
                                     MessageBoxButtons.OK,
                                     MessageBoxIcon.Asterisk,
                                     MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    Sub subSchreibenSettings()

        ' Position des Fensters in Registry oder Datei schreiben
        Try
            Call subWritePoint("frmRTBAbstand_Location", Me.Location, "A"c, Nothing)
        Catch Fehler As Exception
            Call fctShowMessageError(New String() {Me.Name,
                                                   "subSchreibenSettings",
                                                   CStr(Err.Number),
                                                   Err.Description,
                                                   "Einstellungen für das Frame lassen sich nicht schreiben"},
                                     "Einstellungen",
                                     MessageBoxButtons.OK,
                                     MessageBoxIcon.Asterisk,
                                     MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ' Standardwerte anzeigen beim Laden des Frames
    Private Sub frmRTBAbstand_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown

        ' Werte anzeigen
        nudAbstandVor.Text = If(String.IsNullOrEmpty(Me.RTBsbWert), "0", Me.RTBsbWert)
        nudAbstandDanach.Text = If(String.IsNullOrEmpty(Me.RTBsaWert), "0", Me.RTBsaWert)

        ' Focusing Danach first and Vor last leaves the initial focus on nudAbstandVor.
        nudAbstandDanach.Focus()
        nudAbstandVor.Focus()

    End Sub

    Private Sub btnOK_Click(sender As Object, e As System.EventArgs) Handles btnOK.Click
        Try

            ' Nothing compares equal to "", so an empty incoming value with a field showing "0"
            ' counts as a change.
            If (Me.RTBsbWert <> nudAbstandVor.Text) Or (Me.RTBsaWert <> nudAbstandDanach.Text) Then
                ' Non-numeric text makes CInt throw, and the empty Catch then skips Close, so the
                ' dialog stays open.
                Me.RTBsbWert = CStr(fctMillimeterToTwips(Me, CInt(nudAbstandVor.Text.Trim)))
                Me.RTBsaWert = CStr(fctMillimeterToTwips(Me, CInt(nudAbstandDanach.Text.Trim)))
                Me.DialogResult = DialogResult.OK
            Else
                Me.DialogResult = DialogResult.No
            End If

            Me.Close()

        Catch Err As Exception

        End Try
    End Sub

    Private Sub btnAbbrechen_Click(sender As Object, e As System.EventArgs) Handles btnAbbrechen.Click
        Me.DialogResult = vbNo

        Me.Close()

    End Sub

End Class
