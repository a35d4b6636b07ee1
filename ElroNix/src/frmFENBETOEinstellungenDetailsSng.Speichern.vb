Option Compare Text

Imports System.Data.SqlClient
Imports ElroNix.modFunktionen
Imports ElroNix.modDialoge

Partial Public Class frmFENBETOEinstellungenDetailsSng
    Inherits System.Windows.Forms.Form


    ' Variable, um die Anzahl der Sätze der Tabelle "FENBETODetails" zu haben
    Public Property dtFENBETODetails As DataTable

    ' Auf dieser bindingSource arbeitet die Underform im MDI
    Public Property bsFENBETODetails As BindingSource

    ''' <summary>
    ''' Returns True when a check fails, so callers read True as "keep the dialog open". Each failed
    ''' check shows one message, focuses the field and jumps to the end, so only the first failure
    ''' is reported.
    ''' </summary>
    Function fctValidierung(VonWem) As Boolean
        fctValidierung = False
        Try
            ' In DEL mode no field is checked and the result stays False.
            If strAktion <> "DEL" Then
                ' Wenn die MerkmalNummer Leer ist, kannn das schief gehen
                If txbFENBETOMerkmalNummer.Text.Trim.Length = 0 Then
                    MessageBox.Show("Die Merkmal-Nummer darf nicht leer sein!" & vbNewLine & vbNewLine & _
                     "Bitte den Eintrag kontrollieren!", "Kontrolle Merkmal-Nummer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    txbFENBETOMerkmalNummer.Focus()
                    fctValidierung = True
                    GoTo Validierung
                End If

                ' Suchen nach Doppelten einträgen 1. Mal bei Neueingabe
                If strAktion = "NEW" Then
                    ' Überprüfung nach vorhandener MerkmalNummer 
                    ' Suche nach der Merkmalnummer und FENBETOIdent
                    For Each mydr As DataRow In dtFENBETODetails.Rows
                        ' Deleted rows are skipped because reading a field of a deleted DataRow
                        ' throws. Rows removed through RemoveCurrent end up in that state.
                        If mydr.RowState <> DataRowState.Deleted Then
                            ' Option Compare Text makes this comparison case-insensitive, so "a1"
                            ' and "A1" count as duplicates within the same FENBETOIdent.
                            If (mydr("FENBETOMerkmalNummer").ToString.Trim() = txbFENBETOMerkmalNummer.Text.Trim()) _
                                                                   And (mydr("FENBETOIdent") = intFENBETOIdent) Then
                                MessageBox.Show("Die Merkmalnummer >> " & txbFENBETOMerkmalNummer.Text & " << " & vbNewLine & _
                                 "ist bereits vorhanden!" & vbNewLine & vbNewLine & _
                                 "Bitte den Eintrag kontrollieren", "Kontrolle Merkmal-Nummer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                txbFENBETOMerkmalNummer.Focus()
                                fctValidierung = True
                                GoTo Validierung
                            End If
                        End If
                    Next mydr
                Else

                    ' Überprüfung nach vorhandener MerkmalNummer 
                    ' exkl. dem aktullen Eintrag - hinsichtlich der Edit
                    For Each mydr As DataRow In dtFENBETODetails.Rows
                        If mydr.RowState <> DataRowState.Deleted Then
                            ' The row with the same FENBETOMerkmalIdent is the one being edited, so it
                            ' is excluded and cannot collide with itself.
                            If (mydr("FENBETOMerkmalNummer").ToString.Trim() = txbFENBETOMerkmalNummer.Text.Trim()) And (mydr("FENBETOIdent") = intFENBETOIdent) And (mydr("FENBETOMerkmalIdent") <> intFENBETOMerkmalIdent) Then
                                MessageBox.Show("Die Merkmalnummer >> " & txbFENBETOMerkmalNummer.Text & " << " & vbNewLine & _
                                                 "ist bereits vorhanden!" & vbNewLine & vbNewLine & _
                                                 "Bitte den Eintrag kontrollieren", "Kontrolle Merkmal-Nummer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                ' Focus setzen
                                txbFENBETOMerkmalNummer.Focus()
                                fctValidierung = True
                                GoTo Validierung
                            End If
                        End If
                    Next mydr

                End If


                If txbLabelText.Text.Trim.Length = 0 Then
                    MessageBox.Show("Die Merkmal-Text darf nicht leer sein!" & vbNewLine & vbNewLine & _
                     "Bitte den Eintrag kontrollieren!", "Kontrolle Merkmal-Text", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    txbLabelText.Focus()
                    fctValidierung = True
                    GoTo Validierung
                End If

                ' A SelectedValue of 0 counts as no box type chosen.
                If cbBoxTyp.SelectedValue = 0 Then
                    MessageBox.Show("Der Box-Typ darf nicht leer sein!" & vbNewLine & vbNewLine & _
                     "Bitte den Eintrag kontrollieren!", "Kontrolle Box-Typ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    cbBoxTyp.Focus()
                    fctValidierung = True
                    GoTo Validierung
                End If

                ' Box types 5, 7 and 9 need no alignment. Every other type requires a non-zero
                ' alignment.
                If Not (cbBoxTyp.SelectedValue = 5 Or cbBoxTyp.SelectedValue = 7 Or cbBoxTyp.SelectedValue = 9) AndAlso cbWertAusrichtung.SelectedValue = 0 Then
                    MessageBox.Show("Der Wert für die Ausrichtung darf nicht leer sein!" & vbNewLine & vbNewLine & _
                     "Bitte den Eintrag kontrollieren!", "Kontrolle Ausrichtung", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    cbWertAusrichtung.Focus()
                    fctValidierung = True
                    GoTo Validierung
                End If
            End If
Validierung:
        Catch ex As Exception
            ' After an exception the result stays False, so callers treat the input as valid.
            fctShowMessageError( _
                       New String() {Name, "subValidierung", Err.Number, Err.Description, _
                                    "Fehler bei der Validierung"}, "Validierung", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try
    End Function

    ' Mono validates every child when the form closes (.NET the active control only), which refuses
    ' the close for an empty number box (SRF); the form checks its data itself.
    Public Overrides Function ValidateChildren() As Boolean
        Return True
    End Function

    Private Sub frmFENBETOEinstellungenDetailsSng_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Wenn keine Records vorhanden, direkt Schließen und paar Aktivitäten, falls keine records vorhanden sind
        If intAnzahlFENBETOEinstellungenDetailsSng < 0 And Not strAktion = "NEW" Then Exit Sub
        If intAnzahlFENBETOEinstellungenDetailsSng = 0 And Not strAktion = "NEW" Then
            fctNoRecordMonitoring(0)
            subUpdateMulti("DEL")
            Exit Sub
        Else

            ' Wenn Änderungen gemacht wurden und auf OK gegangen wird
            Select Case strAktion
                Case "EDIT", "DEL"
                    If strClose = "CANCEL" Then
                        ' Commits pending bound edits into the DataSet first, so fctHatGeaendert
                        ' can see them.
                        bsFENBETOEinstellungenDetailsSng.EndEdit()
                        If fctHatGeaendert(dsFENBETOEinstellungenDetailsSng, "FENBETODetails", strAktion, "") Then
                            ' On Cancel, Yes means discard. Any other answer validates and saves.
                            If fctCancelMonitoring(strAktion, False, False) = DialogResult.Yes Then
                                bsFENBETOEinstellungenDetailsSng.CancelEdit()
                            Else
                                If fctValidierung("Schaltfläche") Then
                                    e.Cancel = True
                                    Exit Sub
                                Else
                                    If fctDatenaktualisierung() Then
                                        e.Cancel = True
                                        Exit Sub
                                    End If
                                End If
                            End If
                        End If
                    ElseIf strClose = "OK" Then
                        bsFENBETOEinstellungenDetailsSng.EndEdit()
                        ' Wenn Daten im Formular geändert wurden, wird nach Bestätigung gespeichert, sonst werden die Änderungen verworfen
                        If fctHatGeaendert(dsFENBETOEinstellungenDetailsSng, "FENBETODetails", strAktion, "") Then
                            ' On OK, Yes means validate and save. Any other answer discards the
                            ' edits.
                            If fctOKMonitoring(strAktion, False, False) = DialogResult.Yes Then
                                If fctValidierung("Schaltfläche") Then
                                    e.Cancel = True
                                    Exit Sub
                                Else
                                    If fctDatenaktualisierung() Then
                                        e.Cancel = True
                                        Exit Sub
                                    End If
                                End If
                            Else
                                bsFENBETOEinstellungenDetailsSng.CancelEdit()
                            End If
                        End If
                    End If
                Case "NEW", "COPY"
                    If strClose = "CANCEL" Then
                        ' Yes discards the new record, so nothing happens in this branch.
                        If fctCancelMonitoring(strAktion, False, False) = DialogResult.Yes Then
                        Else
                            If fctValidierung("Schaltfläche") Then
                                e.Cancel = True
                                Exit Sub
                            Else
                                ' New and copied records are saved through fctIncludeRecord, not
                                ' through fctDatenaktualisierung, and the dialog closes
                                ' afterwards unless the insert failed.
                                If Not fctIncludeRecord() Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            End If
                        End If
                    ElseIf strClose = "OK" Then
                        ' Wenn Daten im Formular geändert oder ein Record hinzugefügt, wird eine Speicherung erfolgen
                        If fctOKMonitoring(strAktion, False, False) = DialogResult.Yes Then
                            If fctValidierung("Schaltfläche") Then
                                e.Cancel = True
                                Exit Sub
                            Else
                                If Not fctIncludeRecord() Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If
            End Select
        End If
        ' Formular Settings schreiben
        subSchreibenSettings()
    End Sub

    Function fctDatenaktualisierung() As Boolean
        fctDatenaktualisierung = False
        Try
            ' Wenn geändert, dann speichern
            If fctHatGeaendert(dsFENBETOEinstellungenDetailsSng, "FENBETODetails", strAktion, "") Then

                ' Writes the inserts, updates and deletes of "FENBETODetails" to the database. If a
                ' row was changed or deleted in the database since it was loaded, a
                ' DBConcurrencyException is raised and handled below.
                daFENBETOEinstellungenDetailsSng.Update(dsFENBETOEinstellungenDetailsSng, "FENBETODetails")

                ' Abhängig von welcher Aktion die Daten aktualisieren, unterschiedliche Form refreshen
                Select Case strAktion
                    Case "EDIT", "NEW"
                        subUpdateMulti()
                    Case "COPY"
                        subUpdateMulti()
                    Case "DEL"
                        ' Every action refreshes the overview the same way, through strAktion.
                        subUpdateMulti()
                End Select
            End If

        Catch ex As System.Data.DBConcurrencyException
            Select Case strAktion
                Case "NEW"
                    fctNoIncludeMonitoring()
                Case "DEL"
                    ' es ginge hier auch kürzer, aber das Aktualisieren aller Tabellen kann weggelassen werden
                    ' nur, damit es im Systemverlauf nachvollzogen werden kann
                    If fctdsFENBETOEinstellungenDetailsSngFill() = 0 Then
                        fctDeleteNoRecordMonitoring()
                        subUpdateMulti()
                    Else
                        If fctDeleteChangeRecordMonitoring() = DialogResult.Yes Then
                            ' The delete conflicted with a changed row, so the overview is
                            ' refreshed as an edit instead of removing the row. Returning True
                            ' keeps the dialog open.
                            subUpdateMulti("EDIT")
                            fctDatenaktualisierung = True
                            Exit Function
                        Else
                            subUpdateMulti("EDIT")
                        End If
                    End If
                Case "EDIT"
                    If fctdsFENBETOEinstellungenDetailsSngFill() = 0 Then
                        fctEditNoRecordMonitoring()
                        subUpdateMulti()
                    Else
                        If fctEditChangeRecordMonitoring() = DialogResult.Yes Then
                            ' Returning True makes the closing handler set e.Cancel, so the user
                            ' stays in the dialog with the reloaded data.
                            fctDatenaktualisierung = True
                            Exit Function
                        Else
                            subUpdateMulti()
                        End If
                    End If
            End Select
        Catch ex As Exception
            ' Any other error returns True, so the dialog stays open after the message.
            fctShowMessageError( _
           New String() {Name, "fctDatenaktualisierung", Err.Number, Err.Description, _
                             "Probleme beim Aktualisieren der Daten"}, "Datenaktualisierung", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            fctDatenaktualisierung = True
        End Try
    End Function


    Function fctdsFENBETOEinstellungenDetailsSngFill() As Integer

        dsFENBETOEinstellungenDetailsSng.Clear()                    ' Dataset leeren und neu befüllen
        ' Constraints are off while filling into the cleared DataSet. Re-enabling them checks the
        ' loaded rows and throws if they violate a constraint.
        dsFENBETOEinstellungenDetailsSng.EnforceConstraints = False
        ' Wieder durch die Klammern (..) wird an Dataset ein table namens "FENBETODetails" angehenkt, 
        ' falls vorhanden wird quasi überschrieben
        intAnzahlFENBETOEinstellungenDetailsSng = daFENBETOEinstellungenDetailsSng.Fill(dsFENBETOEinstellungenDetailsSng, "FENBETODetails")
        dsFENBETOEinstellungenDetailsSng.EnforceConstraints = True
        Return intAnzahlFENBETOEinstellungenDetailsSng
    End Function

    ' Objekte / Proceduren
    Sub subUpdateMulti(Optional ByVal strWert As String = "")
        Try
            Dim strAktionTemp As String
            ' Wertübergabe, falls ein temporärer Wert vorhanden ist, wird mir dem weiter gearbeitet
            strAktionTemp = IIf(strWert.Length > 0, strWert, strAktion)

            Dim column As DataColumn
            ' Assigning to a ReadOnly column throws, so all overview columns are made writable
            ' before the row is filled.
            For Each column In dtFENBETODetails.Columns
                column.ReadOnly = False
            Next column

            Select Case strAktionTemp
                Case "NEW", "COPY"
                    ' Variable für den neuen Row
                    Dim objDTNewRow As DataTable
                    objDTNewRow = Nothing
                    'Variable für den neuen Satz
                    Dim newRow As DataRow
                    objDTNewRow = dtFENBETODetails
                    newRow = objDTNewRow.NewRow()

                    With newRow
                        ' Neuen Datensatz mit dem in CollectionForm erfassten Einträgen belegen 
                        .Item("FENBETOMerkmalIdent") = intFENBETOMerkmalIdent
                        ' Values come from the current row of the dialog's own binding source,
                        ' which holds the committed edits.
                        .Item("FENBETOIdent") = bsFENBETOEinstellungenDetailsSng.Current("FENBETOIdent")
                        .Item("FENBETOMerkmalNummer") = bsFENBETOEinstellungenDetailsSng.Current("FENBETOMerkmalNummer")

                        .Item("LabelText") = bsFENBETOEinstellungenDetailsSng.Current("LabelText")
                        ' BoxTyp stores the combo box's display text, not its SelectedValue.
                        .Item("BoxTyp") = cbBoxTyp.Text
                        .Item("AnzeigeDC") = chbAnzeigeDC.Checked
                        .Item("Sperre") = bsFENBETOEinstellungenDetailsSng.Current("Sperre")

                        ' An SRF that is null or 0 is stored as 255. With the sort "SRF ASC", such
                        ' a row sorts after every row whose SRF is below 255.
                        .Item("SRF") = IIf(IsDBNull(bsFENBETOEinstellungenDetailsSng.Current("SRF")) OrElse bsFENBETOEinstellungenDetailsSng.Current("SRF") = 0, 255, bsFENBETOEinstellungenDetailsSng.Current("SRF"))


                        ' add new row to your DataTable
                        objDTNewRow.Rows.Add(newRow)
                        .EndEdit()
                    End With
                Case "EDIT"
                    ' Variable für den neuen Row
                    Dim objDRVCurrent As DataRowView
                    objDRVCurrent = Nothing
                    ' EDIT writes into the row currently selected in the overview, so that
                    ' selection must still be on the edited record.
                    objDRVCurrent = CType(bsFENBETODetails.Current, DataRowView)


                    With objDRVCurrent
                        ' Neuen Datensatz mit dem in CollectionForm erfassten Einträgen belegen 
                        .Item("FENBETOIdent") = bsFENBETOEinstellungenDetailsSng.Current("FENBETOIdent")
                        .Item("FENBETOMerkmalNummer") = bsFENBETOEinstellungenDetailsSng.Current("FENBETOMerkmalNummer")

                        .Item("LabelText") = bsFENBETOEinstellungenDetailsSng.Current("LabelText")
                        .Item("BoxTyp") = cbBoxTyp.Text
                        .Item("AnzeigeDC") = chbAnzeigeDC.Checked
                        .Item("Sperre") = bsFENBETOEinstellungenDetailsSng.Current("Sperre")

                        .Item("SRF") = IIf(IsDBNull(bsFENBETOEinstellungenDetailsSng.Current("SRF")) OrElse bsFENBETOEinstellungenDetailsSng.Current("SRF") = 0, 255, bsFENBETOEinstellungenDetailsSng.Current("SRF"))


                        .EndEdit()
                    End With

                Case "DEL"
                    ' Removes the selected overview row. The DataRow is marked Deleted, or
                    ' detached if it was only added.
                    bsFENBETODetails.RemoveCurrent()
                    bsFENBETODetails.EndEdit()
            End Select


            If strAktion <> "DEL" Then
                ' Suchen und Position des aktuellen Datensatzes im Formular bestimmen
                Dim naechstePos As Double
                ' Danach noch sortieren
                ' Sorted by SRF, then by FENBETOMerkmalNummer.
                bsFENBETODetails.Sort = "SRF ASC, FENBETOMerkmalNummer ASC"

                naechstePos = bsFENBETODetails.Find("FENBETOMerkmalIdent", intFENBETOMerkmalIdent)

                ' Suchen des nächstest Datensatzes und setzen der aktuellen Position im Formular
                bsFENBETODetails.Position = CInt(naechstePos)
            End If


        Catch ex As Exception
            fctShowMessageError( _
                      New String() {Name, "subUpdateMulti", Err.Number, Err.Description, _
                                   "Fehler beim Update der Records in Datenübersicht"}, "Update Übersicht", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

End Class
