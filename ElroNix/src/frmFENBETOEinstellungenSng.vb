' Edits, deletes or creates one FENBETO settings record in a modal dialog, then mirrors the result
' into the caller's list. Load reads the stored window size, takes the action and ident from the
' public properties, fills a DataSet through a stored procedure, binds the controls and runs the
' action's first step. FormClosing then asks the user, validates and saves. EDIT and DEL write
' back through the SqlDataAdapter with SqlCommandBuilder commands, while NEW and COPY insert
' through usp_IdentityNewFENBETO and take the new identity. After each save, subUpdateMulti adds,
' updates or removes the matching row in dtFENBETO or bsFENBETO, so the caller must set those
' properties before showing the form.
Option Compare Text

Imports ElroNix.modSettings
Imports ElroNix.modFunktionen
Imports ElroNix.modDialoge
Imports ElroNix.modDB
Imports ElroNix.modStyleAndEvents

Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms

''' <summary>
''' Modal dialog for a single FENBETO record; the caller sets the four public properties, shows the
''' form, and afterwards finds its own list table or BindingSource already updated.
''' </summary>
Public Class frmFENBETOEinstellungenSng
    ''' <summary>
    ''' Filled by subDBZugriff and refilled by fctdsFENBETOEinstellungenSngFill; its Update writes
    ''' EDIT and DEL changes back.
    ''' </summary>
    Private daFENBETOEinstellungenSng As SqlDataAdapter
    ''' <summary>
    ''' Holds the single table "FENBETO" with at most the one requested record, or the one added row
    ''' for NEW.
    ''' </summary>
    Private dsFENBETOEinstellungenSng As DataSet

    ''' <summary>
    ''' Stored-procedure select command, kept so that the adapter can run the same query again on
    ''' refill.
    ''' </summary>
    Private cmd As SqlCommand
    ''' <summary>
    ''' Its generated UPDATE, INSERT and DELETE commands are what daFENBETOEinstellungenSng.Update
    ''' runs.
    ''' </summary>
    Private cmb As SqlCommandBuilder
    ''' <summary>
    ''' Created in subDBZugriff and reused by fctIncludeRecord, so the insert relies on subDBZugriff
    ''' having run first.
    ''' </summary>
    Private con As SqlConnection
    ''' <summary>
    ''' Binds the controls to the "FENBETO" table; its Current row is the record that all save and
    ''' copy steps read.
    ''' </summary>
    Private bsFENBETOEinstellungenSng As BindingSource

    ''' <summary>
    ''' Row count from the last Fill: 0 means no record was found, and -1 means the read failed.
    ''' Shown and FormClosing use it to close at once and to skip saving.
    ''' </summary>
    Private intAnzahlFENBETOEinstellungen As Integer

    Private strAktion As String                         'Aktion, die gestartet wurde
    Private strGruppe As String                         'Gruppe von der Aktion aufgerufen wird

    ''' <summary>
    ''' Ident passed in by the caller; after a successful insert it holds the new identity, which
    ''' subUpdateMulti writes into the caller's row.
    ''' </summary>
    Private intFENBETOIdent As Integer

    Private bolDelFlagArtikelIdent As Boolean

    Private strClose As String = "CANCEL"                  'Parameter wird gesetzt um zu sehen ob OK oder CANCEL
    ''' <summary>
    ''' Set when reading the settings failed; it stops subSchreibenSettings from overwriting the
    ''' reset size on close.
    ''' </summary>
    Private bolSizeReset As Boolean = False

    Public Property FENBETOEinstellungenSng_FENBETOIdent As Integer
    ''' <summary>
    ''' Expected values are NEW, EDIT, DEL and COPY; any other value gets the edit title but no
    ''' action on load or close.
    ''' </summary>
    Public Property FENBETOEinstellungenSng_Aktion As String
    ''' <summary>
    ''' The caller's list table; NEW and COPY append the saved record here.
    ''' </summary>
    Public Property dtFENBETO As DataTable
    ''' <summary>
    ''' The caller's list binding; EDIT overwrites its Current row and DEL removes it.
    ''' </summary>
    Public Property bsFENBETO As BindingSource

#Region "Formular-Load"
    ''' <summary>
    ''' The order matters. subLesenStartwerte sets intFENBETOIdent, which the query in subDBZugriff
    ''' needs. The binding needs the filled DataSet, and subDoAction needs the BindingSource.
    ''' </summary>
    Private Sub frmFENBETOEinstellungen_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Mono closes a modal form as soon as a button's DialogResult is set, before the button's Click
        ' runs; Abbrechen closes the form through its own handler.
        btnAbbrechen.DialogResult = DialogResult.None
        ' Runs before the form is shown, so a stored size and location are applied without a
        ' visible jump.
        subLesenSettings()                      'Lesen der Einstellungen
        subLesenStartwerte()                    'Steuerungswerte von übergebener Ebene lesen
        subDBZugriff()                          'Datenbankzugriff und Abfüllen der Ansicht

        'Aktionsfelder deaktivieren oder umkehren. UmkehrBoolean steuert die Aktion
        subControlStyle(Me, False, IIf(strAktion = "DEL", True, False))                 'Alle Controls disablen oder enablen

        ' Must follow subDBZugriff, because the BindingSource points at the DataSet that the query
        ' created.
        subDatenBindung()
        ' Needs the BindingSource from subDatenBindung, because NEW calls AddNew and DEL edits
        ' Current.
        subDoAction()                           'Aktionen ausführen
        ttFENBETO.Active = subReadBoolean("SysQuickInfo", "A"c, Nothing)                                     'ToolTip aktivieren

        ' Hidden for every record, but the GlobalFENBETO value stays bound and is still saved.
        chbGlobalFENBETO.Visible = False                         'Standard Wert zurücksetzen

        ' Set last, so chbGlobalFENBETO_CheckedChanged ignores values that arrive during binding.
        intStart = 1
    End Sub

    Private Sub frmFENBETOEinstellungenSng_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown
        ' A missing record, or a failed read (-1), closes the dialog at once, and FormClosing then
        ' shows the notice for a missing one.
        If intAnzahlFENBETOEinstellungen <= 0 And Not strAktion = "NEW" Then Me.Close()
        txbFENBETONummer.Focus()
    End Sub

    ''' <summary>
    ''' Copies the action and ident out of the public properties into fields and sets the window
    ''' title to match the action.
    ''' </summary>
    Public Sub subLesenStartwerte()
        Try
            'aktionen lesen
            strAktion = FENBETOEinstellungenSng_Aktion
            intFENBETOIdent = FENBETOEinstellungenSng_FENBETOIdent

            Dim strGruppe As String = "FENBETO"

            'SubTitle zuordnen
            Select Case strAktion
                Case "NEW"
                    Me.Text = strGruppe & " neu anlegen"
                Case "DEL"
                    Me.Text = strGruppe & " - löschen"
                Case "COPY"
                    Me.Text = strGruppe & " - kopieren"
                Case "EDIT"
                    Me.Text = strGruppe & " - anzeigen / bearbeiten"
                ' Any unknown or empty action is titled like EDIT.
                Case Else
                    Me.Text = strGruppe & " - anzeigen / bearbeiten"
            End Select

        Catch ex As Exception
            Dim strMSGTEXT() As String = {Me.Name, "subLesenStartwerte", Err.Number, Err.Description, "Fehler bei der Startwert-Übergabe"}
            fctShowMessageError(strMSGTEXT, "Start-Parameter", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Performs the first step of the action right after binding: NEW appends a blank row, and DEL
    ''' asks and then marks the row; EDIT and COPY change nothing here.
    ''' </summary>
    Public Sub subDoAction()
        Try
            Select Case strAktion
                Case "EDIT"

                Case "NEW"
                    ' For NEW the query returned no rows, so this added row is the only record and
                    ' becomes Current.
                    bsFENBETOEinstellungenSng.AddNew()

                    'Defaultwert der Hautpgruppe setzen
                    cbHauptgruppe.SelectedValue = 1
                    ' The stored group starts at 0, the value that fctValidierung rejects as an
                    ' empty main group.
                    bsFENBETOEinstellungenSng.Current.Item("HauptGruppenIdent") = 0
                    ' Possible only because subDBZugriff cleared ReadOnly on this column.
                    bsFENBETOEinstellungenSng.Current.Item("FENBETOIdent") = Me.intFENBETOIdent

                Case "DEL"
                    Dim dr As DialogResult = MessageBox.Show("Sie möchten die FENBETO löschen?" & vbNewLine & _
                                                       "Empfehlung:" & vbNewLine & _
                                                       "Sperren Sie die FENBETO!" & vbNewLine & _
                                                       "Dabei bleiben die Daten erhalten und können" & vbNewLine & _
                                                       "jederzeit wieder aktiviert werden." & vbNewLine & vbNewLine & _
                                                       "FENBETO löschen?", "Löschung FENBETO" _
                                                       , MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                    If dr = Windows.Forms.DialogResult.Yes Then
                        ' The row is only flagged, not removed, so the later adapter Update sends
                        ' an UPDATE of DelFlag rather than a DELETE.
                        bsFENBETOEinstellungenSng.Current.Item("DelFlag") = True
                        ' Commits the flag into the DataRow, so the change check in FormClosing
                        ' sees a modified row.
                        bsFENBETOEinstellungenSng.EndEdit()
                    Else
                        ' On "No" the dialog continues as a plain edit, so FormClosing and
                        ' subUpdateMulti take the EDIT path from here on.
                        strAktion = "EDIT"
                        Me.Text = "FENBETO - anzeigen / bearbeiten"
                    End If
                Case "COPY"

            End Select

        Catch ex As Exception
            Dim strMSGTEXT() As String = {Me.Name, "subDoAction", Err.Number, Err.Description, "Fehler bei der Startwert-Übergabe"}
            fctShowMessageError(strMSGTEXT, "Aktionen ausführen", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the connection, the select command, the adapter and the command builder, and fills
    ''' the DataSet with the record for intFENBETOIdent. It records the row count that decides
    ''' whether the dialog stays open.
    ''' </summary>
    Public Sub subDBZugriff()
        Try
            ' strConnectionString is read here rather than kept, so every new dialog uses the
            ' value current at that moment.
            Dim strConnection As String = strConnectionString            'Sichern des ConnectionStrings

            con = New SqlConnection
            con.ConnectionString = strConnection

            dsFENBETOEinstellungenSng = New DataSet
            cmd = New SqlCommand

            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectFENBETOEinstellungenSng"
            ' SmallInt, so intFENBETOIdent must lie between -32768 and 32767.
            cmd.Parameters.Add("@FENBETOIdent", SqlDbType.SmallInt).Value = intFENBETOIdent

            daFENBETOEinstellungenSng = New SqlDataAdapter(cmd)
            ' AddWithKey loads the primary key, which SqlCommandBuilder needs to generate the
            ' UPDATE and DELETE commands used by daFENBETOEinstellungenSng.Update.
            daFENBETOEinstellungenSng.MissingSchemaAction = MissingSchemaAction.AddWithKey

            cmb = New SqlCommandBuilder(daFENBETOEinstellungenSng)

            ' Constraints are switched off while filling and checked once when they are switched
            ' back on, not row by row.
            dsFENBETOEinstellungenSng.EnforceConstraints = False
            ' Fill returns the number of rows loaded: 1 for an existing record, 0 when none
            ' matches, for example with NEW.
            intAnzahlFENBETOEinstellungen = daFENBETOEinstellungenSng.Fill(dsFENBETOEinstellungenSng, "FENBETO")
            dsFENBETOEinstellungenSng.EnforceConstraints = True
            ' AddWithKey makes the identity read-only; NEW and the insert write it (as the other dialogs allow)
            dsFENBETOEinstellungenSng.Tables("FENBETO").Columns("FENBETOIdent").ReadOnly = False

        Catch ex As Exception
            ' A failure before or during Fill leaves the count at 0, and it becomes -1 here. A
            ' failure after a successful Fill keeps the real count, for example 1.
            If intAnzahlFENBETOEinstellungen = 0 Then intAnzahlFENBETOEinstellungen = -1
            Dim strMSGTEXT() As String = {Me.Name, "subDBZugriff", Err.Number, Err.Description, "Fehler beim Datenbankzugriff"}
            fctShowMessageError(strMSGTEXT, "Datenbankzugriff", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Creates the BindingSource over the "FENBETO" table and binds every editable control to its
    ''' column. The group combo gets its list from the shared cross-reference table
    ''' dsCrossRefZusatz.
    ''' </summary>
    Public Sub subDatenBindung()
        bsFENBETOEinstellungenSng = New BindingSource

        'Datenbindung herstellen
        bsFENBETOEinstellungenSng.DataSource = dsFENBETOEinstellungenSng
        bsFENBETOEinstellungenSng.DataMember = "FENBETO"

        txbFENBETONummer.DataBindings.Add("Text", bsFENBETOEinstellungenSng, "FENBETONummer")
        txbBezeichnung.DataBindings.Add("Text", bsFENBETOEinstellungenSng, "Bezeichnung")

        ' Binds the Rtf property, so formatted text is stored in MerkmaleDokument.
        rtbMerkmaleDokument.DataBindings.Add("Rtf", bsFENBETOEinstellungenSng, "MerkmaleDokument")

        With cbHauptgruppe                                  'Combobox mit Liste (dsCrossRefZusatz) füllen
            .BeginUpdate()
            .DataSource = dsCrossRefZusatz.Tables("FENBETOHauptgruppen")
            .DisplayMember = "Hauptgruppe"
            .ValueMember = "FENBETOHauptgruppenIdent"
            .EndUpdate()
            ' The list is assigned before this binding, so the bound HauptGruppenIdent can be
            ' matched against FENBETOHauptgruppenIdent values.
            .DataBindings.Add("SelectedValue", bsFENBETOEinstellungenSng, "HauptGruppenIdent")
        End With
        ' When the bound value matches no list entry, the first group is selected so the box does
        ' not show an empty selection.
        If cbHauptgruppe.SelectedIndex = -1 Then cbHauptgruppe.SelectedIndex = 0

        txbErsatzZeichenMerkmal.DataBindings.Add("Text", bsFENBETOEinstellungenSng, "ErsatzZeichenMerkmal")
        txbErsatzZeichenWert.DataBindings.Add("Text", bsFENBETOEinstellungenSng, "ErsatzZeichenWert")
        txbErsatzZeichenMe.DataBindings.Add("Text", bsFENBETOEinstellungenSng, "ErsatzZeichenMe")

        ' formattingEnabled is True, so the Text is converted to and from the column's type.
        nudSRF.DataBindings.Add("Text", bsFENBETOEinstellungenSng, "SRF", True)

        ' The checkbox stays bound even though Load hides it, so the stored flag is kept on every
        ' save.
        chbGlobalFENBETO.DataBindings.Add("Checked", bsFENBETOEinstellungenSng, "GlobalFENBETO")
        chbSperre.DataBindings.Add("Checked", bsFENBETOEinstellungenSng, "Sperre")

        _10txbBemerkung.DataBindings.Add("Text", bsFENBETOEinstellungenSng, "Bemerkung")
    End Sub

    ''' <summary>
    ''' FormClosing reads strClose to tell OK from Cancel.
    ''' </summary>
    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        ' If closing is then cancelled, strClose stays "OK", so a later close through the window's
        ' box is also handled as OK.
        strClose = "OK"
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closing through the window's box without any earlier OK is handled as CANCEL, because the
    ''' field starts with that value.
    ''' </summary>
    Private Sub btnAbbrechen_Click(sender As System.Object, e As System.EventArgs) Handles btnAbbrechen.Click
        strClose = "CANCEL"
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns True when a check fails, after showing a notice and focusing the field; returns
    ''' False when saving may go ahead. The checks run in order: main group, number, description.
    ''' </summary>
    Public Function fctValidierung(ByVal VonWem As Object) As Boolean
        Try
            ' A record marked for deletion is saved without any field checks.
            If strAktion = "DEL" Then Return False 'Bei Löschung ist eine Datenvalidierung nicht notwendig

            ' Checks the combo's value, not the row: a group of 0 counts as empty.
            If cbHauptgruppe.SelectedValue = 0 Then
                MessageBox.Show("Die Hauptgruppe darf nicht leer sein!" & vbNewLine & vbNewLine & _
                                "Bitte den Eintrag kontrollieren!", "Kontrolle Hauptgruppe", MessageBoxButtons.OK, MessageBoxIcon.Information)
                cbHauptgruppe.Focus()
                Return True
            End If

            ' Only whitespace counts as empty, because of Trim.
            If txbFENBETONummer.Text.Trim.Length = 0 Then
                MessageBox.Show("Die FENBETO-Nummer darf nicht leer sein!" & vbNewLine & vbNewLine & _
                                "Bitte den Eintrag kontrollieren!", "Kontrolle FENBETO-Nummer", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txbFENBETONummer.Focus()
                Return True
            End If

            If txbBezeichnung.Text.Trim.Length = 0 Then
                MessageBox.Show("Die Bezeichnung darf nicht leer sein!" & vbNewLine & vbNewLine & _
                                "Bitte den Eintrag kontrollieren!", "Kontrolle Bezeichnung", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txbBezeichnung.Focus()
                Return True
            End If

        Catch ex As Exception
            Dim strMSGTEXT() As String = {Me.Name, "subValidierung", Err.Number, Err.Description, "Fehler bei der Validierung"}
            fctShowMessageError(strMSGTEXT, "Validierung", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try
    End Function

#End Region

#Region "Formular-Close"
    ''' <summary>
    ''' Decides on close whether to save, to discard or to keep the dialog open (e.Cancel = True),
    ''' according to the action, the button and the user's answers.
    ''' </summary>
    Private Sub frmFENBETOEinstellungenSng_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' A failed read closes without any notice and without saving the window settings.
        If intAnzahlFENBETOEinstellungen < 0 And Not strAktion = "NEW" Then Exit Sub
        ' No record found: the notice is shown and the entry is removed from the caller's list
        ' with DEL, whatever the action was.
        If intAnzahlFENBETOEinstellungen = 0 And Not strAktion = "NEW" Then
            fctNoRecordMonitoring(0)                            'Hinweismeldung
            subUpdateMulti("DEL")                               'In übergeordnete Listen eintragen
            Exit Sub
        Else
            Select Case strAktion
                Case "EDIT", "DEL"                              'Anzeigen
                    If strClose = "CANCEL" Then
                        ' Commits pending control edits into the row first, so fctHatGeaendert
                        ' compares current values.
                        bsFENBETOEinstellungenSng.EndEdit()
                        If fctHatGeaendert(dsFENBETOEinstellungenSng, "FENBETO", strAktion, "") Then
                            ' A Yes answer discards the changes. Any other answer saves, and the
                            ' dialog stays open when validation or saving fails.
                            If fctCancelMonitoring(strAktion, False, False) = Windows.Forms.DialogResult.Yes Then
                                bsFENBETOEinstellungenSng.CancelEdit()
                            Else
                                ' With DEL, validation returns False at once, so the flagged row
                                ' goes straight to fctDatenaktualisierung.
                                If fctValidierung("Schaltfläche") Then
                                    e.Cancel = True
                                    Exit Sub
                                Else                                                                                'Keine Fehler, weiter geht's
                                    ' True from the update routine means the user chose to look at
                                    ' the reloaded record, so the form stays open.
                                    If fctDatenaktualisierung() Then                                  'aufrufen der Update-Routine
                                        e.Cancel = True
                                        Exit Sub
                                    End If
                                End If
                            End If
                        End If
                    ElseIf strClose = "OK" Then
                        bsFENBETOEinstellungenSng.EndEdit()
                        If fctHatGeaendert(dsFENBETOEinstellungenSng, "FENBETO", strAktion, "") Then
                            ' Here Yes means save, and any other answer discards.
                            If fctOKMonitoring(strAktion, False, False) = Windows.Forms.DialogResult.Yes Then
                                If fctValidierung("Schaltfläche") Then
                                    e.Cancel = True
                                    Exit Sub
                                Else                                                    'Keine Fehler, weiter geht's
                                    If fctDatenaktualisierung() Then                  'aufrufen der Update-Routine
                                        e.Cancel = True
                                        Exit Sub
                                    End If
                                End If
                            Else
                                bsFENBETOEinstellungenSng.CancelEdit()
                            End If
                        End If
                    End If

                ' New and copied records are not written through the adapter but inserted by
                ' usp_IdentityNewFENBETO in fctIncludeRecord. No change check runs first, so the
                ' prompt always appears.
                Case "NEW", "COPY"                              'Neuanlage
                    If strClose = "CANCEL" Then
                        ' Any answer other than Yes still validates and inserts, so cancelling a
                        ' new record only skips saving on Yes.
                        If fctCancelMonitoring(strAktion, False, False) <> Windows.Forms.DialogResult.Yes Then            'Abfrage, ob der Bediener Abbrechen will
                            If fctValidierung("Schaltfläche") Then
                                e.Cancel = True
                                Exit Sub
                            Else
                                ' On a failed insert the dialog stays open with the entered
                                ' values.
                                If Not fctIncludeRecord() Then                  'Datensatz anlegen!
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            End If
                        End If

                    ElseIf strClose = "OK" Then                         '"OK" geklickt
                        If fctOKMonitoring(strAktion, False, False) = Windows.Forms.DialogResult.Yes Then
                            If fctValidierung("Schaltfläche") Then
                                e.Cancel = True
                                Exit Sub
                            Else                                                    'Keine Fehler, weiter geht's
                                If Not fctIncludeRecord() Then                  'Datensatz anlegen!
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If
            End Select
        End If

        ' Reached only when the dialog really closes through the normal paths; each Exit Sub above
        ' skips saving the window settings.
        subSchreibenSettings()                                  'Einstellungen des Frames sichern
    End Sub

    ''' <summary>
    ''' Writes the changed record through the adapter and updates the caller's list. It returns True
    ''' only when a concurrency conflict leaves the user wanting to see the reloaded record, which
    ''' keeps the dialog open. Any other exception is not caught here.
    ''' </summary>
    Public Function fctDatenaktualisierung() As Boolean
        Try
            If fctHatGeaendert(dsFENBETOEinstellungenSng, "FENBETO", strAktion, "") Then
                ' The SqlCommandBuilder commands compare with the originally read values; if no
                ' row matches, DBConcurrencyException is thrown and handled below.
                daFENBETOEinstellungenSng.Update(dsFENBETOEinstellungenSng, "FENBETO")

                Select Case strAktion
                    Case "EDIT", "NEW"
                        subUpdateMulti()
                    Case "COPY"
                        subUpdateMulti()
                    Case "DEL"
                        subUpdateMulti()
                End Select
            End If
        Catch exDBC As DBConcurrencyException
            ' The record was changed or deleted in the meantime; after a refill, the branch
            ' depends on whether the row still exists.
            Select Case strAktion
                Case "NEW"
                    fctNoIncludeMonitoring()

                Case "DEL"
                    ' Zero rows after the refill: the record is already gone, so it is removed
                    ' from the caller's list under DEL.
                    If fctdsFENBETOEinstellungenSngFill() = 0 Then
                        fctDeleteNoRecordMonitoring()
                        subUpdateMulti()
                    Else
                        ' The record still exists but was changed: the caller's row gets the
                        ' reloaded values either way. Yes returns True so the user sees them in
                        ' the open dialog.
                        If fctDeleteChangeRecordMonitoring() = Windows.Forms.DialogResult.Yes Then
                            subUpdateMulti("EDIT")
                            Return True
                        Else
                            subUpdateMulti("EDIT")
                        End If
                    End If

                Case "EDIT"
                    If fctdsFENBETOEinstellungenSngFill() = 0 Then
                        fctEditNoRecordMonitoring()
                        subUpdateMulti()
                    Else
                        ' Yes keeps the dialog open with the refilled values; any other answer
                        ' copies them into the caller's row and lets the dialog close.
                        If fctEditChangeRecordMonitoring() = Windows.Forms.DialogResult.Yes Then
                            Return True
                        Else
                            subUpdateMulti()
                        End If
                    End If
            End Select
        End Try
    End Function

    ''' <summary>
    ''' Reloads the record with the existing adapter and command, discarding any local changes, and
    ''' updates and returns the stored row count.
    ''' </summary>
    Public Function fctdsFENBETOEinstellungenSngFill() As Integer
        dsFENBETOEinstellungenSng.Clear()
        dsFENBETOEinstellungenSng.EnforceConstraints = False
        intAnzahlFENBETOEinstellungen = daFENBETOEinstellungenSng.Fill(dsFENBETOEinstellungenSng, "FENBETO")
        dsFENBETOEinstellungenSng.EnforceConstraints = True

        Return intAnzahlFENBETOEinstellungen
    End Function

    ''' <summary>
    ''' Mirrors the saved record into the caller's list. strWert, when not empty, overrides the
    ''' current action; for example "DEL" removes the row even while strAktion is EDIT.
    ''' </summary>
    Public Sub subUpdateMulti(Optional ByVal strWert As String = "")
        ' Example: subUpdateMulti("EDIT") uses EDIT; subUpdateMulti() uses strAktion.
        Dim strAktionAktuell As String = IIf(strWert.Length > 0, strWert, Me.strAktion)

        'laden der Gruppe
        Dim bsCrossRefFENBETOHauptgruppen As New BindingSource

        'Kontrolle für Aktualisierung dbs-Tabellen
        If Not strAktionAktuell = "DEL" Then
            bsCrossRefFENBETOHauptgruppen.DataSource = dsCrossRefZusatz
            bsCrossRefFENBETOHauptgruppen.DataMember = "FENBETOHauptgruppen"
            ' Moves to the cross-reference row whose ident equals the record's HauptGruppenIdent,
            ' whose display name HauptGruppe is then copied into the list.
            bsCrossRefFENBETOHauptgruppen.Position = bsCrossRefFENBETOHauptgruppen.Find("FENBETOHauptgruppenIdent", bsFENBETOEinstellungenSng.Current.Item("HauptGruppenIdent"))
        End If

        'Kontrolle was geändert werden soll New, Delete, Edit
        Select Case strAktionAktuell
            Case "NEW", "COPY"
                Dim drFENBETOEinstellungenSng As DataRow
                Dim dtFENBETOEinstellungenSng As DataTable

                dtFENBETOEinstellungenSng = Me.dtFENBETO

                drFENBETOEinstellungenSng = dtFENBETOEinstellungenSng.NewRow

                With drFENBETOEinstellungenSng
                    ' After fctIncludeRecord this holds the new identity, so the list row carries
                    ' the database key.
                    .Item("FENBETOIdent") = intFENBETOIdent
                    .Item("FENBETONummer") = bsFENBETOEinstellungenSng.Current.Item("FENBETONummer")
                    .Item("Bezeichnung") = bsFENBETOEinstellungenSng.Current.Item("Bezeichnung")
                    .Item("HauptGruppe") = bsCrossRefFENBETOHauptgruppen.Current.Item("HauptGruppe")
                    ' A DBNull flag is written as False, because the list holds plain Booleans
                    ' here.
                    .Item("GlobalFENBETO") = IIf(IsDBNull(bsFENBETOEinstellungenSng.Current.Item("GlobalFENBETO")), False, bsFENBETOEinstellungenSng.Current.Item("GlobalFENBETO"))
                    .Item("Sperre") = IIf(IsDBNull(bsFENBETOEinstellungenSng.Current.Item("Sperre")), False, bsFENBETOEinstellungenSng.Current.Item("Sperre"))
                End With

                dtFENBETOEinstellungenSng.Rows.Add(drFENBETOEinstellungenSng)
                drFENBETOEinstellungenSng.EndEdit()                                             'sicherheitshalber

            Case "EDIT"
                ' Writes into the calling list's current row, so the caller must have positioned
                ' bsFENBETO on the edited record. The same holds for RemoveCurrent under DEL.
                Dim drFENBETOEinstellungenSng As DataRowView = bsFENBETO.Current

                With drFENBETOEinstellungenSng
                    .Item("FENBETONummer") = bsFENBETOEinstellungenSng.Current.Item("FENBETONummer")
                    .Item("Bezeichnung") = bsFENBETOEinstellungenSng.Current.Item("Bezeichnung")
                    .Item("HauptGruppe") = bsCrossRefFENBETOHauptgruppen.Current.Item("HauptGruppe")
                    .Item("GlobalFENBETO") = IIf(IsDBNull(bsFENBETOEinstellungenSng.Current.Item("GlobalFENBETO")), False, bsFENBETOEinstellungenSng.Current.Item("GlobalFENBETO"))
                    .Item("Sperre") = IIf(IsDBNull(bsFENBETOEinstellungenSng.Current.Item("Sperre")), False, bsFENBETOEinstellungenSng.Current.Item("Sperre"))
                End With

                drFENBETOEinstellungenSng.EndEdit()                                             'sicherheitshalber

            Case "DEL"
                ' Removes the entry at the caller's current position; this changes only the
                ' caller's list, not the database.
                bsFENBETO.RemoveCurrent()
                bsFENBETO.EndEdit()
        End Select

    End Sub

    Public Function fctIncludeRecord() As Boolean
        Dim strConnection As String = strConnectionString               'Sichern des ConnectionStrings

        ' Reuses the connection that subDBZugriff created, with the current connection string.
        con.ConnectionString = strConnection

        Dim cmdInsert As New SqlCommand

        cmdInsert.Connection = con
        cmdInsert.CommandType = CommandType.StoredProcedure
        cmdInsert.CommandText = "usp_IdentityNewFENBETO"
        With cmdInsert.Parameters
            ' The declared sizes (15, 70, 20, 10, 10) bound the text that is sent.
            .Add("@FENBETONummer", SqlDbType.VarChar, 15).Value = bsFENBETOEinstellungenSng.Current.Item("FENBETONummer")
            .Add("@Bezeichnung", SqlDbType.VarChar, 70).Value = bsFENBETOEinstellungenSng.Current.Item("Bezeichnung")
            ' TinyInt takes 0 to 255, so the group ident must lie in that range.
            .Add("@HauptGruppenIdent", SqlDbType.TinyInt).Value = bsFENBETOEinstellungenSng.Current.Item("HauptGruppenIdent")
            .Add("@GlobalFENBETO", SqlDbType.Bit).Value = IIf(IsDBNull(bsFENBETOEinstellungenSng.Current.Item("GlobalFENBETO")), False, bsFENBETOEinstellungenSng.Current.Item("GlobalFENBETO"))
            .Add("@ErsatzZeichenMerkmal", SqlDbType.VarChar, 20).Value = bsFENBETOEinstellungenSng.Current.Item("ErsatzZeichenMerkmal")
            .Add("@ErsatzZeichenWert", SqlDbType.VarChar, 10).Value = bsFENBETOEinstellungenSng.Current.Item("ErsatzZeichenWert")
            .Add("@ErsatzZeichenMe", SqlDbType.VarChar, 10).Value = bsFENBETOEinstellungenSng.Current.Item("ErsatzZeichenMe")
            ' A DBNull or 0 SRF is sent as 0; any other value is sent unchanged, for example 5
            ' stays 5.
            .Add("@SRF", SqlDbType.TinyInt).Value = IIf(IsDBNull(bsFENBETOEinstellungenSng.Current.Item("SRF")) OrElse bsFENBETOEinstellungenSng.Current.Item("SRF") = 0, 0, bsFENBETOEinstellungenSng.Current.Item("SRF"))
            .Add("@Sperre", SqlDbType.Bit).Value = IIf(IsDBNull(bsFENBETOEinstellungenSng.Current.Item("Sperre")), False, bsFENBETOEinstellungenSng.Current.Item("Sperre"))
            .Add("@Bemerkung", SqlDbType.Text).Value = bsFENBETOEinstellungenSng.Current.Item("Bemerkung")
            .Add("@MerkmaleDokument", SqlDbType.NText).Value = bsFENBETOEinstellungenSng.Current.Item("MerkmaleDokument")

            ' The procedure returns the new record's ident in this output parameter, which is read
            ' after ExecuteNonQuery.
            .Add("@identity", SqlDbType.Int).Direction = ParameterDirection.Output
        End With

        Try
            ' The connection is opened only when it is closed and is closed again in Finally.
            If con.State = ConnectionState.Closed Then con.Open()

            cmdInsert.ExecuteNonQuery()

            ' Writing the ident back into the bound row needs the ReadOnly flag that subDBZugriff
            ' cleared.
            bsFENBETOEinstellungenSng.Current.Item("FENBETOIdent") = cmdInsert.Parameters.Item("@identity").Value
            intFENBETOIdent = cmdInsert.Parameters.Item("@identity").Value
        Catch ex As Exception
            Dim strMSGTEXT() As String = {Me.Name, "fctIncludeRecord", Err.Number, Err.Description, "Fehler beim Anlegen des Datensatzes"}
            fctShowMessageError(strMSGTEXT, "Datenbankzugriff", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
            ' Finally still runs before the return, so the connection is closed on failure as
            ' well.
            Return False
        Finally
            con.Close()
        End Try

        ' Runs only after a successful insert, with intFENBETOIdent already set to the new
        ' identity.
        subUpdateMulti()

        Return True
    End Function
#End Region

#Region "Einstellungen der Formulare"
    ''' <summary>
    ''' Applies the size and location saved on an earlier close. On a read error it stores an empty
    ''' size and blocks writing for this session.
    ''' </summary>
    Public Sub subLesenSettings()
        Try
            Dim size As Size = fctReadSize("frmFENBETOEinstellungenSng_Size", "A"c, Nothing)
            ' An empty (0 × 0) size means nothing was saved, and the designer's size and position
            ' stay.
            If Not size.IsEmpty Then                                    'wurde beim letzten Aufruf eine Größe gespeichert?
                Me.Size = fctReadSize("frmFENBETOEinstellungenSng_Size", "A"c, Nothing)
                Me.Location = fctReadPoint("frmFENBETOEinstellungenSng_Location", "A"c, Nothing)
            End If

        Catch ex As Exception
            Dim strMSGTEXT() As String = {Me.Name, "subLesenSettings", Err.Number, Err.Description, "Einstellungen für das Frame lassen sich nicht lesen"}
            fctShowMessageError(strMSGTEXT, "Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            ' A stored 0 × 0 size counts as nothing saved on the next open, so the designer's
            ' layout is used again.
            subWriteSize("frmFENBETOEinstellungenSng_Size", New Size(0, 0), "A"c, Nothing)
            bolSizeReset = True
        End Try
    End Sub

    ''' <summary>
    ''' Stores the current size and location on close, unless reading them failed in
    ''' subLesenSettings.
    ''' </summary>
    Public Sub subSchreibenSettings()
        Try
            If bolSizeReset Then Exit Sub

            subWriteSize("frmFENBETOEinstellungenSng_Size", Me.Size, "A"c, Nothing)
            subWritePoint("frmFENBETOEinstellungenSng_Location", Me.Location, "A"c, Nothing)

        Catch ex As Exception
            Dim strMSGTEXT() As String = {Me.Name, "subSchreibenSettings", Err.Number, Err.Description, "Einstellungen für das Frame lassen sich nicht schreiben"}
            fctShowMessageError(strMSGTEXT, "Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Stays 0 until Load has finished binding, then becomes 1, so the global check runs only on
    ''' user changes.
    ''' </summary>
    Dim intStart As Integer = 0
    ''' <summary>
    ''' When the box is ticked, it looks through the caller's list for another FENBETO in the same
    ''' main group that is already global and then removes the tick again.
    ''' </summary>
    Private Sub chbGlobalFENBETO_CheckedChanged(sender As System.Object, e As System.EventArgs)
        If intStart = 1 AndAlso chbGlobalFENBETO.Checked = True Then                                            'nur wenn der Start schon abgeschlossen ist
            ' A group value of 0 or less counts as no group chosen.
            If cbHauptgruppe.SelectedValue > 0 Then
                ' Rule kept here: within one main group only one FENBETO may be global. Because of
                ' Option Compare Text, the number and group comparisons ignore case.
                For Each drFENBETOEinstellungenSng As DataRow In dtFENBETO.Rows                                     'Loop um alle gespeicherten FENBETO's zu durchsuchen
                    ' The GlobalFENBETO text is converted to Boolean, so only rows whose flag
                    ' reads "True" match. A row with the same number is skipped, so the record
                    ' being edited does not block itself.
                    If drFENBETOEinstellungenSng("FENBETONummer").ToString <> txbFENBETONummer.Text And _
                    drFENBETOEinstellungenSng("HauptGruppe").ToString = cbHauptgruppe.Text And _
                    drFENBETOEinstellungenSng("GlobalFENBETO").ToString Then

                        MessageBox.Show("Die FENBETO mit der Nummer " & drFENBETOEinstellungenSng("FENBETONummer").ToString & vbNewLine & _
                                            "wurde bereits zur globalen FENBETO erklärt!" & vbNewLine & vbNewLine & _
                                            "Häkchen wird zurückgesetzt!", "Kontrolle globale FENBETO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ' Unchecking raises CheckedChanged again, which the guard ignores because
                        ' Checked is then False.
                        chbGlobalFENBETO.Checked = False
                    End If
                Next
            Else
                ' The tick is removed before the notice, so it does not stay set while the message
                ' is open.
                chbGlobalFENBETO.Checked = False                                                                'Häkchen wieder entfernen
                MessageBox.Show("Zur Überprüfung der globalen FENBETO " & vbNewLine & _
                                "darf die Hauptgruppe nicht leer sein!" & vbNewLine & vbNewLine & _
                                "Bitte den Eintrag kontrollieren!", "Kontrolle Hauptgruppe", MessageBoxButtons.OK, MessageBoxIcon.Information)
                cbHauptgruppe.Focus()
            End If
        End If
    End Sub
End Class
