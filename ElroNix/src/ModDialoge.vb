' Shows the program's message boxes: a formatted error report, a plain text box, Yes/No prompts
' before deleting, inserting, changing, cancelling, closing or confirming, and notices about
' records changed or deleted by another user, a failed insert and an empty overview. Most prompts
' first call subReadBoolean with a fixed key string. They show their box only when it returns
' True; otherwise they return vbYes at once, so a switched-off prompt acts like a confirmed one.
' Every function except the two plain wrappers catches its own exceptions, reports them through
' fctShowMessageError with a five-part array, and then returns DialogResult.None. Text comparison,
' set here, makes the Select Case on action codes ignore case.
Option Compare Text

''' <summary>
''' A module's members are shared and need no qualifier, so forms anywhere in the project call these
''' functions directly.
''' </summary>
Module modDialoge

 'Fehlerdialoge
    Public Function fctShowMessageError(Err() As String, Optional ByVal Caption As String = "", Optional ByVal Buttons As MessageBoxButtons = Windows.Forms.MessageBoxButtons.OK, Optional ByVal Icon As MessageBoxIcon = Windows.Forms.MessageBoxIcon.None, Optional ByVal DefaultButton As MessageBoxDefaultButton = Windows.Forms.MessageBoxDefaultButton.Button1) As DialogResult
        ' Inside this function the parameter Err hides the VB Err object, so Err means the string
        ' array here. The array must hold at least five entries in this order: module, procedure,
        ' error number, error text, extra text. Indexes 0 to 4 are read without a check, so a
        ' shorter array throws IndexOutOfRangeException outside any Try. Further entries are
        ' ignored.
        Dim strMeldung As String

        ' A tab follows each label so the five values line up in a column. vbNewLine separates the
        ' rows, with none after the last row.
        strMeldung = "Form/Modul:" & vbTab & Err(0) & vbNewLine &
                     "Procedur:  " & vbTab & Err(1) & vbNewLine &
                     "Fehler-Nr: " & vbTab & Err(2) & vbNewLine &
                     "Fehlertext:" & vbTab & Err(3) & vbNewLine &
                     "Zusatztext:" & vbTab & Err(4)

        ' Every caller in this module discards this result, since the report is shown with the
        ' single OK button.
        Return MessageBox.Show(strMeldung, Caption, Buttons, Icon, DefaultButton)
        
    End Function

'Text-Dialoge
    Function fctShowMessageBox(Text As String, Optional ByVal Caption As String = "", Optional ByVal Buttons As MessageBoxButtons = Windows.Forms.MessageBoxButtons.OK, Optional ByVal Icon As MessageBoxIcon = Windows.Forms.MessageBoxIcon.None, Optional ByVal DefaultButton As MessageBoxDefaultButton = Windows.Forms.MessageBoxDefaultButton.Button1) As DialogResult

        ' A thin pass-through to MessageBox.Show with the same defaults as the error report: empty
        ' title, OK button, no icon, first button preselected.
        Return MessageBox.Show(Text, Caption, Buttons, Icon, DefaultButton)

    End Function

'Crossmonitoring
    Function fctCrossDeleteMonitoring() As DialogResult

        Try
            ' Only a True result shows the warning. Any other result skips it and reports a
            ' confirmed deletion.
            If subReadBoolean("SysCrossDeleteMonitoring", "A"c, Nothing) = True Then

                ' Button2 is the default here, so No is preselected and pressing Enter keeps the
                ' record. All other Yes/No prompts in this module preselect Yes.
                Return MessageBox.Show("Löschung führt zu Funktionsreduzierung!" & vbNewLine &
                                       "Alternative: Setzen Sie eine Sperre" & vbNewLine & vbNewLine &
                                       "Löschung bestätigen?", "LöschDialog",
                                       MessageBoxButtons.YesNo,
                                       MessageBoxIcon.Exclamation,
                                       MessageBoxDefaultButton.Button2)
            Else
                ' vbYes has the same value as DialogResult.Yes (6). A caller that tests for
                ' DialogResult.Yes therefore goes ahead with the deletion when the warning is
                ' switched off.
                Return vbYes
            End If


        Catch ex As Exception
            ' Inside Catch the VB Err object is filled from ex, so Err.Number and Err.Description
            ' describe this exception. After the report the function reaches End Function without
            ' a Return and yields DialogResult.None, which is neither Yes nor No.
            fctShowMessageError(New String() {"modDialoge", "fctCrossDeleteMonitoring", CStr(Err.Number), Err.Description, "Fehler im Löschdialog"},
                                "LöschDialog", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try

    End Function

    ''' <summary>
    ''' strCaption is not the window title, which stays fixed. It becomes the last line of the
    ''' message, after a blank line. For example, fctCrossIncludeMonitoring("Kunde anlegen?") shows
    ''' the insert notice, an empty line, then that question.
    ''' </summary>
    Function fctCrossIncludeMonitoring(Optional strCaption As String = "Einfügen fortsetzen?") As DialogResult

        Try
            If subReadBoolean("SysCrossIncludeMonitoring", "A"c, Nothing) = True Then
                Return MessageBox.Show("Einfügen eines neuen Datensatzes!" & vbNewLine & vbNewLine &
                                       strCaption, "EinfügenDialog",
                                       MessageBoxButtons.YesNo,
                                       MessageBoxIcon.Information,
                                       MessageBoxDefaultButton.Button1)
            Else
                ' Uses the same shortcut as the delete prompt: when the key is off, the insert
                ' counts as confirmed.
                Return vbYes
            End If


        Catch ex As Exception
            fctShowMessageError(New String() {"modDialoge", "fctCrossIncludeMonitoring", CStr(Err.Number), Err.Description, "Fehler im EinfügenDialog"},
                                "EinfügenDialog", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try

    End Function

    Function fctCrossChangeMonitoring() As DialogResult

        Try

            ' The question text is fixed here; unlike the insert prompt, the caller cannot replace
            ' it.
            If subReadBoolean("SysCrossChangeMonitoring", "A"c, Nothing) = True Then

                Return MessageBox.Show("Die Daten wurden geändert!" & vbNewLine & vbNewLine &
                                       "Änderungen übernehmen?", "ÄndernDialog",
                                       MessageBoxButtons.YesNo,
                                       MessageBoxIcon.Exclamation,
                                       MessageBoxDefaultButton.Button1)
            Else
                ' Returning vbYes means the caller takes over the changes without asking.
                Return vbYes
            End If

        Catch ex As Exception
            ' After the report the result is DialogResult.None, so a caller that checks only for
            ' Yes does not take over the changes.
            fctShowMessageError(New String() {"modDialoge", "fctCrossChangeMonitoring", CStr(Err.Number), Err.Description, "Fehler im ÄndernDialog"},
                                "ÄndernDialog", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try

    End Function

    Function fctCrossUpdateMonitoring() As DialogResult

        Try

            ' No key is read here, so the reload question after a concurrent change or deletion is
            ' always shown, with Yes preselected.
            Return MessageBox.Show("Die Daten wurden zwischenzeitlich von einem" & vbNewLine &
                                   "anderen Anwender verändert oder gelöscht!" & vbNewLine & vbNewLine &
                                   "Die Daten für erneute Aktion neu laden?", "Parallelitätsverletzung",
                                   MessageBoxButtons.YesNo,
                                   MessageBoxIcon.Information,
                                   MessageBoxDefaultButton.Button1)
        Catch ex As Exception
            ' The result is DialogResult.None here, so a caller that tests only for Yes does not
            ' reload.
            fctShowMessageError(New String() {"modDialoge", "fctCrossUpdateMonitoring", CStr(Err.Number), Err.Description, "Fehler im UpdateDialog"},
                                "UpdateDialog", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try

    End Function


'Cancel Button Dialoge
    Function fctCrossCancelMonitoring() As DialogResult

        Try
            ' Yes means the changes are discarded and the form then closes. The close prompt below
            ' uses the same Yes/No layout but asks to keep the changes, so callers must read Yes
            ' per function.
            If subReadBoolean("SysCrossCancelMonitoring", "A"c, Nothing) = True Then

                Return MessageBox.Show("Es liegen Datenänderungen vor!" & vbNewLine & vbNewLine &
                                       "Änderungen zurücksetzen?" & vbNewLine &
                                       "(Anschließend beenden)", "AbbrechenDialog",
                                       MessageBoxButtons.YesNo,
                                       MessageBoxIcon.Information,
                                       MessageBoxDefaultButton.Button1)

            Else
                ' When the key is off, the caller receives Yes and resets the changes without
                ' asking.
                Return vbYes
            End If

        Catch ex As Exception
            fctShowMessageError(New String() {"modDialoge", "fctCrossCancelMonitoring", CStr(Err.Number), Err.Description, "Fehler im CancelDialog"},
                                "CancelDialog", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try

    End Function

'Close Button Dialoge
    Function fctCrossCloseMonitoring() As DialogResult

        Try
            ' This prompt has its own key, so it can be switched off separately from the cancel
            ' prompt.
            If subReadBoolean("SysCrossCloseMonitoring", "A"c, Nothing) = True Then

                ' Here Yes means the changes are saved before the form closes.
                Return MessageBox.Show("Es liegen Datenänderungen vor!" & vbNewLine & vbNewLine &
                                         "Änderungen übernehmen?" & vbNewLine &
                                       "(Anschließend beenden)", "SchließenDialog",
                                         MessageBoxButtons.YesNo,
                                         MessageBoxIcon.Information,
                                         MessageBoxDefaultButton.Button1)
            Else
                ' When the key is off, Yes is returned, so the changes are saved without a
                ' question.
                Return vbYes
            End If

        Catch ex As Exception
            fctShowMessageError(New String() {"modDialoge", "fctCrossCloseMonitoring", CStr(Err.Number), Err.Description, "Fehler im SchließenDialog"},
                                "SchließenDialog", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try

    End Function

    ''' <summary>
    ''' With Ctrl = 0, the default, the text adds a line saying the overview will be refreshed. Any
    ''' other value, positive or negative, shows only the deletion notice. Both variants have just
    ''' an OK button and read no key.
    ''' </summary>
    Function fctNoRecordMonitoring(Optional Ctrl As Integer = 0) As DialogResult

        Try
            If Ctrl = 0 Then

                Return MessageBox.Show("Die Informationen wurden bereits von" & vbNewLine &
                                       "einem anderen Anwender gelöscht!" & vbNewLine & vbNewLine &
                                       "Übersicht wird aktualisiert!", "Parallelitätsverletzung",
                                       MessageBoxButtons.OK,
                                       MessageBoxIcon.Information,
                                       MessageBoxDefaultButton.Button1)
            Else
                Return MessageBox.Show("Die Informationen wurden bereits von" & vbNewLine &
                                       "einem anderen Anwender gelöscht!", "Parallelitätsverletzung",
                                       MessageBoxButtons.OK,
                                       MessageBoxIcon.Information,
                                       MessageBoxDefaultButton.Button1)
            End If
        Catch ex As Exception
            fctShowMessageError(New String() {"modDialoge", "fctNoRecordMonitoring", CStr(Err.Number), Err.Description, "Fehler beim Datenaufruf"},
                                  "Daten-Aufruf", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try

    End Function

    ''' <summary>
    ''' strAktion picks one of four codes: EDIT, DEL, COPY or NEW. Under Option Compare Text the
    ''' match ignores case, so "del" works too. Any other value, including Nothing, matches no Case;
    ''' nothing is shown and the function returns DialogResult.None.
    ''' </summary>
    Function fctCancelMonitoring(ByVal strAktion As String, Optional ByVal Erweitert As Boolean = False, Optional ByVal BeendenOhneMessage As Boolean = False) As DialogResult

        Try

            ' strAction is used only in the window title, after "AbbrechenDialog ". For example,
            ' DEL gives the title "AbbrechenDialog beim Löschen".
            Dim strMessage As String = Nothing
            Dim strAction As String = Nothing

            Select Case strAktion

                Case "EDIT"
                    strAction = "beim Bearbeiten"
                    strMessage = "Es liegen Datenänderungen vor!" & vbNewLine & vbNewLine &
                                 "Änderungen zurücksetzen?"

                    ' And, not AndAlso, is used, so subReadBoolean runs even when
                    ' BeendenOhneMessage is True. The box appears only when the key is True and
                    ' the caller did not ask to finish silently. In every other case vbYes is
                    ' returned, which means the changes are reset.
                    If subReadBoolean("SysCancelEditMonitoring", "A"c, Nothing) = True And BeendenOhneMessage = False Then
                        Return MessageBox.Show(strMessage, "AbbrechenDialog " & strAction,
                                               MessageBoxButtons.YesNo,
                                               MessageBoxIcon.Information,
                                               MessageBoxDefaultButton.Button1)
                    Else
                        Return vbYes
                    End If

                Case "DEL"
                    strAction = "beim Löschen"
                    ' Erweitert changes only the DEL text, adding the note that dependent data is
                    ' deleted as well. For EDIT, COPY and NEW it has no effect.
                    If Erweitert = True Then
                        strMessage = "Es liegt eine Löschung vor!" & vbNewLine &
                             "Hinweis: Es werden auch alle abhängigen Daten gelöscht!" & vbNewLine & vbNewLine &
                             "Löschung abbrechen?"
                    Else

                        strMessage = "Es liegt eine Löschung vor!" & vbNewLine & vbNewLine &
                               "Löschung abbrechen?"
                    End If

                    ' Each action reads its own key (edit, delete, copy, new), so the four prompts
                    ' can be switched independently.
                    If subReadBoolean("SysCancelDeleteMonitoring", "A"c, Nothing) = True And BeendenOhneMessage = False Then
                        Return MessageBox.Show(strMessage, "AbbrechenDialog " & strAction,
                                               MessageBoxButtons.YesNo,
                                               MessageBoxIcon.Information,
                                               MessageBoxDefaultButton.Button1)
                    Else
                        Return vbYes
                    End If

                Case "COPY"
                    strAction = "beim Kopieren"
                    strMessage = "Es liegt ein Kopiervorgang vor!" & vbNewLine & vbNewLine &
                               "Kopieren abbrechen?"

                    ' The same rule applies: a silent finish or a switched-off key returns Yes,
                    ' which aborts the copy without a question.
                    If subReadBoolean("SysCancelCopyMonitoring", "A"c, Nothing) = True And BeendenOhneMessage = False Then
                        Return MessageBox.Show(strMessage, "AbbrechenDialog " & strAction,
                                               MessageBoxButtons.YesNo,
                                               MessageBoxIcon.Information,
                                               MessageBoxDefaultButton.Button1)
                    Else
                        Return vbYes
                    End If

                Case "NEW"
                    strAction = "bei der Neuanlage"
                    strMessage = "Es liegt ein neuer Datensatz vor!" & vbNewLine & vbNewLine &
                               "Neuanlage abbrechen?"

                    ' Yes aborts the new record. With BeendenOhneMessage = True the new record is
                    ' given up without a question.
                    If subReadBoolean("SysCancelNewMonitoring", "A"c, Nothing) = True And BeendenOhneMessage = False Then
                        Return MessageBox.Show(strMessage, "AbbrechenDialog " & strAction,
                                               MessageBoxButtons.YesNo,
                                               MessageBoxIcon.Information,
                                               MessageBoxDefaultButton.Button1)
                    Else
                        Return vbYes
                    End If

            End Select

        Catch ex As Exception
            ' An exception or an unknown code both end in DialogResult.None, so the caller cannot
            ' tell them apart by the result.
            fctShowMessageError(New String() {"modDialoge", "fctCancelMonitoring", CStr(Err.Number), Err.Description, "Fehler im CancelDialog"},
                                "CancelDialog",
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try

    End Function

    ''' <summary>
    ''' Mirrors fctCancelMonitoring for the confirming button. It accepts the same four codes and
    ''' the same Erweitert and BeendenOhneMessage rules. It differs in its own key strings, in the
    ''' title prefix "OK Dialog ", and in questions that ask to save or confirm rather than to
    ''' abort.
    ''' </summary>
    Function fctOKMonitoring(ByVal strAktion As String, Optional ByVal Erweitert As Boolean = False, Optional ByVal BeendenOhneMessage As Boolean = False) As DialogResult

        Try

            Dim strMessage As String = Nothing
            Dim strAction As String = Nothing

            Select Case strAktion
                Case "EDIT"
                    strAction = "beim Bearbeiten"
                    strMessage = "Es liegen Datenänderungen vor!" & vbNewLine & vbNewLine &
                               "Änderungen speichern?"

                    ' When the prompt is skipped, Yes means the edit is saved. For example,
                    ' BeendenOhneMessage = True saves at once, whatever the key says.
                    If subReadBoolean("SysOKEditMonitoring", "A"c, Nothing) = True And BeendenOhneMessage = False Then
                        Return MessageBox.Show(strMessage, "OK Dialog " & strAction,
                                       MessageBoxButtons.YesNo,
                                       MessageBoxIcon.Information,
                                       MessageBoxDefaultButton.Button1)
                    Else
                        Return vbYes
                    End If

                Case "DEL"
                    strAction = "beim Löschen"
                    ' Erweitert = True adds the warning that dependent data is deleted too; the
                    ' question stays "Löschung bestätigen?".
                    If Erweitert = True Then
                        strMessage = "Es liegt eine Löschung vor!" & vbNewLine &
                                  "Hinweis: Es werden auch alle abhängigen Daten gelöscht!" & vbNewLine & vbNewLine &
                                  "Löschung bestätigen?"

                    Else
                        strMessage = "Es liegt eine Löschung vor!" & vbNewLine & vbNewLine &
                                   "Löschung bestätigen?"
                    End If

                    ' Unlike fctCrossDeleteMonitoring, this delete prompt preselects Yes
                    ' (Button1).
                    If subReadBoolean("SysOKDeleteMonitoring", "A"c, Nothing) = True And BeendenOhneMessage = False Then
                        Return MessageBox.Show(strMessage, "OK Dialog " & strAction,
                                               MessageBoxButtons.YesNo,
                                               MessageBoxIcon.Information,
                                               MessageBoxDefaultButton.Button1)
                    Else
                        Return vbYes
                    End If

                Case "COPY"
                    strAction = "beim Kopieren"
                    strMessage = "Es liegt ein Kopiervorgang vor!" & vbNewLine & vbNewLine &
                               "Kopieren bestätigen?"

                    If subReadBoolean("SysOKCopyMonitoring", "A"c, Nothing) = True And BeendenOhneMessage = False Then
                        Return MessageBox.Show(strMessage, "OK Dialog " & strAction,
                                               MessageBoxButtons.YesNo,
                                               MessageBoxIcon.Information,
                                               MessageBoxDefaultButton.Button1)
                    Else
                        Return vbYes
                    End If

                Case "NEW"
                    strAction = "bei der Neuanlage"
                    strMessage = "Es liegt ein neuer Datensatz vor!" & vbNewLine & vbNewLine &
                               "Neuen Datensatz speichern?"

                    ' A skipped prompt returns Yes, so the new record is stored without a
                    ' question.
                    If subReadBoolean("SysOKNewMonitoring", "A"c, Nothing) = True And BeendenOhneMessage = False Then
                        Return MessageBox.Show(strMessage, "OK Dialog " & strAction,
                                               MessageBoxButtons.YesNo,
                                               MessageBoxIcon.Information,
                                               MessageBoxDefaultButton.Button1)
                    Else
                        Return vbYes
                    End If

            End Select

        Catch ex As Exception
            ' A caller that tests only for Yes treats the DialogResult.None returned after an
            ' error as not confirmed.
            fctShowMessageError(New String() {"modDialoge", "fctOKMonitoring", CStr(Err.Number), Err.Description, "Fehler im OK Dialog"},
                                "OK Dialog",
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try

    End Function

'Parallelitätsverletzungen
    Function fctDeleteNoRecordMonitoring() As DialogResult

        Try


            ' This box is a notice only. OK is its single button, so the returned value carries no
            ' decision.
            Return MessageBox.Show("Der zu löschende Datensatz wurde von einem" & vbNewLine &
                                   "anderen Anwender bereits gelöscht!" & vbNewLine & vbNewLine &
                                   "Übersicht wird aktualisiert!", "Parallelitätsverletzung",
                                   MessageBoxButtons.OK,
                                   MessageBoxIcon.Information,
                                   MessageBoxDefaultButton.Button1)
        Catch ex As Exception
            fctShowMessageError(New String() {"modDialoge", "fctDeleteNoRecordMonitoring", CStr(Err.Number), Err.Description, "Fehler beim Lösch-Dialog"},
                    "Löschen Dialog", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)


        End Try

    End Function

    Function fctDeleteChangeRecordMonitoring() As DialogResult

        Try

            ' Yes asks the caller to show the updated record first. The text tells the user to
            ' repeat the deletion with OK afterwards, so this function itself only asks and never
            ' deletes.
            Return MessageBox.Show("Der zu löschende Datensatz wurde von einem" & vbNewLine &
                                   "anderen Anwender verändert!" & vbNewLine & vbNewLine &
                        "Möchten Sie den aktualisierten Datensatz kontrollieren?" & vbNewLine &
                        "Danach evtl. Löschvorgang mit OK fortsetzen", "Parallelitätsverletzung",
                        MessageBoxButtons.YesNo,
                        MessageBoxIcon.Information,
                        MessageBoxDefaultButton.Button1)
        Catch ex As Exception
            fctShowMessageError(New String() {"modDialoge", "fctDeleteChangeRecordMonitoring", CStr(Err.Number), Err.Description, "Fehler beim Lösch-Dialog"},
                    "Löschen Dialog", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)


        End Try

    End Function


    Function fctEditNoRecordMonitoring() As DialogResult

        Try
            ' The wording matches fctDeleteNoRecordMonitoring apart from the first line. It is
            ' used for the edit path and also has only an OK button.
            Return MessageBox.Show("Der Datensatz wurde von einem" & vbNewLine &
                                   "anderen Anwender bereits gelöscht!" & vbNewLine & vbNewLine &
                                   "Übersicht wird aktualisiert!", "Parallelitätsverletzung",
                                   MessageBoxButtons.OK,
                                   MessageBoxIcon.Information,
                                    MessageBoxDefaultButton.Button1)
        Catch ex As Exception
            fctShowMessageError(New String() {"modDialoge", "fctEditNoRecordMonitoring", CStr(Err.Number), Err.Description, "Fehler beim Ändern-Dialog"},
                    "Ändern Dialog", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)


        End Try

    End Function

    Function fctEditChangeRecordMonitoring() As DialogResult

        Try

            ' Yes means the user wants to adapt the updated record. No leaves the choice to the
            ' caller.
            Return MessageBox.Show("Der Datensatz wurde von einem" & vbNewLine &
                                   "anderen Anwender verändert!" & vbNewLine & vbNewLine &
                        "Möchten Sie den aktualisierten Datensatz anpassen?", "Parallelitätsverletzung",
                        MessageBoxButtons.YesNo,
                        MessageBoxIcon.Information,
                        MessageBoxDefaultButton.Button1)
        Catch ex As Exception
            fctShowMessageError(New String() {"modDialoge", "fctEditChangeRecordMonitoring", CStr(Err.Number), Err.Description, "Fehler beim Ändern-Dialog"},
                    "Ändern Dialog", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)


        End Try

    End Function


'Datenbank-Problem
    Function fctNoIncludeMonitoring() As DialogResult

        Try


            ' This is a notice without a choice; the text says the insert action ends, so callers
            ' should stop the insert whatever the result.
            Return MessageBox.Show("Es kann kein Datensatz in die DB eingefügt werden!" & vbNewLine &
                                       "Bitte wenden Sie sich an den Systemadministrator!" & vbNewLine & vbNewLine &
                                       "Einfüge-Aktion wird beendet", "Datenbank-Problem",
                                       MessageBoxButtons.OK,
                                       MessageBoxIcon.Information,
                                       MessageBoxDefaultButton.Button1)
        Catch ex As Exception
            fctShowMessageError(New String() {"modDialoge", "fctNoIncludeMonitoring", CStr(Err.Number), Err.Description, "Datenbankproblem beim Include"},
                    "Include Dialog", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)


        End Try

    End Function


'Leeres DGV
    Function fctLeeresDGV(ByVal strGruppe As String) As DialogResult

        Try


            ' strGruppe is inserted after "Übersicht über ". A Nothing value concatenates as an
            ' empty string, so the sentence is still built. The text points to the New entry of
            ' the context menu.
            Return MessageBox.Show("Die Übersicht über " & strGruppe & " ist leer!" & vbNewLine & vbNewLine &
                                       "Anlegen eines neuen Datensatzes über das " & vbNewLine &
                                       "Context-Menüs (Rechte Maustaste) unter Neu",
                                       "Leere Übersicht",
                                       MessageBoxButtons.OK,
                                       MessageBoxIcon.Information,
                                       MessageBoxDefaultButton.Button1)
        Catch ex As Exception
            ' An error while building or showing this notice returns DialogResult.None after the
            ' report.
            fctShowMessageError(New String() {"modDialoge", "fctLeeresDGV", CStr(Err.Number), Err.Description, "Fehler beim Aufruf in einem leeren DGV"},
                    "Leeres DGV", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)


        End Try

    End Function

End Module
