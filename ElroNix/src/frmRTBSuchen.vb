' Searches the text of a caller-supplied RichTextBox for the term typed into this form, selecting
' and scrolling to each hit. "Suchen" always finds the first occurrence. "Weitersuchen" continues
' from the current selection in the box, so it is only enabled after a successful first search and
' is disabled again whenever the term changes. The form's screen position is restored on load and
' saved on closing under the same settings key.
Option Compare Text

Public Class frmRTBSuchen

    Dim strAktion$
    Dim strClose$ = "CANCEL"
    Dim bolSizeReset As Boolean = False


    Dim StartPosition1 As Integer = 0
    Dim StartPositionNext As Integer = 0

    ''' <summary>
    ''' Must be set before either search button is clicked: both handlers read its Text and move its
    ''' selection.
    ''' </summary>
    Public Property RTB() As RichTextBox

    Private Sub frmRTBSuchen_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        subLesenSettings()
        Call subControlStyle(Me, False, IIf(strAktion = "DEL", True, False))
        Me.Icon = My.Resources.Search_Doc

        ' Continuing needs a previous hit, because the next search starts from the box's current
        ' selection.
        btnWeitersuchen.Enabled = False
    End Sub

    Private Sub frmRTBSuchen_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown
        txbSuchtext.Focus()
    End Sub

    Private Sub frmRTBSuchen_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        subSchreibenSettings()
    End Sub

    Sub subLesenSettings()
        Try
            ' Reads the position that subSchreibenSettings stores under this key on closing.
            Me.Location = fctReadPoint("frmRTBSuchen_Location", "A"c, Nothing)
        Catch ex As Exception
            Dim strMeldung() As String = {Me.Name, "subLesenSettings", CStr(Err.Number), Err.Description, "Einstellungen für das Frame lassen sich nicht lesen"}
            fctShowMessageError(strMeldung, "Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Sub subSchreibenSettings()
        Try
            subWritePoint("frmRTBSuchen_Location", Me.Location, "A"c, Nothing)
        Catch ex As Exception
            Dim strMeldung() As String = {Me.Name, "subSchreibenSettings", CStr(Err.Number), Err.Description, "Einstellungen für das Frame lassen sich nicht schreiben"}
            fctShowMessageError(strMeldung, "Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub btnSuchen_Click(sender As Object, e As EventArgs) Handles btnSuchen.Click
        'Nun der eigentliche Suchvorgang
        Try
            ' Mit InStr Starposition des Suchtextes feststellen
            Dim SearchText As String = RTB.Text

            Dim CompMethode As CompareMethod

            ' Binary comparison is case-sensitive and Text ignores case; this explicit argument
            ' takes precedence over Option Compare for InStr.
            If chkGrossKlein.Checked = True Then
                CompMethode = CompareMethod.Binary
            Else
                CompMethode = CompareMethod.Text
            End If
            ' InStr counts from 1 and returns 0 when there is no match. An empty search term
            ' returns 1, giving a zero-length selection at the start.
            StartPosition1 = InStr(1, SearchText, txbSuchtext.Text, CompMethode)
            If StartPosition1 = 0 Then
                MessageBox.Show("Suchtext: '" & txbSuchtext.Text.ToString & "' wurde nicht gefunden!", "Kein Treffer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            btnWeitersuchen.Enabled = True
            ' Subtracting 1 turns the 1-based InStr result into the 0-based index that RichTextBox
            ' uses.
            RTB.Select(StartPosition1 - 1, txbSuchtext.Text.Length)
            RTB.ScrollToCaret()
            RTB.Focus()

        Catch ex As Exception
            MessageBox.Show("Fehler beim Suchen", "Problem")
        End Try
    End Sub

    Private Sub btnWeitersuchen_Click(sender As Object, e As EventArgs) Handles btnWeitersuchen.Click
        Try
            Dim SearchText As String = RTB.Text

            ' SelectionStart is 0-based. Adding 1 gives the hit's 1-based position, and adding 1
            ' more skips its first character. A hit at index 4 resumes at position 6, which is
            ' index 5, so overlapping occurrences are still found.
            StartPositionNext = RTB.SelectionStart + 2

            Dim CompMethode As CompareMethod
            If chkGrossKlein.Checked = True Then
                CompMethode = CompareMethod.Binary
            Else
                CompMethode = CompareMethod.Text
            End If

            StartPositionNext = InStr(StartPositionNext, SearchText, txbSuchtext.Text, CompMethode)
            If StartPositionNext = 0 Then
                If MessageBox.Show("Der Suchtext: '" & txbSuchtext.Text.ToString & "' konnte kein weiteres Mal gefunden werden!" & vbCrLf & vbCrLf &
                               "Soll der Text von Anfang an neu durchsucht werden?", "Kein erneuter Treffer", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                    ' btnSuchen_Click always searches from position 1, so this restarts the search
                    ' from the top.
                    RTB.SelectionStart = 0
                    btnSuchen_Click(Me, e)
                Else
                    Exit Sub
                End If


            Else
                RTB.Select(StartPositionNext - 1, txbSuchtext.Text.Length)
                RTB.ScrollToCaret()

                RTB.Focus()
            End If

        Catch ex As Exception
            MessageBox.Show("Fehler aufgetreten beim Suchen", "Such-Fehler")
        End Try
    End Sub


    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        Me.Close()
    End Sub

    Private Sub txbSuchtext_TextChanged(sender As Object, e As EventArgs) Handles txbSuchtext.TextChanged
        ' The current selection belongs to the old term, so continuing must wait for a new first
        ' search.
        btnWeitersuchen.Enabled = False
    End Sub
End Class
