' Shows one global note in a dialog for viewing, editing, creating, copying or deleting it, and
' writes the result back to the database and to the shared overview table. On load, a stored
' procedure reads the note into a one-table DataSet. The DataSet is bound to the short-note text
' box and the rich-text box and then prepared according to strAktion; the adapter, DataSet and
' BindingSource are form fields that later methods reuse. All saving happens in FormClosing: edits
' and deletions go through the adapter and its generated commands, while new and copied notes go
' through a separate insert procedure. Each path then mirrors the change into dsDatenPool through
' subUpdateMulti, and Option Compare Text makes the strAktion comparisons case-insensitive.
Option Compare Text

Imports System.Data.SqlClient
Imports System.ComponentModel
Imports ElroNix.modDB
Imports ElroNix.modFunktionen
Imports ElroNix.modDialoge

Public Class frmNotizenGlobalSng
    Dim daNotizenSng As SqlDataAdapter
    Dim dsNotizenSng As DataSet
    Dim cmd As SqlCommand
    ''' <summary>
    ''' Kept attached to daNotizenSng so that Update can derive its update and delete commands from
    ''' the select result.
    ''' </summary>
    Dim cmb As SqlCommandBuilder
    ''' <summary>
    ''' Shared by the adapter and by the insert in fctIncludeRecord, which opens and closes it
    ''' itself.
    ''' </summary>
    Dim con As SqlConnection
    Dim bsNotizenSng As BindingSource

    ''' <summary>
    ''' Rows returned by the last fill: above 0 when the note exists, 0 when it is gone, and -1 only
    ''' when the first database read threw. Shown and FormClosing branch on these three cases.
    ''' </summary>
    Dim intAnzahlNotizen As Integer
    Dim strGruppe As String
    Dim intAllgemeinIdent As Integer

    Dim bolDelFlagArtikelIdent As Boolean
    ''' <summary>
    ''' Set by the two buttons. It starts as CANCEL, so closing through the window frame is treated
    ''' like the cancel button.
    ''' </summary>
    Dim strClose As String = "CANCEL"
    ''' <summary>
    ''' True after the settings could not be read, so subSchreibenSettings leaves the reset size in
    ''' place instead of overwriting it at close.
    ''' </summary>
    Dim bolSizeReset As Boolean = False

    ''' <summary>
    ''' Key of the note to load; after a successful insert it holds the new identity returned by the
    ''' database.
    ''' </summary>
    Public Property intNotizenIdent As Integer
    ''' <summary>
    ''' Expected values are NEW, EDIT, DEL and COPY. Any other value gets the edit title but no save
    ''' branch in FormClosing.
    ''' </summary>
    Public Property strAktion As String
    ''' <summary>
    ''' When True, subUpdateMulti only refreshes an existing overview row and never adds or removes
    ''' one.
    ''' </summary>
    Public Property DirektAnzeige As Boolean
    '********************************************************************************************************
    '******                                       Form laden                                       **********
    '********************************************************************************************************
    Private Sub frmNotizen_Load(sender As Object, e As EventArgs) Handles Me.Load
        subLesenSettings()
        subLesenStartwerte()    ' Entgegengenommene Werte bestimmen die Funktion des Formulars
        ' subDBZugriff must run before subDatenBindung, which binds to the DataSet it creates.
        ' Both must run before subDoAction, which works on the BindingSource.
        subDBZugriff()
        subControlStyle(Me, False, IIf(strAktion = "DEL", True, False))
        Me.Icon = My.Resources.Clipboard_Paste
        subDatenBindung()
        subDoAction()
    End Sub

    '********************************************************************************************************
    '******                                     Form angezeigt                                     **********
    '********************************************************************************************************
    Private Sub frmNotizenGlobalSng_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Nothing was loaded for an existing note, or the read failed (-1), so the dialog closes at
        ' once. FormClosing meets the same condition and removes a missing entry from the overview.
        If intAnzahlNotizen <= 0 And strAktion <> "NEW" Then
            If intAnzahlNotizen = 0 Then fctNoRecordMonitoring(0)
            Me.Close()
        End If
        If strAktion = "DEL" Then
            Me.btnAbbrechen.Focus()
        End If
        ' Focus ends in the short note with the caret after its last character, scrolled into
        ' view.
        Me.txbKurzNotiz.Focus()
        Me.txbKurzNotiz.SelectionStart = Me.txbKurzNotiz.Text.Length
        Me.txbKurzNotiz.ScrollToCaret()
    End Sub

    Public Sub subLesenStartwerte()
        Try
            Dim strTitel As String = "Globale Notizen"
            ' Only sets the window title; Case Else gives unknown actions the same title as EDIT.
            Select Case strAktion
                Case "NEW"
                    Me.Text = strTitel & " neu anlegen"
                Case "DEL"
                    Me.Text = strTitel & " - löschen"
                Case "COPY"
                    Me.Text = strTitel & " - kopieren"
                Case "EDIT"
                    Me.Text = strTitel & " - anzeigen / bearbeiten"
                Case Else
                    Me.Text = strTitel & " - anzeigen / bearbeiten"
            End Select
        Catch ex As Exception
            Dim strMessage As String = "Start-Parameter"
            Dim strArray() As String = {Me.Name, "subLesenStartwerte", Err.Number, Err.Description, "Fehler bei der Startwert-Übergabe"}
            fctShowMessageError(strArray, strMessage, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    '********************************************************************************************************
    '******                     Aktion je nach Start-Parameter ausführen                           **********
    '********************************************************************************************************
    Public Sub subDoAction()
        Try
            ' EDIT and COPY leave the loaded row as it is; for COPY that row is later inserted as
            ' a new note by fctIncludeRecord.
            Select Case strAktion
                Case "EDIT"
                    'Daten anzeigen
                Case "NEW"
                    'Neuen Datensatz bereitstellen
                    bsNotizenSng.AddNew()
                    ' A new global note belongs to no article, address or supplier, so all three
                    ' references start at 0; fctIncludeRecord passes them to the insert procedure.
                    bsNotizenSng.Current("ArtikelIdent") = 0
                    bsNotizenSng.Current("AdressenIdent") = 0
                    bsNotizenSng.Current("LieferantenIdent") = 0
                Case "DEL"
                    ' Datensatz wird gelöscht
                    bsNotizenSng.Current("DelFlag") = True
                    ' Ending the edit commits DelFlag = True into the row. The note is therefore
                    ' stored as flagged, through an update, when FormClosing saves; the row is not
                    ' removed from the table.
                    bsNotizenSng.EndEdit()
                Case "COPY"
                    'Kopie aktuellen Datensatz bereitstellen
            End Select
        Catch ex As Exception
            Dim strMessage As String = "Aktionen ausführen"
            Dim strArray() As String = {Me.Name, "subDoAction", Err.Number, Err.Description, "Fehler bei der Startwert-Übergabe"}
            fctShowMessageError(strArray, strMessage, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    '********************************************************************************************************
    '******                   Verbindung zur Datenbank und Daten laden                             **********
    '********************************************************************************************************
    Public Sub subDBZugriff()
        Try
            Dim strVerbindung As String = strConnectionString
            Dim col As DataColumn
            'Connection und task erzeugen
            con = New SqlConnection
            con.ConnectionString = strVerbindung
            dsNotizenSng = New DataSet
            cmd = New SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectNotizenSng"
            With cmd.Parameters
                .Add("@NotizenIdent", SqlDbType.Int).Value = intNotizenIdent
            End With
            daNotizenSng = New SqlDataAdapter(cmd)
            ' AddWithKey loads the primary key into the table schema, which the command builder
            ' needs to generate update and delete commands.
            daNotizenSng.MissingSchemaAction = MissingSchemaAction.AddWithKey
            'Den CommandBuilder erzeugen
            cmb = New SqlCommandBuilder(daNotizenSng)
            '---------------------------------------------------------
            'Einlesen der Daten aus verschiedenen DB-Tabellen
            dsNotizenSng.EnforceConstraints = False
            ' Constraints are off while filling so that schema checks do not interrupt the load;
            ' turning them back on validates the loaded row. The row count decides between present
            ' (above 0) and missing (0).
            intAnzahlNotizen = daNotizenSng.Fill(dsNotizenSng, "Notizen")
            dsNotizenSng.EnforceConstraints = True
            ' AddWithKey can mark columns such as an identity key read-only; clearing the flag
            ' lets fctIncludeRecord write the returned NotizenIdent into the row.
            For Each col In dsNotizenSng.Tables("Notizen").Columns
                col.ReadOnly = False
            Next

        Catch ex As Exception
            Dim strMessage As String = "Datenbankzugriff"
            ' A failed read is recorded as -1 so that Shown and FormClosing can tell it from a
            ' missing note (0); in that case the dialog closes without touching the overview.
            If intAnzahlNotizen = 0 Then intAnzahlNotizen = -1
            Dim strArray() As String = {"frmNotizenGlobalSng", "subDBZugriff", Err.Number, Err.Description, "Fehler beim Datenbankzugriff"}
            fctShowMessageError(strArray, strMessage, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    '********************************************************************************************************
    '******                           Datenbindung der einzelnen Controls                          **********
    '********************************************************************************************************
    Public Sub subDatenBindung()
        Try
            bsNotizenSng = New BindingSource
            bsNotizenSng.DataSource = dsNotizenSng
            bsNotizenSng.DataMember = "Notizen"
            With txbKurzNotiz
                ' Binding through the BindingSource lets AddNew, EndEdit and CancelEdit in the
                ' other methods act on what these controls show.
                .DataBindings.Add(New Binding("Text", bsNotizenSng, "Kurznotiz"))
            End With
            With rtbNotiz
                ' The long note is bound through Rtf, so the Notiz column holds RTF markup rather
                ' than plain text.
                .DataBindings.Add(New Binding("Rtf", bsNotizenSng, "Notiz"))
            End With
        Catch ex As Exception
            Dim strMessage As String = "Datenbindung"
            Dim strArray() As String = {Me.Name, "subDatenbindung", Err.Number, Err.Description, "Datenbindung nicht möglich"}
            fctShowMessageError(strArray, strMessage, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        strClose = "OK"
        Me.Close()
    End Sub

    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        strClose = "CANCEL"
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns True when the input fails, telling callers to set e.Cancel and keep the dialog open.
    ''' Valid input, and an exception caught below, reach the end and return False, the Boolean
    ''' default.
    ''' </summary>
    Public Function fctValidierung() As Boolean
        Try
            'Kontrolle der Kurznotiz
            If Me.txbKurzNotiz.Text.Trim.Length = 0 Then
                MessageBox.Show("Die Kurznotiz darf nicht leer sein!" & vbNewLine & vbNewLine & "Bitte den Eintrag kontrollieren!", "Kontrolle Kurznotiz", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.txbKurzNotiz.Focus()
                Return True
            End If

        Catch ex As Exception
            Dim strMessage As String = "Validierung"
            Dim strArray() As String = {Me.Name, "subValidierung", Err.Number, Err.Description, "Fehler bei der Validierung"}
            fctShowMessageError(strArray, strMessage, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try
    End Function

    '********************************************************************************************************
    '******                     Formular wird geschlossen und Datenspeicherung                    **********
    '********************************************************************************************************
    Private Sub frmNotizenGlobalSng_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Kontrolle falls kein Datensatz vorhanden ist
            If intAnzahlNotizen < 0 And strAktion <> "NEW" Then Exit Sub
            ' 0 means the note no longer exists. Its overview entry is removed by forcing the DEL
            ' path of subUpdateMulti whatever strAktion is; with DirektAnzeige set, nothing
            ' changes.
            If intAnzahlNotizen = 0 And strAktion <> "NEW" Then
                subUpdateMulti("DEL")
                Exit Sub
            End If
            Select Case strAktion
                Case "EDIT", "DEL"
                    If strClose = "CANCEL" Then
                        ' Alle Änderungen am aktuellen Datensatz werden verworfen
                        bsNotizenSng.EndEdit()
                        ' kontrolliert, ob geändert. Falls ja wird abgefragt ob gespeichert werden soll.
                        If fctHatGeaendert(dsNotizenSng, "Notizen", strAktion, "") = True Then
                            ' Only a Yes answer discards the changes. Any other answer validates
                            ' and saves them, so cancelling with pending edits can still write to
                            ' the database.
                            If fctCancelMonitoring(strAktion, False, False) = DialogResult.Yes Then
                                bsNotizenSng.CancelEdit()
                            Else
                                ' Validieren
                                If fctValidierung() Then
                                    ' Invalid input keeps the form open with focus in the short
                                    ' note, which fctValidierung has already set.
                                    e.Cancel = True
                                    Exit Sub
                                End If

                                ' True means the dialog must stay open, for example when the user
                                ' wants to see a record another user changed or the save failed.
                                If fctDatenaktualisierung() Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            End If
                        End If
                    ElseIf strClose = "OK" Then
                        ' EndEdit pushes the bound control values into the row before
                        ' fctHatGeaendert looks at it.
                        bsNotizenSng.EndEdit()
                        If fctHatGeaendert(dsNotizenSng, "Notizen", strAktion, "") = True Then
                            ' Here Yes saves and any other answer discards, the reverse of the
                            ' cancel path above.
                            If fctOKMonitoring(strAktion, False, False) = DialogResult.Yes Then
                                ' Validieren
                                If fctValidierung() Then
                                    e.Cancel = True
                                    Exit Sub
                                End If

                                If fctDatenaktualisierung() Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            Else
                                bsNotizenSng.CancelEdit()
                            End If
                        End If
                    End If
                ' New and copied notes are not saved through the adapter; fctIncludeRecord inserts
                ' them and receives the new key.
                Case "NEW", "COPY"
                    If strClose = "CANCEL" Then
                        ' Alle Änderungen werden verworfen

                        ' Kontrolle ob neuer Datensatz angelegt wurde
                        If fctCancelMonitoring(strAktion, False, False) = DialogResult.Yes Then
                            ' Ja, alles o.k.
                        Else
                            ' Validieren
                            If fctValidierung() Then
                                e.Cancel = True
                                Exit Sub
                            End If
                            ' The dialog closes after this call whether the insert succeeded or
                            ' not; fctIncludeRecord reports its own errors.
                            fctIncludeRecord()
                        End If
                    ElseIf strClose = "OK" Then
                        If fctOKMonitoring(strAktion, False, False) = DialogResult.Yes Then
                            ' Validieren
                            If fctValidierung() Then
                                e.Cancel = True
                                Exit Sub
                            End If
                            fctIncludeRecord()
                        End If
                    End If
                Case Else
            End Select
            ' Reached only when the close goes ahead; the early exits above skip storing size and
            ' position.
            subSchreibenSettings()
        Catch ex As SqlException
            MessageBox.Show(ex.ToString)
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    '********************************************************************************************************
    '******                                   Aktualisieren der Daten                                **********
    '********************************************************************************************************
    Public Function fctDatenaktualisierung() As Boolean
        Try
            ' Saves only when fctHatGeaendert reports a change; otherwise it returns False and the
            ' dialog closes.
            If fctHatGeaendert(dsNotizenSng, "Notizen", strAktion, "") = True Then
                ' Update sends the changed row with the builder's commands. When a command affects
                ' zero rows, the adapter throws DBConcurrencyException, which is handled below.
                daNotizenSng.Update(dsNotizenSng, "Notizen")

                ' Update in Datenübersicht mit Code
                Select Case strAktion
                    Case "EDIT", "NEW"
                        subUpdateMulti()
                    Case "COPY"
                        subUpdateMulti()
                    Case "DEL"
                        subUpdateMulti()
                End Select

            End If

        Catch ex As System.Data.DBConcurrencyException        ' Fehlermeldung um den DB-Fehler abzufangen
            Select Case strAktion
                Case "NEW"    'Datensatz ist bereits vorhanden!"
                    fctNoIncludeMonitoring()

                Case "DEL"
                    ' Wurde von einem anderen User gelöscht
                    If fctdsNotizenGlobalSngFill() = 0 Then
                        fctDeleteNoRecordMonitoring()
                        ' After the refill the DataSet is empty; with strAktion DEL,
                        ' subUpdateMulti removes the overview row by intNotizenIdent, which needs
                        ' no current row.
                        Me.subUpdateMulti()
                    Else
                        ' Wurde von einem anderen User geändert --> wieder anzeigen
                        If fctDeleteChangeRecordMonitoring() = DialogResult.Yes Then
                            subUpdateMulti("EDIT")
                            Return True
                        Else
                            subUpdateMulti("EDIT")
                        End If
                    End If
                Case "EDIT"
                    ' Wurde von einem anderen User gelöscht
                    If fctdsNotizenGlobalSngFill() = 0 Then
                        fctEditNoRecordMonitoring()
                        Me.subUpdateMulti()
                    Else
                        ' Wurde von einem anderen User geändert
                        If fctEditChangeRecordMonitoring() = DialogResult.Yes Then
                            Return True
                        Else
                            subUpdateMulti()
                        End If
                    End If
            End Select                            ' Fehlermeldung um den DB-Fehler abzufangen

        Catch ex As Exception
            Dim strMessage As String = "Datenaktualisierung"
            Dim strArray() As String = {Me.Name, "subDatenaktualisierung", Err.Number, Err.Description, "Probleme beim Aktualisieren der Daten"}
            fctShowMessageError(strArray, strMessage, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            ' Any other error keeps the dialog open so the input is not lost.
            Return True
        End Try
    End Function

    '********************************************************************************************************
    '******                                   DataSet für Übersicht füllen                           **********
    '********************************************************************************************************
    Public Function fctdsNotizenGlobalSngFill() As Integer
        ' Clear empties the DataSet first, so Fill replaces the local row, unsaved edits included,
        ' with the database state instead of merging into it. The new count also updates
        ' intAnzahlNotizen.
        dsNotizenSng.Clear()
        dsNotizenSng.EnforceConstraints = False
        intAnzahlNotizen = daNotizenSng.Fill(dsNotizenSng, "Notizen")
        dsNotizenSng.EnforceConstraints = True
        Return intAnzahlNotizen
    End Function

    '********************************************************************************************************
    '******                              Änderung übernehmen in Datenübersicht                       **********
    '********************************************************************************************************
    Public Sub subUpdateMulti(Optional strWert As String = "")
        Try
            ' With DirektAnzeige, only the short note and change date of an existing overview row
            ' are refreshed, whatever the action, and the method ends here.
            If DirektAnzeige = True Then
                Dim dvNotizen As New DataView(dsDatenPool.Tables("Notizen"))
                dvNotizen.Sort = "NotizenIdent"
                ' Find needs the Sort on NotizenIdent and returns -1 when the note is not in the
                ' overview. A vanished note has no row, so nothing is looked up.
                Dim intPosition As Integer = If(bsNotizenSng.Count = 0, -1, dvNotizen.Find(bsNotizenSng.Current("NotizenIdent")))

                If intPosition <> -1 Then
                    dvNotizen(intPosition).BeginEdit()
                    dvNotizen(intPosition)("Kurznotiz") = bsNotizenSng.Current("Kurznotiz")
                    ' The date is stored as a string: four-digit year first, then month and day,
                    ' separated by dots.
                    dvNotizen(intPosition)("DatenAnpassungAm") = Date.Now.ToString("yyyy.MM.dd")
                    dvNotizen(intPosition).EndEdit()
                    ' AcceptChanges marks the overview edit as committed, so the overview table
                    ' does not keep it as a pending change.
                    dsDatenPool.Tables("Notizen").AcceptChanges()
                End If
                Exit Sub
            End If

            ' A non-empty strWert overrides strAktion; FormClosing and the concurrency handling
            ' use it to force DEL or EDIT.
            Dim strUpdateWert As String = IIf(strWert.Length > 0, strWert, strAktion)
            Select Case strUpdateWert
                Case "NEW", "COPY"
                    Dim dv As New DataView(dsDatenPool.Tables("Notizen"))
                    Dim dr As DataRowView = dv.AddNew
                    dr.BeginEdit()
                    ' NotizenIdent must already hold the identity from fctIncludeRecord, which
                    ' writes it into the row before calling this method.
                    dr("NotizenIdent") = bsNotizenSng.Current("NotizenIdent")
                    dr("ArtikelIdent") = 0
                    dr("ArtikelNummer") = ""
                    dr("AdressenIdent") = 0
                    dr("AdressenNummer") = ""
                    dr("LieferantenIdent") = 0
                    dr("LieferantenNummer") = ""
                    ' Global notes carry no article, address or supplier link, so the reference
                    ' fields are 0 or empty and the group is fixed.
                    dr("Gruppe") = "Global"
                    dr("Kurznotiz") = bsNotizenSng.Current("Kurznotiz")
                    dr("DatenAnlageAm") = Date.Now.ToString("yyyy.MM.dd")
                    dr.EndEdit()
                    dsDatenPool.Tables("Notizen").AcceptChanges()
                Case "EDIT"
                    Dim dvNotizen As New DataView(dsDatenPool.Tables("Notizen"))
                    dvNotizen.Sort = "NotizenIdent"
                    ' Find needs the Sort set above; -1 means the note is not in the overview, and
                    ' nothing is changed.
                    Dim intPosition As Integer = dvNotizen.Find(bsNotizenSng.Current("NotizenIdent"))
                    If intPosition <> -1 Then
                        dvNotizen(intPosition).BeginEdit()
                        dvNotizen(intPosition)("Kurznotiz") = bsNotizenSng.Current("Kurznotiz")
                        dvNotizen(intPosition)("DatenAnpassungAm") = Date.Now.ToString("yyyy.MM.dd")
                        dvNotizen(intPosition).EndEdit()
                        dsDatenPool.Tables("Notizen").AcceptChanges()
                    End If
                Case "DEL"
                    Dim dvNotizen As New DataView(dsDatenPool.Tables("Notizen"))
                    dvNotizen.Sort = "NotizenIdent"
                    ' DEL looks up by intNotizenIdent rather than the current row, so it also
                    ' works after a refill has left the DataSet empty.
                    Dim intPosition As Integer = dvNotizen.Find(intNotizenIdent)
                    If intPosition <> -1 Then
                        dvNotizen(intPosition).Delete()
                    End If
                    ' AcceptChanges after Delete removes the row from the table at once instead of
                    ' leaving it marked as deleted.
                    dsDatenPool.Tables("Notizen").AcceptChanges()
            End Select
        Catch ex As Exception
            Dim strMessage As String = "Update Übersicht"
            Dim strArray() As String = {Me.Name, "subAktionUpdateMulti", Err.Number, Err.Description, "Fehler beim Update der Records in Datenübersicht"}
            fctShowMessageError(strArray, strMessage, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Inserts the current row as a new note through a stored procedure and returns True on
    ''' success. On error it shows a message and returns False. For COPY the row is the loaded note,
    ''' so its values become a new note with a new key.
    ''' </summary>
    Function fctIncludeRecord() As Boolean
        Try
            Dim cmd As SqlCommand

            Try
                con.ConnectionString = strConnectionString    'Aktualisieren des DB-Pfades bei Wechsel
                cmd = New SqlCommand()
                cmd.Connection = con
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandText = "usp_IdentityNewNotizen"

                With cmd.Parameters
                    .Add("@AdressenIdent", SqlDbType.Int).Value = bsNotizenSng.Current("AdressenIdent")
                    .Add("@ArtikelIdent", SqlDbType.Int).Value = bsNotizenSng.Current("ArtikelIdent")
                    .Add("@LieferantenIdent", SqlDbType.Int).Value = bsNotizenSng.Current("LieferantenIdent")
                    ' With a declared size of 100, a longer short note is cut to 100 characters
                    ' when sent.
                    .Add("@Kurznotiz", SqlDbType.VarChar, 100).Value = bsNotizenSng.Current("Kurznotiz")
                    .Add("@Notiz", SqlDbType.Text).Value = bsNotizenSng.Current("Notiz")
                    ' The procedure hands the new key back through this output parameter, which is
                    ' read after ExecuteNonQuery.
                    .Add("@identity", SqlDbType.Int).Direction = ParameterDirection.Output
                End With

                ' The adapter closes the connection again after its own Fill, so it is normally
                ' closed here; the Finally below closes it whatever happens.
                If con.State = ConnectionState.Closed Then
                    con.Open()
                End If
                cmd.ExecuteNonQuery()
                ' The new key goes into both the row and intNotizenIdent, so subUpdateMulti and
                ' any later lookup use it.
                bsNotizenSng.Current("NotizenIdent") = cmd.Parameters.Item("@identity").Value
                intNotizenIdent = cmd.Parameters.Item("@identity").Value

                ' SubRoutine zum Aktualisieren der Daten in der Datenübersicht
                subUpdateMulti()
                Return True
            Catch ex As Exception
                Dim strArray() As String = {Me.Name, "fctIncludeRecord", Err.Number, Err.Description, "Anlegen eines Datensatzes nicht möglich"}
                fctShowMessageError(strArray, "Neue Notiz", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            End Try
        Finally
            con.Close()
        End Try
    End Function

    Public Sub subLesenSettings()
        Try
            Dim tstbreite As Size = fctReadSize("frmNotizenGlobalSng_Size", "A", Nothing)

            ' An empty size, as stored after a failed read, means there is no saved layout, so the
            ' designer size and position stay.
            If Not tstbreite.IsEmpty Then
                Me.Size = fctReadSize("frmNotizenGlobalSng_Size", "A", Nothing)
                Me.Location = fctReadPoint("frmNotizenGlobalSng_Location", "A", Nothing)
            End If
        Catch ex As Exception
            Dim strArray() As String = {Me.Name, "subLesenSettings", Err.Number, Err.Description, "Einstellungen für das Frame lassen sich nicht lesen"}
            fctShowMessageError(strArray, "Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            ' Writing Size(0,0) resets the saved layout; its IsEmpty is True, so the next load
            ' keeps the designer defaults.
            subWriteSize("frmNotizenGlobalSng_Size", New Size(0, 0), "A", Nothing)
            bolSizeReset = True
        End Try
    End Sub

    Public Sub subSchreibenSettings()
        Try
            ' Skipping the write preserves the reset from subLesenSettings for the next time the
            ' dialog opens.
            If bolSizeReset = True Then
                Exit Sub
            End If
            subWriteSize("frmNotizenGlobalSng_Size", Me.Size, "A", Nothing)
            subWritePoint("frmNotizenGlobalSng_Location", Me.Location, "A", Nothing)
        Catch ex As Exception
            Dim strArray() As String = {Me.Name, "subSchreibenSettings", Err.Number, Err.Description, "Einstellungen für das Frame lassen sich nicht schreiben"}
            fctShowMessageError(strArray, "Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

End Class
