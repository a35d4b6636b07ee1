' Handles saving and closing for the supplier address dialog, plus its place, postal code and
' side-list controls. The OK and Cancel buttons only set strClose and call Close; FormClosing then
' uses fctHatGeaendert, a monitoring prompt, fctValidierung and fctDatenaktualisierung to save,
' discard or keep the form open through e.Cancel. The place, postal code and country combo boxes
' share one ID, so a choice in one selects the same ID in the others, and a right click toggles a
' long display member that leaving the box resets. The notes, alternative address and contact
' person grids each open a modal detail form after an access check, passing the action and idents
' in the form's Tag. With Option Compare Text, string tests such as strClose = "CANCEL" or the
' DisplayMember checks ignore case.
Option Compare Text

Imports System.ComponentModel
Imports ElroNix.modFunktionen
Imports ElroNix.modDialoge

Partial Public Class frmLieferantenSng
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Saves the address row only when fctHatGeaendert reports a change. Returns True after a
    ''' concurrency conflict on EDIT or DEL where the user answers Yes, or after any other exception,
    ''' and the closing handler then sets e.Cancel so the dialog stays open. Every other path returns
    ''' False and lets the form close, including a NEW conflict.
    ''' </summary>
    Function fctDatenaktualisierung() As Boolean
        ' There is no explicit Return False: the normal path falls off the end, so Visual Basic
        ' returns the default False and the caller lets the form close.
        Try
            ' The adapter update and the multi-address refresh run only when fctHatGeaendert
            ' reports a change for the current strAktion; otherwise nothing is written.
            If fctHatGeaendert(dsAdressenSng, "Adressen", strAktion, "") Then
                daAdressenSng.Update(dsAdressenSng, "Adressen")
                ' Every listed action calls subUpdateAdressenMulti with an empty argument, so the
                ' Select only decides whether a refresh happens at all; any other strAktion value
                ' saves without refreshing.
                Select Case strAktion
                    Case "EDIT", "NEW"
                        subUpdateAdressenMulti("")
                    Case "COPY"
                        subUpdateAdressenMulti("")
                    Case "DEL"
                        subUpdateAdressenMulti("")
                End Select
            End If

        Catch ex As DBConcurrencyException

            ' The adapter raises DBConcurrencyException when an update or delete affects no row,
            ' and each action reacts to it differently below.
            Select Case strAktion
                Case "NEW"
                    ' A conflict on NEW only calls the monitoring routine; nothing is reloaded or
                    ' refreshed and the function returns False.
                    fctNoIncludeMonitoring()

                Case "DEL"
                    ' fctdsAdressenSngFill reloads the dataset; a result of 0 takes the no-record
                    ' path and refreshes with an empty argument, any other result asks the user
                    ' through the change prompt.
                    If fctdsAdressenSngFill() = 0 Then
                        fctDeleteNoRecordMonitoring()
                        subUpdateAdressenMulti("")
                    Else
                        ' Both answers refresh the multi view with EDIT, but only Yes returns True
                        ' and keeps the dialog open.
                        If fctDeleteChangeRecordMonitoring() = DialogResult.Yes Then
                            subUpdateAdressenMulti("EDIT")
                            Return True
                        Else
                            subUpdateAdressenMulti("EDIT")
                        End If
                    End If

                Case "EDIT"
                    ' Same shape as DEL, except a Yes returns before any refresh and a No
                    ' refreshes with an empty argument instead of EDIT.
                    If fctdsAdressenSngFill() = 0 Then
                        fctEditNoRecordMonitoring()
                        subUpdateAdressenMulti("")
                    Else
                        If fctEditChangeRecordMonitoring() = DialogResult.Yes Then
                            Return True
                        Else
                            subUpdateAdressenMulti("")
                        End If
                    End If
            End Select

        Catch ex As Exception
            ' fctShowMessageError receives a five-entry array: form name, routine label, error
            ' number, description and a text for the user.
            Dim aryFehler() As String


            Dim strText As String = "Datenaktualisierung"

            ReDim aryFehler(4)
            aryFehler(0) = Me.Name
            aryFehler(1) = "subDatenaktualisierung"
            ' Err.Number and Err.Description come from the caught exception, because Visual Basic
            ' fills the Err object when a Catch block is entered.
            aryFehler(2) = Err.Number
            aryFehler(3) = Err.Description
            aryFehler(4) = "Probleme beim Aktualisieren der Daten"
            fctShowMessageError(aryFehler, strText, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Return True
        End Try
    End Function


    ''' <summary>
    ''' Marks the close as a cancel, so FormClosing asks whether to discard before it considers
    ''' saving.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        strClose = "CANCEL"
        Me.Close()
    End Sub

    ''' <summary>
    ''' Any strClose value other than CANCEL, this one included, sends FormClosing down the OK path.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        strClose = "OK"
        Me.Close()
    End Sub


    ''' <summary>
    ''' Any branch that sets e.Cancel exits early, so subSchreibenSettings is reached only when the
    ''' form really closes.
    ''' </summary>
    Private Sub frmAdressenSng_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            If strClose = "CANCEL" Then

                ' subEndEdit runs first, so fctHatGeaendert checks the state left after ending the
                ' current edit of bsAdressen.
                subEndEdit(bsAdressen)
                If fctHatGeaendert(dsAdressenSng, "Adressen", strAktion, "") Then
                    ' On the cancel path Yes discards the edit; No keeps the changes, which are
                    ' then validated and saved exactly as on the OK path.
                    If fctCancelMonitoring(strAktion, True, False) = DialogResult.Yes Then
                        bsAdressen.CancelEdit()
                    Else
                        'Prüfung ob Bearbeitung OK ist
                        If fctValidierung() Then
                            ' A True result from fctValidierung keeps the form open, so no save is
                            ' tried until the input passes.
                            e.Cancel = True
                            Exit Sub
                        End If

                        'Update Adressen
                        If fctDatenaktualisierung() Then
                            ' A True result from fctDatenaktualisierung, a conflict answered Yes
                            ' or a failed save, also keeps the form open.
                            e.Cancel = True
                            Exit Sub
                        End If

                    End If

                End If

            Else
                subEndEdit(bsAdressen)
                If fctHatGeaendert(dsAdressenSng, "Adressen", strAktion, "") Then
                    ' The OK path reverses the meaning of the answer: Yes validates and saves, No
                    ' discards the edit through CancelEdit.
                    If fctOKMonitoring(strAktion, True, False) = DialogResult.Yes Then
                        'Prüfung ob Bearbeitung OK ist
                        If fctValidierung() Then
                            e.Cancel = True
                            Exit Sub
                        End If

                        'Update Adressen
                        If fctDatenaktualisierung() Then
                            e.Cancel = True
                            Exit Sub
                        End If
                    Else
                        bsAdressen.CancelEdit()
                    End If
                End If

            End If

            subSchreibenSettings()


        Catch ex As Exception
            ' Any exception while closing is reported and the close is cancelled, so the settings
            ' are not written either.
            fctShowMessageError({Me.Name, "frmAdressenSng_FormClosing", Err.Number, Err.Description, "Probleme beim Schließen des Formulars"},
                                "Formular schließen", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
            e.Cancel = True
        End Try
    End Sub

    ''' <summary>
    ''' A right click toggles cbOrt between the Ort and LongOrt columns; Focus is set first, so the
    ''' later LostFocus returns the display to Ort.
    ''' </summary>
    Private Sub cbOrt_MouseDown(sender As Object, e As MouseEventArgs) Handles cbOrt.MouseDown
        Try
            If e.Button = MouseButtons.Right Then
                cbOrt.Focus()

                If cbOrt.DisplayMember = "Ort" Then
                    cbOrt.DisplayMember = "LongOrt"
                Else
                    cbOrt.DisplayMember = "Ort"
                End If
            End If

        Catch ex As Exception
            Dim aryfehler() As String
            Dim strText As String = "Rechte Maustaste"

            ReDim aryfehler(4)
            aryfehler(0) = Me.Name
            aryfehler(1) = "cbOrt_MouseDown"
            aryfehler(2) = Err.Number
            aryfehler(3) = Err.Description
            aryfehler(4) = "Mausbetätigung beim Feld Ort"
            fctShowMessageError(aryfehler, strText, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)

        End Try
    End Sub

    ''' <summary>
    ''' The place, postal code and country lists are keyed by the same ID, so the chosen place ID
    ''' selects the matching postal code and country. IsNumeric filters out a missing or non-numeric
    ''' SelectedValue before the Integer conversion.
    ''' </summary>
    Private Sub cbOrt_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbOrt.SelectedValueChanged
        If IsNumeric(cbOrt.SelectedValue) Then
            Dim intID As Integer = cbOrt.SelectedValue
            ' Choosing an entry returns the display to the short Ort column even after a
            ' right-click toggle.
            cbOrt.DisplayMember = "Ort"
            cbPostleitzahl.SelectedValue = intID
            _05cbLand.SelectedValue = intID
        End If
    End Sub

    Private Sub cbOrt_LostFocus(sender As Object, e As EventArgs) Handles cbOrt.LostFocus
        cbOrt.DisplayMember = "Ort"
    End Sub

    ''' <summary>
    ''' bolPingPongPlz flips on every mouse press, left or right, and tells
    ''' cbPostleitzahl_SelectedValueChanged whether to keep the current display. Example: a right
    ''' click sets it True and shows LongPlz, so picking an entry keeps the long text; the next
    ''' press sets it False again.
    ''' </summary>
    Private Sub cbPostleitzahl_MouseDown(sender As Object, e As MouseEventArgs) Handles cbPostleitzahl.MouseDown
        Try
            bolPingPongPlz = Not bolPingPongPlz

            If e.Button = MouseButtons.Right Then
                cbPostleitzahl.Focus()
                ' The selected ID is saved before the display member changes and assigned back
                ' afterwards, so the same entry stays selected; a Nothing SelectedValue converts
                ' to 0.
                Dim intID As Integer = cbPostleitzahl.SelectedValue

                If cbPostleitzahl.DisplayMember = "Postleitzahl" Then
                    cbPostleitzahl.DisplayMember = "LongPlz"
                    ' The long display gets a fixed drop-down width of 200, and the short display
                    ' returns to the box's own width.
                    cbPostleitzahl.DropDownWidth = 200
                    cbPostleitzahl.SelectedValue = intID
                Else
                    cbPostleitzahl.DisplayMember = "Postleitzahl"
                    cbPostleitzahl.DropDownWidth = cbPostleitzahl.Size.Width
                End If
                cbPostleitzahl.SelectedValue = intID
            End If
        Catch ex As Exception
            Dim aryFehler() As String
            Dim strText As String = "Rechte Maustaste"

            ReDim aryFehler(4)
            aryFehler(0) = Me.Name
            aryFehler(1) = "cbPostleitzahl_MouseDown"
            aryFehler(2) = Err.Number
            aryFehler(3) = Err.Description
            aryFehler(4) = "Mausbetätigung beim Feld Postleitzahl"
            fctShowMessageError(aryFehler, strText, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)

        End Try
    End Sub

    Private Sub cbPostleitzahl_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbPostleitzahl.SelectedValueChanged
        If IsNumeric(cbPostleitzahl.SelectedValue) Then
            Dim intID As Integer = cbPostleitzahl.SelectedValue


            ' The short display comes back only while the flag is False; after an odd number of
            ' presses the long view stays through the selection.
            If bolPingPongPlz = False Then
                cbPostleitzahl.DisplayMember = "Postleitzahl"
                cbPostleitzahl.DropDownWidth = cbPostleitzahl.Size.Width
            End If
            ' Like a place choice, the postal code ID selects the same ID in cbOrt and _05cbLand.
            cbOrt.SelectedValue = intID
            _05cbLand.SelectedValue = intID

        End If
    End Sub

    ''' <summary>
    ''' Leaving the box resets display, width and flag, so the next mouse press starts the toggle
    ''' from False again.
    ''' </summary>
    Private Sub cbPostleitzahl_LostFocus(sender As Object, e As EventArgs) Handles cbPostleitzahl.LostFocus
        cbPostleitzahl.DisplayMember = "Postleitzahl"
        cbPostleitzahl.DropDownWidth = cbPostleitzahl.Size.Width
        bolPingPongPlz = False
    End Sub


    ''' <summary>
    ''' Same toggle as the street postal code, using its own flag bolPingPongPFPlz so the two boxes
    ''' do not affect each other.
    ''' </summary>
    Private Sub cbPFPostleitzahl_MouseDown(sender As Object, e As MouseEventArgs) Handles cbPFPostleitzahl.MouseDown

        Try

            bolPingPongPFPlz = Not bolPingPongPFPlz

            If e.Button = MouseButtons.Right Then
                cbPFPostleitzahl.Focus()
                Dim intID As Integer = cbPFPostleitzahl.SelectedValue

                If cbPFPostleitzahl.DisplayMember = "Postleitzahl" Then
                    cbPFPostleitzahl.DisplayMember = "LongPlz"
                    cbPFPostleitzahl.DropDownWidth = 200
                    cbPFPostleitzahl.SelectedValue = intID
                Else
                    cbPFPostleitzahl.DisplayMember = "Postleitzahl"
                    cbPFPostleitzahl.DropDownWidth = cbPFPostleitzahl.Size.Width
                    cbPFPostleitzahl.SelectedValue = intID
                End If
            End If
        Catch ex As Exception
            Dim aryFehler() As String
            Dim strText As String = "Rechte Maustaste"

            ReDim aryFehler(4)
            aryFehler(0) = Me.Name
            aryFehler(1) = "cbPFPostleitzahl_MouseDown"
            aryFehler(2) = Err.Number
            aryFehler(3) = Err.Description
            aryFehler(4) = "Mausbetätigung beim Feld Postleitzahl"
            fctShowMessageError(aryFehler, strText, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)

        End Try

    End Sub

    ''' <summary>
    ''' Only restores the short display while the flag is False; no other combo box follows this
    ''' selection.
    ''' </summary>
    Private Sub cbPFPostleitzahl_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbPFPostleitzahl.SelectedValueChanged


        If IsNumeric(cbPFPostleitzahl.SelectedValue) Then
            If bolPingPongPFPlz = False Then
                cbPFPostleitzahl.DisplayMember = "Postleitzahl"
                cbPFPostleitzahl.DropDownWidth = cbPFPostleitzahl.Size.Width
            End If

        End If
    End Sub

    ' Drop-down lists: Mono raises no TextChanged when the choice changes, so SelectedIndexChanged
    Private Sub cbPFPostleitzahl_TextChanged(sender As Object, e As EventArgs) Handles cbPFPostleitzahl.SelectedIndexChanged
        ' Nothing happens while bolStart is False, so the PO box fields keep their current state
        ' until then.
        If bolStart Then
            ' An entry whose value is 0 clears and disables the PO box number and unchecks and
            ' disables the privilege box; any other value re-enables both but does not restore
            ' earlier text or checks.
            If cbPFPostleitzahl.SelectedValue = 0 Then
                txbPostfach.Text = ""
                txbPostfach.Enabled = False
                chbPFPrivileg.Checked = False
                chbPFPrivileg.Enabled = False
            Else
                txbPostfach.Enabled = True
                chbPFPrivileg.Enabled = True
            End If
        End If
    End Sub

    Private Sub cbPFPostleitzahl_LostFocus(sender As Object, e As EventArgs) Handles cbPFPostleitzahl.LostFocus
        cbPFPostleitzahl.DisplayMember = "Postleitzahl"
        cbPFPostleitzahl.DropDownWidth = cbPFPostleitzahl.Size.Width
        bolPingPongPFPlz = False
    End Sub

#Region "Notizen"

    ''' <summary>
    ''' Opens the notes detail form for one action once the LIEF_NOT right for that action has been
    ''' checked; a denied right shows the no-access message and nothing opens.
    ''' </summary>
    Private Sub subShowNotizen(ByVal strAktion As String)

        If Not modZugriffsrechte.ZRAlle("LIEF_NOT", strAktion, False) Then
            modZugriffsrechte.subZRMeldundNoAccessAlle(strAktion)
            Exit Sub
        End If

        Dim strweitergabeNotizenIdent As String = Nothing
        Dim strweitergabeAdressenIdent As String = Nothing

        ' A new note needs only the owner ident from this form; the other actions read both idents
        ' from the grid's current row, which dgvNotizen_CellMouseDown moves to a right-clicked
        ' row.
        If strAktion = "NEW" Then
            strweitergabeAdressenIdent = intAdressenIdent

        Else
            If dgvNotizen.CurrentRow Is Nothing Then
                modDialoge.fctLeeresDGV("Notizen")
                Exit Sub
            End If
            strweitergabeAdressenIdent = dgvNotizen.CurrentRow.Cells("NOZ_AllgemeinIdent").Value.ToString()
            strweitergabeNotizenIdent = dgvNotizen.CurrentRow.Cells("NOZ_NotizenIdent").Value.ToString()

        End If

        Dim frmNotizen As New frmNotizenSng
        With frmNotizen
            ' The Tag is Aktion;Lieferant;NotizIdent;AdressIdent. Example: NEW with
            ' intAdressenIdent 42 gives NEW;Lieferant;;42, because the Nothing notes ident
            ' concatenates as an empty segment.
            .Tag = strAktion & ";Lieferant;" & strweitergabeNotizenIdent & ";" & strweitergabeAdressenIdent
            .NotizenSng_Adressennummer = _01txbAdressennummer.Text
            .NotizenSng_Adresse = txbName.Text
            .NotizenSng_Adresse2 = txbName2.Text
            .NotizenSng_DirektAnzeige = False
            ' ShowDialog blocks until the detail form closes; a form shown modally is hidden, not
            ' disposed, on close, so Dispose follows explicitly.
            .ShowDialog(Me)
        End With
        frmNotizen.Dispose()

    End Sub

    ''' <summary>
    ''' Header cells report RowIndex -1 and are ignored; an empty list shows the empty-grid message
    ''' instead of opening the form.
    ''' </summary>
    Private Sub dgvNotizen_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvNotizen.CellDoubleClick
        Try
            If e.RowIndex < 0 Then Exit Sub
            If bsNotizenMultiAdresse.Count = 0 Then
                modDialoge.fctLeeresDGV("Notizen")
                Exit Sub
            End If
            subShowNotizen("EDIT")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub cmstNotizen_miBearbeiten_Click(sender As Object, e As EventArgs) Handles cmstNotizen_miBearbeiten.Click
        subShowNotizen("EDIT")
    End Sub

    Private Sub cmstNotizen_miNeu_Click(sender As Object, e As EventArgs) Handles cmstNotizen_miNeu.Click
        subShowNotizen("NEW")
    End Sub

    Private Sub cmstNotizen_miLoeschen_Click(sender As Object, e As EventArgs) Handles cmstNotizen_miLoeschen.Click
        subShowNotizen("DEL")
    End Sub

    Private Sub cmstNotizen_miKopieren_Click(sender As Object, e As EventArgs) Handles cmstNotizen_miKopieren.Click
        subShowNotizen("COPY")
    End Sub

    ''' <summary>
    ''' Enter, Delete and Insert map to EDIT, DEL and NEW; each still passes the access check inside
    ''' subShowNotizen.
    ''' </summary>
    Private Sub dgvNotizen_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvNotizen.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            subShowNotizen("EDIT")

        ElseIf e.KeyCode = Keys.Delete Then
            e.Handled = True
            subShowNotizen("DEL")

        ElseIf e.KeyCode = Keys.Insert Then
            e.Handled = True
            subShowNotizen("NEW")
        End If

    End Sub


    ''' <summary>
    ''' The row count sets the item states first and the access checks afterwards can only disable,
    ''' so a missing right wins over a non-empty list. The New item is never enabled here, so once
    ''' disabled it stays disabled for later openings.
    ''' </summary>
    Private Sub cmstNotizen_Opening(sender As Object, e As CancelEventArgs) Handles cmstNotizen.Opening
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
        If Not modZugriffsrechte.ZRAlle("LIEF_NOT", "NEW", False) Then
            cmstNotizen_miNeu.Enabled = False
        End If
        If Not modZugriffsrechte.ZRAlle("LIEF_NOT", "EDIT", False) Then
            cmstNotizen_miBearbeiten.Enabled = False
        End If
        If Not modZugriffsrechte.ZRAlle("LIEF_NOT", "COPY", False) Then
            cmstNotizen_miKopieren.Enabled = False
        End If
        If Not modZugriffsrechte.ZRAlle("LIEF_NOT", "DEL", False) Then
            cmstNotizen_miLoeschen.Enabled = False
        End If

        ' The reminder item is enabled by the NEW right on WVAlle, which the click also checks.
        If Not modZugriffsrechte.ZRAlle("WVAlle", "NEW", False) Then
            cmstNotizen_miWVSetzen.Enabled = False
        End If
    End Sub

    Private Sub cmstNotizen_miWVSetzen_Click(sender As Object, e As EventArgs) Handles cmstNotizen_miWVSetzen.Click

        Try

            Dim frmWiedervorlage As New frmWiedervorlagenSng
            If Not modZugriffsrechte.ZRAlle("WVAlle", "NEW", False) Then
                modZugriffsrechte.subZRMeldundNoAccessAlle("NEW")
                Exit Sub
            End If
            frmWiedervorlage.WiedervorlageIdent = 0

            With frmWiedervorlage
                ' The reference values come from the current note row, with DBNull mapped to 0 or
                ' an empty string; with no current row the indexer throws and the Catch shows the
                ' exception text.
                .VerweisIdent = If(IsDBNull(bsNotizenMultiAdresse.Current("NotizenIdent")), 0, bsNotizenMultiAdresse.Current("NotizenIdent"))
                .VerweisNummer = If(IsDBNull(bsNotizenMultiAdresse.Current("LieferantenNummer")), "", bsNotizenMultiAdresse.Current("LieferantenNummer"))
                .VerweisbasisIdent = 3
                .StammIdent = bsAdressen.Current("LieferantenIdent")
                .Kurzbeschreibung = If(IsDBNull(bsNotizenMultiAdresse.Current("KurzNotiz")), "", bsNotizenMultiAdresse.Current("KurzNotiz"))
                .strAktion = "NEW"
                .ShowDialog()
                .Dispose()
            End With


        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Sub


#End Region

#Region "Alternativen Adressen"

    ''' <summary>
    ''' An exception ends this handler without a message.
    ''' </summary>
    Private Sub dgvAlternativAdressen_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvAlternativAdressen.CellDoubleClick
        Try
            If e.RowIndex < 0 Then Exit Sub
            If bsAlternativAdressenMulti.Count = 0 Then
                modDialoge.fctLeeresDGV("Alternativen Adressen")
                Exit Sub
            End If
            subShowAlternativAdressen("EDIT")
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Opens the alternative address form after the LIEF_AA check for the action; the group name
    ''' travels in AAGruppe rather than in the Tag.
    ''' </summary>
    Private Sub subShowAlternativAdressen(ByVal strAktion As String)

        If Not modZugriffsrechte.ZRAlle("LIEF_AA", strAktion, False) Then
            modZugriffsrechte.subZRMeldundNoAccessAlle(strAktion)
            Exit Sub
        End If


        Dim strweitergabeAdressenIdent As String = Nothing
        Dim strweitergabeAlternativAdressenIdent As String = Nothing


        ' As with notes, a new entry takes only the owner ident, and the other actions read both
        ' idents from the current grid row.
        If strAktion = "NEW" Then
            strweitergabeAdressenIdent = intAdressenIdent

        Else
            If dgvAlternativAdressen.CurrentRow Is Nothing Then
                modDialoge.fctLeeresDGV("Alternativen Adressen")
                Exit Sub
            End If
            strweitergabeAlternativAdressenIdent = dgvAlternativAdressen.CurrentRow.Cells("AA_AlternativAdressenIdent").Value.ToString()
            strweitergabeAdressenIdent = dgvAlternativAdressen.CurrentRow.Cells("AA_LieferantenIdent").Value.ToString()
        End If


        Dim frmAA As New frmAlternativAdressenSng

        If Not modZugriffsrechte.ZRAlle("LIEF_AA", strAktion, False) Then
            modZugriffsrechte.subZRMeldundNoAccessAlle(strAktion)
            Exit Sub
        End If

        With frmAA
            ' The Tag is Aktion;AdressIdent;AlternativAdressIdent, owner first. Example: NEW with
            ' intAdressenIdent 42 gives NEW;42; with an empty last segment.
            .Tag = strAktion & ";" & strweitergabeAdressenIdent & ";" & strweitergabeAlternativAdressenIdent
            .AAGruppe = "Lieferant"
            .DirektAnzeige = False
            .ShowDialog(Me)
        End With
        frmAA.Dispose()

    End Sub


    Private Sub cmstAlternativAdressen_miBearbeiten_Click(sender As Object, e As EventArgs) Handles cmstAlternativAdressen_miBearbeiten.Click
        subShowAlternativAdressen("EDIT")
    End Sub

    Private Sub cmstAlternativAdressen_miNeu_Click(sender As Object, e As EventArgs) Handles cmstAlternativAdressen_miNeu.Click
        subShowAlternativAdressen("NEW")
    End Sub

    Private Sub cmstAlternativAdressen_miLoeschen_Click(sender As Object, e As EventArgs) Handles cmstAlternativAdressen_miLoeschen.Click
        subShowAlternativAdressen("DEL")
    End Sub

    Private Sub cmstAlternativAdressen_miKopieren_Click(sender As Object, e As EventArgs) Handles cmstAlternativAdressen_miKopieren.Click
        subShowAlternativAdressen("COPY")
    End Sub

    ''' <summary>
    ''' Enter, Delete and Insert map to EDIT, DEL and NEW through the same checked routine as the
    ''' menu items.
    ''' </summary>
    Private Sub dgvAlternativAdressen_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvAlternativAdressen.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            subShowAlternativAdressen("EDIT")

        ElseIf e.KeyCode = Keys.Delete Then
            e.Handled = True
            subShowAlternativAdressen("DEL")

        ElseIf e.KeyCode = Keys.Insert Then
            e.Handled = True
            subShowAlternativAdressen("NEW")
        End If

    End Sub


    ''' <summary>
    ''' Same order as the notes menu: the count sets the items, rights can only disable, and the New
    ''' item is never enabled here.
    ''' </summary>
    Private Sub cmstAlternativAdressen_Opening(sender As Object, e As CancelEventArgs) Handles cmstAlternativAdressen.Opening
        If bsAlternativAdressenMulti.Count = 0 Then
            cmstAlternativAdressen_miBearbeiten.Enabled = False
            cmstAlternativAdressen_miKopieren.Enabled = False
            cmstAlternativAdressen_miLoeschen.Enabled = False
        Else
            cmstAlternativAdressen_miBearbeiten.Enabled = True
            cmstAlternativAdressen_miKopieren.Enabled = True
            cmstAlternativAdressen_miLoeschen.Enabled = True
        End If
        If Not modZugriffsrechte.ZRAlle("LIEF_AA", "NEW", False) Then
            cmstAlternativAdressen_miNeu.Enabled = False
        End If
        If Not modZugriffsrechte.ZRAlle("LIEF_AA", "EDIT", False) Then
            cmstAlternativAdressen_miBearbeiten.Enabled = False
        End If
        If Not modZugriffsrechte.ZRAlle("LIEF_AA", "COPY", False) Then
            cmstAlternativAdressen_miKopieren.Enabled = False
        End If
        If Not modZugriffsrechte.ZRAlle("LIEF_AA", "DEL", False) Then
            cmstAlternativAdressen_miLoeschen.Enabled = False
        End If

    End Sub


#End Region

#Region "Ansprechpartner"

    ''' <summary>
    ''' Opens the contact person form after the LIEF_AP check; the group comes from this form's
    ''' APPGruppe member.
    ''' </summary>
    Private Sub subShowAnsprechpartner(ByVal strAktion As String)


        Dim frmAP As New frmAnsprechpartnerSng

        If Not modZugriffsrechte.ZRAlle("LIEF_AP", strAktion, False) Then
            modZugriffsrechte.subZRMeldundNoAccessAlle(strAktion)
            Exit Sub
        End If

        Dim strweitergabeAdressenIdent As String = Nothing
        Dim strweitergabeAnsprechpartnerIdent As String = Nothing


        If strAktion = "NEW" Then
            strweitergabeAdressenIdent = intAdressenIdent
        Else
            If dgvAnsprechpartner.CurrentRow Is Nothing Then
                modDialoge.fctLeeresDGV("Ansprechpartner")
                Exit Sub
            End If
            strweitergabeAnsprechpartnerIdent = dgvAnsprechpartner.CurrentRow.Cells("APP_AnsprechpartnerIdent").Value.ToString()
            strweitergabeAdressenIdent = dgvAnsprechpartner.CurrentRow.Cells("APP_LieferantenIdent").Value.ToString()
        End If

        With frmAP
            ' The Tag is Aktion;AdressIdent;AnsprechpartnerIdent, the same segment order as the
            ' alternative addresses.
            .Tag = strAktion & ";" & strweitergabeAdressenIdent & ";" & strweitergabeAnsprechpartnerIdent
            .APPGruppe = APPGruppe
            .DirektAnzeige = False
            .ShowDialog(Me)
        End With
        frmAP.Dispose()

    End Sub

    ''' <summary>
    ''' Header clicks are ignored, an empty list shows the empty-grid message, and an exception ends
    ''' the handler without a message.
    ''' </summary>
    Private Sub dgvAnsprechpartner_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvAnsprechpartner.CellDoubleClick
        Try
            If e.RowIndex < 0 Then Exit Sub
            If bsAnsprechpartnerMulti.Count = 0 Then
                modDialoge.fctLeeresDGV("Ansprechpartner")
                Exit Sub
            End If
            subShowAnsprechpartner("EDIT")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmstAnsprechpartner_miBearbeiten_Click(sender As Object, e As EventArgs) Handles cmstAnsprechpartner_miBearbeiten.Click
        subShowAnsprechpartner("EDIT")
    End Sub

    Private Sub cmstAnsprechpartner_miNeu_Click(sender As Object, e As EventArgs) Handles cmstAnsprechpartner_miNeu.Click
        subShowAnsprechpartner("NEW")
    End Sub

    Private Sub cmstAnsprechpartner_miLoeschen_Click(sender As Object, e As EventArgs) Handles cmstAnsprechpartner_miLoeschen.Click
        subShowAnsprechpartner("DEL")
    End Sub

    Private Sub cmstAnsprechpartner_miKopieren_Click(sender As Object, e As EventArgs) Handles cmstAnsprechpartner_miKopieren.Click
        subShowAnsprechpartner("COPY")
    End Sub

    Private Sub dgvAnsprechpartner_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvAnsprechpartner.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            subShowAnsprechpartner("EDIT")

        ElseIf e.KeyCode = Keys.Delete Then
            e.Handled = True
            subShowAnsprechpartner("DEL")

        ElseIf e.KeyCode = Keys.Insert Then
            e.Handled = True
            subShowAnsprechpartner("NEW")
        End If

    End Sub


    ''' <summary>
    ''' Counts set the edit, copy and delete items, and each missing LIEF_AP right then disables its
    ''' item.
    ''' </summary>
    Private Sub cmstAnsprechpartner_Opening(sender As Object, e As CancelEventArgs) Handles cmstAnsprechpartner.Opening
        If bsAnsprechpartnerMulti.Count = 0 Then
            cmstAnsprechpartner_miBearbeiten.Enabled = False
            cmstAnsprechpartner_miKopieren.Enabled = False
            cmstAnsprechpartner_miLoeschen.Enabled = False
        Else
            cmstAnsprechpartner_miBearbeiten.Enabled = True
            cmstAnsprechpartner_miKopieren.Enabled = True
            cmstAnsprechpartner_miLoeschen.Enabled = True
        End If
        If Not modZugriffsrechte.ZRAlle("LIEF_AP", "NEW", False) Then
            cmstAnsprechpartner_miNeu.Enabled = False
        End If
        If Not modZugriffsrechte.ZRAlle("LIEF_AP", "EDIT", False) Then
            cmstAnsprechpartner_miBearbeiten.Enabled = False
        End If
        If Not modZugriffsrechte.ZRAlle("LIEF_AP", "COPY", False) Then
            cmstAnsprechpartner_miKopieren.Enabled = False
        End If
        If Not modZugriffsrechte.ZRAlle("LIEF_AP", "DEL", False) Then
            cmstAnsprechpartner_miLoeschen.Enabled = False
        End If

    End Sub

#End Region

    ''' <summary>
    ''' A right click on a data row moves bsNotizenMultiAdresse to that row, so CurrentRow in
    ''' subShowNotizen and Current in the reminder handler refer to the clicked row.
    ''' </summary>
    Private Sub dgvNotizen_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvNotizen.CellMouseDown
        If e.Button = MouseButtons.Right And e.RowIndex >= 0 Then
            bsNotizenMultiAdresse.Position = e.RowIndex
        End If
    End Sub

    ''' <summary>
    ''' Same for the contact person list; And evaluates both conditions, and a header row (RowIndex
    ''' -1) leaves the position unchanged.
    ''' </summary>
    Private Sub dgvAnsprechpartner_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvAnsprechpartner.CellMouseDown
        If e.Button = MouseButtons.Right And e.RowIndex >= 0 Then
            bsAnsprechpartnerMulti.Position = e.RowIndex
        End If
    End Sub

End Class
