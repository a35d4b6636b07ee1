' Handles the address form's selection lists: the customer price grid and its context menu, the
' grouping list that filters that grid, right-click row selection in several grids, the buttons
' that open the reference-table dialogs, and the date fields enabled by check boxes. Every
' customer price action (double-click, menu, keys) ends in subShowKundenpreise, which checks
' rights and opens the edit dialog for the current row of bsKundenPreiseMultiAdressen. Each
' reference dialog that returns Yes has its lookup pool reloaded and its combos rebound. Option
' Compare Text makes every string "=" in this file case-insensitive, including the action codes
' and the show-all text.
Option Compare Text

Partial Public Class frmAdressenSng
    Inherits System.Windows.Forms.Form

#Region "Kopfdaten"

#Region "Mehere Adressen"    'das wird jedes mal neu gesetzt, wenn Daten aufgerufen werden !!!


#End Region

#End Region

#Region "Kundenpreise"

    ''' <summary>
    ''' strAktion is "NEW", "EDIT" or "DEL" and is checked against the "ADR_KUP" right before
    ''' anything is passed. Any exception ends the call with no message. For example, EDIT or DEL
    ''' with no current row in dgvKundenPreise ends this way, and so does a DBNull ident cell that
    ''' CInt cannot convert.
    ''' </summary>
    Private Sub subShowKundenpreise(ByVal strAktion As String)
        Try
            ' ShowDialog does not dispose a modal form when it closes, so the Using block disposes
            ' the child form. It does so on the early Return and on exceptions too.
            Using frmKundenpreiseAdresseSng As New frmKundenpreiseAdresseSng

                'Zugriffsrechte prüfen
                If modZugriffsrechte.ZRAlle("ADR_KUP", strAktion, False) = False Then
                    subZRMeldundNoAccessAlle(strAktion)
                    Return
                End If

                'Werte dem Kindformular übergeben
                If strAktion = "NEW" Then
                    ' For NEW, price ident 0 and article ident 0 are passed, and the address ident
                    ' comes from this form's intAdressenIdent instead of from a grid row. This
                    ' path works even when the grid is empty.
                    frmKundenpreiseAdresseSng.KundenpreiseSng_KundenpreisIdent = 0
                    frmKundenpreiseAdresseSng.KundenpreiseSng_AllgemeinIdent = intAdressenIdent
                    frmKundenpreiseAdresseSng.KundenpreiseSng_ArtikelIdent = 0
                Else
                    ' EDIT and DEL take all three idents from the grid's current row. The
                    ' right-click handlers below move that row, so the context menu acts on the
                    ' row that was clicked.
                    frmKundenpreiseAdresseSng.KundenpreiseSng_KundenpreisIdent = CInt(dgvKundenPreise.CurrentRow.Cells("KP_KundenPreisIdent").Value)
                    frmKundenpreiseAdresseSng.KundenpreiseSng_AllgemeinIdent = CInt(dgvKundenPreise.CurrentRow.Cells("KP_AdressenIdent").Value)
                    frmKundenpreiseAdresseSng.KundenpreiseSng_ArtikelIdent = CInt(dgvKundenPreise.CurrentRow.Cells("KP_ArtikelIdent").Value)
                End If
                frmKundenpreiseAdresseSng.KundenpreiseSng_Gruppe = "Adresse"
                frmKundenpreiseAdresseSng.KundenpreiseSng_Aktion = strAktion
                ' The header values are read from the text boxes as they stand when the dialog
                ' opens, so unsaved edits on this form are passed on as shown.
                frmKundenpreiseAdresseSng.KundenpreiseSng_Adressennummer = _01txbAdressennummer.Text
                frmKundenpreiseAdresseSng.KundenpreiseSng_Adresse = txbName.Text
                frmKundenpreiseAdresseSng.KundenpreiseSng_Adresse2 = txbName2.Text

                ' VKMe is set to 0 for every action.
                frmKundenpreiseAdresseSng.KundenpreiseSng_VKMe = 0

                frmKundenpreiseAdresseSng.ShowDialog()
            End Using
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Row index -1 is the header row, so a double-click on a column header opens nothing.
    ''' </summary>
    Private Sub dgvKundenpreise_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvKundenPreise.CellDoubleClick
        Try
            If e.RowIndex < 0 Then Return


            'Wenn keine Kundenpreis vorhanden -> nachricht und keine Aktion
            If bsKundenPreiseMultiAdressen.Count = 0 Then
                fctLeeresDGV("Kundenpreise")
                Return
            End If

            subShowKundenpreise("EDIT")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The menu items may already be disabled by the Opening handler. subShowKundenpreise checks
    ''' the rights again on its own.
    ''' </summary>
    Private Sub cmstKundenPreise_miBearbeiten_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmstKundenPreise_miBearbeiten.Click
        subShowKundenpreise("EDIT")
    End Sub

    Private Sub cmstKundenPreise_miNeu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmstKundenPreise_miNeu.Click
        subShowKundenpreise("NEW")
    End Sub

    Private Sub cmstKundenPreise_miLoeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmstKundenPreise_miLoeschen.Click
        subShowKundenpreise("DEL")
    End Sub

    ''' <summary>
    ''' Enter edits, Delete deletes and Insert creates a new price. Unlike the double-click path,
    ''' there is no empty-grid check here. On an empty grid, EDIT or DEL reaches subShowKundenpreise
    ''' and ends in its exception handler.
    ''' </summary>
    Private Sub dgvKundenPreise_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvKundenPreise.KeyDown
        If e.KeyCode = Keys.Return Then
            e.Handled = True
            subShowKundenpreise("EDIT")

        ElseIf e.KeyCode = Keys.Delete Then
            e.Handled = True
            subShowKundenpreise("DEL")

        ElseIf e.KeyCode = Keys.Insert Then
            e.Handled = True
            subShowKundenpreise("NEW")
        End If
    End Sub

    ''' <summary>
    ''' The record count sets the enabled state first, and the rights checks after it can only
    ''' disable items. The order matters: running the count branch last would re-enable items the
    ''' user has no right to. Kopieren is disabled in both branches. miNeu is only ever disabled
    ''' here, never set back to enabled.
    ''' </summary>
    Private Sub cmstKundenPreise_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmstKundenPreise.Opening
        'Einträge im CM aktivert oder deaktivieren, je nach Anzahl Datensätze
        If bsKundenPreiseMultiAdressen.Count = 0 Then
            cmstKundenPreise_miBearbeiten.Enabled = False
            cmstKundenPreise_miKopieren.Enabled = False
            cmstKundenPreise_miLoeschen.Enabled = False
        Else
            cmstKundenPreise_miBearbeiten.Enabled = True
            cmstKundenPreise_miKopieren.Enabled = False
            cmstKundenPreise_miLoeschen.Enabled = True
        End If

        'Zugriff Rechte überprüfen
        If modZugriffsrechte.ZRAlle("ADR_KUP", "NEW", False) = False Then
            cmstKundenPreise_miNeu.Enabled = False
        End If
        If modZugriffsrechte.ZRAlle("ADR_KUP", "EDIT", False) = False Then
            cmstKundenPreise_miBearbeiten.Enabled = False
        End If
        If modZugriffsrechte.ZRAlle("ADR_KUP", "COPY", False) = False Then
            cmstKundenPreise_miKopieren.Enabled = False
        End If
        If modZugriffsrechte.ZRAlle("ADR_KUP", "DEL", False) = False Then
            cmstKundenPreise_miLoeschen.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Each right-click rebuilds the list and switches between descriptions and numbers. A left
    ''' click only selects an entry, which filters the grid.
    ''' </summary>
    Private Sub lbxGroupedArtikel_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lbxGrouped.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call subLoadGroup()
        End If
    End Sub

    Private Sub lbxGroupedArtikel_SelectedValueChanged(sender As Object, e As System.EventArgs) Handles lbxGrouped.SelectedValueChanged
        ' The show-all entry added by subLoadGroup is recognised by its text.
        If lbxGrouped.Text = "-- Alle anzeigen --" Then
            bsKundenPreiseMultiAdressen.RemoveFilter()
        Else
            ' Doubling each single quote keeps a group text containing an apostrophe a valid
            ' filter literal. Both columns are compared, so an entry from either list mode matches
            ' its rows.
            bsKundenPreiseMultiAdressen.Filter = "GroupedBezeichnung = '" & lbxGrouped.Text.Replace("'", "''") & "' OR GroupedNummer = '" & lbxGrouped.Text.Replace("'", "''") & "'"
        End If
    End Sub

    ''' <summary>
    ''' Collects the distinct group values of every row in the KundenPreise table, including rows
    ''' hidden by the current filter. It then flips intLoadGroup so the next call uses the other
    ''' column. Example: with intLoadGroup = 1, descriptions are listed and the value becomes 2.
    ''' Next time, numbers are listed and it goes back to 1. Any value other than 1, such as 0,
    ''' lists numbers first.
    ''' </summary>
    Sub subLoadGroup()

        lbxGrouped.Items.Clear()
        ' With Sorted on, the show-all entry is sorted in among the group texts. The selection
        ' handler recognises show all by its text, so its position does not matter.
        lbxGrouped.Sorted = True

        lbxGrouped.BeginUpdate()
        lbxGrouped.Items.Add("-- Alle anzeigen --")

        ' The Contains check keeps each value once. A DBNull group value gives an empty string
        ' through ToString, so rows without a group add one blank entry.
        For Each dr As DataRow In dsKundenPreiseMultiAdressen.Tables("KundenPreise").Rows
            If intLoadGroup = 1 Then
                If Not lbxGrouped.Items.Contains(dr("GroupedBezeichnung").ToString) Then
                    lbxGrouped.Items.Add(dr("GroupedBezeichnung").ToString)
                End If
            Else
                If Not lbxGrouped.Items.Contains(dr("GroupedNummer").ToString) Then
                    lbxGrouped.Items.Add(dr("GroupedNummer").ToString)
                End If
            End If
        Next

        lbxGrouped.EndUpdate()
        lbxGrouped.Refresh()

        ' After a rebuild no entry is selected, so the filter is removed and the grid again shows
        ' every row, matching the fresh list.
        bsKundenPreiseMultiAdressen.RemoveFilter()

        If intLoadGroup = 1 Then
            intLoadGroup = 2
        Else
            intLoadGroup = 1
        End If
    End Sub

#End Region

#Region "Rechte Maustaste selektionieren"

    ''' <summary>
    ''' Moving the binding source position on a right-click makes the clicked row current before the
    ''' context menu opens. Requiring RowIndex &gt;= 0 leaves header clicks alone.
    ''' </summary>
    Private Sub dgvNotizen_CellMouseDown(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvNotizen.CellMouseDown
        If e.Button = Windows.Forms.MouseButtons.Right And e.RowIndex >= 0 Then
            bsNotizenMultiAdresse.Position = e.RowIndex
        End If
    End Sub

    Private Sub dgvAnsprechpartner_CellMouseDown(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvAnsprechpartner.CellMouseDown
        If e.Button = Windows.Forms.MouseButtons.Right And e.RowIndex >= 0 Then
            bsAnsprechpartnerMulti.Position = e.RowIndex
        End If
    End Sub

    Private Sub dgvAlternativAdressen_CellMouseDown(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvAlternativAdressen.CellMouseDown
        If e.Button = Windows.Forms.MouseButtons.Right And e.RowIndex >= 0 Then
            bsAlternativAdressenMulti.Position = e.RowIndex
        End If
    End Sub

    ''' <summary>
    ''' This keeps CurrentRow, which subShowKundenpreise reads for EDIT and DEL, in step with the
    ''' row under the mouse.
    ''' </summary>
    Private Sub dgvKundenPreise_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvKundenPreise.CellMouseDown
        'rechts click Current-Position nachziehen
        If e.Button = Windows.Forms.MouseButtons.Right And e.RowIndex >= 0 Then
            bsKundenPreiseMultiAdressen.Position = e.RowIndex
        End If
    End Sub

#End Region

#Region "über Stamm.Kontext.Menü die Tabellen pflegen"

    ''' <summary>
    ''' One handler serves the postal code, town and PO box postal code buttons. ZRRef returns a
    ''' Boolean array indexed by GetZR. The Suchen entry must be True to open the dialog, and the
    ''' whole array is handed on to it.
    ''' </summary>
    Private Sub btnOrt_Click(sender As System.Object, e As System.EventArgs) Handles btnPostleitzahl.Click, btnOrt.Click, btnPFPlz.Click
        Try
            Using frmOrte As New frmOrte
                Dim ZR() As Boolean = modZugriffsrechte.ZRRef("ORT")
                If ZR(GetZR.Suchen) = False Then
                    subZRMeldungNoAccessRef()
                    Return
                Else
                    frmOrte.ZR = ZR
                End If

                frmOrte.Aussensteuerung = True
                frmOrte.ShowDialog()

                ' DialogResult is read while still inside the Using block, before the form is
                ' disposed. Only Yes triggers the reload.
                If frmOrte.DialogResult = Windows.Forms.DialogResult.Yes Then

                    'Combos neu laden
                    Call subCrossRefAdressen()


                    'neu binden
                    Me.cbPostleitzahl.DataBindings.Clear()
                    subDatenBindung("POSTLEITZAHL")
                    Me.cbOrt.DataBindings.Clear()
                    subDatenBindung("ORT")
                    Me._05cbLand.DataBindings.Clear()
                    subDatenBindung("LAND")
                    Me.cbPFPostleitzahl.DataBindings.Clear()
                    subDatenBindung("PFPOSTLEITZAHL")
                End If

            End Using
        Catch ex As Exception
            MessageBox.Show("Fehler beim Aufruf der Orte")
        End Try
    End Sub

    Private Sub btnTitel_Click(sender As Object, e As System.EventArgs) Handles btnTitel.Click
        Try
            Using frmTitel As New frmTitel
                ' Follows the same pattern as the towns button. Only cbTitel is rebound after a
                ' Yes result.
                Dim ZR() As Boolean = modZugriffsrechte.ZRRef("TIT")
                If ZR(GetZR.Suchen) = False Then
                    subZRMeldungNoAccessRef()
                    Return
                End If
                frmTitel.ZR = ZR
                frmTitel.Aussensteuerung = True
                frmTitel.ShowDialog()

                If frmTitel.DialogResult = Windows.Forms.DialogResult.Yes Then
                    'Combos neu laden
                    Call subCrossRefAdressen()

                    'neu binden
                    Me.cbTitel.DataBindings.Clear()
                    subDatenBindung("TITEL")
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Fehler beim Aufruf der Titel")
        End Try
    End Sub


    Private Sub btnBB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBB.Click
        Try
            Using frmBB As New frmBerufsbezeichnungen
                ' Reference code "BB": the job title combo is rebound only when the dialog returns
                ' Yes.
                Dim ZR() As Boolean = modZugriffsrechte.ZRRef("BB")
                If ZR(GetZR.Suchen) = False Then
                    subZRMeldungNoAccessRef()
                    Return
                End If
                frmBB.ZR = ZR
                frmBB.Aussensteuerung = True
                frmBB.ShowDialog()

                If frmBB.DialogResult = Windows.Forms.DialogResult.Yes Then
                    'Combos neu laden
                    Call subCrossRefAdressen()

                    'neu binden
                    Me.cbBB.DataBindings.Clear()
                    subDatenBindung("BB")
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Fehler beim Aufruf der Berufsbezeichnungen")
        End Try
    End Sub

    Private Sub btnBriefanrede_Click(sender As Object, e As System.EventArgs) Handles btnBriefanrede.Click
        Try
            Using frmBA As New frmBriefanreden()
                ' Reference code "BAR". Rebinding cbBriefanrede after a change keeps the automatic
                ' default in cbAnrede_TextChanged pointing at existing entries.
                Dim ZR() As Boolean = modZugriffsrechte.ZRRef("BAR")
                If ZR(GetZR.Suchen) = False Then
                    subZRMeldungNoAccessRef()
                    Return
                End If
                frmBA.ZR = ZR
                frmBA.Aussensteuerung = True
                frmBA.ShowDialog()

                If frmBA.DialogResult = Windows.Forms.DialogResult.Yes Then
                    'Combos neu laden
                    Call subCrossRefAdressen()

                    'neu binden
                    Me.cbBriefanrede.DataBindings.Clear()
                    subDatenBindung("BRIEFANREDE")
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Fehler beim Aufruf der Briefanreden")
        End Try
    End Sub

    Private Sub btnBriefgruss_Click(sender As Object, e As System.EventArgs) Handles btnBriefgruss.Click
        Try
            Using frmbriefgruesse As New frmBriefgruesse()
                ' Reference code "BGR". It is handled like the letter salutation, and only
                ' cbBriefgruss is rebound.
                Dim ZR() As Boolean = modZugriffsrechte.ZRRef("BGR")
                If ZR(GetZR.Suchen) = False Then
                    subZRMeldungNoAccessRef()
                    Return
                End If
                frmbriefgruesse.ZR = ZR
                frmbriefgruesse.Aussensteuerung = True
                frmbriefgruesse.ShowDialog()

                If frmbriefgruesse.DialogResult = Windows.Forms.DialogResult.Yes Then
                    'Combos neu laden
                    Call subCrossRefAdressen()

                    'neu binden
                    Me.cbBriefgruss.DataBindings.Clear()
                    subDatenBindung("BRIEFGRUSS")
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Fehler beim Aufruf der Briefgrüße")
        End Try
    End Sub

    Private Sub btnAdressGruppen_Click(sender As Object, e As System.EventArgs) Handles btnAdressGruppen.Click
        Try
            Using frmAdressGruppen As New frmAdressGruppen()
                ' Reference code "ADG". Only the address group combo is rebound.
                Dim ZR() As Boolean = modZugriffsrechte.ZRRef("ADG")
                If ZR(GetZR.Suchen) = False Then
                    subZRMeldungNoAccessRef()
                    Return
                End If
                frmAdressGruppen.ZR = ZR
                frmAdressGruppen.Aussensteuerung = True
                frmAdressGruppen.ShowDialog()

                If frmAdressGruppen.DialogResult = Windows.Forms.DialogResult.Yes Then
                    'Combos neu laden
                    Call subCrossRefAdressen()

                    'neu binden
                    Me.cbAdressGruppe.DataBindings.Clear()
                    subDatenBindung("ADRESSGRUPPE")
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Fehler beim Aufruf der Adress-Gruppen")
        End Try
    End Sub

    Private Sub btnAnrede_Click(sender As Object, e As System.EventArgs) Handles btnAnrede.Click
        Try
            Using frmAnreden As New frmAnreden()
                ' Reference code "AR". cbAnrede_TextChanged reads the standard salutation and
                ' greeting columns through the Anreden table, so those defaults change only after
                ' the pool is reloaded here.
                Dim ZR() As Boolean = modZugriffsrechte.ZRRef("AR")
                If ZR(GetZR.Suchen) = False Then
                    subZRMeldungNoAccessRef()
                    Return
                End If
                frmAnreden.ZR = ZR
                frmAnreden.Aussensteuerung = True
                frmAnreden.ShowDialog()

                If frmAnreden.DialogResult = Windows.Forms.DialogResult.Yes Then
                    'Combos neu laden
                    Call subCrossRefAdressen()

                    'neu binden
                    Me.cbAnrede.DataBindings.Clear()
                    subDatenBindung("ANREDE")
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Fehler beim Aufruf der Anreden")
        End Try
    End Sub

    Private Sub btnZahlungsweise_Click(sender As Object, e As System.EventArgs) Handles btnZahlungsweise.Click
        Try
            Using frmskonto As New frmSkontos()
                ' Reference code "SKT". Only cbSkonto is rebound after the Zusatz pool reload.
                Dim ZR() As Boolean = modZugriffsrechte.ZRRef("SKT")
                If ZR(GetZR.Suchen) = False Then
                    subZRMeldungNoAccessRef()
                    Return
                End If
                frmskonto.ZR = ZR
                frmskonto.Aussensteuerung = True
                frmskonto.ShowDialog()

                If frmskonto.DialogResult = Windows.Forms.DialogResult.Yes Then
                    'Combos neu laden (die Skontos stehen im Zusatz-Pool)
                    Call subCrossRefZusatz()

                    'neu binden
                    Me.cbSkonto.DataBindings.Clear()
                    subDatenBindung("SKONTO")
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Fehler beim Aufruf der Skontos")
        End Try
    End Sub

    ''' <summary>Anredecode von DB übernehmen</summary>
    ''' <remarks>PD_Allgemein.Anredecode; 05.08.2008 </remarks>
    ' Drop-down lists: Mono raises no TextChanged when the choice changes, so SelectedIndexChanged
    Private Sub cbAnrede_TextChanged(sender As Object, e As System.EventArgs) Handles cbAnrede.SelectedIndexChanged
        ' bolStart keeps this from running while the form is still being set up. Afterwards,
        ' choosing a salutation fills the letter salutation and greeting only where they are still
        ' 0, so earlier choices are kept. Example: picking salutation 3, whose row has
        ' StdBriefanredeIdent 5, sets cbBriefanrede to 5 if it was 0, and leaves it at 7 if the
        ' user had chosen 7.
        Try

            If bolStart Then
                'Bei Neuerfassung noch keine Selection angesteuert -> _ValueChanged
                'nicht bei der Initialisierung aufgerufen werden
                If cbAnrede.SelectedValue <> 0 Then
                    Dim dv As DataView = New DataView(dsCrossRefAdressen.Tables("Anreden"))

                    ' DataView.Find needs Sort on the key column, and it returns -1 when no row
                    ' has that ident. In that case both combos stay unchanged.
                    dv.Sort = "AnredeIdent"
                    Dim intIndex As Integer = dv.Find(cbAnrede.SelectedValue)
                    If intIndex <> -1 Then
                        If cbBriefanrede.SelectedValue = 0 Then
                            cbBriefanrede.SelectedValue = dv(intIndex)("StdBriefanredeIdent")
                        End If
                        If cbBriefgruss.SelectedValue = 0 Then
                            cbBriefgruss.SelectedValue = dv(intIndex)("StdBriefgrussIdent")
                        End If
                    End If
                Else
                    ' Clearing the salutation always resets both dependent combos to 0, even if
                    ' the user had chosen them by hand.
                    cbBriefanrede.SelectedValue = CByte(0)
                    cbBriefgruss.SelectedValue = CByte(0)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Fehler bei der Zuweisung der" & vbNewLine &
                            "Standard-Briefanrede und -Briefgruss")
        End Try
    End Sub

#End Region

#Region "Datum Auswahl"

    ''' <summary>
    ''' All three check boxes share one routine, so each change re-evaluates all six date pairs, not
    ''' only the one that was toggled.
    ''' </summary>
    Private Sub chbSonderpreis_CheckedChanged(sender As Object, e As System.EventArgs) Handles chbSonderpreis.CheckedChanged
        subSonderpreis_Kundenpreis_Mahnung()
    End Sub

    Private Sub chbKundenpreis_CheckedChanged(sender As Object, e As System.EventArgs) Handles chbKundenpreis.CheckedChanged
        subSonderpreis_Kundenpreis_Mahnung()
    End Sub

    Private Sub chbMahnsperre_CheckedChanged(sender As Object, e As System.EventArgs) Handles chbMahnsperre.CheckedChanged
        subSonderpreis_Kundenpreis_Mahnung()
    End Sub

    ''' <summary>
    ''' Each check box enables its text box and date picker pair. Then every text box holding a
    ''' valid date is copied into its picker. Setting a picker to a different value raises its
    ''' ValueChanged handler, which writes the date back into the text box and into the current
    ''' address row.
    ''' </summary>
    Sub subSonderpreis_Kundenpreis_Mahnung()
        Me.dtxbSonderpreisVon.Enabled = Me.chbSonderpreis.Checked
        Me.dtxbSonderpreisBis.Enabled = Me.chbSonderpreis.Checked
        Me.dtpSonderpreisVon.Enabled = Me.chbSonderpreis.Checked
        Me.dtpSonderpreisBis.Enabled = Me.chbSonderpreis.Checked

        Me.dtxbKundenpreisVon.Enabled = Me.chbKundenpreis.Checked
        Me.dtxbKundenpreisBis.Enabled = Me.chbKundenpreis.Checked
        Me.dtpKundenpreisVon.Enabled = Me.chbKundenpreis.Checked
        Me.dtpKundenpreisBis.Enabled = Me.chbKundenpreis.Checked

        Me.dtxbMahnsperreVon.Enabled = Me.chbMahnsperre.Checked
        Me.dtxbMahnsperreBis.Enabled = Me.chbMahnsperre.Checked
        Me.dtpMahnsperreVon.Enabled = Me.chbMahnsperre.Checked
        Me.dtpMahnsperreBis.Enabled = Me.chbMahnsperre.Checked


        ' IsDate checks the visible text, but the picker takes DBValue. An empty or invalid text
        ' leaves the picker at its old value.
        If IsDate(dtxbSonderpreisVon.Text) Then Me.dtpSonderpreisVon.Value = CDate(Me.dtxbSonderpreisVon.DBValue)
        If IsDate(dtxbSonderpreisBis.Text) Then Me.dtpSonderpreisBis.Value = CDate(Me.dtxbSonderpreisBis.DBValue)

        If IsDate(dtxbKundenpreisVon.Text) Then Me.dtpKundenpreisVon.Value = CDate(Me.dtxbKundenpreisVon.DBValue)
        If IsDate(dtxbKundenpreisBis.Text) Then Me.dtpKundenpreisBis.Value = CDate(Me.dtxbKundenpreisBis.DBValue)

        If IsDate(dtxbMahnsperreVon.Text) Then Me.dtpMahnsperreVon.Value = CDate(Me.dtxbMahnsperreVon.DBValue)
        If IsDate(dtxbMahnsperreBis.Text) Then Me.dtpMahnsperreBis.Value = CDate(Me.dtxbMahnsperreBis.DBValue)
    End Sub

    ''' <summary>
    ''' Writes the picked date to the text box and also straight into the column of the current
    ''' bsAdressen row. The text box LostFocus handler sets the picker again, and ValueChanged fires
    ''' only when the value actually changes, so the round trip stops there.
    ''' </summary>
    Private Sub dtpSonderpreisVon_TextChanged(sender As Object, e As System.EventArgs) Handles dtpSonderpreisVon.ValueChanged
        Me.dtxbSonderpreisVon.DBValue = Me.dtpSonderpreisVon.Value

        Me.bsAdressen.Current("SonderpreisVon") = Me.dtpSonderpreisVon.Value
    End Sub

    Private Sub dtpSonderpreisBis_TextChanged(sender As Object, e As System.EventArgs) Handles dtpSonderpreisBis.ValueChanged
        Me.dtxbSonderpreisBis.DBValue = Me.dtpSonderpreisBis.Value

        Me.bsAdressen.Current("SonderpreisBis") = Me.dtpSonderpreisBis.Value
    End Sub

    ''' <summary>
    ''' Moving focus out of the text box pushes a valid typed date into the picker, which then
    ''' updates the bound row through its ValueChanged handler.
    ''' </summary>
    Private Sub dtxbSonderpreisVon_LostFocus(sender As Object, e As System.EventArgs) Handles dtxbSonderpreisVon.LostFocus
        If IsDate(dtxbSonderpreisVon.Text) Then Me.dtpSonderpreisVon.Value = CDate(Me.dtxbSonderpreisVon.DBValue)
    End Sub

    Private Sub dtxbsonderpreisBis_LostFocus(sender As Object, e As System.EventArgs) Handles dtxbSonderpreisBis.LostFocus
        If IsDate(dtxbSonderpreisBis.Text) Then Me.dtpSonderpreisBis.Value = CDate(Me.dtxbSonderpreisBis.DBValue)
    End Sub

    Private Sub dtxbKundenpreisVon_LostFocus(sender As Object, e As System.EventArgs) Handles dtxbKundenpreisVon.LostFocus
        If IsDate(dtxbKundenpreisVon.Text) Then Me.dtpKundenpreisVon.Value = CDate(Me.dtxbKundenpreisVon.DBValue)
    End Sub

    Private Sub dtxbKundenpreisBis_LostFocus(sender As Object, e As System.EventArgs) Handles dtxbKundenpreisBis.LostFocus
        If IsDate(dtxbKundenpreisBis.Text) Then Me.dtpKundenpreisBis.Value = CDate(Me.dtxbKundenpreisBis.DBValue)
    End Sub

    ''' <summary>
    ''' Customer price dates follow the same picker-to-row path as the special price dates, writing
    ''' KundenpreisVon and KundenpreisBis.
    ''' </summary>
    Private Sub dtpKundenpreisVon_TextChanged(sender As Object, e As System.EventArgs) Handles dtpKundenpreisVon.ValueChanged
        Me.dtxbKundenpreisVon.DBValue = Me.dtpKundenpreisVon.Value

        Me.bsAdressen.Current("KundenpreisVon") = Me.dtpKundenpreisVon.Value
    End Sub

    Private Sub dtpKundenpreisBis_TextChanged(sender As Object, e As System.EventArgs) Handles dtpKundenpreisBis.ValueChanged
        Me.dtxbKundenpreisBis.DBValue = Me.dtpKundenpreisBis.Value

        Me.bsAdressen.Current("KundenpreisBis") = Me.dtpKundenpreisBis.Value
    End Sub

    Private Sub dtxbMahnsperreVon_LostFocus(sender As Object, e As System.EventArgs) Handles dtxbMahnsperreVon.LostFocus
        If IsDate(dtxbMahnsperreVon.Text) Then Me.dtpMahnsperreVon.Value = CDate(Me.dtxbMahnsperreVon.DBValue)
    End Sub

    Private Sub dtxbMahnsperreBis_LostFocus(sender As Object, e As System.EventArgs) Handles dtxbMahnsperreBis.LostFocus
        If IsDate(dtxbMahnsperreBis.Text) Then Me.dtpMahnsperreBis.Value = CDate(Me.dtxbMahnsperreBis.DBValue)
    End Sub

    ''' <summary>
    ''' Reminder block dates follow the same pattern, writing MahnsperreVon and MahnsperreBis on the
    ''' current address row.
    ''' </summary>
    Private Sub dtpMahnsperreVon_TextChanged(sender As Object, e As System.EventArgs) Handles dtpMahnsperreVon.ValueChanged
        Me.dtxbMahnsperreVon.DBValue = Me.dtpMahnsperreVon.Value

        Me.bsAdressen.Current("MahnsperreVon") = Me.dtpMahnsperreVon.Value
    End Sub

    Private Sub dtpmahnsperreBis_TextChanged(sender As Object, e As System.EventArgs) Handles dtpMahnsperreBis.ValueChanged
        Me.dtxbMahnsperreBis.DBValue = Me.dtpMahnsperreBis.Value

        Me.bsAdressen.Current("MahnsperreBis") = Me.dtpMahnsperreBis.Value
    End Sub

#End Region

End Class
