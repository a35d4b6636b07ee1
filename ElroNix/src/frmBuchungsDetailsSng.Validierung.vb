' Checks the entries of a booking-detail line and decides, when the form closes, whether its
' changes are discarded, saved or added as a new line. fctValidierung returns True when a check
' failed and has moved focus to the offending control. The closing handler then sets e.Cancel so
' the form stays open. The path on closing depends on the shared fields strAktion, which selects
' the mode, and strClose, which selects the CANCEL or OK handling. Option Compare Text makes every
' string comparison here case-insensitive, including the Select Case on these fields.
Option Compare Text

Partial Public Class frmBuchungsDetailsSng
    Inherits System.Windows.Forms.Form

#Region "Klassenvariable"

#End Region 'Klassenvariable

    ''' <summary>
    ''' Returns True to signal a failed check and False when everything passes; checking stops at
    ''' the first failure. For DEL no check runs and the result is False. If an exception is caught,
    ''' the error dialog is shown and the function reaches its end without a Return, so VB yields
    ''' False.
    ''' </summary>
    Public Function fctValidierung(Optional ByVal VonWem As Object = Nothing) As Boolean
        Try
            If Not strAktion = "DEL" Then
                Select Case strAktion
                    Case "NEW"
                        ' Only a new line must pick an article; a SelectedValue of 0 counts as
                        ' nothing chosen.
                        If cbArtikelIdent.SelectedValue = 0 Then
                            MessageBox.Show("Die Artikelnummer darf nicht leer sein!" & vbCrLf & vbCrLf &
                                            "Bitte den Eintrag kontrollieren!",
                                            "Kontrolle Artikelnummer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            cbArtikelIdent.Focus()
                            Return True
                        End If
                End Select
                ' Testing for empty text first keeps the CDec calls below from being given an
                ' empty string.
                If nbBuchMenge.Text.Trim.Length = 0 Then
                    MessageBox.Show("Die Buchungsmenge ist komplett leer!" & vbCrLf & vbCrLf &
                                    "Bitte den Eintrag kontrollieren!",
                                    "Kontrolle Buchungsmenge", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    nbBuchMenge.Focus()
                    Return True
                End If
                If CDec(nbBuchMenge.Text) = 0 Then
                    ' Button2 makes No the default, so pressing Enter returns to the field; only
                    ' an explicit Yes accepts a quantity of zero.
                    If MessageBox.Show("Die Buchungsmenge sollte ungleich 0,000 sein!" & vbCrLf & vbCrLf &
                                       "Möchten Sie trotzdem mit der Buchung fortfahren?",
                                       "Kontrolle Buchungsmenge", MessageBoxButtons.YesNo, MessageBoxIcon.Information,
                                       MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then
                        nbBuchMenge.Focus()
                        Return True
                    End If
                End If
                ' Trim makes a position that holds only spaces count as empty.
                If txbPosition.Text.Trim.Length = 0 Then
                    MessageBox.Show("Die Position muss gefüllt sein!" & vbCrLf & vbCrLf &
                                    "Bitte den Eintrag kontrollieren!",
                                    "Kontrolle Position", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    txbPosition.Focus()
                    Return True
                End If
                ' Example: -5 on a credit note (Gutschrift) passes silently, while -5 on any other
                ' booking type asks first. And evaluates both sides. Zero was already handled
                ' above, so only strictly negative amounts reach this prompt.
                If CDec(nbBuchMenge.Text) < 0 And byteBuchungsArtIdent <> eSysBuchart.Gutschrift Then
                    If MessageBox.Show("Die Buchungsmenge sollte nur bei einer" & vbCrLf &
                                       "Gutschrift negativ sein!" & vbCrLf & vbCrLf &
                                       "Möchten Sie mit der Buchung trotzdem fortfahren?",
                                       "Kontrolle Buchungsmenge", MessageBoxButtons.YesNo, MessageBoxIcon.Information,
                                       MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then
                        nbBuchMenge.Focus()
                        Return True
                    End If
                End If
            End If
            ' Reached when every check passed, or at once for DEL.
            Return False
        Catch ex As Exception
            ' - Prozedur-Name ------------------------------------------------------
            Dim strProzedur As String = "Validierung"

            ' - Zuweisung für die Fehlermeldung ------------------------------------
            Dim strmeldung() As String = {Me.Name, "subValidierung", Err.Number, Err.Description, "Fehler bei der Validierung"}

            ' - Individuelle Fehlerbehandlungsroutine------------------------------
            modDialoge.fctShowMessageError(strmeldung, strProzedur, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try
    End Function

    ''' <summary>
    ''' Every path that does not leave through Exit Sub ends by writing the program settings. This
    ''' includes a close whose strClose is neither CANCEL nor OK, which skips all prompts.
    ''' </summary>
    Private Sub frmBuchungsDetailsSng_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' No records are left on an existing booking. This path reports that, runs the
        ' multi-update with DEL and exits before the settings are written. After a failed read
        ' (-1) it only exits, and the line stays in the booking's list.
        If intAnzahlDetailsSng < 0 And Not strAktion = "NEW" Then Exit Sub
        If intAnzahlDetailsSng = 0 And Not strAktion = "NEW" Then
            ' - Funktionsaufruf -------------------------------------------------------------------
            modDialoge.fctNoRecordMonitoring(0)
            subUpdateMulti("DEL")
            Exit Sub
        Else
            Select Case strAktion
                Case "EDIT", "DEL", "NEW"
                    Select Case strClose
                        Case "CANCEL"
                            ' EndEdit pushes pending control edits into dsDetailsSng so that
                            ' fctHatGeaendert can see them. Without it, an edit still in the
                            ' current field would go undetected and no prompt would appear.
                            bsDetailsSng.EndEdit()

                            ' - Funktionsaufruf -------------------------------------------------------------------
                            If modFunktionen.fctHatGeaendert(dsDetailsSng, "Details", strAktion, "") Then
                                ' In the CANCEL branch, Yes confirms discarding. Any other answer
                                ' keeps the changes, so they are validated and then saved through
                                ' fctDatenaktualisierung.
                                If modDialoge.fctCancelMonitoring(strAktion, False, False) = DialogResult.Yes Then
                                    bsDetailsSng.CancelEdit()
                                Else
                                    ' - Funktionsaufruf -------------------------------------------------------------------
                                    If fctValidierung("Schaltfläche") Then
                                        ' Setting e.Cancel keeps the form open, with focus on the
                                        ' field that fctValidierung selected.
                                        e.Cancel = True
                                        Exit Sub
                                    Else
                                        ' - Funktionsaufruf -------------------------------------------------------------------
                                        If fctDatenaktualisierung() Then
                                            ' A True result from fctDatenaktualisierung also keeps
                                            ' the form open, so the user can correct the entry and
                                            ' close again.
                                            e.Cancel = True
                                            Exit Sub
                                        End If
                                    End If
                                End If
                            End If
                        Case "OK"
                            bsDetailsSng.EndEdit()

                            ' - Funktionsaufruf -------------------------------------------------------------------
                            If modFunktionen.fctHatGeaendert(dsDetailsSng, "Details", strAktion, "") Then
                                ' Here the meaning of the answer is reversed: Yes saves after
                                ' validation, and any other answer discards the edits.
                                If modDialoge.fctOKMonitoring(strAktion, False, False) = DialogResult.Yes Then
                                    ' - Funktionsaufruf -----------------------------------------------------------------------
                                    If fctValidierung("Schaltfläche") Then
                                        e.Cancel = True
                                        Exit Sub
                                    Else
                                        ' - Funktionsaufruf -------------------------------------------------------------------
                                        If fctDatenaktualisierung() Then
                                            e.Cancel = True
                                            Exit Sub
                                        End If
                                    End If
                                Else
                                    bsDetailsSng.CancelEdit()
                                End If
                            End If
                    End Select
                ' A branch runs only when strAktion matches none of the earlier cases. This branch
                ' prompts without checking whether anything changed.
                ' In effect COPY only: the copy is saved as a new line (fctIncludeRecord), the original stays.
                Case "NEW", "COPY"
                    Select Case strClose
                        ' As in the branch above, only Yes abandons the copy. Otherwise it is
                        ' validated and passed to fctIncludeRecord, whose False result keeps the
                        ' form open, unlike fctDatenaktualisierung, where True does.
                        Case "CANCEL"
                            ' - Funktionsaufruf -------------------------------------------------------------------
                            If Not modDialoge.fctCancelMonitoring(strAktion, False, False) = DialogResult.Yes Then
                                ' - Funktionsaufruf -------------------------------------------------------------------
                                If fctValidierung("Schaltfläche") Then
                                    e.Cancel = True
                                    Exit Sub
                                Else
                                    ' - Funktionsaufruf -------------------------------------------------------------------
                                    If Not fctIncludeRecord() Then e.Cancel = True : Exit Sub
                                End If
                            End If
                        ' Yes validates and adds the copy; declining lets the form close without
                        ' adding anything.
                        Case "OK"
                            ' - Funktionsaufruf -------------------------------------------------------------------
                            If modDialoge.fctOKMonitoring(strAktion, False, False) = DialogResult.Yes Then
                                ' - Funktionsaufruf -------------------------------------------------------------------
                                If fctValidierung("Schaltfläche") Then
                                    e.Cancel = True
                                    Exit Sub
                                Else
                                    ' - Funktionsaufruf -------------------------------------------------------------------
                                    If Not fctIncludeRecord() Then e.Cancel = True : Exit Sub
                                End If
                            End If
                    End Select
            End Select
        End If

        ' - Programm-Parameter ablegen ----------------------------------------
        subSchreibenSettings()
    End Sub

    Public Sub subBuchungFehlerUmrechnung(ByVal shortVon As Short, ByVal shortIn As Short)
        ' Builds the message from the display texts of both unit codes, the booking unit shortVon
        ' and the stock unit shortIn, then returns focus to the quantity for correction.
        MessageBox.Show("Die vorgegebene Buchungs-Menge in " & modFunktionen.fctMengeneinheitText(shortVon, True) _
                        & vbCrLf & "konnte nicht umgewandelt werden in die Lager-Mengeneinheit " _
                        & modFunktionen.fctMengeneinheitText(shortIn, True) _
                        & vbCrLf & vbCrLf & "Bitte zunächst die Umrechnungsvoraussetzung in den" _
                        & vbCrLf & "Standard- oder Staffel-Mengeneinheiten einstellen!",
                        "Fehler in der Umrechnung", MessageBoxButtons.OK, MessageBoxIcon.Information)
        nbBuchMenge.Focus()
    End Sub

    Public Sub subBuchungFehlerLagerMe()
        ' Reports that the unit of the selected stock record differs from the configured stock
        ' unit. It only informs the user and puts focus back on the quantity field.
        MessageBox.Show("Die Mengeneinheit des selektierten Lagersatzes" & vbCrLf &
                        "stimmt nicht überein mit der hinterlegter Lager-Mengeneinheit" & vbCrLf &
                        "aus den Staffel- bzw. aus den Standard-ME." & vbCrLf & vbCrLf &
                        "Bitte zunächst die Mengen-Einheiten im Lager anpassen!",
                        "Unterschiedliche ME", MessageBoxButtons.OK, MessageBoxIcon.Information)
        nbBuchMenge.Focus()
    End Sub

End Class
