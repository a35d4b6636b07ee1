' Loads the table, validates an edited or new user record, and decides on closing whether to save
' or discard the edits. It also saves and restores the window layout and stores a password value
' for the current row. The adapter da fills ds under strTabelle, the binding source bs exposes the
' current row, and edits are written straight into bs.Current. On closing, strCloseWoher (which
' button started the close) and strAktion (NEW, EDIT or DEL) choose the path: subNewRecord or
' fctUpdate to save, or RejectChanges to discard. fctValidierung returning True blocks that path
' by cancelling the close.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports System.DBNull
Imports System.Windows.Forms.DataGridView

Partial Public Class frmAnwender
    Inherits System.Windows.Forms.Form

#Region "Formularbezogene Variablen und Klassen"

#End Region

#Region "Datenbankfunktionen"
    ' --------------------------------------------------------------------
    ' --------------------------------------------------------------------
    ' Ausführung der nötigen Datenbank-Funktionen
    ' --------------------------------------------------------------------
    ' --------------------------------------------------------------------
    '
    ' ---------------------------------------------------------------------
    ' Bestimmung der Datenquelle und Initialisierung der Datenfelder
    ' ---------------------------------------------------------------------

    ' ---------------------------------------------------------------------
    '           subDatasetFill()
    ' Procedure Name   :  subDatasetFill()
    ' ausgeführt durch :  frmAnwender
    ' Aufruf durch     :  Form Load()
    ' zugreifen auf    :  DS/DA
    '
    ' Mit dieser Prozedur wird der eigentliche Datenbankzugriff durchgeführt.                                                                                                                             ' Die benötigte Datenbankabfrage findet sich je nach notwendigem Datenbankzugriff im entsprechenden sub-wieder
    ' ---------------------------------------------------------------------
    Public Sub subDatasetFill()
        ' Runs the actual database read. Any error is reported through fctShowMessageError instead
        ' of being passed on to the caller, so the form keeps loading with whatever ds holds.
        Try
            ' Empties ds before refilling, so a repeated call replaces the rows instead of adding
            ' them to the old ones.
            ds.Clear()
            ' Constraint checks are off while Fill runs, so rows arriving in any order do not trip
            ' keys mid-load.
            ds.EnforceConstraints = False
            da.Fill(ds, strTabelle)
            ' Turning the checks back on tests all loaded rows at once. Any violation throws a
            ' ConstraintException here, which lands in the Catch.
            ds.EnforceConstraints = True
        Catch ex As Exception
            ' Err.Number and Err.Description come from the VB Err object, which the caught
            ' exception has set. The number is converted to String implicitly to fit the array.
            Dim arrMessage() As String = {Me.Name _
                                       , "subDatasetFill" _
                                       , Err.Number _
                                       , Err.Description _
                                       , "Probleme beim Laden"}
            fctShowMessageError(arrMessage, _
                                "Parallelitätsverletzung", _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Exclamation, _
                                MessageBoxDefaultButton.Button1)
        End Try
    End Sub
#End Region

#Region "Validierung"

    ''' <summary>
    ''' bolLostDGV is False while the grid holds focus and True after it loses focus. The two
    ''' handlers keep it in step with the focus.
    ''' </summary>
    Private Sub dgvDatenAnzeige_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDatenAnzeige.GotFocus
        bolLostDGV = False
    End Sub

    Private Sub dgvDatenAnzeige_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDatenAnzeige.LostFocus
        bolLostDGV = True
    End Sub

    ''' <summary>
    ''' Returns True when the record is NOT acceptable, after showing a message and moving focus to
    ''' the field at fault. It returns False when saving may go on. The closing handler cancels the
    ''' close on True. With strAktion "DEL" none of the checks run, and the function ends returning
    ''' the default False.
    ''' </summary>
    Public Function fctValidierung() As Boolean
        '
        ' Test auf 'Pflichtfelder'
        '
        If strAktion = "NEW" Then

            'Validierung auf Passwort eingeben (Feld Passwort)
            If Not (Me.txbPasswort.Text.Trim.Length > 0) Then
                ' Form_Load disables the password box, so it is enabled here to let the user type
                ' the missing password.
                txbPasswort.Enabled = True
                MessageBox.Show("Das Feld Passwort muss gefüllt sein" & ControlChars.NewLine &
                                "Der Anwender nutzt das Passwort zum " & ControlChars.NewLine &
                                "erstmaligem Einloggen in das System",
                                "Validierung")
                txbPasswort.Focus()
                ' True stops the caller; the remaining checks are not run.
                Return True
            End If

            'Validierung auf Nachname (Feld Nachname)
            If Not (Me.txbNachname.Text.Trim.Length > 0) Then
                ' Only the password box is enabled here; focus goes to the last-name box on the
                ' next lines.
                txbPasswort.Enabled = True
                MessageBox.Show("Das Feld Nachname muss gefüllt sein" & ControlChars.NewLine &
                                "Der Nachname wurde zur Dokumentation " & ControlChars.NewLine &
                                "und Zuordnung verwendet",
                                            "Validierung")
                txbNachname.Focus()
                Return True
            End If

        End If

        ' Applies to NEW and EDIT alike. For NEW, an empty last name has already returned above,
        ' so in practice this message is only reached for the other actions.
        If strAktion <> "DEL" Then
            'Validierung auf Nachname (Feld Nachname)
            If Not (Me.txbNachname.Text.Trim.Length > 0) Then
                MessageBox.Show("Das Feld Nachname ist leer" & ControlChars.NewLine &
                                ControlChars.NewLine &
                                "Bitte die Daten anpassen",
                            "Validierung")
                txbNachname.Focus()
                Return True
            End If

            '
            ' Nachsehen ob 'Login' schon in der Datenbank steht und der Login 'Gesperrt' ist
            ' 


            Dim logIndex As Integer = 0

            ' Holds the DelFlag of the last row visited in the loop. Because the loop exits on a
            ' match, after a match it is the duplicate row's flag.
            Dim LogInDatabaseDelFlag As Boolean = False
            Dim logDValueCompleteString As String
            ' Becomes True when another row carries the same login name, i.e. a duplicate was
            ' found.
            Dim LogInOKName As Boolean = False


            ' A DBNull login name is replaced by the text box value first, because the String
            ' assignment below would fail on DBNull.
            If IsDBNull(Me.bs.Current("LogInName")) Then Me.bs.Current("LogInName") = Me.txbLogInName.Text

            logIndex = Me.bs.Current("AnwenderdetailsIdent")
            ' The login name of the current row, which every other row is compared against.
            logDValueCompleteString = Me.bs.Current("LogInName")
            Dim viewAndereDatensaetze As DataView
            '
            'Namen aller Adressen aus der Datenbank lesen - außer der gerade Selektierten
            '
            ' wenn eine Zeile durch den Filter aus ds.tables.dv weggenommen wird, kann nichts mehr editiert, bearbeitet oder gelöscht werden
            '
            viewAndereDatensaetze = New DataView(ds.Tables.Item(strTabelle))
            With viewAndereDatensaetze
                ' Excludes the current row by its key. For example, with ident 17 the filter reads
                ' "AnwenderdetailsIdent <> 17", so a row never matches itself. The ident is
                ' concatenated as a number without quotes.
                .RowFilter = "AnwenderdetailsIdent <> " & bs.Current("AnwenderdetailsIdent")
            End With
            Dim LogValueLokalString As String = Nothing
            Dim drvAnwender As DataRowView

            ' Visits every other row of the table. Rows are not pre-filtered by DelFlag, so
            ' flagged rows also count as duplicates.
            For Each drvAnwender In viewAndereDatensaetze

                logIndex = drvAnwender("AnwenderdetailsIdent")
                LogValueLokalString = drvAnwender("LogInName")

                ' Read before the comparison, so on a match the flag already belongs to the
                ' matching row.
                LogInDatabaseDelFlag = drvAnwender("DelFlag")

                ' With Option Compare Text the = here ignores letter case, and Trim ignores outer
                ' spaces. So "Admin " and "admin" count as the same login name.
                If logDValueCompleteString.Trim = LogValueLokalString.Trim Then
                    If logDValueCompleteString.Trim = LogValueLokalString.Trim() Then
                        LogInOKName = True
                        Exit For
                    End If
                End If

            Next

            '
            ' Testen ob alle Werte - Ja oder - Nein
            '

            If LogInOKName = True Then
                'Der Login-name ist schon vorhanden, vorhandener Datensatz ist gesperrt
                If LogInDatabaseDelFlag = True Then
                    ' Both duplicate branches block the save. They differ only in telling the user
                    ' whether the existing duplicate is flagged.
                    MessageBox.Show("Der Anmelde-Name ist schon vorhanden!" & ControlChars.NewLine &
                                    "Duplikat ist gesperrt!" & ControlChars.NewLine &
                                    ControlChars.NewLine &
                                    "Bitte die Daten anpassen",
                                "Validierung")
                    Return True
                Else
                    MessageBox.Show("Der Anmelde-Name ist schon vorhanden!" & ControlChars.NewLine &
                                    ControlChars.NewLine &
                                    "Bitte die Daten anpassen",
                            "Validierung")
                    Return True
                End If
            End If
            ' No duplicate was found, so the record passes and saving may go on.
            Return False
        End If
    End Function
#End Region

    ''' <summary>
    ''' Marks the close as a cancel and then closes. frmAnwender_FormClosing reads strCloseWoher to
    ''' choose the discard-oriented "ABBRECHEN" path.
    ''' </summary>
    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        Try

            ' -----------------------------------------------------------
            ' Änderung Abbrechen der Daten bzw. aufrufende Form schließen
            ' -----------------------------------------------------------

            ' Abbruchstelle wird benötigt, um das Form-Closing auch von extern ansteuerbar zu machen

            strCloseWoher = "ABBRECHEN"

            ' The login fields are locked again and the lock checkboxes enabled before closing. If
            ' the close is cancelled for a validation failure, FormClosing re-enables the login
            ' name and password itself.
            Me.txbLogInName.Enabled = False
            Me.txbPasswort.Enabled = False
            Me.chbLoginSperre.Enabled = True
            Me.chbNewPWAfterReset.Enabled = True
            Me.chbSperre.Enabled = True

            ' Close raises FormClosing synchronously, which may cancel it. Either way, execution
            ' continues on the next line once the handler returns.
            Me.Close()
            ' Resets the marker, so a later close from the window's own close box takes the
            ' "KREUZ" path instead of "ABBRECHEN".
            strCloseWoher = "KREUZ"

        Catch ex As Exception

            ' -----------------------------------------------------------
            ' Fehlerroutine feuern!
            ' -----------------------------------------------------------

            Dim arrMessage() As String = {Me.Name _
                                       , "btnAbbrechen_Click" _
                                       , Err.Number _
                                       , Err.Description _
                                       , "Probleme beim Abbrechen (Änderungsrücksetzung oder Verlassen der Form)"}
            fctShowMessageError(arrMessage, _
                                "Abbrechen", _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Exclamation, _
                                MessageBoxDefaultButton.Button1)

        End Try

    End Sub

    ''' <summary>
    ''' Marks the close as a confirm and then closes, so FormClosing takes the save-oriented "OK"
    ''' path. Unlike the cancel button, it leaves strCloseWoher at "OK" after Close returns.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try

            ' -----------------------------------------------------------
            ' Änderung der Alte Daten durch Neue ersetzen
            ' -----------------------------------------------------------           

            ' Abbruchstelle wird benötigt, um das Form-Closing auch von extern ansteuerbar zu machen

            strCloseWoher = "OK"

            Me.txbLogInName.Enabled = False
            Me.txbPasswort.Enabled = False
            Me.chbLoginSperre.Enabled = True
            Me.chbNewPWAfterReset.Enabled = True
            Me.chbSperre.Enabled = True

            Me.Close()

        Catch ex As Exception

            ' -----------------------------------------------------------
            ' Fehlerroutine feuern!
            ' -----------------------------------------------------------

            Dim arrMessage() As String = {Me.Name _
                                       , "btnOK_Click" _
                                       , Err.Number _
                                       , Err.Description _
                                       , "Probleme beim Abbrechen (Änderungsrücksetzung oder Verlassen der Form)"}
            fctShowMessageError(arrMessage,
                                "Parallelitätsverletzung",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Exclamation,
                                MessageBoxDefaultButton.Button1)

        End Try

    End Sub

#Region "Einstellungen sichern und lesen"


    ''' <summary>
    ''' Restores size, location, the four splitter distances and the grid columns from the settings
    ''' stored under the frmAnwender_ keys. subSchreibenSettings writes the same keys, so the two
    ''' routines must change together. Form_Load calls this after the data binding, when the grid
    ''' already has its columns.
    ''' </summary>
    Sub subLesenSettings()
        Try
            ' Mono lays the form out only on Show, where the grid gains the hidden panKopf's height: now, so a saved distance stays
            PerformLayout()

            Dim arrSpalten() As String
            Dim strSpalte As String
            Dim arrEigenschaft() As String
            Dim Einstellungen As Size
            Einstellungen = fctReadSize("frmAnwender_Size", "A"c, Nothing)
            ' An empty saved size, either never written or reset to 0,0 by the Catch below, means
            ' the designer layout is kept apart from the splitter adjusted in the Else branch.
            If Not Einstellungen.IsEmpty Then
                Size = fctReadSize("frmAnwender_Size", "A"c, Nothing)
                Location = fctReadPoint("frmAnwender_Location", "A"c, Nothing)
                ' A stored 0 keeps the current distance. For example, a stored 0 leaves the
                ' designer value in place, while a stored 240 moves the splitter to 240. The same
                ' rule applies to each of the four splitters.
                scTelefon__DW.SplitterDistance = If(fctReadInt32("frmAnwender_scTelefon__DW", "A"c, Nothing) = 0, _
                                                    scTelefon__DW.SplitterDistance, _
                                                    fctReadInt32("frmAnwender_scTelefon__DW", "A"c, Nothing))

                scAWName__Strg.SplitterDistance = If(fctReadInt32("frmAnwender_scAWName__Strg", "A"c, Nothing) = 0, _
                                                    scAWName__Strg.SplitterDistance, _
                                                    fctReadInt32("frmAnwender_scAWName__Strg", "A"c, Nothing))

                scDGV__Daten.SplitterDistance = If(fctReadInt32("frmAnwender_scDGV__Daten", "A"c, Nothing) = 0, _
                                                    scDGV__Daten.SplitterDistance, _
                                                    fctReadInt32("frmAnwender_scDGV__Daten", "A"c, Nothing))

                scUmkehr__Verweis.SplitterDistance = If(fctReadInt32("frmAnwender_scUmkehr__Verweis", "A"c, Nothing) = 0, _
                                                        scUmkehr__Verweis.SplitterDistance, _
                                                        fctReadInt32("frmAnwender_scUmkehr__Verweis", "A"c, Nothing))

                ' jetzt lesen wir alle displayindizes, um die Spalten in der korrekten Reihenfolge wiederherzustellen
                ' Schleife über alle Spalten, lesen der Spaltenüberschrift (.name) , dem dazugehörendem Wert displayindex
                ' lesen und Übertragung des Wertes auf die Spalteneigenschaften

                arrSpalten = fctReadString("frmAnwender_dgvDatenAnzeige_SI", "A"c, Nothing).Split(";")
                ' Each entry has the form Name:DisplayIndex:Width, as written by
                ' subSchreibenSettings. For example, "Nachname:0:120" puts that column first with
                ' a width of 120.
                For Each strSpalte In arrSpalten
                    arrEigenschaft = strSpalte.Split(":")
                    ' A saved name with no matching column gives Nothing here, so the With body
                    ' fails. The Catch then resets the stored size, and the next start uses the
                    ' designer layout.
                    With dgvDatenAnzeige.Columns(arrEigenschaft(0))
                        ' The string parts are converted to Integer implicitly when assigned to
                        ' DisplayIndex and Width.
                        .DisplayIndex = arrEigenschaft(1)
                        ' The width is only restored for columns that do not size themselves.
                        ' Auto-sized columns would override a set width anyway.
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                            .Width = arrEigenschaft(2)
                        End If
                    End With
                Next


            Else
                ' Mono's scaling of the form leaves the fixed Panel2 a few pixels high: the designer's distance again
                scDGV__Daten.SplitterDistance = 65
            End If
        Catch ex As Exception
            ' Any error while restoring reports the failure, writes a 0,0 size so the next load
            ' takes the Else branch, and sets bolSizeReset. That flag keeps subSchreibenSettings
            ' from writing the broken layout back at close.
            Dim arrMessage() As String = {Me.Name _
                                          , "subLesenSettings" _
                                          , Err.Number _
                                          , Err.Description _
                                          , "Fehler beim Lesen der Einstellungen"}
            Dim MessageTitle = "Lesen Einstellungen"
            fctShowMessageError(arrMessage, _
                                MessageTitle, _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Error, _
                                MessageBoxDefaultButton.Button1)
            subWriteSize("frmAnwender_Size", New System.Drawing.Size(0, 0), "A"c, Nothing)
            bolSizeReset = True
        End Try
    End Sub


    ''' <summary>
    ''' Writes the current layout under the keys subLesenSettings reads. It is called from
    ''' FormClosing only after no branch has cancelled the close.
    ''' </summary>
    Sub subSchreibenSettings()
        'Breite als int32
        Try
            'wenn im laden schon ein reset notwendig war werden die eigenschaften nicht mehr geschrieben
            If bolSizeReset Then Exit Sub
            ' Size and location are written before the splitters and columns. An error partway
            ' through leaves the earlier keys already stored.
            subWriteSize("frmAnwender_Size", Me.Size, "A"c, Nothing)
            subWritePoint("frmAnwender_Location", Me.Location, "A"c, Nothing)
            subWriteInt32("frmAnwender_scTelefon__DW", Me.scTelefon__DW.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmAnwender_scAWName__Strg", Me.scAWName__Strg.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmAnwender_scDGV__Daten", Me.scDGV__Daten.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmAnwender_scUmkehr__Verweis", Me.scUmkehr__Verweis.SplitterDistance, "A"c, Nothing)

            'um alle spalten zu bekommen-wir fragen nach den spaltenkopf und den index 
            Dim sbSpalten As New System.Text.StringBuilder(2000)
            ' Counts the columns so the separator is placed only between entries. For example, two
            ' columns give "Nachname:0:120;Vorname:1:100" with no leading semicolon.
            Dim i As Integer = 0

            ' Runs in collection order, not display order. The display position is stored with
            ' each entry, so the saved order is rebuilt from DisplayIndex at load.
            For Each spalte As System.Windows.Forms.DataGridViewColumn In Me.dgvDatenAnzeige.Columns
                i += 1
                If i <> 1 Then sbSpalten.Append(";")
                sbSpalten.Append(spalte.Name.ToString _
                         & ":" _
                         & spalte.DisplayIndex.ToString _
                         & ":" _
                         & spalte.Width.ToString)
            Next

            subWriteString("frmAnwender_dgvDatenAnzeige_SI", sbSpalten.ToString, "A"c, Nothing)

        Catch ex As Exception
            Dim arrMessage() As String = {Me.Name _
                                            , "subSchreibenSettings" _
                                            , Err.Number _
                                            , Err.Description _
                                            , "Fehler beim Schreiben der Einstellungen"}
            Dim MessageTitle = "Schreiben Einstellungen"
            fctShowMessageError(arrMessage, _
                                MessageTitle, _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Error, _
                                MessageBoxDefaultButton.Button1)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Decides, when the form is closing, whether edits are saved, discarded or the close is
    ''' refused. Each early Exit Sub after e.Cancel = True keeps the form open and skips saving the
    ''' layout.
    ''' </summary>
    Private Sub frmAnwender_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try

            ' -----------------------------------------------------------
            ' Änderung Form wird geschlossen
            ' -----------------------------------------------------------
            '
            ' Form kann nur durch Praxis geschlossen werden
            '
            If e.CloseReason = CloseReason.None Or (ClosingFehlgeleitet And Aussensteuerung) Then
                e.Cancel = True
                ClosingFehlgeleitet = False
                Exit Sub
            End If


            ' "KREUZ" and "OK" save by default. "ABBRECHEN" discards by default. Any other value
            ' skips both branches and goes straight to saving the layout.
            Select Case strCloseWoher
                Case "KREUZ", "OK"


                    ' Open innerhalb der Form ging es den gewünschten Neuer Datensatz anzulegen
                    If strAktion = "NEW" Then
                        ' Yes validates the new record and inserts it through subNewRecord. Any
                        ' other answer discards the new row.
                        If fctCrossIncludeMonitoring("Einfügen fortsetzen?") = DialogResult.Yes Then
                            If fctValidierung() Then
                                ' A validation failure keeps the form open with the login name and
                                ' password editable, so the missing values can be entered.
                                e.Cancel = True
                                Me.txbLogInName.Enabled = True
                                Me.txbPasswort.Enabled = True
                                Exit Sub
                            End If
                            Try
                                subNewRecord()
                            Catch
                                ' Any error from subNewRecord is swallowed here. The close is
                                ' cancelled and the login fields reopened, so the user can correct
                                ' the record and try again.
                                e.Cancel = True : txbLogInName.Enabled = True : txbPasswort.Enabled = True : Exit Sub
                            End Try
                            bs.EndEdit()
                            ' Marks every row of ds as unchanged, so the inserted row no longer
                            ' counts as a pending change.
                            ds.AcceptChanges()
                            ' Remembered for the end of a later close, where it turns the
                            ' DialogResult into Yes.
                            bolChanges = True
                            btnInsert.Enabled = True
                            btnDelete.Enabled = True
                            dgvDatenAnzeige.Enabled = True
                            btnAbbrechen.Text = "Abbrechen"
                            btnOK.Text = "OK"
                            strAktion = "EDIT"
                            Me.Text = arrFormText(0)
                            e.Cancel = True ' es gibt keinen satz zum anzeigen alos muß dier form offen bleiben
                            Exit Sub
                        Else
                            bs.EndEdit()
                            ' Drops the unsaved new row and any other pending change in ds.
                            ds.RejectChanges()
                            btnInsert.Enabled = True
                            btnDelete.Enabled = True
                            dgvDatenAnzeige.Enabled = True
                            btnAbbrechen.Text = "Abbrechen"
                            btnOK.Text = "OK"
                            strAktion = "EDIT"
                            Me.Text = arrFormText(0)
                            e.Cancel = True
                            ' Reselects the row the grid now sits on, since the discarded new row
                            ' is gone.
                            If dgvDatenAnzeige.CurrentRow IsNot Nothing Then dgvDatenAnzeige.CurrentRow.Selected = True
                            Exit Sub
                        End If
                    Else

                        bs.EndEdit()
                        ' Edits are committed to the row first, so the change check sees the
                        ' values just typed.
                        Dim bolGeaendert As Boolean = fctHatGeaendert(Me.ds, Me.strTabelle, Me.strAktion, "")
                        ' Überprüfen ob Dateninhalt geändert wurde
                        If bolGeaendert = True Then
                            ' Yes validates and saves through fctUpdate. A failure in either step
                            ' cancels the close and keeps the edits.
                            If fctCrossCloseMonitoring() = DialogResult.Yes Then
                                ' In a single-line If, both statements after Then run only when
                                ' the condition is True.
                                If fctValidierung() Then e.Cancel = True : Exit Sub
                                bs.EndEdit()
                                If Not fctUpdate() Then e.Cancel = True : Exit Sub
                            Else
                                ' The user chose not to save: pending changes are dropped, and the
                                ' form goes on to close.
                                ds.RejectChanges()
                            End If
                        End If
                    End If


                ' The cancel path asks the opposite question: Yes discards, and No saves exactly
                ' like the confirm path.
                Case "ABBRECHEN"

                    If strAktion = "NEW" Then
                        If fctCrossIncludeMonitoring("Abbrechen fortsetzen?") = DialogResult.Yes Then
                            ' CancelEdit drops the binding source's open edit before RejectChanges
                            ' undoes the new row in ds.
                            bs.CancelEdit()
                            ds.RejectChanges()
                            btnInsert.Enabled = True
                            btnDelete.Enabled = True
                            dgvDatenAnzeige.Enabled = True
                            btnAbbrechen.Text = "Abbrechen"
                            btnOK.Text = "OK"
                            strAktion = "EDIT"
                            Me.Text = arrFormText(0)
                            e.Cancel = True
                            If dgvDatenAnzeige.CurrentRow IsNot Nothing Then dgvDatenAnzeige.CurrentRow.Selected = True
                            Exit Sub
                        Else
                            ' Declining the cancel means keeping the new record, so it is
                            ' validated and inserted just as on the confirm path, and the form
                            ' stays open.
                            If fctValidierung() Then
                                e.Cancel = True
                                Me.txbLogInName.Enabled = True
                                Me.txbPasswort.Enabled = True
                                Exit Sub
                            End If
                            Try
                                subNewRecord()
                            Catch
                                e.Cancel = True : txbLogInName.Enabled = True : txbPasswort.Enabled = True : Exit Sub
                            End Try
                            bs.EndEdit()
                            ds.AcceptChanges()
                            bolChanges = True
                            btnInsert.Enabled = True
                            btnDelete.Enabled = True
                            dgvDatenAnzeige.Enabled = True
                            btnAbbrechen.Text = "Abbrechen"
                            btnOK.Text = "OK"
                            strAktion = "EDIT"
                            Me.Text = arrFormText(0)
                            e.Cancel = True
                            Exit Sub
                        End If
                    Else
                        bs.EndEdit()
                        Dim bolGeaendert As Boolean = fctHatGeaendert(Me.ds, Me.strTabelle, Me.strAktion, "")
                        If bolGeaendert = True Then
                            ' Yes discards the edits and lets the form close. Any other answer
                            ' validates and saves, and either step can cancel the close.
                            If fctCrossCancelMonitoring() = DialogResult.Yes Then
                                ds.RejectChanges()
                            Else
                                If fctValidierung() Then e.Cancel = True : Exit Sub
                                bs.EndEdit()
                                If Not fctUpdate() Then e.Cancel = True : Exit Sub
                            End If
                        End If
                    End If
            End Select

            ' Reached only when no branch cancelled, so the layout is stored once per real close.
            subSchreibenSettings()

            ' Yes tells the caller that a record was inserted during this session, as the insert
            ' paths above record in bolChanges. Otherwise No.
            If bolChanges Then
                DialogResult = System.Windows.Forms.DialogResult.Yes
            Else
                DialogResult = System.Windows.Forms.DialogResult.No
            End If

        Catch ex As Exception

            ' The full exception text is shown first, then the usual error dialog. The close
            ' itself is not cancelled here.
            MessageBox.Show(ex.ToString)
            Dim MessageText() As String = {Me.Name _
                                       , "Form_Closing" _
                                       , Err.Number _
                                       , Err.Description _
                                       , "Probleme beim Schließen der Form"}
            ' ----------------------------------------------------------------
            ' Errorroutine
            ' ----------------------------------------------------------------

            fctShowMessageError(MessageText, _
                                "Form Schließen", _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Exclamation, _
                                MessageBoxDefaultButton.Button1)

        End Try
    End Sub

    ' Drop-down lists: Mono raises no TextChanged when the choice changes, so SelectedIndexChanged
    Private Sub txbNachname_TextChanged(sender As Object, e As EventArgs) Handles cbAnrede.SelectedIndexChanged, cbBB.SelectedIndexChanged, cbTitel.SelectedIndexChanged, txbVorname.TextChanged, txbNachname.TextChanged
        ' Zuerst wird die Anrede erzeugt (aufruf einer Funktion)
        modFunktionen.subBriefanredenChange(True, "AdresseAPP", txbNachname.Text.ToString(), txbVorname.Text.ToString(), cbTitel.Text.ToString(), cbBB.Text.ToString(), "")


        ' jetzt wird der neue Gruß erzeugt (Aufruf einer Funktion)
        modFunktionen.subBriefgruesseChange(True, "AdresseAPP", txbNachname.Text.ToString(), txbVorname.Text.ToString(), cbTitel.Text.ToString(), cbBB.Text.ToString(), "")

    End Sub

    ''' <summary>
    ''' Ticking the box opens the password field for a new entry. Unticking it clears the field and
    ''' locks it again.
    ''' </summary>
    Private Sub chbNewPWAfterReset_CheckedChanged(sender As Object, e As EventArgs) Handles chbNewPWAfterReset.CheckedChanged
        If chbNewPWAfterReset.Checked Then
            txbPasswort.Enabled = True
        Else
            txbPasswort.Text = ""
            txbPasswort.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Every time the password box loses focus, the current row's password column is overwritten
    ''' from whatever the box holds at that moment.
    ''' </summary>
    Private Sub txbPasswort_LostFocus(sender As Object, e As EventArgs) Handles txbPasswort.LostFocus
        subSpeichernPasswort()
    End Sub

    ' ---------------------------------------------------------------------
    ' Routinen Name    : subSpeichernPasswort
    ' ausgeführt durch : frmAnwender
    ' ausgelöst von    : txbPasswort_LostFocus
    ' Beschreibung     : Passwort in Datenbank schreiben
    ' ---------------------------------------------------------------------
    Public Sub subSpeichernPasswort()
        ' Stores what fctDBMakePWWithMD5 returns for the trimmed text into the current row. The
        ' value only reaches the database when the row is later saved.
        bs.Current("Passwort") = fctDBMakePWWithMD5(txbPasswort.Text.Trim)
    End Sub


    ''' <summary>
    ''' Opens the access-rights dialog for the current user, if the caller's rights allow it. The
    ''' Using block disposes the dialog once ShowDialog returns.
    ''' </summary>
    Private Sub btnZR_Click(sender As Object, e As EventArgs) Handles btnZR.Click
        Using frmAnwenderZugriffsrechte As New ElroNix.frmAnwenderZugriffsrechte
            Dim zugriffsrechte() As Boolean = ZRRef("ZR")

            ' Index 5 of the rights array read by ZRRef("ZR") decides access. When it is False
            ' only the no-access message is shown, and the dialog is never opened.
            If Not zugriffsrechte(5) Then
                ' Keine Rechte -->
                subZRMeldungNoAccessRef()
            Else
                ' Zugriff möglich
                ' Übergabe der Zugriffsrechte an die Anwenderform
                frmAnwenderZugriffsrechte.ZR = zugriffsrechte
                'Übergabe der Anwender-Daten an die Anwenderform
                frmAnwenderZugriffsrechte.AnwenderIdent = bs.Current("AnwenderdetailsIdent")
                ' Set before ShowDialog so the dialog has it from the moment it loads.
                frmAnwenderZugriffsrechte.Aussensteuerung = True
                ' Last name and first name joined by a space and trimmed. For example, "Muster"
                ' with an empty first name gives "Muster" without a trailing space.
                frmAnwenderZugriffsrechte.AnwenderName = (bs.Current("Nachname") & " " & bs.Current("Vorname")).trim()
                frmAnwenderZugriffsrechte.ShowDialog()
            End If
        End Using
    End Sub


End Class
