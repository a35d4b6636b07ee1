' Attaches a German context menu to a RichTextBox offering undo, clipboard actions, deletion, font
' and color dialogs, alignment, bullet indentation and a separate editor form. AddContextMenu
' builds the strip once per box and hooks two shared handlers. ContextMenuOpening refreshes
' enabled state, images and visibility every time the menu opens, and ContextMenuItemClicked
' dispatches on the clicked item's Tag. Both handlers find the target box through SourceControl,
' so one pair serves any number of boxes. The opening handler addresses items by position, so the
' order of the Items.Add calls must stay in step with its indexes.
Option Compare Text
Imports System.ComponentModel
Imports ElroNix.modSteuerung
Imports ElroNix.frmRTBSng
Module modKontextMenuRTB

    Public Sub AddContextMenu(ByVal rtb As RichTextBox)

        Dim cms As ContextMenuStrip
        cms = New ContextMenuStrip
        ' Item images set in ContextMenuOpening are scaled to 20 by 20 pixels.
        cms.ImageScalingSize = New Size(20, 20)
        'Opening-Funktion aufrufen, um die aktuellen Infos zu SCMS beim Öffnen einzutragen
        AddHandler cms.Opening, AddressOf ContextMenuOpening
        ' Adding "-" creates a separator. Positions are 0 Undo, 2 Cut, 3 Copy, 4 Paste, 5 Del, 7
        ' font, 8 color, 10 to 12 alignment, 14 and 15 bullets, 17 editor. The Tag strings, not
        ' the captions, select the action.
        cms.Items.Add("Rückgängig").Tag = "Undo"
        cms.Items.Add("-")
        cms.Items.Add("Ausschneiden").Tag = "Cut"
        cms.Items.Add("Kopieren").Tag = "Copy"
        cms.Items.Add("Einfügen").Tag = "Paste"
        cms.Items.Add("Löschen").Tag = "Del"
        cms.Items.Add("-")
        cms.Items.Add("Text formatieren").Tag = "Art"
        cms.Items.Add("Textfarbe ändern").Tag = "Farbe"
        cms.Items.Add("-")
        cms.Items.Add("Links ausrichten").Tag = "Links"
        cms.Items.Add("Mittig ausrichten").Tag = "Mittig"
        cms.Items.Add("Rechts ausrichten").Tag = "Rechts"
        cms.Items.Add("-")
        cms.Items.Add("Aufzählungen Ein").Tag = "AufzählungenEIN"
        cms.Items.Add("Aufzählungen Aus").Tag = "AufzählungenAUS"
        cms.Items.Add("-")
        cms.Items.Add("E d i t o r").Tag = "Editor"
        AddHandler cms.ItemClicked,
            AddressOf ContextMenuItemClicked
        ' Replaces any menu already assigned to this box.
        rtb.ContextMenuStrip = cms

    End Sub

    'Wird vor dem Anzeigen des Kontextmenüs aufgerufen, 
    'kann verwendet werden, um die Einträge des Menüs zu verändern
    Private Sub ContextMenuOpening(sender As Object, e As CancelEventArgs)
        Dim cms As ContextMenuStrip = sender
        ' SourceControl is the control the menu was opened on; the assignment assumes it is a
        ' RichTextBox.
        Dim RichTextBox1 As RichTextBox = cms.SourceControl

        cms.Items(0).Enabled = RichTextBox1.CanUndo

        cms.Items(0).Image = My.Resources.Action_Undo_24
        ' Cut, copy, delete, font and color need a non-empty selection; paste needs text on the
        ' clipboard.
        cms.Items(2).Enabled = RichTextBox1.SelectionLength > 0
        cms.Items(2).Image = My.Resources.Cut
        cms.Items(3).Enabled = RichTextBox1.SelectionLength > 0
        cms.Items(3).Image = My.Resources.Copy
        cms.Items(4).Enabled = Clipboard.ContainsText
        cms.Items(4).Image = My.Resources.Insert_text_24
        cms.Items(5).Enabled = RichTextBox1.SelectionLength > 0
        cms.Items(5).Image = My.Resources.Erase_Delete

        cms.Items(7).Enabled = RichTextBox1.SelectionLength > 0
        cms.Items(7).Image = My.Resources.Text_24
        cms.Items(8).Enabled = RichTextBox1.SelectionLength > 0
        cms.Items(8).Image = My.Resources.Styles_24

        cms.Items(10).Enabled = RichTextBox1.Text.Length > 0
        cms.Items(10).Image = My.Resources.Text_align_left_24
        ' The alignment items get an enabled state and an image, but they are hidden on each
        ' opening.
        cms.Items(10).Visible = False
        cms.Items(11).Enabled = RichTextBox1.Text.Length > 0
        cms.Items(11).Image = My.Resources.Text_align_center_24
        cms.Items(11).Visible = False
        cms.Items(12).Enabled = RichTextBox1.Text.Length > 0
        cms.Items(12).Image = My.Resources.Text_align_right_24
        cms.Items(12).Visible = False

        ' Both bullet items and the separators at 13 and 16 are also hidden on each opening.
        cms.Items(14).Visible = False
        cms.Items(14).Enabled = RichTextBox1.Text.Length > 0
        cms.Items(15).Visible = False
        cms.Items(13).Visible = False
        cms.Items(16).Visible = False

        ' The editor item is never disabled here.
        cms.Items(17).Image = My.Resources.Window_24
    End Sub

    Private Sub ContextMenuItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs)

        ' sender is late-bound; at run time it is the ContextMenuStrip, whose SourceControl gives
        ' the right-clicked box.
        Dim rtb As RichTextBox = sender.SourceControl
        ' Both values are pixels, the unit of BulletIndent and SelectionIndent.
        Dim AufzählungEinrückung As Integer = 17
        Dim AufzählungText As Integer = 17

        ' Option Compare Text makes these Tag comparisons ignore case.
        Select Case e.ClickedItem.Tag
            Case "Undo"
                rtb.Undo()

            Case "Cut"
                rtb.Cut()

            Case "Copy"
                rtb.Copy()

            Case "Paste"
                rtb.Paste()

            Case "Del"
                ' Replacing the selection with an empty string deletes it without touching the
                ' clipboard.
                rtb.SelectedText = ""

            Case "Art"
                Dim FontDialog1 As New FontDialog
                ' The dialog starts from the selection's current font.
                FontDialog1.Font = rtb.SelectionFont
                If FontDialog1.ShowDialog = DialogResult.OK Then
                    rtb.SelectionFont = FontDialog1.Font
                End If

            Case "Farbe"
                Dim ColorDialog1 As New ColorDialog
                ColorDialog1.Color = rtb.SelectionColor
                If ColorDialog1.ShowDialog = DialogResult.OK Then
                    rtb.SelectionColor = ColorDialog1.Color
                End If

            Case "Links"
                rtb.SelectionAlignment = HorizontalAlignment.Left

            Case "Mittig"
                rtb.SelectionAlignment = HorizontalAlignment.Center

            Case "Rechts"
                rtb.SelectionAlignment = HorizontalAlignment.Right

            Case "AufzählungenEIN"
                ' Einstellung der Aufzählungen
                If rtb.SelectionBullet = False Then
                    rtb.SelectionBullet = True
                    rtb.BulletIndent = AufzählungEinrückung
                    rtb.SelectionIndent = AufzählungText
                Else
                    rtb.SelectionIndent = rtb.SelectionIndent + AufzählungText
                End If

            Case "AufzählungenAUS"
                ' Einstellung der Aufzählungen
                If rtb.SelectionIndent > AufzählungText Then
                    rtb.SelectionIndent = rtb.SelectionIndent - AufzählungText
                Else
                    rtb.SelectionBullet = False
                    rtb.SelectionIndent = 0
                End If

            Case "Editor"
                Try
                    ' The editor opens only when fctIstFormGeladen returns False for "frmRTBSng".
                    If modSteuerung.fctIstFormGeladen("frmRTBSng") = False Then
                        Using frm As New frmRTBSng
                        With frm
                            .RTBIntern = True
                            .RTBAsText = rtb.Text
                            .RTBAsRtf = rtb.Rtf
                            ' The form receives plain text and RTF copies as well as a reference
                            ' to the box itself.
                            .RTB = rtb

                            ' A read-only box passes "DEL" as RTBAktion, an editable one passes
                            ' "EDIT".
                            If rtb.ReadOnly = True Then
                                .RTBAktion = "DEL"
                            Else
                                .RTBAktion = "EDIT"
                            End If

                            ' ShowDialog blocks until the form closes; the Using block then
                            ' disposes it.
                            .ShowDialog()
                        End With
                        End Using
                    End If
                Catch ex As Exception
                    ' Any exception while building or showing the form produces only this message.
                    MessageBox.Show("Anzeige des Editors nicht möglich", "Editorproblem")
                End Try

        End Select

    End Sub

End Module
