' Keeps the booking-details form's layout and storage-location fields in step with stored
' settings, opens the main-group dialog, and refreshes data when an article is picked.
' subSetLagerFelder reads captions and active flags with scope "S"c and collapses panels of the
' chained split containers scLID1__LID2 through scLID4__LID5. subLesenSettings restores size,
' position and splitter distances with scope "A"c, and subSchreibenSettings saves them from
' FormClosed. The shared flag bolSizeReset lets a failed restore block the later save. Option
' Compare Text makes every string comparison here, including the action codes "NEW", "EDIT" and
' "DEL", ignore case.
Option Compare Text
Partial Public Class frmBuchungsDetailsSng
    Inherits System.Windows.Forms.Form

    '==================================================================================================================================================

    '======================================================================================================================================
    '---------------------------------------laden Optionen Lagerfelder---------------------------------------
    Public Sub subSetLagerFelder()
        ' Sets captions and visibility of the five storage-location fields. The code treats each
        ' container as holding one field in Panel1 and everything to its right in Panel2, so a
        ' Panel2 is collapsed when its field and all fields right of it are inactive. The
        ' conditions use And, so every flag is read even when an earlier one is already True.
        ' Example: LID3 active, LID4 and LID5 inactive gives scLID3__LID4.Panel2 = True from the
        ' first block and again Not (False OrElse False) = True from the second, so LID3 shows and
        ' the right end stays hidden.
        Try
            ' The five caption keys differ only in their digit; each label takes whatever text is
            ' stored, with no check.
            Me.lblLID1.Text = fctReadString("StrgLagerLID1Name", "S"c, Nothing)
            Me.lblLID2.Text = fctReadString("StrgLagerLID2Name", "S"c, Nothing)
            Me.lblLID3.Text = fctReadString("StrgLagerLID3Name", "S"c, Nothing)
            Me.lblLID4.Text = fctReadString("StrgLagerLID4Name", "S"c, Nothing)
            Me.lblLID5.Text = fctReadString("StrgLagerLID5Name", "S"c, Nothing)

            '---------------------------------------anpassen LID4, LID5---------------------------------------
            If subReadBoolean("StrgLagerLID4Aktiv", "S"c, Nothing) = False And subReadBoolean("StrgLagerLID5Aktiv", "S"c, Nothing) = False Then
                ' With both LID4 and LID5 off, the panels inside scLID4__LID5 are not touched here
                ' and keep their previous state.
                Me.scLID3__LID4.Panel2Collapsed = True
            Else
                ' Here at least one of LID4 and LID5 is active, so each one's panel is shown or
                ' collapsed by its own flag.
                Me.scLID4__LID5.Panel1Collapsed = Not subReadBoolean("StrgLagerLID4Aktiv", "S"c, Nothing)
                Me.scLID4__LID5.Panel2Collapsed = Not subReadBoolean("StrgLagerLID5Aktiv", "S"c, Nothing)
            End If

            '---------------------------------------anpassen LID3, LID4---------------------------------------
            If subReadBoolean("StrgLagerLID3Aktiv", "S"c, Nothing) = False And subReadBoolean("StrgLagerLID4Aktiv", "S"c, Nothing) = False And subReadBoolean("StrgLagerLID5Aktiv", "S"c, Nothing) = False Then
                ' This branch runs only when LID3, LID4 and LID5 are all off, and then the Else
                ' that rewrites scLID3__LID4 is skipped, so that container keeps what the first
                ' block set.
                Me.scLID2__LID3.Panel2Collapsed = True
            Else
                ' This Else writes scLID3__LID4.Panel2Collapsed again, this time from LID4 or LID5,
                ' replacing what the LID4/LID5 block set above. The blocks run from the right end
                ' leftwards and the later write wins, so their order decides what stays visible.
                Me.scLID3__LID4.Panel1Collapsed = Not subReadBoolean("StrgLagerLID3Aktiv", "S"c, Nothing)
                Me.scLID3__LID4.Panel2Collapsed = Not (subReadBoolean("StrgLagerLID4Aktiv", "S"c, Nothing) OrElse subReadBoolean("StrgLagerLID5Aktiv", "S"c, Nothing))
            End If

            '---------------------------------------anpassen LID2, LID3---------------------------------------
            If subReadBoolean("StrgLagerLID2Aktiv", "S"c, Nothing) = False And subReadBoolean("StrgLagerLID3Aktiv", "S"c, Nothing) = False And subReadBoolean("StrgLagerLID4Aktiv", "S"c, Nothing) = False And subReadBoolean("StrgLagerLID5Aktiv", "S"c, Nothing) = False Then
                ' Hides everything right of LID1 when LID2 through LID5 are all inactive. LID1 is
                ' set last, after this block, and only ever hides its own Panel1.
                Me.scLID1__LID2.Panel2Collapsed = True
            Else
                ' As above, this Else writes scLID2__LID3.Panel2Collapsed again from LID3, LID4 or LID5,
                ' replacing the value from the LID3/LID4 block.
                Me.scLID2__LID3.Panel1Collapsed = Not subReadBoolean("StrgLagerLID2Aktiv", "S"c, Nothing)
                Me.scLID2__LID3.Panel2Collapsed = Not (subReadBoolean("StrgLagerLID3Aktiv", "S"c, Nothing) OrElse subReadBoolean("StrgLagerLID4Aktiv", "S"c, Nothing) OrElse subReadBoolean("StrgLagerLID5Aktiv", "S"c, Nothing))
            End If

            '---------------------------------------anpassen LID1---------------------------------------
            Me.scLID1__LID2.Panel1Collapsed = Not subReadBoolean("StrgLagerLID1Aktiv", "S"c, Nothing)
        Catch ex As Exception
            ' An exception leaves the panels already set as they are. The error goes to the shared
            ' message helper with the number and description the Err object holds for the caught
            ' exception.
            fctShowMessageError({Me.Name, "subSetLagerFelder", Err.Number, Err.Description, "Fehler beim Setzen der LagerFelder"}, "Einstellungen Lagerpositionen", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    '======================================================================================================================================
    '---------------------------------------Lesen Optionen---------------------------------------
    Public Sub subLesenSettings()
        Try
            '-----------laden letzte Form Größe und Position---------------
            Dim sizSize As Size = fctReadSize("frmBuchungsDetailsSng_Size", "A"c, Nothing)
            ' An empty Size (0, 0) is what the Catch below stores after a failed restore. In that
            ' case location and splitter distances are skipped as well, so position is restored
            ' only together with size.
            If sizSize.IsEmpty = False Then
                ' Size is read a second time here rather than taken from sizSize.
                Me.Size = fctReadSize("frmBuchungsDetailsSng_Size", "A"c, Nothing)                             'Formgröße wieder herstellen
                Me.Location = fctReadPoint("frmBuchungsDetailsSng_Location", "A"c, Nothing)                     'Formposition wieder herstellen
                ' For each splitter a stored 0 counts as no value and the current distance is
                ' kept. Example: a stored 0 leaves SplitterDistance unchanged, and a stored 250
                ' sets it to 250. Each key is read twice, once for the test and once for the
                ' assignment.
                Me.scArtikel__Buchung.SplitterDistance = If(fctReadInt32("frmBuchungsDetailsSng_scArtikel__Buchung_SD", "A"c, Nothing) _
                    = 0, Me.scArtikel__Buchung.SplitterDistance, fctReadInt32("frmBuchungsDetailsSng_scArtikel__Buchung_SD", "A"c, Nothing))
                Me.scUG__Artikelnummer.SplitterDistance = If(fctReadInt32("frmBuchungsDetailsSng_scUG__Artikelnummer_SD", "A"c, Nothing) _
                    = 0, Me.scUG__Artikelnummer.SplitterDistance, fctReadInt32("frmBuchungsDetailsSng_scUG__Artikelnummer_SD", "A"c, Nothing))
                Me.scArtikelnummer__QualID1.SplitterDistance = If(fctReadInt32("frmBuchungsDetailsSng_scArtikelnummer__QualID1_SD", "A"c, Nothing) _
                    = 0, Me.scArtikelnummer__QualID1.SplitterDistance, fctReadInt32("frmBuchungsDetailsSng_scArtikelnummer__QualID1_SD", "A"c, Nothing))
                Me.scQualID1__QualID2.SplitterDistance = If(fctReadInt32("frmBuchungsDetailsSng_scQualID1__QualID2_SD", "A"c, Nothing) _
                    = 0, Me.scQualID1__QualID2.SplitterDistance, fctReadInt32("frmBuchungsDetailsSng_scQualID1__QualID2_SD", "A"c, Nothing))
                Me.scLID1__LID2.SplitterDistance = If(fctReadInt32("frmBuchungsDetailsSng_scLID1__LID2_SD", "A"c, Nothing) _
                    = 0, Me.scLID1__LID2.SplitterDistance, fctReadInt32("frmBuchungsDetailsSng_scLID1__LID2_SD", "A"c, Nothing))
                Me.scLID2__LID3.SplitterDistance = If(fctReadInt32("frmBuchungsDetailsSng_scLID2__LID3_SD", "A"c, Nothing) _
                    = 0, Me.scLID2__LID3.SplitterDistance, fctReadInt32("frmBuchungsDetailsSng_scLID2__LID3_SD", "A"c, Nothing))
                Me.scLID3__LID4.SplitterDistance = If(fctReadInt32("frmBuchungsDetailsSng_scLID3__LID4_SD", "A"c, Nothing) _
                    = 0, Me.scLID3__LID4.SplitterDistance, fctReadInt32("frmBuchungsDetailsSng_scLID3__LID4_SD", "A"c, Nothing))
                Me.scLID4__LID5.SplitterDistance = If(fctReadInt32("frmBuchungsDetailsSng_scLID4__LID5_SD", "A"c, Nothing) _
                    = 0, Me.scLID4__LID5.SplitterDistance, fctReadInt32("frmBuchungsDetailsSng_scLID4__LID5_SD", "A"c, Nothing))
                Me.scArtikel__Ctrl.SplitterDistance = If(fctReadInt32("frmBuchungsDetailsSng_scArtikel__Ctrl_SD", "A"c, Nothing) _
                    = 0, Me.scArtikel__Ctrl.SplitterDistance, fctReadInt32("frmBuchungsDetailsSng_scArtikel__Ctrl_SD", "A"c, Nothing))
                Me.scAdressenKK__ArtNrLief.SplitterDistance = If(fctReadInt32("frmBuchungsDetailsSng_scAdressenKK__ArtNrLief_SD", "A"c, Nothing) _
                    = 0, Me.scAdressenKK__ArtNrLief.SplitterDistance, fctReadInt32("frmBuchungsDetailsSng_scAdressenKK__ArtNrLief_SD", "A"c, Nothing))
                Me.scBestaende__ME.SplitterDistance = If(fctReadInt32("frmBuchungsDetailsSng_scBestaende__ME_SD", "A"c, Nothing) _
                    = 0, Me.scBestaende__ME.SplitterDistance, fctReadInt32("frmBuchungsDetailsSng_scBestaende__ME_SD", "A"c, Nothing))
                Me.scPreise__Waehrung.SplitterDistance = If(fctReadInt32("frmBuchungsDetailsSng_scPreise__Waehrung_SD", "A"c, Nothing) _
                    = 0, Me.scPreise__Waehrung.SplitterDistance, fctReadInt32("frmBuchungsDetailsSng_scPreise__Waehrung_SD", "A"c, Nothing))
                Me.scVKPreise_Waehrung.SplitterDistance = If(fctReadInt32("frmBuchungsDetailsSng_scVKPreise__Waehrung_SD", "A"c, Nothing) _
                    = 0, Me.scVKPreise_Waehrung.SplitterDistance, fctReadInt32("frmBuchungsDetailsSng_scVKPreise__Waehrung_SD", "A"c, Nothing))
            End If
        Catch ex As Exception
            fctShowMessageError({Me.Name, "subLesenSettings", Err.Number, Err.Description, "Fehler beim Lesen der Einstellungen"}, "Lesen Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            ' Storing Size(0, 0) makes IsEmpty True on the next subLesenSettings, so no layout is
            ' restored then. Assignments made before the exception stay in effect for this
            ' session.
            subWriteSize("frmBuchungsDetailsSng_Size", New System.Drawing.Size(0, 0), "A"c, Nothing)              'Größe zurück setzen
            ' Makes subSchreibenSettings skip saving on close, so the reset size just written is
            ' not replaced by the current, possibly half-restored layout.
            bolSizeReset = True
        End Try
    End Sub
    '======================================================================================================================================
    '---------------------------------------Schreiben Optionen---------------------------------------
    Public Sub subSchreibenSettings()
        Try
            ' After a failed restore nothing is written, so the zero size survives until a later
            ' load succeeds. Otherwise size, location and every listed splitter distance are
            ' saved.
            If Not bolSizeReset = True Then                                                          'wenn nicht zurück gesetzt
                subWriteSize("frmBuchungsDetailsSng_Size", Me.Size, "A"c, Nothing)                             'Formgröße speichern
                subWritePoint("frmBuchungsDetailsSng_Location", Me.Location, "A"c, Nothing)                    'Formposition speichern
                subWriteInt32("frmBuchungsDetailsSng_scPreisgestaltung__Buchung_SD", Me.scPreisgestaltung__Buchung.SplitterDistance, "A"c, Nothing)
                subWriteInt32("frmBuchungsDetailsSng_scDruck__Preisgestaltung_SD", Me.scDruck__Preisgestaltung.SplitterDistance, "A"c, Nothing)
                subWriteInt32("frmBuchungsDetailsSng_scBeschreibung__Bemerkung_SD", Me.scBeschreibung__Bemerkung.SplitterDistance, "A"c, Nothing)
                subWriteInt32("frmBuchungsDetailsSng_scKopf__Fuss_SD", Me.scKopf__Fuss.SplitterDistance, "A"c, Nothing)

                subWriteInt32("frmBuchungsDetailsSng_scArtikel__Buchung_SD", Me.scArtikel__Buchung.SplitterDistance, "A"c, Nothing)
                subWriteInt32("frmBuchungsDetailsSng_scUG__Artikelnummer_SD", Me.scUG__Artikelnummer.SplitterDistance, "A"c, Nothing)
                subWriteInt32("frmBuchungsDetailsSng_scArtikelnummer__QualID1_SD", Me.scArtikelnummer__QualID1.SplitterDistance, "A"c, Nothing)
                subWriteInt32("frmbuchungsDetailsSng_scQualID1__QualID2_SD", Me.scQualID1__QualID2.SplitterDistance, "A"c, Nothing)
                subWriteInt32("frmBuchungsDetailsSng_scAdressenKK__ArtNrLief_SD", Me.scAdressenKK__ArtNrLief.SplitterDistance, "A"c, Nothing)
                subWriteInt32("frmBuchungsDetailsSng_scLID1__LID2_SD", Me.scLID1__LID2.SplitterDistance, "A"c, Nothing)
                subWriteInt32("frmBuchungsDetailsSng_scLID2__LID3_SD", Me.scLID2__LID3.SplitterDistance, "A"c, Nothing)
                subWriteInt32("frmBuchungsDetailsSng_scLID3__LID4_SD", Me.scLID3__LID4.SplitterDistance, "A"c, Nothing)
                subWriteInt32("frmBuchungsDetailsSng_scLID4__LID5_SD", Me.scLID4__LID5.SplitterDistance, "A"c, Nothing)
                subWriteInt32("frmBuchungsDetailsSng_scArtikel__Ctrl_SD", Me.scArtikel__Ctrl.SplitterDistance, "A"c, Nothing)
                subWriteInt32("frmBuchungsDetailsSng_scBestaende__ME_SD", Me.scBestaende__ME.SplitterDistance, "A"c, Nothing)
                subWriteInt32("frmBuchungsDetailsSng_scPreise__Waehrung_SD", Me.scPreise__Waehrung.SplitterDistance, "A"c, Nothing)
                subWriteInt32("frmBuchungsDetailsSng_scVKPreise__Waehrung_SD", Me.scVKPreise_Waehrung.SplitterDistance, "A"c, Nothing)
            End If
        Catch ex As Exception
            fctShowMessageError({Me.Name, "subSchreibenSettings", Err.Number, Err.Description, "Fehler beim Schreiben der Einstellungen"}, "Schreiben Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    '======================================================================================================================================

    Private Sub frmBuchungsDetailsSng_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Runs after the form has closed, so the stored size, location and splitter distances are
        ' the last ones the user left.
        subSchreibenSettings()
    End Sub

    ''' <summary>
    ''' Opens the main-group dialog for the action code strAktion. It passes the group id (0 for
    ''' NEW, otherwise cbHG.SelectedValue), the current booking's ident and the code itself. When
    ''' the dialog returns OK, it moves the cbHG selection according to the action; any other dialog
    ''' result leaves the selection unchanged.
    ''' </summary>
    Private Sub subShowHauptgruppen(strAktion As String)
        Try
            Dim intIndexAlt As Integer = cbHG.SelectedIndex                                 'Selected Index in Variable speichern (Wird benötigt um nach Abbruch der Aktion den Vorherigen Stand anzuzeigen
            ' Using disposes the dialog on every way out, including the early Return below and any
            ' exception.
            Using frmBuchungsDetailsHGSng As New frmBuchungsDetailsHGSng()
                If strAktion = "NEW" Then
                    frmBuchungsDetailsHGSng.BuchungsDetailsHGSng_BuchDetailHGIdent = 0      'wenn neuer Eintrag dann Default Id
                Else
                    frmBuchungsDetailsHGSng.BuchungsDetailsHGSng_BuchDetailHGIdent = cbHG.SelectedValue     'in allen anderen Fällen die Id der Hauptgruppe
                End If
                ' The dialog gets the ident of the row that is current in bsDetailsSng.
                frmBuchungsDetailsHGSng.BuchungsDetailsHGSng_BuchungsIdent = bsDetailsSng.Current("BuchungsIdent")
                frmBuchungsDetailsHGSng.BuchungsDetailsHGSng_Aktion = strAktion                                     'Aktion übergeben
                ' The check runs after the dialog's properties are set but before it is shown, so
                ' a rejected EDIT or DEL never displays it. NEW is never rejected here.
                If cbHG.SelectedValue = 0 AndAlso (strAktion = "DEL" Or strAktion = "EDIT") Then                 'wenn keine Auswahl getroffen bei Edit oder Del dann Abbruch
                    MessageBox.Show("Die Aktion kann nicht ausgeführt werden", "Aktion nicht möglich", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return                                                                                      'Abbruch
                End If
                If frmBuchungsDetailsHGSng.ShowDialog = DialogResult.OK Then                                  'Aufruf Add Form
                    Select Case strAktion
                        Case "NEW"
                            ' Selects the last entry of cbHG's list as it stands after the dialog
                            ' closes. Example: with 5 items this is index 4.
                            cbHG.SelectedIndex = cbHG.Items.Count - 1
                        Case "DEL"
                            ' After a delete the entry before the old one is selected. If the
                            ' first entry was deleted, intIndexAlt - 1 is -1, which clears the
                            ' selection.
                            cbHG.SelectedIndex = intIndexAlt - 1
                        Case "EDIT"
                            ' Restores the index saved before the dialog opened, so the same
                            ' position stays selected.
                            cbHG.SelectedIndex = intIndexAlt
                    End Select
                End If
            End Using
        Catch ex As Exception
            ' Any exception ends the action with a fixed text carrying the form name but no
            ' exception details.
            MessageBox.Show(Me.Name + " cmstProjekt_miAANeu", "Fehler")
        End Try
    End Sub

    Private Sub cmstHauptgruppe_miBearbeiten_Click(sender As Object, e As EventArgs) Handles cmstHauptgruppe_miBearbeiten.Click
        ' The three menu handlers differ only in the action code they pass, and these three codes
        ' are the ones subShowHauptgruppen tests.
        subShowHauptgruppen("EDIT")                 'Edit
    End Sub

    Private Sub cmstHauptgruppe_miNeu_Click(sender As Object, e As EventArgs) Handles cmstHauptgruppe_miNeu.Click
        subShowHauptgruppen("NEW")                  'Neu
    End Sub

    Private Sub cmstHauptgruppe_miLoeschen_Click(sender As Object, e As EventArgs) Handles cmstHauptgruppe_miLoeschen.Click
        subShowHauptgruppen("DEL")                  'Löschen
    End Sub
    Private Sub cbArtikelNummer_Enter(sender As Object, e As EventArgs) Handles cbArtikelIdent.Enter
        ' Records the article text as it was when the combo box gained focus, before any change
        ' typed or picked there.
        strArtikelnummerOld = cbArtikelIdent.Text
    End Sub

    ''' <summary>
    ''' Acts only when intStart is 1. An id of 0 clears both quality fields and stops. Any other id
    ''' reloads article data, copies it into the booking and refreshes stock for that article, in
    ''' that order. Any exception ends the handler without a message.
    ''' </summary>
    Private Sub cbArtikelNummer_Auswahl(sender As Object, e As EventArgs) Handles cbArtikelIdent.SelectedValueChanged
        Try
            If intStart = 1 Then                                                                '### verhindert Start des Event beim Start
                If cbArtikelIdent.SelectedValue = 0 Then
                    Me.txbQualID1.Text = ""
                    Me.txbQualID2.Text = ""
                End If
                ' This repeats the test above. For 0 the handler returns right after clearing the
                ' fields, without loading anything.
                If cbArtikelIdent.SelectedValue = 0 Then
                    Return
                Else
                    subArtikeldatenLesen()                                                          'Artikeldaten in Artikel aktualisieren
                    subSetArtikelDaten()                                                            'Artikeldaten in Buchung aktualisieren
                    subDBZugriff_AVLager(cbArtikelIdent.SelectedValue)                              'Bestände aktualisieren (Artikel Verfügbarkeit Lager)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Loads the selected article and then its FENBETO data, passing the fixed third argument 2. It
    ''' has its own intStart check, so it does nothing before that flag is 1 even when called
    ''' directly. Exceptions are dropped without a message.
    ''' </summary>
    Private Sub subArtikeldatenLesen()
        Try
            If intStart = 1 Then                                                                '### verhindert Start des Event beim Start
                subDBZugriff_Artikel(Me.cbArtikelIdent.SelectedValue)                        'aktualisieren Artikeldaten
                ' FENBETOIdent comes from the current row of bsArtikelSng, so this call must stay
                ' after the article access above.
                subDBZugriff_FENBETO(Me.cbArtikelIdent.SelectedValue, bsArtikelSng.Current("FENBETOIdent"), 2)
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
