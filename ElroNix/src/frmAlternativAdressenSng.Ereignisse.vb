' Handles the events of the alternative-address form and persists its layout. subLesenSettings
' restores window size, location and three splitter distances, and subSchreibenSettings saves
' them, with the flag bolSizeReset linking the two after a read failure. The place, postcode and
' country combo boxes share one ident value, so choosing an entry in one selects the matching row
' in the others. The Privat/Firma switch swaps labels, list filters and enabled states, and stores
' or restores earlier selections through fields shared across calls. Reference-list buttons open
' editing dialogs only with read access, then reload the cross-reference data and rebind the
' affected combo box.
Option Compare Text

Partial Public Class frmAlternativAdressenSng
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Wird bei der angezeigten Alternativadresse gesetzt
    ''' </summary>

    ''' <summary>
    ''' Wert der zuletzt gesetzten
    ''' Radiobutton. Dies verhindert die wiederholte und
    ''' damit unplausible Umstellung von Privat auf Privat usw.
    ''' </summary>

    ''' <summary>
    ''' SelectedIndex bei Privat
    ''' </summary>

    ''' <summary>
    ''' Wird als -Kennzeichnung der Größeneinstellungen verwendet
    ''' </summary>

    ''' <summary>
    ''' Unterscheidet die 1. Anreden- und Titeländerung
    ''' vom Start
    ''' </summary>

    ''' <summary>
    ''' DataView für die Berufsbezeichnungen
    ''' </summary>

    Public Sub subLesenSettings()
        ' Any exception while reading or applying the values shows a message, writes an empty size
        ' and sets bolSizeReset, so the layout saved at closing cannot overwrite the reset.
        Try

            ' #### Neue Einstellungen

            Dim sizeForm As Drawing.Size = fctReadSize("frmAlternativAdressenSng_Size", "A"c, Nothing)

            ' An empty size means nothing usable was stored, as after the reset in the catch block
            ' below, so location and splitter distances are then left at their designer values as
            ' well.
            If sizeForm.IsEmpty = False Then

                Me.Size = fctReadSize("frmAlternativAdressenSng_Size", "A"c, Nothing)
                ' Location is restored only together with a stored size; if no location was
                ' stored, whatever fctReadPoint returns for the missing key is applied.
                Me.Location = fctReadPoint("frmAlternativAdressenSng_Location", "A"c, Nothing)

                ' A stored distance of 0 counts as "not stored" and keeps the current designer
                ' value: stored 0 leaves the splitter as it is, stored 180 moves it to 180. A real
                ' distance of 0 therefore cannot be restored.
                Me.scAnrede__BB.SplitterDistance = If(fctReadInt32("frmAlternativAdressenSng_scAnrede__BB_SD", "A"c, Nothing) = 0, _
                                                         Me.scAnrede__BB.SplitterDistance, _
                                                         fctReadInt32("frmAlternativAdressenSng_scAnrede__BB_SD", "A"c, Nothing))
                Me.scBB__Titel.SplitterDistance = If(fctReadInt32("frmAlternativAdressenSng_scBB__Titel_SD", "A"c, Nothing) = 0, _
                                                       Me.scBB__Titel.SplitterDistance, _
                                                       fctReadInt32("frmAlternativAdressenSng_scBB__Titel_SD", "A"c, Nothing))

                ' Same 0-means-keep rule for the postcode/place splitter.
                Me.scPlzOrt.SplitterDistance = If(fctReadInt32("frmAlternativAdressenSng_scPlzOrt_SD", "A"c, Nothing) = 0, _
                                                 Me.scPlzOrt.SplitterDistance, _
                                                 fctReadInt32("frmAlternativAdressenSng_scPlzOrt_SD", "A"c, Nothing))

            End If

        Catch ex As Exception
            ' The error text names the method and the action; the Err values describe the
            ' exception just caught.
            Dim strMessage() As String = {Me.Name, "subLesenSettings", CStr(Err.Number), Err.Description, "Einstellungen für das Frame lassen sich nicht lesen"}
            fctShowMessageError(strMessage, "Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

            ' ####### Size zurücksetzen 

            subWriteSize("frmAlternativAdressenSng_Size", New Drawing.Size(0, 0), "A"c, Nothing)
            ' Reset in the catch block so subSchreibenSettings skips writing and the zero size
            ' stays stored for the next start.
            bolSizeReset = True

        End Try

    End Sub

    Public Sub subSchreibenSettings()
        Try

            ' After a failed read nothing is written; otherwise the current size would replace the
            ' zero size and the broken layout would be read again next time.
            If bolSizeReset Then Exit Sub


            ' ##### Neu

            Call subWriteSize("frmAlternativAdressenSng_Size", Me.Size, "A"c, Nothing)
            ' Each value has its own key with the prefix frmAlternativAdressenSng_, matching the
            ' keys read in subLesenSettings.
            Call subWritePoint("frmAlternativAdressenSng_Location", Me.Location, "A"c, Nothing)
            Call subWriteInt32("frmAlternativAdressenSng_scAnrede__BB_SD", Me.scAnrede__BB.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmAlternativAdressenSng_scBB__Titel_SD", Me.scBB__Titel.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmAlternativAdressenSng_scPlzOrt_SD", Me.scPlzOrt.SplitterDistance, "A"c, Nothing)

        Catch ex As Exception

            Dim strMessage() As String = {"frmAlternativAdressenSng", "subSchreibenSettings", CStr(Err.Number), Err.Description, "Einstellungen für das Frame lassen sich nicht schreiben"}
            fctShowMessageError(strMessage, "Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

        End Try

    End Sub


#Region "Eventbesteuerung der Comboboxen"

    ''' <summary>
    ''' Rechte Maustaste bedient Schalter zwischen Ortsbezeichnung und Anzeige
    ''' alle Signalisierungen:
    ''' DaoBereich-Typen
    ''' </summary>

    Private Sub cbOrt_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbOrt.MouseDown

        Try

            ' Only the right button switches the display; a left click keeps the normal drop-down
            ' behaviour.
            If e.Button = MouseButtons.Right Then

                ' Focusing the box first makes sure its LostFocus handler runs later and switches
                ' back to the short display.
                cbOrt.Focus()

                ' Toggles between the two display columns: "Ort" becomes "LongOrt", any other
                ' value becomes "Ort". With Option Compare Text the comparison ignores case.
                If cbOrt.DisplayMember = "Ort" Then
                    cbOrt.DisplayMember = "LongOrt"

                Else
                    cbOrt.DisplayMember = "Ort"

                End If

            End If

        Catch ex As Exception
            Dim strMessage() As String = {"AdressenSng", "cbOrt_MouseDown", CStr(Err.Number), Err.Description, "Mausbetätigung beim Feld Ort"}
            ' Reports the failure as a warning and leaves the display member as it was before the
            ' exception.
            fctShowMessageError(strMessage, "Rechte Maustaste", MessageBoxButtons.OK,
                                MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)

        End Try
    End Sub

    ''' <summary>
    ''' Starten der Abgleiche zwischen Korb-Grid und Auswahlliste
    ''' </summary>
    Private Sub cbOrt_SelectedValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbOrt.SelectedValueChanged

        Try

            Dim idx As Integer
            ' Only a numeric SelectedValue is passed on; any other value leaves postcode and
            ' country untouched, and exceptions are swallowed.
            If IsNumeric(cbOrt.SelectedValue) Then

                ' Place, postcode and country rows share one ident as value member. Choosing a
                ' place with ident 42 selects the postcode and the country with ident 42.
                idx = CInt(cbOrt.SelectedValue)

                ' A selection always switches back to the short place name, even if the long
                ' display was active.
                cbOrt.DisplayMember = "Ort"

                ' This raises the postcode box's own SelectedValueChanged, which sets cbOrt to 42
                ' again; since cbOrt already holds 42, the chain of events stops there.
                cbPostleitzahl.SelectedValue = idx
                _05cbLand.SelectedValue = idx

            End If

        Catch ex As Exception


        End Try

    End Sub

    Private Sub cbOrt_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles cbOrt.LostFocus
        ' Restores the short display whenever the box loses focus, so the long form stays visible
        ' only while editing.
        cbOrt.DisplayMember = "Ort"
    End Sub

    Private Sub cbPostleitzahl_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbPostleitzahl.MouseDown

        Dim idx As Integer

        Try

            If e.Button = MouseButtons.Right Then

                cbPostleitzahl.Focus()

                ' The value is read before DisplayMember changes so the same entry can be selected
                ' again afterwards; Option Strict Off allows the implicit conversion to Integer.
                idx = cbPostleitzahl.SelectedValue

                If cbPostleitzahl.DisplayMember = "Postleitzahl" Then
                    cbPostleitzahl.DisplayMember = "LongPlz"

                    ' The long postcode text needs a wider list, so it gets 200 pixels; the short
                    ' form uses the width of the box itself.
                    cbPostleitzahl.DropDownWidth = 200
                    cbPostleitzahl.SelectedValue = idx

                Else
                    cbPostleitzahl.DisplayMember = "Postleitzahl"
                    cbPostleitzahl.DropDownWidth = cbPostleitzahl.Size.Width

                End If

                ' Selects the remembered entry again in both branches so the toggle never changes
                ' which postcode is chosen.
                cbPostleitzahl.SelectedValue = idx

            End If

        Catch ex As Exception
            Dim strMessage() As String = {"AdressenSng", "cbPostleitzahl_MouseDown", CStr(Err.Number), Err.Description,
                                 "Mausbetätigung beim Feld Postleitzahl"}
            fctShowMessageError(strMessage, "Rechte Maustaste", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)

        End Try
    End Sub

    Private Sub cbPostleitzahl_SelectedValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbPostleitzahl.SelectedValueChanged

        Try

            Dim idx As Integer

            ' Same numeric guard as for the place box: a postcode ident selects the matching place
            ' and country rows.
            If IsNumeric(cbPostleitzahl.SelectedValue) Then

                idx = CInt(cbPostleitzahl.SelectedValue)

                cbOrt.SelectedValue = idx
                _05cbLand.SelectedValue = idx

            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub cbPostleitzahl_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles cbPostleitzahl.LostFocus

        Try

            ' Back to the short postcode text and a list as wide as the box; exceptions are
            ' swallowed.
            cbPostleitzahl.DisplayMember = "Postleitzahl"
            cbPostleitzahl.DropDownWidth = cbPostleitzahl.Size.Width

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Same right-click toggle for the P.O. box postcode, which does not update place or country.
    ''' </summary>
    Private Sub cbPFPostleitzahl_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbPFPostleitzahl.MouseDown

        Dim idx As Integer

        Try

            If e.Button = MouseButtons.Right Then

                cbPFPostleitzahl.Focus()

                idx = cbPFPostleitzahl.SelectedValue

                If cbPFPostleitzahl.DisplayMember = "Postleitzahl" Then
                    cbPFPostleitzahl.DisplayMember = "LongPlz"
                    cbPFPostleitzahl.DropDownWidth = 200

                    ' The entry is selected again right after the switch in both branches, so the
                    ' toggle keeps the current P.O. box postcode.
                    cbPFPostleitzahl.SelectedValue = idx
                Else
                    cbPFPostleitzahl.DisplayMember = "Postleitzahl"
                    cbPFPostleitzahl.DropDownWidth = cbPFPostleitzahl.Size.Width
                    cbPFPostleitzahl.SelectedValue = idx
                End If

            End If

        Catch ex As Exception
            Dim strMessage() As String = {"AdressenSng", "cbPFPostleitzahl_MouseDown", CStr(Err.Number), Err.Description,
                                         "Mausbetätigung beim Feld Postleitzahl"}
            fctShowMessageError(strMessage, "Rechte Maustaste", MessageBoxButtons.OK, MessageBoxIcon.Warning,
                                MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub cbPFPostleitzahl_SelectedValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbPFPostleitzahl.SelectedValueChanged

        Try

            If IsNumeric(cbPFPostleitzahl.SelectedValue) Then

            End If

        Catch ex As Exception

        End Try

    End Sub

    ' Drop-down lists: Mono raises no TextChanged when the choice changes, so SelectedIndexChanged
    Private Sub cbPFPostleitzahl_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles cbPFPostleitzahl.LostFocus

        ' Restores short text and normal list width when focus leaves the P.O. box postcode.
        cbPFPostleitzahl.DisplayMember = "Postleitzahl"
        cbPFPostleitzahl.DropDownWidth = cbPFPostleitzahl.Size.Width

    End Sub

    ''' <summary>
    ''' Rufen Anredeanpassung auf bei Titel, Name, Name2, PLZ, Ort und Berufsbez.-Änderungen 
    ''' </summary>
    ''' <param name="sender">Wert wird aktuell nicht gesendet</param>
    ''' <param name="e">Wert wird aktuell nicht gesendet</param>
    ' Drop-down lists: Mono raises no TextChanged when the choice changes, so SelectedIndexChanged
    ' Drop-down lists: Mono raises no TextChanged when the choice changes, so SelectedIndexChanged
    ' Drop-down lists: Mono raises no TextChanged when the choice changes, so SelectedIndexChanged
    Private Sub BriefanredeAnpassung(ByVal sender As Object, ByVal e As EventArgs) Handles cbTitel.SelectedIndexChanged,
                                                                                           txbName2.TextChanged,
                                                                                           txbName.TextChanged,
                                                                                           cbPostleitzahl.SelectedIndexChanged,
                                                                                           cbOrt.SelectedIndexChanged,
                                                                                           cbBB.SelectedIndexChanged


        ' Rebuilds the salutation from name, second name, title and job title. Title or job title
        ' values 0 and 255 are passed as an empty string; 255 is the value the Firma mode in
        ' subTypSteuerung selects, so a company gets no title text.
        Call subBriefanredenChange(True, "AdresseAA", txbName.Text.ToString, txbName2.Text.ToString,
                                   If(cbTitel.SelectedValue = 0 Or cbTitel.SelectedValue = 255, "", cbTitel.Text.ToString),
                                   If(cbBB.SelectedValue = 0 Or cbBB.SelectedValue = 255, "", cbBB.Text.ToString),
                                   "")

        ' The closing is built from the same inputs plus the place text, which the salutation call
        ' receives as an empty string.
        Call subBriefgruesseChange(True, "AdresseAA", txbName.Text.ToString, txbName2.Text.ToString,
                                   If(cbTitel.SelectedValue = 0 Or cbTitel.SelectedValue = 255, "", cbTitel.Text.ToString),
                                   If(cbBB.SelectedValue = 0 Or cbBB.SelectedValue = 255, "", cbBB.Text.ToString),
                                   cbOrt.Text.ToString)

    End Sub

#End Region

#Region "Typ Radiobutton (Firma oder Privat)"

    ''' <summary>
    ''' Handles Click rather than CheckedChanged, so only user clicks arrive here, always with True
    ''' so earlier selections are saved and restored.
    ''' </summary>
    Private Sub rbTyp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles rbPrivat.Click, rbFirma.Click

        subTypSteuerung(True)

    End Sub

    ''' <summary>
    ''' bolWert decides whether title, salutation and job-title indices are saved (Firma) or
    ''' restored (Privat); with False only labels, filters and enabled states switch.
    ''' </summary>
    Public Sub subTypSteuerung(ByVal bolWert As Boolean)

        Try

            ' Any state other than Privat checked is treated as Firma, and rbFirma is then forced
            ' to checked.
            If rbPrivat.Checked Then

                rbFirma.Checked = False

                ' strLastClickedField makes a repeated Privat click do nothing. Without it a
                ' second Firma click would save the 255 placeholder indices over the real ones
                ' saved before.
                If strLastClickedField = "Privat" Then
                    Exit Sub

                Else

                    lblName.Text = "Nachname"
                    lblName2.Text = "Vorname"

                    If bolWert Then

                        ' Brings back the indices stored by the last switch to Firma.
                        cbTitel.SelectedIndex = intTitelOld
                        cbAnrede.SelectedIndex = intAnredeOld
                        cbBB.SelectedIndex = intBBOld

                    End If

                    ' The filter hides entries with ident 255 (the company placeholder) from the
                    ' title and job-title lists for private persons.
                    dvTitel.RowFilter = "TitelIdent < 255"
                    cbTitel.Enabled = True
                    btnTitel.Enabled = True
                    dvBB.RowFilter = "BerufsbezeichnungsIdent < 255"
                    cbBB.Enabled = True
                    btnBB.Enabled = True

                    ' Recorded only after all changes succeed, so a failure leaves the next click
                    ' free to try again.
                    strLastClickedField = "Privat"

                End If

            Else

                rbFirma.Checked = True

                ' Same guard for Firma: switching twice to Firma changes nothing.
                If strLastClickedField = "Firma" Then
                    Exit Sub

                Else
                    lblName.Text = "Firmenname / Projekt"
                    lblName2.Text = "Firmenname 2 / Projekt 2"

                    If bolWert = True Then

                        ' Saved before the boxes are set to the placeholder, so a later switch to
                        ' Privat can restore them.
                        intTitelOld = cbTitel.SelectedIndex
                        intAnredeOld = cbAnrede.SelectedIndex
                        intBBOld = cbBB.SelectedIndex

                    End If

                    ' The filter is cleared first so the row with ident 255 is in the list and can
                    ' be selected.
                    dvTitel.RowFilter = Nothing
                    cbTitel.SelectedValue = CByte(255)
                    cbTitel.Enabled = False
                    ' A company always gets the salutation at index 1 of the list.
                    cbAnrede.SelectedIndex = 1
                    btnTitel.Enabled = False
                    dvBB.RowFilter = Nothing
                    cbBB.SelectedValue = CShort(255)
                    cbBB.Enabled = False
                    btnBB.Enabled = False

                    strLastClickedField = "Firma"

                End If

            End If

        Catch ex As Exception
            ' Only the exception text is shown; the changes made before the failure stay in place.
            MessageBox.Show(ex.Message)
        End Try

    End Sub


#End Region

#Region "Projektleiter"

    Private Sub llblAuswahl_Click(ByVal sender As Object, ByVal e As EventArgs) Handles llblAuswahl.Click

        ' ###### Öffnen und Candidaten laden

        Using frmAPM As New frmAnsprechpartnerSMMulti

            ' Only OK transfers the choice: the chosen ident goes into the current row of the
            ' binding source, then the label shows the contact's address.
            If frmAPM.ShowDialog = Windows.Forms.DialogResult.OK Then

                ' #### Idents übertragen
                bsAlternativAdressenSng.Current("ProjektleiterIdent") = frmAPM.ProjektleiterIdent
                Call RCAnsprechpartner(frmAPM.ProjektleiterIdent, 1)

            End If

        End Using

    End Sub

    ''' <summary>
    ''' Zeigt die Adresse des ausgewählten Projektleiters an
    ''' </summary>
    ''' <param name="ProjektleiterIdent">ProjektleiterIdent</param>
    Public Sub RCAnsprechpartner(ByVal ProjektleiterIdent As Integer, ByVal Strg As Integer)

        ' Opened from a supplier card with no customer card opened before, the customer's contact
        ' list does not exist yet and the label keeps its text.
        If frmAdressenSng.bsAnsprechpartnerMulti Is Nothing Then Return

        ' Looks the ident up in the contact binding source of frmAdressenSng; the position found
        ' is used as the row index into table 0 of its dataset.
        Dim intPos As Integer = frmAdressenSng.bsAnsprechpartnerMulti.Find("AnsprechpartnerIdent", ProjektleiterIdent)

        ' Find returns -1 when the ident is not present, and the label then keeps its previous
        ' text.
        If intPos >= 0 Then

            Me.lblPLAdresse.Text = frmAdressenSng.dsAnsprechpartnerMulti.Tables(0).Rows(intPos).Item(3).ToString

        End If

    End Sub

    Private Sub llblAuswahLoeschen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles llblAuswahLoeschen.Click

        ' Removing the project leader writes ident 0 into the current row and shows a fixed
        ' notice.
        Me.lblPLAdresse.Text = "Kein Projektleiter eingetragen!"

        bsAlternativAdressenSng.Current("ProjektleiterIdent") = 0

    End Sub

#End Region

#Region "Authentifizierung nur Adressart = AP"

    Private Sub cbAdressArt_SelectedValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbAdressArt.SelectedValueChanged

        ' Only address type 3 shows the project-info tab, at position 1; any other type removes
        ' it.
        If Not cbAdressArt.SelectedValue = 3 Then
            Me.tcAlternativAdressen.TabPages.Remove(tpProjektinfo)
        Else
            Me.tcAlternativAdressen.TabPages.Insert(1, tpProjektinfo)
            ' The inserted tab takes the back colour of the first tab so it looks like the others.
            Me.tcAlternativAdressen.TabPages(1).BackColor = Me.tcAlternativAdressen.TabPages(0).BackColor
        End If

    End Sub

#End Region

#Region "Aufriss der Referenzliste"

    ''' <summary>
    ''' One handler serves the place, postcode and P.O. box postcode buttons, because all three
    ''' lists come from the same place reference data.
    ''' </summary>
    Private Sub btnOrt_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPFPlz.Click, btnPostleitzahl.Click, btnOrt.Click

        Try

            Using frmOrte As New frmOrte

                ' ZRRef returns the access rights for the reference list; without read access a
                ' message is shown and the dialog never opens. Exit Sub inside Using still
                ' disposes the form.
                Dim ZR() As Boolean = modZugriffsrechte.ZRRef("ORT")

                If ZR(Zugriff.lesen) = False Then
                    Call subZRMeldungNoAccessRef()
                    Exit Sub
                End If

                ' ###### Zugriffsrechte setzen
                frmOrte.ZR = ZR

                ' frmOrte.Aussensteuerung is set before the dialog opens, together with the
                ' rights.
                frmOrte.Aussensteuerung = True

                frmOrte.ShowDialog()

                ' Only Yes counts as a change: the cross-reference data is reloaded, then each
                ' dependent combo box has its bindings cleared before subDatenBindung is called
                ' with its key.
                If frmOrte.DialogResult = Windows.Forms.DialogResult.Yes Then

                    Call subCrossRefAdressen()

                    Me.cbPostleitzahl.DataBindings.Clear()
                    Call subDatenBindung("POSTLEITZAHL")

                    Me.cbOrt.DataBindings.Clear()
                    Call subDatenBindung("ORT")

                    Me._05cbLand.DataBindings.Clear()
                    Call subDatenBindung("LAND")

                    Me.cbPFPostleitzahl.DataBindings.Clear()
                    Call subDatenBindung("PFPOSTLEITZAHL")

                End If

            End Using


        Catch ex As Exception

            ' Any error shows only a general message; the exception details are not shown.
            MessageBox.Show("Fehler beim Aufruf der Orte")

        End Try

    End Sub

    Private Sub btnTitel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTitel.Click

        Try

            Using frmTitel As New frmTitel

                ' Rights for the title list come from key "TIT"; only cbTitel is rebound after a
                ' Yes.
                Dim ZR() As Boolean = modZugriffsrechte.ZRRef("TIT")

                If ZR(Zugriff.lesen) = False Then
                    Call subZRMeldungNoAccessRef()
                    Exit Sub
                End If

                ' ###### Zugriffsrechte setzen
                frmTitel.ZR = ZR

                frmTitel.Aussensteuerung = True

                frmTitel.ShowDialog()

                If frmTitel.DialogResult = Windows.Forms.DialogResult.Yes Then

                    Call subCrossRefAdressen()

                    Me.cbTitel.DataBindings.Clear()
                    Call subDatenBindung("TITEL")

                End If

            End Using

        Catch ex As Exception

            MessageBox.Show("Fehler beim Aufruf der Titel")

        End Try

    End Sub

    Private Sub btnBB_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBB.Click

        Try
            Using frmBB As New frmBerufsbezeichnungen

                ' Rights key "BB" belongs to the job-title list; only cbBB is rebound after a Yes.
                Dim ZR() As Boolean = modZugriffsrechte.ZRRef("BB")

                If ZR(Zugriff.lesen) = False Then
                    Call subZRMeldungNoAccessRef()
                    Exit Sub

                End If

                frmBB.ZR = ZR

                frmBB.Aussensteuerung = True

                frmBB.ShowDialog()

                If frmBB.DialogResult = Windows.Forms.DialogResult.Yes Then

                    Call subCrossRefAdressen()

                    Me.cbBB.DataBindings.Clear()
                    Call subDatenBindung("BB")

                End If

            End Using

        Catch ex As Exception

            MessageBox.Show("Fehler beim Aufruf der Berufsbezeichnungen")

        End Try
    End Sub

    Private Sub btnBriefanrede_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBriefanrede.Click

        Try

            Using frmBriefanrede As New frmBriefanreden

                ' Rights key "BAR" belongs to the salutation-text list; only cbBriefanrede is
                ' rebound.
                Dim ZR() As Boolean = modZugriffsrechte.ZRRef("BAR")

                If ZR(Zugriff.lesen) = False Then
                    Call subZRMeldungNoAccessRef()
                    Exit Sub

                End If

                frmBriefanrede.ZR = ZR

                frmBriefanrede.Aussensteuerung = True

                frmBriefanrede.ShowDialog()

                If frmBriefanrede.DialogResult = Windows.Forms.DialogResult.Yes Then

                    Call subCrossRefAdressen()


                    Me.cbBriefanrede.DataBindings.Clear()
                    Call subDatenBindung("BRIEFANREDE")

                End If

            End Using

        Catch ex As Exception

            MessageBox.Show("Fehler beim Aufruf der Briefanreden")

        End Try
    End Sub

    Private Sub btnBriefgruss_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBriefgruss.Click

        Try

            Using frmBriefgruss As New frmBriefgruesse

                ' Rights key "BGR" belongs to the closing-text list; only cbBriefgruss is rebound.
                Dim ZR() As Boolean = modZugriffsrechte.ZRRef("BGR")

                If ZR(Zugriff.lesen) = False Then
                    Call subZRMeldungNoAccessRef()
                    Exit Sub

                End If

                frmBriefgruss.ZR = ZR

                frmBriefgruss.Aussensteuerung = True

                frmBriefgruss.ShowDialog()

                If frmBriefgruss.DialogResult = Windows.Forms.DialogResult.Yes Then

                    Call subCrossRefAdressen()


                    Me.cbBriefgruss.DataBindings.Clear()
                    Call subDatenBindung("BRIEFGRUSS")

                End If

            End Using

        Catch ex As Exception

            MessageBox.Show("Fehler beim Aufruf der Briefgrüße")

        End Try

    End Sub

    Private Sub btnAdressArt_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdressArt.Click

        Try

            ' Here the rights are checked before the dialog form is created, so without read
            ' access no form is built.
            Dim ZR() As Boolean = modZugriffsrechte.ZRRef("ADA")

            If ZR(Zugriff.lesen) = False Then
                Call subZRMeldungNoAccessRef()
                Exit Sub

            End If

            Using frmAdressArten As New frmAdressArten

                ' ####### Zugriffsrechte setzen

                frmAdressArten.Aussensteuerung = True
                frmAdressArten.ZR = ZR

                frmAdressArten.ShowDialog()


                If frmAdressArten.DialogResult = Windows.Forms.DialogResult.Yes Then

                    Call subCrossRefAdressen()

                    Me.cbAdressArt.DataBindings.Clear()
                    ' After a Yes only the address-type box is rebound; its new value again passes
                    ' through cbAdressArt_SelectedValueChanged.
                    Call subDatenBindung("ADRESSART")

                End If

            End Using

        Catch ex As Exception

            MessageBox.Show("Fehler beim Aufruf der Adress-Arten")

        End Try

    End Sub

    Private Sub btnAnrede_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAnrede.Click

        Try

            Using frmAnrede As New frmAnreden


                ' Rights key "AR" belongs to the salutation list; after a Yes cbAnrede is rebound.
                Dim ZR() As Boolean = modZugriffsrechte.ZRRef("AR")

                If ZR(Zugriff.lesen) = False Then
                    Call subZRMeldungNoAccessRef()
                    Exit Sub

                End If

                frmAnrede.ZR = ZR

                frmAnrede.Aussensteuerung = True

                frmAnrede.ShowDialog()

                If frmAnrede.DialogResult = Windows.Forms.DialogResult.Yes Then

                    Call subCrossRefAdressen()


                    Me.cbAnrede.DataBindings.Clear()
                    Call subDatenBindung("ANREDE")

                End If

            End Using

        Catch ex As Exception

            MessageBox.Show("Fehler beim Aufruf der Anreden")

        End Try

    End Sub

    ' Drop-down lists: Mono raises no TextChanged when the choice changes, so SelectedIndexChanged
    Private Sub cbAnrede_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbAnrede.SelectedIndexChanged

        ' #### Briefanrede und -gruss überschreiben, wenn noch nicht verwendet

        Try

            ' Runs only while intStart is 1; in any other state a salutation change leaves
            ' salutation text and closing as they are.
            If intStart = 1 Then

                ' A salutation other than 0 fills in its default texts; salutation 0 sets both
                ' text boxes back to 0.
                If cbAnrede.SelectedValue <> 0 Then

                    ' ##### Views erstellen und sortieren

                    Dim dvAnreden As New DataView(dsCrossRefAdressen.Tables("Anreden"))
                    ' Find on a DataView needs a sort on the search column, here AnredeIdent.
                    dvAnreden.Sort = "AnredeIdent"

                    ' ### Übergabeaktion stattfinden, wenn noch nicht vollzogen worden, nichts tun
                    ' ######Daten der entsprechend der Anrede in Adresse vorhandene Briefanrede und Briefgruss
                    Dim intPos As Integer = dvAnreden.Find(cbAnrede.SelectedValue)

                    ' Example: salutation 2 found at position p; a salutation text still at 0
                    ' takes StdBriefanredeIdent of row p, while a non-zero one is kept, so a
                    ' choice already made is not overwritten.
                    If intPos <> -1 Then

                        If cbBriefanrede.SelectedValue = 0 Then
                            cbBriefanrede.SelectedValue = dvAnreden(intPos)("StdBriefanredeIdent")
                        End If

                        If cbBriefgruss.SelectedValue = 0 Then
                            cbBriefgruss.SelectedValue = dvAnreden(intPos)("StdBriefgrussIdent")
                        End If

                    End If

                Else

                    ' Both are set to a Byte 0, the value the checks above treat as "nothing
                    ' chosen".
                    Me.cbBriefanrede.SelectedValue = CByte(0)
                    Me.cbBriefgruss.SelectedValue = CByte(0)

                End If

            End If

        Catch ex As Exception
            ' Only a general message is shown; values assigned before the error stay.
            MessageBox.Show("Fehler bei der Zuweisung der" & vbNewLine &
                            "Standard-Briefanrede und -Briefgruss")

        End Try

    End Sub

#End Region

#Region "Einschalten der Projektlieater info nur bei Firmen"

    ''' <summary>
    ''' On first display, a current row whose AdressTyp is False has title and job title, with their
    ''' buttons, disabled.
    ''' </summary>
    Private Sub frmAlternativAdressenSng_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown

        '   ####### Inhalte des Typs unterhalb von Adressen
        '   ####### Nur wenn Kundenanreden


        If bsAlternativAdressenSng.Current("AdressTyp") = False Then

            cbBB.Enabled = False
            btnBB.Enabled = False

            cbTitel.Enabled = False
            btnTitel.Enabled = False

        End If

    End Sub

#End Region

End Class
