' Gives a TextBox a German context menu with undo, cut, copy, paste and delete. AddContextMenuTB
' builds the strip and hooks two handlers. ContextMenuOpening enables items from the box's undo
' state, its selection and the clipboard each time the menu opens, and ContextMenuItemClicked acts
' by Tag. The handlers locate the box through SourceControl, so one pair serves many boxes. The
' indexes 0 and 2 to 5 in the opening handler assume the order built here, with the "-" entry at 1
' becoming a separator.
Option Compare Text
Imports System.ComponentModel
Module modKontextMenuTB

    Public Sub AddContextMenuTB(ByVal txb As TextBox)

        Dim cms As ContextMenuStrip
        cms = New ContextMenuStrip
        'Opening-Funktion aufrufen, um die aktuellen Infos zu SCMS beim Öffnen einzutragen
        AddHandler cms.Opening, AddressOf ContextMenuOpening
        cms.Items.Add("Rückgängig").Tag = "Undo"
        cms.Items.Add("-")
        cms.Items.Add("Ausschneiden").Tag = "Cut"
        cms.Items.Add("Kopieren").Tag = "Copy"
        cms.Items.Add("Einfügen").Tag = "Paste"
        cms.Items.Add("Löschen").Tag = "Del"
        AddHandler cms.ItemClicked,
            AddressOf ContextMenuItemClicked
        txb.ContextMenuStrip = cms

    End Sub

    'Wird vor dem Anzeigen des Kontextmenüs aufgerufen, 
    'kann verwendet werden, um die Einträge des Menüs zu verändern
    Private Sub ContextMenuOpening(sender As Object, e As CancelEventArgs)

        Dim cms As ContextMenuStrip = sender
        ' Assumes the menu was opened on a TextBox.
        Dim txtBox As TextBox = cms.SourceControl

        cms.Items(0).Enabled = txtBox.CanUndo
        cms.Items(0).Image = My.Resources.Action_Undo_24
        ' Cut, copy and delete need a non-empty selection; paste needs text on the clipboard.
        cms.Items(2).Enabled = txtBox.SelectionLength > 0
        cms.Items(2).Image = My.Resources.Cut
        cms.Items(3).Enabled = txtBox.SelectionLength > 0
        cms.Items(3).Image = My.Resources.Copy
        cms.Items(4).Enabled = Clipboard.ContainsText
        cms.Items(4).Image = My.Resources.Insert_text_24
        cms.Items(5).Enabled = txtBox.SelectionLength > 0
        cms.Items(5).Image = My.Resources.Erase_Delete


    End Sub

    Private Sub ContextMenuItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs)
        ' sender is the ContextMenuStrip, reached late-bound; SourceControl gives the box that was
        ' right-clicked.
        Dim txb As TextBox = sender.SourceControl
        Select Case e.ClickedItem.Tag

            Case "Undo"
                txb.Undo()

            Case "Cut"
                txb.Cut()

            Case "Copy"
                txb.Copy()

            Case "Paste"
                txb.Paste()

            Case "Del"
                ' An empty replacement deletes the selection and leaves the clipboard unchanged.
                txb.SelectedText = ""

        End Select

    End Sub


End Module
