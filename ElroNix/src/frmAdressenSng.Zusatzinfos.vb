' Edits one address record, decides on close whether its changes are saved or discarded, keeps the
' place, postcode and country combo boxes on one selected value, and opens child dialogs for
' notes, reminders, alternative addresses and contacts. OK and Cancel store their choice in
' strClose before calling Close; FormClosing reads it, ends the edit, asks the user, validates and
' calls fctDatenaktualisierung, whose True result keeps the form open. The shared strAktion (NEW,
' EDIT, COPY or DEL) steers the change check and the concurrency handling. Option Compare Text
' makes string comparisons such as strAktion = "NEW" ignore case.
Option Compare Text

Imports System.ComponentModel


Partial Public Class frmAdressenSng
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the address row if it changed. It returns True when a concurrency conflict ends with
    ''' the user answering Yes, or when the save fails, and FormClosing then keeps the form open.
    ''' Every other path returns False.
    ''' </summary>
    Public Function fctDatenaktualisierung() As Boolean
        ' Concurrency conflicts are caught first and handled per action; any other exception falls
        ' to the general handler, which reports it and returns True.
        Try
            ' When fctHatGeaendert reports no change, nothing is written and the function reaches
            ' its end, returning the Boolean default False.
            If fctHatGeaendert(dsAdressenSng, "Adressen", strAktion, "") Then
                ' The adapter writes the "Adressen" table of dsAdressenSng; a row whose database
                ' copy no longer matches what was loaded raises DBConcurrencyException, which
                ' skips the list refresh below.
                daAdressenSng.Update(dsAdressenSng, "Adressen")

                ' After a successful write each listed action refreshes with an empty argument; a
                ' strAktion value outside these cases writes the row but refreshes nothing.
                Select Case strAktion
                    Case "EDIT", "NEW"
                        Call subUpdateAdressenMulti("")
                    Case "COPY"
                        Call subUpdateAdressenMulti("")
                    Case "DEL"
                        Call subUpdateAdressenMulti("")
                End Select
            End If
        Catch ex As DBConcurrencyException
            ' Only NEW, DEL and EDIT are handled; a conflict during COPY, or with any other
            ' action, does nothing and the function returns False.
            Select Case strAktion
                Case "NEW"
                    ' A NEW conflict only calls fctNoIncludeMonitoring and then returns False, so
                    ' the form goes on closing.
                    Call fctNoIncludeMonitoring()
                Case "DEL"
                    ' fctdsAdressenSngFill runs again to reload the record; a result of 0 leads to
                    ' the no-record branch, any other value to the changed-record branch.
                    If fctdsAdressenSngFill() = 0 Then
                        Call fctDeleteNoRecordMonitoring()
                        Call subUpdateAdressenMulti("")
                    Else
                        ' Both answers refresh the list with "EDIT", but only Yes returns True and
                        ' so keeps the form open; any other answer returns False.
                        If fctDeleteChangeRecordMonitoring() = vbYes Then
                            Call subUpdateAdressenMulti("EDIT")
                            Return True
                        End If
                        Call subUpdateAdressenMulti("EDIT")
                    End If
                Case "EDIT"
                    If fctdsAdressenSngFill() = 0 Then
                        Call fctEditNoRecordMonitoring()
                        Call subUpdateAdressenMulti("")
                    Else
                        ' Unlike the DEL branch, a Yes returns before any refresh; any other
                        ' answer refreshes with an empty argument and returns False.
                        If fctEditChangeRecordMonitoring() = vbYes Then
                            Return True
                        End If
                        Call subUpdateAdressenMulti("")
                    End If
            End Select
        Catch ex As Exception
            ' Five slots, indexes 0 to 4, as fctShowMessageError receives them: form name, routine
            ' label, error number, description and message text.
            Dim strMeldung(4) As String
            Dim strTitel As String

            strTitel = "Datenaktualisierung"

            strMeldung(0) = Me.Name
            strMeldung(1) = "subDatenaktualisierung"
            strMeldung(2) = Err.Number
            strMeldung(3) = Err.Description
            strMeldung(4) = "Probleme beim Aktualisieren der Daten"

            fctShowMessageError(strMeldung, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
            ' Returning True here makes FormClosing set e.Cancel, so a failed save leaves the
            ' user's edits on screen.
            Return True
        End Try
    End Function

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' FormClosing reads strClose to pick its branch, so it must be set before Close is called.
        strClose = "CANCEL"

        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Any value other than "CANCEL" takes the OK branch in FormClosing.
        strClose = "OK"

        Me.Close()
    End Sub

    Private Sub frmAdressenSng_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) _
            Handles Me.FormClosing
        Try
            ' Only "CANCEL" takes this branch; "OK", or a close by another route that leaves any
            ' other value in strClose, takes the Else branch.
            If strClose = "CANCEL" Then
                ' The edit on bsAdressen is ended before the change check, so the check and a
                ' later save look at the same row state.
                subEndEdit(bsAdressen)
                If fctHatGeaendert(dsAdressenSng, "Adressen", strAktion, "") Then
                    ' In the Cancel branch a Yes discards the edit and lets the form close; any
                    ' other answer validates and saves just as the OK branch does.
                    If fctCancelMonitoring(strAktion, True, False) = MsgBoxResult.Yes Then
                        bsAdressen.CancelEdit()
                    Else
                        ' A True from fctValidierung keeps the form open and skips the save
                        ' entirely.
                        If fctValidierung() Then
                            e.Cancel = True
                            Exit Sub
                        End If
                        ' True means a concurrency conflict answered Yes or a failed save, and in
                        ' both cases the form stays open.
                        If fctDatenaktualisierung() = True Then
                            e.Cancel = True
                            Exit Sub
                        End If
                    End If
                End If
            Else
                subEndEdit(bsAdressen)
                If fctHatGeaendert(dsAdressenSng, "Adressen", strAktion, "") Then
                    ' Here the answers are reversed: Yes validates and saves, any other answer
                    ' discards the edit through CancelEdit.
                    If fctOKMonitoring(strAktion, True, False) = vbYes Then
                        If fctValidierung() Then
                            e.Cancel = True
                            Exit Sub
                        End If
                        If fctDatenaktualisierung() = True Then
                            e.Cancel = True
                            Exit Sub
                        End If
                    Else
                        bsAdressen.CancelEdit()
                    End If
                End If
            End If

            ' Settings are written only when the form really closes; every path that sets e.Cancel
            ' exits before this point, while a form with no changes reaches it directly.
            Call subSchreibenSettings()

        Catch ex As Exception
            Dim strMeldung(4) As String
            strMeldung(0) = Me.Name()
            strMeldung(1) = "frmAdressenSng_FormClosing"
            strMeldung(2) = Err.Number
            strMeldung(3) = Err.Description
            strMeldung(4) = "Probleme beim Schließen des Formulars"

            fctShowMessageError(strMeldung, "Formular schließen", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
            ' Any exception while closing keeps the form open after the message is shown.
            e.Cancel = True
        End Try
    End Sub

#Region "Ort"

    Private Sub cbOrt_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbOrt.MouseDown
        Try
            ' Only the right button switches cbOrt between the "Ort" and "LongOrt" columns; focus
            ' comes first so the LostFocus handler later restores the short column.
            If e.Button = Windows.Forms.MouseButtons.Right Then
                cbOrt.Focus()

                If cbOrt.DisplayMember = "Ort" Then
                    cbOrt.DisplayMember = "LongOrt"
                Else
                    cbOrt.DisplayMember = "Ort"
                End If
            End If
        Catch ex As Exception
            Dim strMeldung(4) As String
            strMeldung(0) = Me.Name()
            strMeldung(1) = "cbOrt_MouseDown"
            strMeldung(2) = Err.Number
            strMeldung(3) = Err.Description
            strMeldung(4) = "Mausbetätigung beim Feld Ort"

            fctShowMessageError(strMeldung, "Rechte Maustaste", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub cbOrt_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbOrt.SelectedValueChanged
        ' Only a value IsNumeric accepts is converted to Integer and passed on; otherwise none of
        ' the three boxes is changed.
        If IsNumeric(cbOrt.SelectedValue) Then
            Dim intOrt As Integer
            intOrt = cbOrt.SelectedValue

            ' Picking an entry always ends the long view that a right click may have switched on.
            cbOrt.DisplayMember = "Ort"

            ' All three boxes use the same value key, so choosing the place with value 17 selects
            ' value 17 in both the postcode and the country box. Setting it can raise
            ' cbPostleitzahl_SelectedValueChanged, which sets cbOrt to that same value in turn.
            cbPostleitzahl.SelectedValue = intOrt

            _05cbLand.SelectedValue = intOrt
        End If
    End Sub

    Private Sub cbOrt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbOrt.LostFocus
        ' Leaving the box always brings back the short "Ort" column.
        cbOrt.DisplayMember = "Ort"
    End Sub

#End Region

#Region "Postleitzahl"

    Private Sub cbPostleitzahl_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbPostleitzahl.MouseDown
        Try
            ' The flag flips on every mouse down, whatever the button. Example: a first right
            ' click turns False into True and switches to "LongPlz", and the selection events
            ' raised by that switch then leave "LongPlz" in place; the next mouse down turns the
            ' flag back to False.
            bolPingPongPlz = Not bolPingPongPlz
            If e.Button = Windows.Forms.MouseButtons.Right Then
                cbPostleitzahl.Focus()

                ' The selection is read before DisplayMember changes and set again afterwards, so
                ' the same record stays selected whichever column is shown.
                Dim intPostleitzahlIdent As Integer = cbPostleitzahl.SelectedValue

                If cbPostleitzahl.DisplayMember = "Postleitzahl" Then
                    cbPostleitzahl.DisplayMember = "LongPlz"
                    ' The long view gets a 200-pixel drop-down, while the short view uses the
                    ' control's own width.
                    cbPostleitzahl.DropDownWidth = 200

                    cbPostleitzahl.SelectedValue = intPostleitzahlIdent
                Else
                    cbPostleitzahl.DisplayMember = "Postleitzahl"
                    cbPostleitzahl.DropDownWidth = cbPostleitzahl.Size.Width
                End If
                cbPostleitzahl.SelectedValue = intPostleitzahlIdent
            End If
        Catch ex As Exception
            Dim strMeldung(4) As String
            strMeldung(0) = Me.Name()
            strMeldung(1) = "cbPostleitzahl_MouseDown"
            strMeldung(2) = Err.Number
            strMeldung(3) = Err.Description
            strMeldung(4) = "Mausbetätigung beim Feld Postleitzahl"

            fctShowMessageError(strMeldung, "Rechte Maustaste", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub cbPostleitzahl_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbPostleitzahl.SelectedValueChanged
        If IsNumeric(cbPostleitzahl.SelectedValue) Then
            Dim intPostleitzahlIdent As Integer = cbPostleitzahl.SelectedValue

            ' The short display is restored only while the flag is False, that is, when no toggle
            ' came just before this selection.
            If Not bolPingPongPlz Then
                cbPostleitzahl.DisplayMember = "Postleitzahl"
                cbPostleitzahl.DropDownWidth = cbPostleitzahl.Size.Width
            End If

            ' A postcode choice drives the place and country boxes with the same ident, just as
            ' cbOrt_SelectedValueChanged does in the opposite direction.
            cbOrt.SelectedValue = intPostleitzahlIdent
            _05cbLand.SelectedValue = intPostleitzahlIdent
        End If
    End Sub

    Private Sub cbPostleitzahl_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbPostleitzahl.LostFocus
        cbPostleitzahl.DisplayMember = "Postleitzahl"
        cbPostleitzahl.DropDownWidth = cbPostleitzahl.Size.Width
        ' Leaving the box resets the display and the flag, so the next mouse down starts again
        ' from False.
        bolPingPongPlz = False
    End Sub

    Private Sub cbPFPostleitzahl_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbPFPostleitzahl.MouseDown
        Try
            ' Same toggle as cbPostleitzahl_MouseDown, but with its own flag, so the two postcode
            ' boxes do not affect each other.
            bolPingPongPFPlz = Not bolPingPongPFPlz

            If e.Button = Windows.Forms.MouseButtons.Right Then
                cbPFPostleitzahl.Focus()

                Dim intPostleitzahlIdent As Integer = cbPFPostleitzahl.SelectedValue

                If cbPFPostleitzahl.DisplayMember = "Postleitzahl" Then
                    cbPFPostleitzahl.DisplayMember = "LongPlz"
                    cbPFPostleitzahl.DropDownWidth = 200
                    cbPFPostleitzahl.SelectedValue = intPostleitzahlIdent
                Else
                    cbPFPostleitzahl.DisplayMember = "Postleitzahl"
                    cbPFPostleitzahl.DropDownWidth = cbPFPostleitzahl.Size.Width
                    cbPFPostleitzahl.SelectedValue = intPostleitzahlIdent
                End If
            End If

        Catch ex As Exception
            Dim strMeldung(4) As String
            strMeldung(0) = Me.Name()
            strMeldung(1) = "cbPFPostleitzahl_MouseDown"
            strMeldung(2) = Err.Number
            strMeldung(3) = Err.Description
            strMeldung(4) = "Mausbetätigung beim Feld Postleitzahl"

            fctShowMessageError(strMeldung, "Rechte Maustaste", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub cbPFPostleitzahl_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbPFPostleitzahl.SelectedValueChanged
        ' This box only manages its own display; unlike cbPostleitzahl, a selection here changes
        ' no other combo box.
        If IsNumeric(cbPFPostleitzahl.SelectedValue) Then
            If Not bolPingPongPFPlz Then
                cbPFPostleitzahl.DisplayMember = "Postleitzahl"
                cbPFPostleitzahl.DropDownWidth = cbPFPostleitzahl.Size.Width
            End If
        End If
    End Sub

    Private Sub cbPFPostleitzahl_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbPFPostleitzahl.LostFocus
        cbPFPostleitzahl.DisplayMember = "Postleitzahl"
        cbPFPostleitzahl.DropDownWidth = cbPFPostleitzahl.Size.Width
        ' Resetting the flag on leave keeps the next toggle in step with the display.
        bolPingPongPFPlz = False
    End Sub

#End Region

#Region "Notizen"

    Private Sub subShowNotizen(ByVal strAktion As String)
        ' The ADR_NOT right for the requested action is checked before any grid row is read or any
        ' dialog is created.
        If Not ZRAlle("ADR_NOT", strAktion, False) Then
            Call subZRMeldundNoAccessAlle(strAktion)
            Exit Sub
        End If

        Dim intNotizenIdent As String = Nothing
        Dim intAllgemeinIdent As String = Nothing

        ' NEW needs no row and takes the address ident as parent. Every other action reads
        ' CurrentRow directly: the key handler checks it for Nothing first, and the menu's Opening
        ' handler disables those items while the list is empty.
        If strAktion = "NEW" Then
            intAllgemeinIdent = intAdressenIdent
        Else
            intAllgemeinIdent = dgvNotizen.CurrentRow.Cells("NOZ_AllgemeinIdent").Value.ToString
            intNotizenIdent = dgvNotizen.CurrentRow.Cells("NOZ_NotizenIdent").Value.ToString
        End If

        Dim frmNotizen As New frmNotizenSng()
        ' Tag is action;Adresse;notes ident;parent ident, for example "EDIT;Adresse;42;7"; for NEW
        ' the notes ident stays Nothing and concatenates as empty, giving "NEW;Adresse;;7".
        frmNotizen.Tag = strAktion & ";Adresse;" & intNotizenIdent & ";" & intAllgemeinIdent
        frmNotizen.NotizenSng_Adressennummer = _01txbAdressennummer.Text
        frmNotizen.NotizenSng_Adresse = txbName.Text
        frmNotizen.NotizenSng_Adresse2 = txbName2.Text
        frmNotizen.NotizenSng_DirektAnzeige = False
        ' ShowDialog blocks until the notes dialog closes, and a form shown that way is not
        ' disposed on close, so Dispose follows.
        frmNotizen.ShowDialog(Me)
        frmNotizen.Dispose()
    End Sub

    Private Sub dgvNotizen_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvNotizen.CellDoubleClick
        Try
            ' A RowIndex of -1 is a header click, which opens nothing.
            If e.RowIndex < 0 Then
                Exit Sub
            End If

            ' An empty list shows fctLeeresDGV instead of opening an edit on a row that does not
            ' exist.
            If bsNotizenMultiAdresse.Count = 0 Then
                Call fctLeeresDGV("Notizen")
                Exit Sub
            End If

            Call subShowNotizen("EDIT")
        Catch ex As Exception
            ' Any exception while opening the dialog is ignored without a message.
            Exit Sub
        End Try
    End Sub

    Private Sub cmstNotizen_miBearbeiten_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmstNotizen_miBearbeiten.Click
        Call subShowNotizen("EDIT")
    End Sub

    Private Sub cmstNotizen_miNeu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmstNotizen_miNeu.Click
        Call subShowNotizen("NEW")
    End Sub

    Private Sub cmstNotizen_miLoeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmstNotizen_miLoeschen.Click
        Call subShowNotizen("DEL")
    End Sub

    Private Sub cmstNotizen_miKopieren_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmstNotizen_miKopieren.Click
        Call subShowNotizen("COPY")
    End Sub

    Private Sub dgvNotizen_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvNotizen.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' e.Handled is set before the row check, so the key counts as handled even when no row
            ' is current.
            e.Handled = True
            If dgvNotizen.CurrentRow Is Nothing Then Exit Sub
            Call subShowNotizen("EDIT")
        ElseIf e.KeyCode = Keys.Delete Then
            e.Handled = True
            If dgvNotizen.CurrentRow Is Nothing Then Exit Sub
            Call subShowNotizen("DEL")
        ElseIf e.KeyCode = Keys.Insert Then
            e.Handled = True
            ' Insert needs no current row because NEW reads nothing from the grid.
            Call subShowNotizen("NEW")
        End If
    End Sub

    Private Sub cmstNotizen_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmstNotizen.Opening
        ' Items are first set by whether the list has rows; each rights check below can only
        ' disable an item, so a granted right never enables one on an empty list.
        If bsNotizenMultiAdresse.Count = 0 Then
            cmstNotizen_miBearbeiten.Enabled = False
            cmstNotizen_miKopieren.Enabled = False
            cmstNotizen_miLoeschen.Enabled = False
            cmstNotizen_miWVSetzen.Enabled = False
        Else
            cmstNotizen_miBearbeiten.Enabled = True
            cmstNotizen_miKopieren.Enabled = True
            cmstNotizen_miLoeschen.Enabled = True
            cmstNotizen_miWVSetzen.Enabled = True
        End If

        If Not ZRAlle("ADR_NOT", "NEW", False) Then
            cmstNotizen_miNeu.Enabled = False
        End If

        If Not ZRAlle("ADR_NOT", "EDIT", False) Then
            cmstNotizen_miBearbeiten.Enabled = False
        End If

        If Not ZRAlle("ADR_NOT", "COPY", False) Then
            cmstNotizen_miKopieren.Enabled = False
        End If

        If Not ZRAlle("ADR_NOT", "DEL", False) Then
            cmstNotizen_miLoeschen.Enabled = False
        End If

        ' The reminder item is enabled by the NEW right on WVAlle, which the click also checks.
        If Not ZRAlle("WVAlle", "NEW", False) Then
            cmstNotizen_miWVSetzen.Enabled = False
        End If
    End Sub

    Private Sub cmstNotizen_miWVSetzen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmstNotizen_miWVSetzen.Click
        Try
            Dim frmWiedervorlage As New frmWiedervorlagenSng()

            ' The reminder dialog opens only with the NEW right on WVAlle.
            If Not ZRAlle("WVAlle", "NEW", False) Then
                Call subZRMeldundNoAccessAlle("NEW")
                Exit Sub
            End If

            ' Ident 0 together with strAktion "NEW" asks for a new reminder; DBNull fields of the
            ' current note fall back to 0 or an empty string.
            frmWiedervorlage.WiedervorlageIdent = 0
            frmWiedervorlage.VerweisIdent = If(Not IsDBNull(bsNotizenMultiAdresse.Current("NotizenIdent")), bsNotizenMultiAdresse.Current("NotizenIdent"), 0)
            frmWiedervorlage.VerweisNummer = If(Not IsDBNull(bsNotizenMultiAdresse.Current("AdressenNummer")), bsNotizenMultiAdresse.Current("AdressenNummer"), "")
            frmWiedervorlage.VerweisbasisIdent = 2

            ' The parent ident comes from the current address row and, unlike the note fields, is
            ' passed on without a DBNull check.
            frmWiedervorlage.StammIdent = bsAdressen.Current("AdressenIdent")
            frmWiedervorlage.Kurzbeschreibung = If(Not IsDBNull(bsNotizenMultiAdresse.Current("KurzNotiz")), bsNotizenMultiAdresse.Current("KurzNotiz"), "")
            frmWiedervorlage.strAktion = "NEW"
            frmWiedervorlage.ShowDialog()
            frmWiedervorlage.Dispose()
        Catch ex As Exception
            ' Errors here are shown as the full exception text rather than through
            ' fctShowMessageError.
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

#End Region

#Region "Alternativ Adressen"

    Private Sub dgvAlternativAdressen_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAlternativAdressen.CellDoubleClick
        Try
            ' A header click with RowIndex -1 opens nothing, and an empty list shows fctLeeresDGV
            ' instead.
            If e.RowIndex < 0 Then
                Exit Sub
            End If

            If bsAlternativAdressenMulti.Count = 0 Then
                Call fctLeeresDGV("Alternativen Adressen")
                Exit Sub
            End If

            Call subShowAlternativAdressen("EDIT")
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub subShowAlternativAdressen(ByVal strAktion As String)
        ' The ADR_AA right for the requested action decides whether any row is read or any dialog
        ' created.
        If Not ZRAlle("ADR_AA", strAktion, False) Then
            Call subZRMeldundNoAccessAlle(strAktion)
            Exit Sub
        End If

        Dim intAlternativAdressenIdent As String = Nothing
        Dim intAllgemeinIdent As String = Nothing

        ' NEW takes the address ident as parent; the other actions read both idents from the
        ' grid's current row.
        If strAktion = "NEW" Then
            intAllgemeinIdent = intAdressenIdent
        Else
            intAlternativAdressenIdent = dgvAlternativAdressen.CurrentRow.Cells("AA_AlternativAdressenIdent").Value.ToString
            intAllgemeinIdent = dgvAlternativAdressen.CurrentRow.Cells("AA_AdressenIdent").Value.ToString
        End If

        Dim frmAlternativAdressen As New frmAlternativAdressenSng()

        If Not ZRAlle("ADR_AA", strAktion, False) Then
            Call subZRMeldundNoAccessAlle(strAktion)
            Exit Sub
        End If

        ' Unlike the notes Tag, this one has no type label: "EDIT;7;15" is action, address ident
        ' and alternative-address ident, and NEW gives "NEW;7;".
        frmAlternativAdressen.Tag = strAktion & ";" & intAllgemeinIdent & ";" & intAlternativAdressenIdent
        frmAlternativAdressen.AAGruppe = "Adressen"
        frmAlternativAdressen.DirektAnzeige = False
        ' Passing Me makes this form the owner, so it stays blocked until the dialog closes.
        frmAlternativAdressen.ShowDialog(Me)
    End Sub

    Private Sub cmstAlternativAdressen_miBearbeiten_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmstAlternativAdressen_miBearbeiten.Click
        Call subShowAlternativAdressen("EDIT")
    End Sub

    Private Sub cmstAlternativAdressen_miNeu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmstAlternativAdressen_miNeu.Click
        Call subShowAlternativAdressen("NEW")
    End Sub

    Private Sub cmstAlternativAdressen_miLoeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmstAlternativAdressen_miLoeschen.Click
        Call subShowAlternativAdressen("DEL")
    End Sub

    Private Sub cmstAlternativAdressen_miKopieren_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmstAlternativAdressen_miKopieren.Click
        Call subShowAlternativAdressen("COPY")
    End Sub

    Private Sub dgvAlternativAdressen_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvAlternativAdressen.KeyDown
        ' Enter edits, Delete deletes and Insert creates; only Insert works without a current row.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            If dgvAlternativAdressen.CurrentRow Is Nothing Then Exit Sub
            Call subShowAlternativAdressen("EDIT")
        ElseIf e.KeyCode = Keys.Delete Then
            e.Handled = True
            If dgvAlternativAdressen.CurrentRow Is Nothing Then Exit Sub
            Call subShowAlternativAdressen("DEL")
        ElseIf e.KeyCode = Keys.Insert Then
            e.Handled = True
            Call subShowAlternativAdressen("NEW")
        End If
    End Sub

    Private Sub cmstAlternativAdressen_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmstAlternativAdressen.Opening
        ' Rows enable edit, copy and delete first, and each failing ADR_AA check then disables its
        ' item; there is no reminder item in this menu.
        If bsAlternativAdressenMulti.Count = 0 Then
            cmstAlternativAdressen_miBearbeiten.Enabled = False
            cmstAlternativAdressen_miKopieren.Enabled = False
            cmstAlternativAdressen_miLoeschen.Enabled = False
        Else
            cmstAlternativAdressen_miBearbeiten.Enabled = True
            cmstAlternativAdressen_miKopieren.Enabled = True
            cmstAlternativAdressen_miLoeschen.Enabled = True
        End If

        If Not ZRAlle("ADR_AA", "NEW", False) Then
            cmstAlternativAdressen_miNeu.Enabled = False
        End If

        If Not ZRAlle("ADR_AA", "EDIT", False) Then
            cmstAlternativAdressen_miBearbeiten.Enabled = False
        End If

        If Not ZRAlle("ADR_AA", "COPY", False) Then
            cmstAlternativAdressen_miKopieren.Enabled = False
        End If

        If Not ZRAlle("ADR_AA", "DEL", False) Then
            cmstAlternativAdressen_miLoeschen.Enabled = False
        End If
    End Sub

#End Region

#Region "Ansprechpartner"

    Private Sub subShowAnsprechpartner(ByVal strAktion As String)
        ' The dialog is created before the ADR_AP check, but no grid row is read until the right
        ' is granted.
        Dim frmAnsprechpartner As New frmAnsprechpartnerSng()

        If Not ZRAlle("ADR_AP", strAktion, False) Then
            Call subZRMeldundNoAccessAlle(strAktion)
            Exit Sub
        End If

        Dim intAnsprechpartnerIdent As String = Nothing
        Dim intAllgemeinIdent As String = Nothing

        If strAktion = "NEW" Then
            intAllgemeinIdent = intAdressenIdent
        Else
            intAnsprechpartnerIdent = dgvAnsprechpartner.CurrentRow.Cells("APP_AnsprechpartnerIdent").Value.ToString
            intAllgemeinIdent = dgvAnsprechpartner.CurrentRow.Cells("APP_AdressenIdent").Value.ToString
        End If

        ' Same layout as the alternative-address Tag: "EDIT;7;15" is action, address ident and
        ' contact ident, and NEW leaves the last part empty.
        frmAnsprechpartner.Tag = strAktion & ";" & intAllgemeinIdent & ";" & intAnsprechpartnerIdent
        ' Contacts of this form always belong to the customer, also when no caller set APPGruppe.
        frmAnsprechpartner.APPGruppe = "Adressen"
        frmAnsprechpartner.DirektAnzeige = False
        frmAnsprechpartner.ShowDialog(Me)
    End Sub

    Private Sub dgvAnsprechpartner_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAnsprechpartner.CellDoubleClick
        Try
            ' A header click opens nothing, and an empty contact list shows fctLeeresDGV instead
            ' of an edit.
            If e.RowIndex < 0 Then
                Exit Sub
            End If

            If bsAnsprechpartnerMulti.Count = 0 Then
                Call fctLeeresDGV("Ansprechpartner")
                Exit Sub
            End If

            Call subShowAnsprechpartner("EDIT")
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub cmstAnsprechpartner_miBearbeiten_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmstAnsprechpartner_miBearbeiten.Click
        Call subShowAnsprechpartner("EDIT")
    End Sub

    Private Sub cmstAnsprechpartner_miNeu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmstAnsprechpartner_miNeu.Click
        Call subShowAnsprechpartner("NEW")
    End Sub

    Private Sub cmstAnsprechpartner_miLoeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmstAnsprechpartner_miLoeschen.Click
        Call subShowAnsprechpartner("DEL")
    End Sub

    Private Sub cmstAnsprechpartner_miKopieren_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmstAnsprechpartner_miKopieren.Click
        Call subShowAnsprechpartner("COPY")
    End Sub

    Private Sub dgvAnsprechpartner_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvAnsprechpartner.KeyDown
        ' Delete and Enter need a current row, while Insert opens a new contact without one.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            If dgvAnsprechpartner.CurrentRow Is Nothing Then Exit Sub
            Call subShowAnsprechpartner("EDIT")
        ElseIf e.KeyCode = Keys.Delete Then
            e.Handled = True
            If dgvAnsprechpartner.CurrentRow Is Nothing Then Exit Sub
            Call subShowAnsprechpartner("DEL")
        ElseIf e.KeyCode = Keys.Insert Then
            e.Handled = True
            Call subShowAnsprechpartner("NEW")
        End If
    End Sub

    Private Sub cmstAnsprechpartner_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmstAnsprechpartner.Opening
        ' Enabled state follows the row count first; the ADR_AP checks below can then only turn
        ' items off.
        If bsAnsprechpartnerMulti.Count = 0 Then
            cmstAnsprechpartner_miBearbeiten.Enabled = False
            cmstAnsprechpartner_miKopieren.Enabled = False
            cmstAnsprechpartner_miLoeschen.Enabled = False
        Else
            cmstAnsprechpartner_miBearbeiten.Enabled = True
            cmstAnsprechpartner_miKopieren.Enabled = True
            cmstAnsprechpartner_miLoeschen.Enabled = True
        End If

        If Not ZRAlle("ADR_AP", "NEW", False) Then
            cmstAnsprechpartner_miNeu.Enabled = False
        End If

        If Not ZRAlle("ADR_AP", "EDIT", False) Then
            cmstAnsprechpartner_miBearbeiten.Enabled = False
        End If

        If Not ZRAlle("ADR_AP", "COPY", False) Then
            cmstAnsprechpartner_miKopieren.Enabled = False
        End If

        If Not ZRAlle("ADR_AP", "DEL", False) Then
            cmstAnsprechpartner_miLoeschen.Enabled = False
        End If
    End Sub

#End Region

End Class
