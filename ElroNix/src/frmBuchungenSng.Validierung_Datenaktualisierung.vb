' Option Compare Text makes string comparisons in this file case-insensitive, so strClose and
' strAktion match in any letter case. The form edits one booking document through bsBuchungenSng.
' Whether the user clicks OK, Cancel or closes the window, every path ends in FormClosing.
' FormClosing reads strClose and strAktion and then either cancels the edit or runs fctValidierung
' and fctDatenaktualisierung, and a True from either one keeps the form open. After a write,
' subUpdateMulti copies the current row into the matching overview table of dsDatenPool, and
' fctdsBuchungenSngFill reloads the document after a concurrency conflict.
Option Compare Text
Partial Public Class frmBuchungenSng
    Inherits System.Windows.Forms.Form

#Region "Control Events: ContextMenu"
    ''' <summary>
    ''' Lets the user choose an alternative address as the project address. The choice is written
    ''' into ProjektIdent of the current row, and the label and text boxes are then refreshed from
    ''' it.
    ''' </summary>
    Private Sub cmstProjekt_miAAUebersicht_Click(sender As Object, e As EventArgs) Handles cmstProjekt_miAAUebersicht.Click
        'AA-Auswahl zur Projektierung

        Dim strErrorLocation(4) As String   'Fehler-Meldung
        Dim e_message As Exception          'Fehler-Objekt
        Dim strMessage = "Projektadresse bearbeiten"

        Try
            ' Using disposes the dialog on every exit, including an exception raised while it is
            ' open.
            Using frmAAMulti = New frmAlternativAdressenSMMulti

                With frmAAMulti
                    'AdressenIdent übergeben
                    If bsBuchungenSng.Current("AlternativadressenIdent") = 0 Then
                        .AASMMulti_AdressenIdent = bsBuchungenSng.Current("AdressenIdent")
                    Else
                        .AASMMulti_AdressenIdent = -1
                    End If

                    If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                        ' ProjektIdent changes only when the user confirms with OK; Cancel leaves
                        ' the row as it was.
                        bsBuchungenSng.Current("ProjektIdent") = .AASMMulti_AlternativadressenIdent

                        'Adresse in der Liste jetzt Auswertung
                        subReadFormatProjektadresse(bsBuchungenSng.Current("ProjektIdent"))
                    End If
                End With
            End Using

        Catch ex As Exception
            e_message = ex
            ' Err.Number and Err.Description are filled by the VB runtime from the caught
            ' exception; the five entries fill indexes 0 to 4 of the message array.
            strErrorLocation = New String() {Me.Name, "cmstProjekt_miAAUebersicht_Click", Err.Number, Err.Description, "Fehler beim Bearbeiten der Projekt-Adresse"}

            ElroNix.modDialoge.fctShowMessageError(strErrorLocation, strMessage, MessageBoxButtons.OK,
                                                  MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try
    End Sub

    ''' <summary>
    ''' Clears the project address from the current row and resets its display. A ProjektIdent of 0
    ''' is the state shown by the text "Keine Projektadresse vergeben!".
    ''' </summary>
    Private Sub cmstProjekt_miAALoeschen_Click(sender As Object, e As EventArgs) Handles cmstProjekt_miAALoeschen.Click
        'Projektadresse entfernen

        Dim strErrorLocation(4) As String   'Fehler-Meldung
        Dim e_message As Exception          'Fehler-Objekt
        Dim strMessage = "Steuerungsfehler"

        Try
            bsBuchungenSng.Current("ProjektIdent") = 0
            bsBuchungenSng.Current("ProjektZusatzinfo") = ""
            rtbProjektZusatzinfo.Rtf = ""

            'Projektadresse im Formular initialisieren
            rtbProjektbeschreibung.Rtf = ""
            _lblProjektadresse.Text = "Keine Projektadresse vergeben!"
            _lblProjektleiter.Text = ""

        Catch ex As Exception
            e_message = ex
            strErrorLocation = New String() {Me.Name, "btnBearbeiten_Click", Err.Number, Err.Description, "Steuerung zur Bearbeitung des Dokumentes enthält Fehler!"}

            ElroNix.modDialoge.fctShowMessageError(strErrorLocation, strMessage, MessageBoxButtons.OK,
                                                  MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try
    End Sub
#End Region

#Region "Control Events: DateTextboxes"
    ''' <summary>
    ''' Only text that IsDate accepts is passed on, so unparsable input leaves the picker and the
    ''' row unchanged.
    ''' </summary>
    Private Sub dtxbBuchungsDatum_LostFocus(sender As Object, e As EventArgs) Handles dtxbBuchungsDatum.LostFocus
        'Wert in der Datetimepicker transferieren

        'Datetimepicker füllen, wenn der Eintrag ein Datumswert ist
        If IsDate(dtxbBuchungsDatum.Text) Then
            ' Setting the picker raises its ValueChanged handler when the value actually differs,
            ' and that handler writes the row and recomputes the positions.
            dtpErstellungsdatum.Value = dtxbBuchungsDatum.DBValue
        End If
    End Sub

    ''' <summary>
    ''' The picker is the one place here that writes BuchungsDatum. Its display text is parsed back
    ''' with CDate in the current culture, and the positions are recomputed after every date change.
    ''' </summary>
    Private Sub dtpErstellungsdatum_ValueChanged(sender As Object, e As EventArgs) Handles dtpErstellungsdatum.ValueChanged
        'Wert der Datetimepicker in die Textbox kopieren
        dtxbBuchungsDatum.Text = dtpErstellungsdatum.Text
        bsBuchungenSng.Current("BuchungsDatum") = CDate(dtpErstellungsdatum.Text)

        subComputePositionen()
    End Sub
#End Region

#Region "Control Events: Buttons"
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' strClose records which button closed the form so that FormClosing can tell OK, Cancel
        ' and other closes apart.
        strClose = "OK"
        Me.Close()
    End Sub

    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        strClose = "CANCEL"
        Me.Close()
    End Sub

    ' Mono validates every control of a closing form, so each binding wrote its control back, shown
    ' or not (a new document lost its date and price basis); .NET validates the active control only.
    Public Overrides Function ValidateChildren() As Boolean
        Return Validate()
    End Function
#End Region

#Region "Event Handlers"
    ''' <summary>
    ''' The return value is inverted: True means a check failed and the form must stay open, while
    ''' False means the input passed. DEL skips all checks and returns False.
    ''' </summary>
    Public Function fctValidierung() As Boolean
        'Eingaben validieren

        Dim strErrorLocation(4) As String       'Fehlermeldung
        Dim e_message As Exception              'Fehler-Objekt
        Dim strMessage = "Validierung"

        Try

            'Prüfen, ob alle DS geprüft sind

            Select Case strAktion
                Case "DEL"

                Case Else
                    If bsBuchungenSng.Current("BuchungsNummer").Length = 0 Then
                        MessageBox.Show("Buchungsnummer darf nicht leer sein!" & vbNewLine & vbNewLine &
                            "Bitte den Eintrag kontrollieren!", "Kontrolle Buchungsnummer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ' Focus moves to the number box so the user can correct the value before
                        ' the form is closed again.
                        _01txbBuchungsNummer.Focus()
                        Return True
                    End If

                    'Überprüfen, ob der Eintrag eindeutig ist (the first line item already saved this document with its number)
                    If strBuchungsnummerOld <> _01txbBuchungsNummer.Text Then
                        ' A search result of 0 or of this document's own intBuchungsIdent passes.
                        ' For example, with intBuchungsIdent 17, a result of 17 is accepted, while
                        ' 23 means another document already uses the number.
                        If Not {0, intBuchungsIdent}.Contains(fctSearchBuchungsNummer(_01txbBuchungsNummer.Text)) Then
                            MessageBox.Show("Die Buchungsnummer ist nicht eindeutig!" & vbNewLine & vbNewLine &
                                "Bitte den Eintrag überprüfen!", "Kontrolle Buchungsnummer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            _01txbBuchungsNummer.Focus()
                            Return True
                        End If
                    End If

                    ' Exit Select on a non-null, non-zero AdressenIdent skips the message below
                    ' and ends with False. A DBNull or 0 value falls through to the message and
                    ' returns True.
                    If IsDBNull(bsBuchungenSng.Current("AdressenIdent")) = False Then
                        If bsBuchungenSng.Current("AdressenIdent") <> 0 Then
                            Exit Select
                        End If
                    End If

                    MessageBox.Show("Es muss eine Adresse eingetragen sein!" & vbNewLine & vbNewLine &
                            "Bitte den Eintrag kontrollieren!", "Kontrolle Dokumenten-Adresse", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return True
            End Select

        Catch ex As Exception
            e_message = ex
            strErrorLocation = New String() {Me.Name, "subValidierung", Err.Number, Err.Description, "Fehler bei der Validierung"}

            ElroNix.modDialoge.fctShowMessageError(strErrorLocation, strMessage, MessageBoxButtons.OK,
                                                  MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try

    End Function

    ''' <summary>
    ''' Decides on every close whether the document is discarded, validated and saved, or kept open.
    ''' It keeps the form open by setting e.Cancel.
    ''' </summary>
    Private Sub frmBuchungenSng_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        'Buchung rückgängig machen, wenn es sich um einen neuen Datensatz handelt und nicht gespeichert wurde

        Try
            'Neuen Record löschen, wenn er leer - wenn kein Record
            If intAnzahlBuchungen = 0 And strAktion <> "NEW" Then
                Call modDialoge.fctNoRecordMonitoring(0)
                subUpdateMulti("DEL")

                Exit Sub
            End If

            Dim blnKorrekturEingeben As Boolean = False

            ' With CloseOnlyWithOK set, a Cancel or window close must be confirmed. No keeps the
            ' form open; Yes continues down the OK path with blnKorrekturEingeben set.
            If CloseOnlyWithOK = True Then
                If strClose = "KREUZ" Or strClose = "CANCEL" Then
                    If MessageBox.Show("Es wurden verbindliche Änderungen" & vbNewLine &
                                       "an den Details vorgenommen!" & vbNewLine & vbNewLine &
                                       "Möchten Sie speichern und Anzeige verlassen?", "Speichern?",
                                       MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
                        e.Cancel = True
                        Exit Sub
                    End If

                    strClose = "OK"     'Der entsprechende Button wurde nicht getriggert, deshalb muss die Variable gesetzt werden
                    blnKorrekturEingeben = True
                End If
            End If

            Select Case strAktion
                Case "EDIT", "DEL", "NEW", "COPY"
                    If strClose = "CANCEL" Then
                        ' EndEdit pushes pending binding edits into the DataRow so that
                        ' fctHatGeaendert can see them.
                        bsBuchungenSng.EndEdit()

                        If fctHatGeaendert(dsBuchungenSng, "Buchungen", strAktion, "") Or CloseOnlyWithOK = True Then
                            ' A Yes from the cancel prompt discards the edit. Any other answer
                            ' validates and saves as if OK had been pressed.
                            If modDialoge.fctCancelMonitoring(strAktion, False, blnKorrekturEingeben AndAlso CloseOnlyWithOK) = Windows.Forms.DialogResult.Yes Then
                                bsBuchungenSng.CancelEdit()    'Bearbeitung abbrechen
                            Else
                                'Eingaben validieren und korrigieren
                                If fctValidierung() Then
                                    ' A True from validation or from the update cancels the close
                                    ' so the user can go on editing.
                                    e.Cancel = True
                                    Return
                                End If

                                'Eintrag korrigieren
                                If fctDatenaktualisierung() Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            End If
                        End If
                    ElseIf strClose = "OK" Then
                        bsBuchungenSng.EndEdit()

                        If fctHatGeaendert(dsBuchungenSng, "Buchungen", strAktion, "") Or CloseOnlyWithOK = True Then
                            ' A No here discards the pending edit instead of saving it.
                            If modDialoge.fctOKMonitoring(strAktion, False, CloseOnlyWithOK) = Windows.Forms.DialogResult.Yes Then
                                'Eingaben validieren und korrigieren
                                If fctValidierung() Then
                                    e.Cancel = True
                                    Return
                                End If

                                'Eintrag korrigieren
                                If fctDatenaktualisierung() Then
                                    e.Cancel = True
                                    Exit Sub
                                End If

                            Else
                                bsBuchungenSng.CancelEdit()     'Bearbeitung abbrechen
                            End If
                        End If
                    End If
            End Select

            ' Settings are written only when the close goes ahead; each path that sets e.Cancel or
            ' exits early skips this call.
            subSchreibenSettings()
        Catch ex As Exception
            Dim strErrorLocation() As String = {Me.Name, "frmBuchungenSng_FormClosing", Err.Number, Err.Description, "Fehler beim Schließen des Formulars"}

            ElroNix.modDialoge.fctShowMessageError(strErrorLocation, "Formular schließen", MessageBoxButtons.OK,
                                                  MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            ' Any exception during closing keeps the form open, so unsaved data stays on screen.
            e.Cancel = True
        End Try

    End Sub

    ''' <summary>
    ''' Returns True when the form has to stay open for further editing, also after an error message.
    ''' Returns False after a save, or when nothing had to be saved.
    ''' </summary>
    Public Function fctDatenaktualisierung() As Boolean
        '2019-07-25: vereinfachte Version

        Dim strErrorLocation(4) As String   'Fehler-Meldung
        Dim e_message As Exception          'Fehler-Objekt
        Dim strMessage = "Datenaktualisierung"

        Try

            ' The adapter writes only when the dataset reports changes or CloseOnlyWithOK forces a
            ' save.
            If fctHatGeaendert(dsBuchungenSng, "Buchungen", strAktion, "") Or CloseOnlyWithOK = True Then
                daBuchungenSng.Update(dsBuchungenSng, "Buchungen")

                ' Cleared only after Update succeeds, so a later close no longer forces the save
                ' prompt.
                CloseOnlyWithOK = False

                ' All three branches pass no argument, so strAktion_MultiUpdate, not strAktion,
                ' decides what happens to the overview row.
                Select Case strAktion
                    Case "EDIT", "NEW"
                        subUpdateMulti()  'alle geänderten Records updaten

                    Case "COPY"
                        subUpdateMulti()  'alle geänderten Records updaten

                    Case "DEL"
                        subUpdateMulti()

                End Select
            End If

        Catch concEx As Data.DBConcurrencyException
            'Verändernde Zugriffe auf gleichen Datensatz

            Select Case strAktion
                ' Update raises DBConcurrencyException when the stored row no longer matches the
                ' loaded one. For DEL, the document is reloaded first to find out whether it still
                ' exists.
                Case "DEL"
                    'Prüfen, ob noch Record vorhanden ist
                    If fctdsBuchungenSngFill() = 0 Then
                        'Record wurde in der Zwischenzeit gelöscht
                        Call modDialoge.fctDeleteNoRecordMonitoring()

                        ' The row is already gone from the database, so only the overview is
                        ' brought up to date.
                        subUpdateMulti()  'alle geänderten Records updaten
                    Else
                        'Record wurde in der Zwischenzeit geändert? - überprüfen und entscheiden
                        If modDialoge.fctDeleteChangeRecordMonitoring = Windows.Forms.DialogResult.Yes Then
                            'neu bearbeiten
                            subUpdateMulti("EDIT")  'alle Einträge im Pool aktualisieren
                            ' The user chose to re-edit. The reloaded data stays in the form, the
                            ' overview row is refreshed as an edit, and True keeps the form open.
                            Return True

                        Else
                            'löschen
                            bsBuchungenSng.Current("DelFlag") = True
                            ' The deletion is written again on the freshly loaded row by setting
                            ' DelFlag, and the overview entry is then removed.
                            bsBuchungenSng.EndEdit()
                            daBuchungenSng.Update(dsBuchungenSng, "Buchungen")
                            subUpdateMulti("DEL")  'alle Einträge im Pool aktualisieren
                        End If
                    End If

                ' For EDIT and NEW, a reload returning 0 rows means the record vanished, and the
                ' user is only told about it. Otherwise, Yes returns True so the reloaded data can
                ' be edited.
                Case "EDIT", "NEW"
                    If fctdsBuchungenSngFill() = 0 Then
                        Call modDialoge.fctEditNoRecordMonitoring()

                        subUpdateMulti()  'alle geänderten Records updaten
                    Else
                        'Record wurde in der Zwischenzeit geändert? - überprüfen und entscheiden
                        If modDialoge.fctEditChangeRecordMonitoring = Windows.Forms.DialogResult.Yes Then
                            'neu bearbeiten
                            Return True

                        Else
                            'noch einmal alles speichern
                            subUpdateMulti()  'alle geänderten Records updaten
                        End If
                    End If
            End Select

        Catch ex As Exception
            e_message = ex
            strErrorLocation = New String() {Me.Name, "subDatenaktualisierung", Err.Number, Err.Description, "Probleme beim Aktualisieren der Daten"}

            ElroNix.modDialoge.fctShowMessageError(strErrorLocation, strMessage, MessageBoxButtons.OK,
                                                  MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            ' After any other error the form stays open so that nothing entered is lost.
            Return True
        End Try

    End Function

    ''' <summary>
    ''' Reloads the single document through daBuchungenSng and returns the row count. The count is 0
    ''' when the record no longer exists.
    ''' </summary>
    Public Function fctdsBuchungenSngFill() As Integer
        'Dataset füllen und Anzahl Record zurückgeben
        Try
            dsBuchungenSng.Clear()
            ' Constraints are off while Fill runs and are switched on again afterwards. Switching
            ' them on checks the loaded rows, and it can throw into the Catch.
            dsBuchungenSng.EnforceConstraints = False
            intAnzahlBuchungen = daBuchungenSng.Fill(dsBuchungenSng, "Buchungen")
            dsBuchungenSng.EnforceConstraints = True

            ' The count is also kept in intAnzahlBuchungen, which FormClosing checks. An
            ' exception is passed on to the caller with constraints switched back on.
            Return intAnzahlBuchungen
        Catch ex As Exception
            ' Clear runs before the rethrow, so the caller is left with an empty dataset as well
            ' as the exception.
            dsBuchungenSng.Clear()
            dsBuchungenSng.EnforceConstraints = True
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Copies the current document's summary fields into its overview table in dsDatenPool. The row
    ''' is added, changed or deleted depending on the action.
    ''' </summary>
    Public Sub subUpdateMulti(Optional ByVal strWert As String = "")
        'DS-Buchungen updaten

        Try

            ' The local strAktion hides the form field. An explicit argument such as "DEL" from
            ' FormClosing wins; an empty one falls back to strAktion_MultiUpdate.
            Dim strAktion As String = IIf(strWert.Length > 0, strWert, strAktion_MultiUpdate)
            Dim tbl As DataTable = Nothing          'Tabelle
            Dim rowBS As DataRow = Nothing

            'Tabellen-Objekt definieren
            Select Case bsBuchungenSng.Current("BuchungsArtIdent")
                Case eSysBuchart.Rechnung
                    tbl = dsDatenPool.Tables("Rechnungen")
                Case eSysBuchart.Lieferschein
                    tbl = dsDatenPool.Tables("Lieferscheine")
                Case eSysBuchart.Gutschrift
                    tbl = dsDatenPool.Tables("Gutschriften")
                Case eSysBuchart.Bestellung
                    tbl = dsDatenPool.Tables("Bestellungen")
                Case eSysBuchart.Angebot
                    tbl = dsDatenPool.Tables("Angebote")
                Case eSysBuchart.Auftragsbestaetigung
                    tbl = dsDatenPool.Tables("AuftBest")
            End Select

            Select Case strAktion
                Case "NEW", "COPY"
                    'Neuer Record
                    rowBS = tbl.NewRow
                    With rowBS
                        .Item("BuchungsIdent") = bsBuchungenSng.Current("BuchungsIdent")
                        .Item("BuchungsNummer") = bsBuchungenSng.Current("BuchungsNummer")
                        .Item("MatchCode") = bsBuchungenSng.Current("MatchCode")
                        .Item("BuchungsDatum") = bsBuchungenSng.Current("BuchungsDatum")
                        ' Printing from the overview reads the kind of the row
                        .Item("BuchungsartIdent") = bsBuchungenSng.Current("BuchungsArtIdent")
                        .Item("BuchungsStatus") = fctLookupBuchungsStatus(bsBuchungenSng.Current("BuchungsStatusIdent"))
                        ' Gruppe is "Alternativ" when arrAdressenWerte(1) is greater than 0, and
                        ' "Stamm" otherwise. Adresse, Adresse2, Plz and Ort are taken from
                        ' positions 8, 9, 12 and 13.
                        .Item("Gruppe") = IIf(arrAdressenWerte(1) > 0, "Alternativ", "Stamm")
                        .Item("Adresse") = arrAdressenWerte(8)
                        .Item("Adresse2") = arrAdressenWerte(9)
                        .Item("Plz") = arrAdressenWerte(12)
                        .Item("Ort") = arrAdressenWerte(13)
                        .Item("GesamtUmsatz") = bsBuchungenSng.Current("GesamtUmsatz")

                        ' The row is added to the table before EndEdit, so it becomes visible in
                        ' the overview with all columns already filled.
                        tbl.Rows.Add(rowBS)

                        .EndEdit()
                    End With

                Case "EDIT"
                    'Veränderung am Record
                    Dim dvBuchen As New DataView(tbl)
                    dvBuchen.Sort = ("BuchungsIdent")
                    Dim Index As Integer = dvBuchen.Find(bsBuchungenSng.Current("BuchungsIdent"))
                    If Index <> -1 Then
                        ' BeginEdit and EndEdit group the column writes into one edit, so views
                        ' bound to the table see a single change.
                        dvBuchen.Item(Index).BeginEdit()
                        dvBuchen.Item(Index).Item("BuchungsNummer") = bsBuchungenSng.Current("BuchungsNummer")
                        dvBuchen.Item(Index).Item("MatchCode") = bsBuchungenSng.Current("MatchCode")

                        dvBuchen.Item(Index).Item("BuchungsDatum") = bsBuchungenSng.Current("BuchungsDatum")
                        dvBuchen.Item(Index).Item("BuchungsStatus") = fctLookupBuchungsStatus(bsBuchungenSng.Current("BuchungsStatusIdent"))
                        dvBuchen.Item(Index).Item("Gruppe") = IIf(arrAdressenWerte(1) > 0, "Alternativ", "Stamm")
                        dvBuchen.Item(Index).Item("Adresse") = arrAdressenWerte(8)
                        dvBuchen.Item(Index).Item("Adresse2") = arrAdressenWerte(9)
                        dvBuchen.Item(Index).Item("Plz") = arrAdressenWerte(12)
                        dvBuchen.Item(Index).Item("Ort") = arrAdressenWerte(13)
                        dvBuchen.Item(Index).Item("GesamtUmsatz") = bsBuchungenSng.Current("GesamtUmsatz")

                        dvBuchen.Item(Index).EndEdit()
                    End If

                Case "DEL"
                    'Veränderung am Record
                    Dim dvBuchen As New DataView(tbl)
                    dvBuchen.Sort = ("BuchungsIdent")
                    ' Deletion looks up intBuchungsIdent rather than the bound row's
                    ' BuchungsIdent, so it still works after the bound row has been cancelled or
                    ' reloaded.
                    Dim Index As Integer = dvBuchen.Find(intBuchungsIdent)
                    If Index <> -1 Then
                        ' DataRowView.Delete marks the row as deleted in the pool table, which
                        ' removes it from views of current rows.
                        dvBuchen.Item(Index).Delete()
                    End If

            End Select

            ' For invoices the MAHNUNGEN pool table is reloaded, and OffenePosten is emptied
            ' before it is reloaded through modDB.subDatenPool.
            If bsBuchungenSng.Current("BuchungsArtIdent") = eSysBuchart.Rechnung Then
                Call modDB.subDatenPool("MAHNUNGEN", True, False)
                dsDatenPool.Tables("OffenePosten").Clear()
                Call modDB.subDatenPool("OFFENEPOSTEN", True, False)
            End If

        Catch ex As Exception
            Dim e_message As Exception = ex
            Dim strErrorLocation() As String = {Me.Name, "subAktionUpdateMulti", Err.Number, Err.Description, "Fehler beim Update der Records in Datenübersicht"}
            Dim strMessage = "Update Übersicht"

            ElroNix.modDialoge.fctShowMessageError(strErrorLocation, strMessage, MessageBoxButtons.OK,
                                                  MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
#End Region

#Region "Helper"
    Function fctIncludeRecord() As Boolean

    End Function
#End Region

End Class
