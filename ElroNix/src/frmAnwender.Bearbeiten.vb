' Creates, deletes and saves user-detail rows on this form through the binding source bs over the
' dataset ds. Insert prepares a blank row with defaults and sets strAktion to NEW. Delete sets
' DelFlag on the current row and sets strAktion to DEL. Grid row changes and both buttons go
' through fctAktion, which commits the pending edit, validates it and, after a confirmation
' dialog, writes it through fctUpdate. subNewRecord writes a new row through a stored procedure
' instead of the data adapter, copies the returned key into the row and accepts the changes.
' strAktion, bolStart and Del_LogInName are shared state that these methods set and read in turn.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Windows.Forms

Partial Public Class frmAnwender
    Inherits System.Windows.Forms.Form

    Sub subNewRecord()
        Try
            ' The shared connection con gets its string on each call, is opened only if it is
            ' closed, and is closed in Finally whether the procedure succeeds or fails.
            con.ConnectionString = strConnectionString

            Dim cmd As SqlCommand
            cmd = New SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_IdentityNewAnwenderDetails"

            With cmd.Parameters
                ' Every input comes from the current row of bs. Only the login name is trimmed,
                ' and fctDB_AnwenderNew below receives the untrimmed value from the row.
                .Add("@LoginName", SqlDbType.VarChar, 20).Value = bs.Current("LoginName").trim
                .Add("@Passwort", SqlDbType.VarChar, 32).Value = bs.Current("Passwort")
                .Add("@NewPWAfterReset", SqlDbType.Bit).Value = bs.Current("NewPWAfterReset")
                .Add("@MultiLogIn", SqlDbType.Bit).Value = bs.Current("MultiLogIn")
                .Add("@LogInAktiv", SqlDbType.Bit).Value = bs.Current("LogInAktiv")
                .Add("@LogInSperre", SqlDbType.Bit).Value = bs.Current("LogInSperre")
                .Add("@ZugriffsrechteUmkehr", SqlDbType.Bit).Value = bs.Current("ZugriffsrechteUmkehr")
                .Add("@Sperre", SqlDbType.Bit).Value = bs.Current("Sperre")
                .Add("@ZRAnwenderVerweis", SqlDbType.SmallInt).Value = bs.Current("ZRAnwenderVerweis")
                .Add("@AnredeIdent", SqlDbType.TinyInt).Value = bs.Current("AnredeIdent")
                .Add("@BerufsbezeichnungsIdent", SqlDbType.SmallInt).Value = bs.Current("BerufsbezeichnungsIdent")
                .Add("@TitelIdent", SqlDbType.TinyInt).Value = bs.Current("TitelIdent")
                .Add("@Nachname", SqlDbType.VarChar, 50).Value = bs.Current("Nachname")
                .Add("@Vorname", SqlDbType.VarChar, 50).Value = bs.Current("Vorname")
                .Add("@Abteilung", SqlDbType.VarChar, 50).Value = bs.Current("Abteilung")
                .Add("@DruckenAbteilung", SqlDbType.Bit).Value = bs.Current("DruckenAbteilung")
                .Add("@Position", SqlDbType.VarChar, 50).Value = bs.Current("Position")
                .Add("@Funktion", SqlDbType.VarChar, 50).Value = bs.Current("Funktion")
                .Add("@Telefon", SqlDbType.VarChar, 30).Value = bs.Current("Telefon")
                .Add("@TelefonDW", SqlDbType.VarChar, 10).Value = bs.Current("TelefonDW")
                .Add("@Telefon2", SqlDbType.VarChar, 30).Value = bs.Current("Telefon2")
                .Add("@Telefon2DW", SqlDbType.VarChar, 10).Value = bs.Current("Telefon2DW")
                .Add("@MobilTelefon", SqlDbType.VarChar, 20).Value = bs.Current("MobilTelefon")
                .Add("@FAX", SqlDbType.VarChar, 30).Value = bs.Current("FAX")
                .Add("@FAXDW", SqlDbType.VarChar, 10).Value = bs.Current("FAXDW")
                .Add("@eMailAdresse", SqlDbType.VarChar, 50).Value = bs.Current("eMailAdresse")
                .Add("@BriefanredeIdent", SqlDbType.TinyInt).Value = bs.Current("BriefanredeIdent")
                .Add("@BriefgrussIdent", SqlDbType.TinyInt).Value = bs.Current("BriefgrussIdent")
                .Add("@Geburtstag", SqlDbType.Date).Value = bs.Current("Geburtstag")
                .Add("@Unterschrift", SqlDbType.Text).Value = bs.Current("Unterschrift")
                .Add("@Bemerkung", SqlDbType.Text).Value = bs.Current("Bemerkung")
                ' The procedure fills this output parameter with the new key. It is declared
                ' TinyInt, so it carries values from 0 to 255.
                .Add("@identity", SqlDbType.TinyInt).Direction = ParameterDirection.Output
            End With

            If con.State = ConnectionState.Closed Then
                con.Open()
            End If

            cmd.ExecuteNonQuery()
            ' The returned key goes into the row before AcceptChanges, so every row ends Unchanged
            ' and a later da.Update won't send this one again as an insert.
            bs.Current("AnwenderdetailsIdent") = cmd.Parameters("@identity").Value

            ds.AcceptChanges()

            ' A second step creates the login for the name. A nonzero result only shows a message
            ' and leaves the detail row that the procedure already wrote.
            If fctDB_AnwenderNew(bs.Current("LoginName")) <> 0 Then
                MessageBox.Show("Der neue Anwender konnte in der" & vbCrLf & "Datenbank nicht angelegt werden!" & vbCrLf & vbCrLf & _
                                "Bitte wendern Sie sich an den Systemadministrator")
            End If

        Catch ex As Exception
            Dim strErrorInfo(4) As String
            strErrorInfo(0) = Me.Name
            strErrorInfo(1) = "subNewRecord"
            strErrorInfo(2) = Err.Number
            strErrorInfo(3) = Err.Description
            strErrorInfo(4) = "Anlegen eines Datensatzes nicht möglich"
            fctShowMessageError(strErrorInfo, "Neuer Ort", _
            MessageBoxButtons.OK, MessageBoxIcon.Exclamation, _
            MessageBoxDefaultButton.Button1)
            ' The exception is rethrown after the message so the caller sees the failure too. The
            ' Finally block still closes the connection.
            Throw
        Finally
            con.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Adds a blank row to bs, gives every flag and ident column that the stored procedure reads a
    ''' starting value, and puts the form into NEW mode. Nothing is written here.
    ''' </summary>
    Private Sub btnInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInsert.Click
        Try
            ' A pending edit of the row being left is saved or discarded first, as on a row change;
            ' the AcceptChanges or RejectChanges that ends the insert would drop it unwritten.
            If fctAktion() Then Exit Sub
            ' While bolStart is False, dgvDatenAnzeige_RowValidating skips fctAktion as AddNew and
            ' MoveLast move the grid row. It is set back to True only at the end, so an exception
            ' before that leaves it False.
            bolStart = False
            dgvDatenAnzeige.Enabled = False
            bs.AddNew()
            bs.MoveLast() ' Mono's AddNew leaves the position on the row before

            Text = arrFormText(1)
            ' Key 0 stays until subNewRecord replaces it with the key the procedure returns.
            bs.Current("AnwenderdetailsIdent") = 0
            bs.Current("DelFlag") = False
            ' Each check box is set together with its column, so the display and the row agree
            ' from the start.
            chbLoginAktiv.Checked = False
            bs.Current("LogInAktiv") = False
            chbLoginSperre.Checked = False
            bs.Current("LogInSperre") = False
            bs.Current("MultiLogIn") = False

            ' The reset flag is forced True for every new row, and its box is locked so the user
            ' can't clear it.
            chbNewPWAfterReset.Checked = True
            chbNewPWAfterReset.Enabled = False
            bs.Current("NewPWAfterReset") = True
            txbLogInName.Enabled = True
            ' The box may already be checked from the row before, so CheckedChanged doesn't open the password.
            txbPasswort.Enabled = True

            ' Ident 0 is the starting value for each lookup combo and its column. The stored
            ' procedure receives it unchanged unless the user picks another entry.
            cbAnrede.SelectedValue = 0
            bs.Current("AnredeIdent") = 0
            cbBB.SelectedValue = 0
            bs.Current("BerufsbezeichnungsIdent") = 0
            cbTitel.SelectedValue = 0
            bs.Current("TitelIdent") = 0
            cbBriefanrede.SelectedValue = 0
            bs.Current("BriefanredeIdent") = 0
            cbBriefgruss.SelectedValue = 0
            bs.Current("BriefgrussIdent") = 0

            chbSperre.Checked = False : bs.Current("Sperre") = False
            chbZRUmkehr.Checked = False : bs.Current("ZugriffsrechteUmkehr") = False
            chbDruckenAbteilung.Checked = False : bs.Current("DruckenAbteilung") = False

            bs.Current("ZRAnwenderVerweis") = 0

            ' Insert, Delete and the grid stay disabled while the row is new, so no second insert,
            ' delete or row switch can start. The OK and cancel captions change to read save and
            ' discard.
            btnInsert.Enabled = False
            btnDelete.Enabled = False
            dgvDatenAnzeige.Enabled = False
            btnAbbrechen.Text = "Verwerfen"
            btnOK.Text = "Sichern"
            ' strAktion NEW also makes RowValidating skip its check, and fctAktion reaches its
            ' empty Case Else for it.
            strAktion = "NEW"

            Text = arrFormText(1)

            bolStart = True
            txbLogInName.Focus()

        Catch ex As Exception
            Dim strErrorInfo(4) As String
            strErrorInfo(0) = Me.Name
            strErrorInfo(1) = "btnInsert_Click"
            strErrorInfo(2) = Err.Number
            strErrorInfo(3) = Err.Description
            strErrorInfo(4) = "Probleme beim Anlegen eines neuen Records"
            fctShowMessageError(strErrorInfo, "Neuer Datensatz", _
            MessageBoxButtons.OK, MessageBoxIcon.Exclamation, _
            MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub dgvDatenAnzeige_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvDatenAnzeige.RowValidating
        ' fctAktion runs only when bolStart is True, bolLostDGV is False and strAktion isn't NEW.
        ' A True result, meaning validation failed, cancels the row change so the grid stays on
        ' the edited row.
        If Not (Not bolStart Or bolLostDGV Or strAktion = "NEW") Then
            Dim Inkosistent As Boolean = fctAktion()
            If Inkosistent Then
                e.Cancel = True
                Inkosistent = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks the user pool, sets DelFlag on the row and hands it to fctAktion, which asks for
    ''' confirmation and writes the flag.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            Dim ID As Integer = 0
            Dim LogInName As String = Nothing
            ' The lookup runs on dsAnwenderPool, not on ds, so the active-login check uses that
            ' dataset's LogInAktiv value. If the key isn't found there, both checks are skipped
            ' and the delete goes ahead.
            Dim dvAnwenderDetails As New DataView(dsAnwenderPool.Tables("AnwenderDetails"))
            dvAnwenderDetails.Sort = "AnwenderdetailsIdent"
            Dim Gefunden As Integer = dvAnwenderDetails.Find(bs.Current("AnwenderdetailsIdent"))
            If Gefunden <> -1 Then
                ID = dvAnwenderDetails.Item(Gefunden)("AnwenderdetailsIdent")
                LogInName = dvAnwenderDetails.Item(Gefunden)("LogInName")
                ' The delete is refused when the row's key equals projAnwenderIdent, as the
                ' message tells the signed-in user.
                If projAnwenderIdent = bs.Current("AnwenderdetailsIdent") Then
                    MessageBox.Show("Sie sind mit dem zu löschenden " & vbCrLf & _
                                    "Login-Name (" & LogInName & ") angemeldet" & vbCrLf & vbCrLf & _
                                    "Löschung wird abgebrochen!" _
                                    , "Löschen Anmelde-Namen", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                ElseIf dvAnwenderDetails.Item(Gefunden)("LogInAktiv") = True Then
                    MessageBox.Show("Der Anwender mit Login-Namen: " & LogInName & vbCrLf & _
                                    "ist im Moment im System angemeldet" & vbCrLf & vbCrLf & _
                                    "Löschung wird abgebrochen!" _
                                    , "Löschen Anmelde-Namen", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If

            ' The name is kept in Del_LogInName because the flagged row drops out of bs, and
            ' fctAktion needs the name for the database delete.
            Del_LogInName = bs.Current("LogInName")
            bs.Current("DelFlag") = True
            strAktion = "DEL"
            Text = arrFormText(2)
            fctAktion()
            ' bs.Current is read after fctAktion, so this checks whichever row is current then.
            ' Delete is disabled when that row's key is 1.
            If bs.Current("AnwenderdetailsIdent") = 1 Then btnDelete.Enabled = False
        Catch ex As Exception
            Dim strErrorInfo(4) As String
            strErrorInfo(0) = Me.Name
            strErrorInfo(1) = "btnDelete_Click"
            strErrorInfo(2) = Err.Number
            strErrorInfo(3) = Err.Description
            strErrorInfo(4) = "Probleme beim Löschen des Datensatzes"
            fctShowMessageError(strErrorInfo, "Löschen Datensatz", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation, _
                            MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when the pending change fails fctValidierung, so callers exit or cancel.
    ''' Otherwise it returns False, the default of a Function that reaches no Return, whether the
    ''' change was written, rejected or absent.
    ''' </summary>
    Function fctAktion() As Boolean
        ' EndEdit first pushes the controls' pending values into the row so that fctHatGeaendert
        ' sees them.
        bs.EndEdit()

        If fctHatGeaendert(ds, strTabelle, strAktion, "") = True Then
            If fctValidierung() = True Then
                Return True
            Else
                Select Case strAktion
                    Case "EDIT"
                        ' Yes writes the edit. Any other answer rolls back every pending change in
                        ' ds, not only this row.
                        If fctCrossChangeMonitoring() = Windows.Forms.DialogResult.Yes Then
                            fctUpdate()
                        Else
                            ds.RejectChanges()
                        End If
                    Case "DEL"
                        If fctCrossDeleteMonitoring() = Windows.Forms.DialogResult.Yes Then
                            ' The flagged row has left bs (filter DelFlag = 0); a rejected update resets its flag.
                            Dim drDel() As DataRow = ds.Tables(strTabelle).Select("DelFlag = True", "", DataViewRowState.ModifiedCurrent)
                            ' AndAlso stops at the first False, so the login is removed only after
                            ' fctUpdate returned True and the row still carries DelFlag. Example:
                            ' a concurrency conflict where the user declines the reload makes
                            ' fctUpdate reject the changes and return True. DelFlag then reads
                            ' False, and fctDB_AnwenderDelete isn't called.
                            If fctUpdate() AndAlso drDel(0)("DelFlag") = True AndAlso fctDB_AnwenderDelete(Del_LogInName) <> 0 Then
                                MessageBox.Show("Der Anwender konnte nicht" & vbCrLf & "von der Datenbank entfernt werden!" & vbCrLf & vbCrLf & _
                                                "Bitte wenden Sie sich an den Systemadministrator")
                            End If
                            ' strAktion returns to EDIT in both branches, so the next row change
                            ' is handled as an edit.
                            strAktion = "EDIT"
                        Else
                            ds.RejectChanges()
                            strAktion = "EDIT"
                        End If
                        Text = arrFormText(0)
                    ' NEW and any other action get no write here.
                    Case Else

                End Select
            End If
        End If
    End Function

    ''' <summary>
    ''' Writes the table's pending rows through da. True means the change is settled, either written
    ''' or discarded after a conflict. False means it wasn't written because the data was reloaded
    ''' or an error occurred; a conflict under NEW also gives False.
    ''' </summary>
    Function fctUpdate() As Boolean
        Try
            da.Update(ds, strTabelle)
            bolChanges = True
            Return True
        Catch ex As DBConcurrencyException
            Select Case strAktion
                Case "NEW" 'wird vor dem Update abgechecken
                Case "EDIT", "DEL"
                    ' On a concurrency conflict, Yes reloads the data through subDatasetFill and
                    ' returns False. Any other answer discards all pending changes in ds and
                    ' returns True.
                    If fctCrossUpdateMonitoring() = Windows.Forms.DialogResult.Yes Then
                        subDatasetFill()
                        Return False
                    Else
                        ds.RejectChanges()
                        Return True
                    End If
                Case Else
            End Select
        Catch ex As Exception
            ' Any other error is shown, not rethrown, and the function returns False.
            Dim strErrorInfo(4) As String
            strErrorInfo(0) = Me.Name
            strErrorInfo(1) = "subUpdate"
            strErrorInfo(2) = Err.Number
            strErrorInfo(3) = Err.Description
            strErrorInfo(4) = "Fehler aufgetreten. Bitte verständigen Sie den Systemadministrator!"
            fctShowMessageError(strErrorInfo, "Parallelitätsverletzung", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation, _
                            MessageBoxDefaultButton.Button1)
        End Try
    End Function

End Class
