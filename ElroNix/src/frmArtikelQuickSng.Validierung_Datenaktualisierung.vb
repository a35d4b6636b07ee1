' Validates the entry form for one ArtikelQuick record, decides on closing whether that record is
' saved, included or dropped, and writes saved changes back through daArtikel and into the shared
' dsDatenPool table. The FormClosing handler drives the flow: for each action (EDIT, DEL, NEW,
' COPY) and close mode (OK or CANCEL) it asks the user, then calls fctValidierung and either
' fctDatenaktualisierung or fctIncludeRecord. It sets e.Cancel when either step fails. Both
' functions return True to mean failure, which keeps the form open. On a concurrency conflict
' fctDatenaktualisierung reloads the data through fctdsArtikelSngFill, whose row count also sets
' intAnzahlArtikelQuick, the value FormClosing tests first. Under Option Compare Text every string
' comparison here ignores case, including the action codes and the article-number change check.
Option Compare Text

Imports System.ComponentModel
Imports System.Data
Imports System.Data.SqlClient
Imports System.Math

Partial Public Class frmArtikelQuickSng
    Inherits System.Windows.Forms.Form

    'Variablendeklaration

#Region "Comboboxen"
#End Region


    ''' <summary>
    ''' Runs the checks in a fixed order and stops at the first failure: it shows a message, moves
    ''' focus to the control at fault and returns True. Passing every check falls through to the
    ''' implicit False. Supplier, cbMwstEK and cbMwstVK are required only when strAktion is NEW. An
    ''' unexpected exception is reported and also returns True, so callers treat it as a failed
    ''' validation.
    ''' </summary>
    Function fctValidierung() As Boolean

        ' Five slots, indexes 0 to 4, passed to fctShowMessageError: form name, routine name,
        ' error number, error description and a message text.
        Dim strMsg(4) As String
        Try

            '--> Prüfen ob Artikelnummer <ok>
            If Me._01txbArtikelnummer.Text.Trim.Length = 0 Then
                ' Trim makes an entry of only spaces count as empty: "   " has length 0 after
                ' trimming.
                MessageBox.Show("Die Artikelnummer darf nicht leer sein!" & vbNewLine _
                                & vbNewLine _
                                & "Bitte den Eintrag kontrollieren!", "Kontrolle Artikelnummer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                '--> Focus setzen auf Control
                Me._01txbArtikelnummer.Focus()
                Return True
            End If

            '--> Prüfen ob Artikelbezeichnung 1 <ok>
            If Me.txbArtikelbezeichnung1.Text.Trim.Length = 0 Then
                MessageBox.Show("Die Artikelbezeichnung 1 darf nicht leer sein!" & vbNewLine _
                                & vbNewLine _
                                & "Bitte den Eintrag kontrollieren!", "Kontrolle Artikelbezeichnung 1", MessageBoxButtons.OK, MessageBoxIcon.Information)
                '--> Focus setzen auf Control
                Me.txbArtikelbezeichnung1.Focus()
                Return True
            End If

            ' The duplicate search runs only when the number differs from strArtikelnummerOld, so
            ' an unchanged number is not reported as a clash with its own record. Because of
            ' Option Compare Text, changing "ab-1" to "AB-1" counts as unchanged and skips the
            ' search.
            If strArtikelnummerOld <> Me._01txbArtikelnummer.Text Then
                ' Any count above zero means another record already uses this number.
                If fctSearchArtikelNummer(Me._01txbArtikelnummer.Text) > 0 Then
                    MessageBox.Show("Die Artikelnummer ist nicht eindeutig!" & vbNewLine _
                                    & vbNewLine _
                                    & "Bitte den Eintrag überprüfen!", "Kontrolle Artikelnummer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    '--> Focus setzen auf Control
                    Me._01txbArtikelnummer.Focus()
                    Return True
                End If
            End If

            '--> Prüfen ob Waren-Gruppe <ok>
            If Me.cbWarenGruppe.SelectedValue = 0 Then
                ' A SelectedValue of 0 counts as no selection; the unit, supplier and both Mwst
                ' combos use the same test.
                MessageBox.Show("Die Waren-Gruppe ist nicht gesetzt!" & vbNewLine _
                                & vbNewLine _
                                & "Bitte den Eintrag kontrollieren!", "Kontrolle Waren-Gruppe", MessageBoxButtons.OK, MessageBoxIcon.Information)
                '--> Focus setzen auf Control
                Me.cbWarenGruppe.Focus()
                Return True
            End If

            '--> Prüfen ob Mengeneinheit <ok>
            If Me.cbVKMe.SelectedValue = 0 Then
                MessageBox.Show("Die Mengeneinheit ist nicht gesetzt!" & vbNewLine _
                                & vbNewLine _
                                & "Bitte den Eintrag kontrollieren!", "Kontrolle Mengeneinheit", MessageBoxButtons.OK, MessageBoxIcon.Information)
                '--> Focus setzen auf Control
                Me.cbVKMe.Focus()
                Return True
            End If

            ' Only new records must name a supplier and both Mwst values; EDIT, COPY and DEL skip
            ' these three checks.
            If Me.strAktion = "NEW" Then

                '--> Prüfen ob Lieferant <ok>
                If Me.cbLieferant.SelectedValue = 0 Then
                    MessageBox.Show("Der Lieferant ist nicht gesetzt!" & vbNewLine _
                                    & vbNewLine _
                                    & "Bitte den Eintrag kontrollieren!", "Kontrolle Lieferant", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    '--> Focus setzen auf Control
                    Me.cbLieferant.Focus()
                    Return True
                End If

                '--> Prüfen ob MwSt. EK <ok>
                If Me.cbMwstEK.SelectedValue = 0 Then
                    MessageBox.Show("Die Mwst. EK ist nicht gesetzt!" & vbNewLine _
                                    & vbNewLine _
                                    & "Bitte den Eintrag kontrollieren!", "Kontrolle Mwst. EK", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    '--> Focus setzen auf Control
                    Me.cbMwstEK.Focus()
                    Return True
                End If

                '--> Prüfen ob MwSt. VK <ok>
                If Me.cbMwstVK.SelectedValue = 0 Then
                    MessageBox.Show("Die Mwst. VK ist nicht gesetzt!" & vbNewLine _
                                    & vbNewLine _
                                    & "Bitte den Eintrag kontrollieren!", "Kontrolle Mwst. VK", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    '--> Focus setzen auf Control
                    Me.cbMwstVK.Focus()
                    Return True
                End If


            End If

        Catch ex As Exception
            strMsg(0) = Me.Name
            strMsg(1) = "subValidierung"
            strMsg(2) = Err.Number
            strMsg(3) = Err.Description
            strMsg(4) = "Fehler bei der Validierung"
            fctShowMessageError(strMsg, "Validierung", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            ' Returning True here makes FormClosing cancel the close, the same as a failed check.
            Return True
        End Try

    End Function
    ''' <summary>
    ''' Every path that sets e.Cancel also exits before subSchreibenSettings, so settings are
    ''' written only when the form really closes.
    ''' </summary>
    Private Sub frmArtikelQuickSng_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        '--> Prüfen ob es eine Anzahl Datensätze grösser 0 ist
        If intAnzahlArtikelQuick = 0 And strAktion = "NEW" = False Then
            ' The condition reads as (strAktion = "NEW") = False. It fires for every action except
            ' NEW when intAnzahlArtikelQuick is 0, for example EDIT after a load that found no
            ' rows. The handler then returns without saving anything and without writing settings.
            Call fctNoRecordMonitoring(1)
            Exit Sub
        End If

        Select Case strAktion

            Case "EDIT", "DEL"

                ' Any strClose value other than CANCEL or OK skips both branches and goes straight
                ' to writing settings.
                If strClose = "CANCEL" Then

                    '--> Sicherstellen das der letzte Vorgang abgeschlossen wird
                    Me.bsArtikel.EndEdit()

                    '--> changerecord(s) status -> true
                    '    = yes & kontrolle daten
                    '    = no & back to process
                    If fctHatGeaendert(Me.dsArtikel, "ArtikelQuick", Me.strAktion, "") = True Then
                        ' EndEdit above commits the pending edit first, so fctHatGeaendert sees
                        ' it. Yes on the cancel prompt discards the edit. Any other answer
                        ' validates and saves it, so CANCEL loses changes only when the user
                        ' confirms.
                        If fctCancelMonitoring(Me.strAktion, False, False) = Windows.Forms.DialogResult.Yes Then
                            '--> raus
                            Me.bsArtikel.CancelEdit()
                        Else
                            '--> Validierung
                            If fctValidierung() = True Then
                                '--> Bei Validierungsfehler, bleib anstelle einer Eingabe
                                e.Cancel = True
                                ' Exiting after e.Cancel skips the settings write, and the form
                                ' stays open with the user's entries intact.
                                Exit Sub
                            End If
                            '--> Datenaktualisierung
                            If fctDatenaktualisierung() = True Then
                                e.Cancel = True
                                Exit Sub
                            End If
                        End If

                    End If


                ElseIf strClose = "OK" Then

                    '--> Sicherstellen das der letzte Vorgang abgeschlossen wird
                    Me.bsArtikel.EndEdit()

                    '--> confirm true
                    '    = validierung & update
                    If fctHatGeaendert(Me.dsArtikel, "ArtikelQuick", Me.strAktion, "") = True Then
                        ' OK mode reverses the prompt logic: Yes validates and saves, and any
                        ' other answer rolls the edit back with CancelEdit.
                        If fctOKMonitoring(Me.strAktion, False, False) = Windows.Forms.DialogResult.Yes Then
                            '--> Validierung
                            If fctValidierung() = True Then
                                '--> Bei Validierungsfehler, bleib anstelle einer Eingabe
                                e.Cancel = True
                                Exit Sub
                            End If
                            '--> Datenaktualisierung
                            If fctDatenaktualisierung() = True Then
                                e.Cancel = True
                                Exit Sub
                            End If
                        Else
                            Me.bsArtikel.CancelEdit()
                        End If

                    End If

                End If

            ' NEW and COPY skip the fctHatGeaendert test and hand the record to fctIncludeRecord
            ' instead of fctDatenaktualisierung.
            Case "NEW", "COPY"

                ' The CANCEL test reads as (result = Yes) = False. Any answer other than Yes still
                ' validates and includes the record; Yes closes without including it.
                If strClose = "CANCEL" Then
                    '--> confirm false
                    '    = back to process
                    If fctCancelMonitoring(Me.strAktion, False, False) = Windows.Forms.DialogResult.Yes = False Then
                        '--> Validierung
                        If fctValidierung() = True Then
                            '--> Bei Validierungsfehler, bleib anstelle einer Eingabe
                            e.Cancel = True
                            Exit Sub
                        End If
                        '--> den aktuellen Datensatz auch bei Cancel normal aufnehmen
                        Call fctIncludeRecord()
                    End If

                ElseIf strClose = "OK" Then

                    '--> confirm true
                    '    = validierung & include
                    If fctOKMonitoring(Me.strAktion, False, False) = Windows.Forms.DialogResult.Yes Then
                        '--> Validierung
                        If fctValidierung() = True Then
                            '--> Bei Validierungsfehler, bleib anstelle einer Eingabe
                            e.Cancel = True
                            Exit Sub
                        End If
                        '--> Aufnahme
                        Call fctIncludeRecord()
                    End If
                End If

        End Select

        '--> Setting-Werte in Tabelle schreiben
        Call subSchreibenSettings()

    End Sub
    ''' <summary>
    ''' Returns True when the user chose "Yes" in a conflict dialog or a general error occurred,
    ''' which keeps the form open. Every other outcome returns False.
    ''' </summary>
    Function fctDatenaktualisierung() As Boolean

        ' These are declared here so the Catch clauses can name them. The DBConcurrencyException
        ' clause comes first, so a conflict raised by Update reaches it before the general clause.
        Dim exDC As DBConcurrencyException
        Dim strMsg(4) As String
        Dim strTitle As String

        Dim ex As Exception
        Try
            ' When fctHatGeaendert reports no change, nothing is sent and the function returns its
            ' default False.
            If fctHatGeaendert(Me.dsArtikel, "ArtikelQuick", Me.strAktion, "") = True Then
                ' DelFlag follows the action, True only for DEL and False for any other. A DEL is
                ' therefore written as a change to this column, and an EDIT resets the flag.
                Me.bsArtikel.Current("DelFlag") = (Me.strAktion = "DEL") ''--> Wird gebraucht für DEL-Record
                ' The adapter raises DBConcurrencyException when an update or delete affects no
                ' rows in the database.
                Me.daArtikel.Update(Me.dsArtikel, "ArtikelQuick")
                ' Only EDIT and NEW copy the saved values into dsDatenPool. COPY and DEL leave the
                ' Try block and return False.
                Select Case strAktion
                    Case "EDIT", "NEW"

                        '--> FrmDatenübersicht updaten        
                        Call subUpdateMulti()

                    Case "COPY"
                        Exit Try

                    Case "DEL"
                        Exit Try

                End Select
            End If

        Catch exDC

            ' Each branch either shows a message and returns False, which lets the close proceed,
            ' or returns True to keep the form open.
            Select Case Me.strAktion
                Case "NEW"
                    fctNoIncludeMonitoring()
                Case "DEL"
                    ' fctdsArtikelSngFill clears dsArtikel, so the edit that failed to save is
                    ' dropped. A result of 0 means the record no longer exists.
                    If fctdsArtikelSngFill() = 0 Then
                        fctDeleteNoRecordMonitoring()
                    Else
                        ' Yes returns True, and the form stays open on the freshly loaded data.
                        ' Any other answer returns False and the close goes ahead.
                        If fctDeleteChangeRecordMonitoring() = Windows.Forms.DialogResult.Yes Then
                            fctDatenaktualisierung = True
                            Exit Try
                        End If
                    End If
                Case "EDIT"
                    If fctdsArtikelSngFill() = 0 Then
                        fctEditNoRecordMonitoring()
                    Else
                        If fctEditChangeRecordMonitoring() = Windows.Forms.DialogResult.Yes Then
                            fctDatenaktualisierung = True
                            Exit Try
                        End If
                    End If
            End Select

        Catch ex

            ' Any other exception, from Update or from subUpdateMulti's callers, is reported with
            ' an error icon.
            strTitle = "Datenaktualisierung"
            strMsg(0) = Me.Name
            strMsg(1) = "subDatenaktualisierung"
            strMsg(2) = Err.Number
            strMsg(3) = Err.Description
            strMsg(4) = "Probleme beim Aktualisieren der Daten"
            fctShowMessageError(strMsg, strTitle, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            ' True makes FormClosing set e.Cancel, so the user can retry instead of losing the
            ' edit.
            fctDatenaktualisierung = True

        End Try

    End Function
    ''' <summary>
    ''' Reloads dsArtikel from daArtikel. Clear drops all current rows and pending edits.
    ''' Constraints are switched off while Fill runs, and switching them back on checks the loaded
    ''' rows at once. The Fill row count is stored in intAnzahlArtikelQuick, which FormClosing
    ''' tests, and is also returned; 0 means the adapter's query found nothing.
    ''' </summary>
    Function fctdsArtikelSngFill() As Integer
        Me.dsArtikel.Clear()
        Me.dsArtikel.EnforceConstraints = False
        intAnzahlArtikelQuick = Me.daArtikel.Fill(Me.dsArtikel, "ArtikelQuick")
        Me.dsArtikel.EnforceConstraints = True
        Return intAnzahlArtikelQuick
    End Function
    ''' <summary>
    ''' Copies the current bsArtikel row into the Artikel table of dsDatenPool. A non-empty strWert
    ''' overrides the form's action: "DEL" runs the DEL branch even when Me.strAktion is EDIT, and
    ''' an empty string falls back to Me.strAktion. The local strAktion shadows the field. Errors
    ''' are shown but not passed back, so fctDatenaktualisierung carries on as if the copy
    ''' succeeded.
    ''' </summary>
    Sub subUpdateMulti(Optional ByVal strWert As String = "")

        'Declaration
        Dim strAktion As String
        Dim dvArtikel As DataView
        Dim drvArtikel As DataRowView

        'Declaration Editsuche
        Dim dvEdit As DataView
        Dim intIndex As Integer

        'Declaration Löschen 
        Dim dvLoeschen As DataView
        Dim intPosition As Integer

        Try

            'Bestimmen Aktion EDIT / NEW / COPY / DEL
            strAktion = IIf(strWert.Length > 0, strWert, Me.strAktion)

            Select Case strAktion
                ' The row from AddNew joins the table only at EndEdit. AcceptChanges then marks
                ' every pending change in the pool's Artikel table as unchanged, not just this new
                ' row.
                Case "NEW", "COPY"

                    '--> Neuen Datensatz einfügen in Tabelle Dateiübersicht (dsDatenPool)
                    dvArtikel = New DataView(dsDatenPool.Tables("Artikel"))

                    '--> neuer drv erzeugen
                    drvArtikel = dvArtikel.AddNew()

                    '--> Felder eintragen
                    drvArtikel("ArtikelIdent") = Me.bsArtikel.Current("ArtikelIdent")
                    drvArtikel("Artikelnummer") = Me.bsArtikel.Current("Artikelnummer")
                    drvArtikel("Artikelbezeichnung1") = Me.bsArtikel.Current("Artikelbezeichnung1")
                    drvArtikel("Artikelbezeichnung2") = Me.bsArtikel.Current("Artikelbezeichnung2")
                    drvArtikel("Serienbezeichnung") = Me.bsArtikel.Current("Serienbezeichnung")
                    drvArtikel("MatchCode") = Me.bsArtikel.Current("MatchCode")
                    ' SoundexID is not copied but recomputed from Artikelbezeichnung1 through
                    ' fctSoundexServer, so it matches the current description.
                    drvArtikel("SoundexID") = fctSoundexServer(Me.bsArtikel.Current("Artikelbezeichnung1"))
                    drvArtikel("DelFlag") = Me.bsArtikel.Current("DelFlag")

                    '--> Bestätigen des Update des drv
                    drvArtikel.EndEdit()

                    '--> Sicherstellen das der letzte Vorgang abgeschlossen wird
                    dsDatenPool.Tables("Artikel").AcceptChanges()

                Case "EDIT"
                    dvEdit = New DataView(dsDatenPool.Tables("Artikel"))
                    ' Find needs a Sort. It returns the position in the sorted view, for example 0
                    ' for the lowest ArtikelIdent, or -1 when the key is absent.
                    dvEdit.Sort = "ArtikelIdent"
                    intIndex = dvEdit.Find(Me.bsArtikel.Current("ArtikelIdent"))

                    ' A record missing from the pool is skipped without a message. Unlike the NEW
                    ' branch, this branch does not call AcceptChanges, so the edited row stays
                    ' marked as modified.
                    If intIndex > -1 Then
                        '--> Aufnahme Veränderung
                        dvEdit(intIndex).BeginEdit()
                        ' ArtikelIdent and DelFlag are left unchanged; only the text columns and
                        ' SoundexID are refreshed.
                        dvEdit(intIndex)("Artikelnummer") = Me.bsArtikel.Current("Artikelnummer")
                        dvEdit(intIndex)("Artikelbezeichnung1") = Me.bsArtikel.Current("Artikelbezeichnung1")
                        dvEdit(intIndex)("Artikelbezeichnung2") = Me.bsArtikel.Current("Artikelbezeichnung2")
                        dvEdit(intIndex)("Serienbezeichnung") = Me.bsArtikel.Current("Serienbezeichnung")
                        dvEdit(intIndex)("MatchCode") = Me.bsArtikel.Current("MatchCode")
                        dvEdit(intIndex)("SoundexID") = fctSoundexServer(Me.bsArtikel.Current("Artikelbezeichnung1"))
                        dvEdit(intIndex).EndEdit()
                    End If

                Case "DEL"

                    ' A DEL keeps the row in the pool table and only copies the DelFlag value set
                    ' in fctDatenaktualisierung.
                    dvLoeschen = New DataView(dsDatenPool.Tables("Artikel"))
                    dvLoeschen.Sort = "ArtikelIdent"
                    intPosition = dvLoeschen.Find(Me.bsArtikel.Current("ArtikelIdent"))
                    If intPosition > -1 Then
                        dvLoeschen(intPosition).BeginEdit()
                        dvLoeschen(intPosition)("DelFlag") = Me.bsArtikel.Current("DelFlag")
                        dvLoeschen(intPosition).EndEdit()
                    End If

            End Select

        Catch ex As Exception
            ' The error is only shown, not rethrown.
            Dim strTitle As String = "Update Übersicht"
            Dim strMsg(4) As String
            strMsg(0) = Me.Name
            strMsg(1) = "subAktionUpdateMulti"
            strMsg(2) = Err.Number
            strMsg(3) = Err.Description
            strMsg(4) = "Fehler beim Update der Records in Datenübersicht"
            fctShowMessageError(strMsg, strTitle, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try
    End Sub

End Class
