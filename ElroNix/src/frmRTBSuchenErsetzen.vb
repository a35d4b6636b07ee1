' Find-and-replace dialog that works on a RichTextBox passed in through the RTB property. Each
' search runs InStr over RTB.Text and leaves the hit selected in the box. Find next and Replace
' continue from the box's current selection, so each step depends on the selection the previous
' one left. The dialog position is restored on load and saved on closing. Option Compare Text
' makes the = comparisons here ignore case, while every InStr call sets its own compare mode.
Option Compare Text

Public Class frmRTBSuchenErsetzen

    ''' <summary>
    ''' Must be assigned before any button is used, because every handler reads and changes this box
    ''' directly.
    ''' </summary>
    Public Property RTB As RichTextBox

    Private strAktion As String
    Private strClose As String = "CANCEL"

    Private bolSizeReset As Boolean = False


    ''' <summary>
    ''' 1-based InStr position of the last match found by btnSuchen, where 0 means no hit.
    ''' </summary>
    Private StartPosition1 As Integer = 0
    Private StartPositionNext As Integer = 0

    Private Sub frmRTBSuchenErsetzen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        subLesenSettings()
        Call subControlStyle(Me, False, IIf(strAktion = "DEL", True, False))
        Me.Icon = My.Resources.Replace
        ' Find next stays off until a first search has found a match, since it continues from the
        ' box's current selection.
        btnWeitersuchen.Enabled = False
    End Sub


    Private Sub frmRTBSuchenErsetzen_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        txbSuchtext.Focus()
    End Sub

    Private Sub frmRTBSuchenErsetzen_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        subSchreibenSettings()
    End Sub

    Public Sub subLesenSettings()
        Try
            ' Reads the location under the same key that subSchreibenSettings writes when the form
            ' closes.
            Me.Location = fctReadPoint("frmRTBSuchenErsetzen_Location", "A"c, Nothing)
        Catch ex As Exception
            fctShowMessageError(New String() {Me.Name, "subLesenSettings", CStr(Err.Number), Err.Description, "Einstellungen für das Frame lassen sich nicht lesen"}, "Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Public Sub subSchreibenSettings()
        Try
            Call subWritePoint("frmRTBSuchenErsetzen_Location", Me.Location, "A"c, Nothing)
        Catch ex As Exception
            fctShowMessageError(New String() {Me.Name, "subSchreibenSettings", CStr(Err.Number), Err.Description, "Einstellungen für das Frame lassen sich nicht schreiben"}, "Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try
    End Sub


    Private Sub btnSuchen_Click(sender As Object, e As EventArgs) Handles btnSuchen.Click
        Try
            ' Plain Text is searched rather than RTF markup, so found positions line up with the
            ' character indices that RTB.Select uses.
            Dim strRTFString As String = RTB.Text
            Dim strVergleich As CompareMethod
            If (chkGrossKlein.Checked) Then
                ' Binary compares exact character codes, so a checked box means a case-sensitive
                ' search.
                strVergleich = CompareMethod.Binary
            Else
                strVergleich = CompareMethod.Text
            End If

            ' The search always starts at the first character, so this button only ever finds the
            ' first occurrence.
            StartPosition1 = InStr(1, strRTFString, txbSuchtext.Text, strVergleich)

            If (StartPosition1 = 0) Then
                MessageBox.Show("Suchtext: '" + txbSuchtext.Text.ToString() + "' wurde nicht gefunden!", "Kein Treffer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            btnWeitersuchen.Enabled = True
            ' InStr counts from 1 and Select counts from 0, so a hit at position 5 selects from
            ' index 4.
            RTB.Select(StartPosition1 - 1, txbSuchtext.Text.Length)
            RTB.ScrollToCaret()
            RTB.Focus()
        Catch ex As Exception
            MessageBox.Show("Fehler beim Suchen", "Suchproblem")
        End Try
    End Sub

    Private Sub btnWeitersuchen_Click(sender As Object, e As EventArgs) Handles btnWeitersuchen.Click
        Try
            Dim strRTFString As String = RTB.Text
            Dim strVergleich As CompareMethod

            ' SelectionStart plus 1 is the 1-based position of the current match, and plus 2
            ' starts one character later so the same match is not found again. With the match at
            ' index 4, the search begins at position 6.
            StartPositionNext = RTB.SelectionStart + 2

            If (chkGrossKlein.Checked) Then
                strVergleich = CompareMethod.Binary
            Else
                strVergleich = CompareMethod.Text
            End If

            StartPositionNext = InStr(StartPositionNext, strRTFString, txbSuchtext.Text, strVergleich)

            If (StartPositionNext = 0) Then
                If (MessageBox.Show("Der Suchtext: '" + txbSuchtext.Text.ToString() + "' konnte kein weiteres Mal gefunden werden!" + vbCrLf + vbCrLf + "Soll der Text von Anfang an neu durchsucht werden?", "Kein erneuter Treffer", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1) = DialogResult.Yes) Then
                    ' On Yes only the caret moves to the start, and the user must click again to
                    ' search.
                    RTB.SelectionStart = 0
                End If
                Exit Sub
            End If

            RTB.Select(StartPositionNext - 1, txbSuchtext.Text.Length)
            RTB.ScrollToCaret()
            RTB.Focus()
        Catch ex As Exception
            MessageBox.Show("Fehler aufgetreten beim Suchen", "Fehler")
        End Try
    End Sub


    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        Me.Close()
    End Sub

    Private Sub txbSuchtext_TextChanged(sender As Object, e As EventArgs) Handles txbSuchtext.TextChanged
        ' A changed search text invalidates the current match, so Find next waits for a new first
        ' search.
        btnWeitersuchen.Enabled = False
    End Sub

    Private Sub btnErsetzen_Click(sender As Object, e As EventArgs) Handles btnErsetzen.Click
        ' Replaces whatever is selected, whether or not it equals the search text, and keeps the
        ' box's formatting at that spot.
        If (RTB.SelectedText.Length <> 0) Then
            RTB.SelectedText = txbErsetzenText.Text
        End If

        ' After the replacement the caret sits just after the inserted text, and adding 1 gives
        ' the 1-based InStr start there. The next hit is then selected, so the following click
        ' replaces it.
        Dim StartPositionReplace As Integer = RTB.SelectionStart + 1
        Dim strVergleich As CompareMethod
        If (chkGrossKlein.Checked) Then
            strVergleich = CompareMethod.Binary
        Else
            strVergleich = CompareMethod.Text
        End If

        StartPositionReplace = InStr(StartPositionReplace, RTB.Text, txbSuchtext.Text, strVergleich)

        If (StartPositionReplace = 0) Then
            MessageBox.Show("Der Suchtext: '" + txbSuchtext.Text.ToString() + "' wurde nicht gefunden", "Kein Treffer", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        RTB.Select(StartPositionReplace - 1, txbSuchtext.Text.Length)
        RTB.ScrollToCaret()
        RTB.Focus()
    End Sub
    Private Sub btnAlleErsetzen_Click(sender As Object, e As EventArgs) Handles btnAlleErsetzen.Click
        ' The selection is saved and restored afterwards, and the restored indices refer to the
        ' changed text.
        Dim intStartPositionAlleReplace As Integer = RTB.SelectionStart
        Dim intStartLength As Integer = RTB.SelectionLength

        ' Works on RTB.Text through the selection, so the formatting is kept. It compares as set
        ' by chkGrossKlein, trims both texts, and replaces every occurrence.
        Dim strVergleich As CompareMethod = If(chkGrossKlein.Checked, CompareMethod.Binary, CompareMethod.Text)
        Dim strSuch As String = Trim(txbSuchtext.Text)
        Dim strErsetzen As String = Trim(txbErsetzenText.Text)
        ' A search text that is empty after trimming replaces nothing.
        If (strSuch.Length <> 0) Then
            Dim intPos As Integer = InStr(1, RTB.Text, strSuch, strVergleich)
            Do While intPos > 0
                RTB.Select(intPos - 1, strSuch.Length)
                RTB.SelectedText = strErsetzen
                ' The search resumes just after the inserted text, so a replacement that contains
                ' the search text is not matched again. Replacing 'ab' with 'xab' at position 1
                ' resumes at position 4.
                intPos = InStr(intPos + strErsetzen.Length, RTB.Text, strSuch, strVergleich)
            Loop
        End If

        RTB.SelectionStart = intStartPositionAlleReplace
        RTB.SelectionLength = intStartLength

        RTB.Focus()
    End Sub
End Class
