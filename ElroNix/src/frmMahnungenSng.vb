' Shows a single reminder row, loaded by MahnungIdent through a stored procedure, in a dialog,
' together with the journal rows of the invoice given by BuchungsIdent. Load reads the saved
' window layout, sets the title from Aktion, fills both DataSets, binds the controls and finally
' applies the action, so each step relies on what the one before it built. On closing, the pressed
' button and the action decide, after a prompt, whether changes go back through the adapter whose
' commands SqlCommandBuilder generates. After a save or delete, the shared data pool tables for
' reminders and open items are reloaded. Journal entries open in a separate dialog from the grid,
' its context menu or keys, each gated by access rights. Option Compare Text makes every string
' comparison here case-insensitive, so "del" matches the "DEL" cases.
Option Compare Text

Imports ElroNix.modDB
Imports ElroNix.modDialoge
Imports ElroNix.modFehlerCodes
Imports ElroNix.modFunktionen
Imports ElroNix.modStyleAndEvents
Imports ElroNix.modUser
Imports ElroNix.modSettings
Imports ElroNix.modZugriffsrechte
Imports System.Data.SqlClient
Imports System.Text
Imports System.ComponentModel


''' <summary>
''' Callers set MahnungIdent, BuchungsIdent and Aktion before the form is shown, because the load
''' path reads all three; changing them afterwards does not reload anything.
''' </summary>
Public Class frmMahnungenSng
#Region "Deklarationen"

    'Data-Adapter
    Private daMahnungenSng As SqlDataAdapter

    'Data-Sets
    Private dsMahnungenSng As DataSet

    'IDbCommand
    Private cmd, cmd1 As SqlCommand

    'IDbCommandBuilder
    Private cmb As SqlCommandBuilder

    'IDbConnection
    Private con As SqlConnection

    'BindingSource
    Private bsMahnungenSng As BindingSource

    ''' <summary>
    ''' Row count from the most recent fill of the reminder table; zero with any action other than
    ''' NEW makes Shown close the dialog and makes FormClosing skip saving.
    ''' </summary>
    Private intAnzahlMahnungen As Integer
    Private strAktion As String
    Private strGruppe As String
    Private intAllgemeinIdent As Integer
    Private intNotizenIdent As Integer
    Private bolDelFlagArtikelIdent As Boolean
    ''' <summary>
    ''' Starts as CANCEL, so closing through the window frame instead of a button takes the same
    ''' path as btnAbbrechen.
    ''' </summary>
    Private strClose As String = "CANCEL"
    ''' <summary>
    ''' Set when the saved layout could not be applied; it stops subSchreibenSettings from
    ''' overwriting the zeroed size, so the next open skips the restore.
    ''' </summary>
    Private bolSizeReset As Boolean = False
#End Region
#Region "Deklarationen für Multi-Tabellen"

    'Data-Sets Multi
    Public Shared dsJournalMulti As DataSet

    'Data-Adapter Multi
    Private daJournalMulti As Object = New SqlDataAdapter

    'BindingSource Multi
    Public Shared bsJournalMulti As BindingSource

    Private _NotizenSng_Gruppe As String
    Private _NotizenSng_Adressennummer As String
    Private _NotizenSng_Adresse As String
    Private _NotizenSng_Adresse2 As String
    Private _NotizenSng_Artikelnummer As String
    Private _NotizenSng_ArtikelBezeichnung1 As String
    Private _NotizenSng_ArtikelBezeichnung2 As String

#End Region


    ''' <summary>
    ''' Inputs from the caller: MahnungIdent selects the reminder row, BuchungsIdent selects the
    ''' journal rows, and Aktion is one of NEW, EDIT, COPY or DEL.
    ''' </summary>
    Public Property MahnungIdent As Integer
    Public Property Aktion As String
    Public Property BuchungsIdent As Integer

    ''' <summary>
    ''' The order below is required: the action text must exist before styling and the title, the
    ''' DataSets before binding, and the BindingSource before subDoAction writes through it.
    ''' </summary>
    Private Sub frmMahnungen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.Clipboard_Paste
        'Stammsatzgrösse lesen und setzen
        subLesenSettings()
        'Startwerte setzen
        subLesenStartwerte()
        'Datenbankverbindung öffnen
        subDBZugriff()
        ' The third argument is True only for a DEL action, so the controls are styled differently
        ' when a row is being deleted.
        subControlStyle(Me, False, IIf(strAktion = "DEL", True, False))
        'DatenBindung herstellen
        subDatenBindung()
        subDoAction()
        ' These three fields stay bound and visible but cannot be edited, whatever the action.
        cbAdressennummer.Enabled = False
        cbBuchungsnummer.Enabled = False
        nudMahnstufe.Enabled = False
    End Sub

    Private Sub frmMahnungenSng_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' With no row found for an existing reminder, the user is told and the dialog closes;
        ' FormClosing then sees the same zero count and only refreshes the pool.
        If (intAnzahlMahnungen = 0) And (strAktion <> "NEW") Then
            fctNoRecordMonitoring(0)
            Me.Close()
        End If
        nbMahnkosten.Decimale = 2
        nbMahnkosten.Focus()
        lblMahntitel.Focus()
    End Sub

    ''' <summary>
    ''' Copies Aktion into strAktion, which every other method reads, and builds the title; any
    ''' unknown action text gets the same title as EDIT.
    ''' </summary>
    Public Sub subLesenStartwerte()
        Try
            Dim strForm As String
            strAktion = Aktion
            strForm = "Mahnungen"
            Select Case strAktion
                Case Is = "NEW"
                    Me.Text = strForm + " neu anlegen"
                Case Is = "DEL"
                    Me.Text = strForm + " - löschen"
                Case Is = "COPY"
                    Me.Text = strForm + " - kopieren"
                Case Is = "EDIT"
                    Me.Text = strForm + " - anzeigen / bearbeiten"
                Case Else
                    Me.Text = strForm + " - anzeigen / bearbeiten"
            End Select
        Catch ex As Exception
            Dim strTitl As String
            Dim strMsg(4) As String
            strTitl = "Start-Parameter"
            strMsg(0) = Me.Name
            strMsg(1) = "subLesenStartwerte"
            strMsg(2) = CStr(Err.Number)
            strMsg(3) = Err.Description
            strMsg(4) = "Fehler bei der Startwert-Übergabe"
            fctShowMessageError(strMsg, strTitl, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Only DEL changes data here: it sets DelFlag on the current row, so a confirmed close writes
    ''' the row back with the flag set through an UPDATE rather than removing it. If no row is
    ''' loaded, the access fails and the error message is shown.
    ''' </summary>
    Public Sub subDoAction()
        Try
            Select Case strAktion
                Case Is = "EDIT"

                Case Is = "NEW"

                Case Is = "DEL"
                    bsMahnungenSng.Current("DelFlag") = True
                Case Is = "COPY"

            End Select
        Catch ex As Exception
            Dim strTitl As String
            Dim strMsg(4) As String
            strTitl = "Aktionen ausführen"
            strMsg(0) = Me.Name
            strMsg(1) = "subDoAction"
            strMsg(2) = CStr(Err.Number)
            strMsg(3) = Err.Description
            strMsg(4) = "Fehler bei der Startwert-Übergabe"
            fctShowMessageError(strMsg, strTitl, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the connection without opening it, because SqlDataAdapter.Fill opens and closes a
    ''' closed connection by itself. AddWithKey loads the primary key, which SqlCommandBuilder needs
    ''' to generate the update commands. Constraints are off during the fill so the load does not
    ''' stop on them, and they are checked again once it completes.
    ''' </summary>
    Public Sub subDBZugriff()
        'Connection
        Dim strCon As String
        Dim dc As DataColumn

        Try
            strCon = strConnectionString
            con = New SqlConnection
            con.ConnectionString = strCon
            dsMahnungenSng = New DataSet
            cmd = New SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectMahnungenSng"
            With cmd.Parameters
                .Add("@MahnungIdent", SqlDbType.Int).Value = MahnungIdent
            End With
            daMahnungenSng = New SqlDataAdapter(cmd)
            daMahnungenSng.MissingSchemaAction = MissingSchemaAction.AddWithKey
            cmb = New SqlCommandBuilder(daMahnungenSng)
            dsMahnungenSng.EnforceConstraints = False
            intAnzahlMahnungen = daMahnungenSng.Fill(dsMahnungenSng, "Mahnungen")
            dsMahnungenSng.EnforceConstraints = True
            ' AddWithKey can mark columns read-only; clearing the flag lets both bindings and code
            ' such as fctDatenaktualisierung write any column.
            For Each dc In dsMahnungenSng.Tables("Mahnungen").Columns
                dc.ReadOnly = False
            Next
            'Zugriff auf Journal lesen
            subZugriff_Journal()
        Catch ex As Exception
            Dim strTitl As String
            Dim strMsg(4) As String
            strTitl = "Datenbankzugriff"
            strMsg(0) = "frmMahnungenSng"
            strMsg(1) = "subDBZugriff"
            strMsg(2) = CStr(Err.Number)
            strMsg(3) = Err.Description
            strMsg(4) = "Fehler beim Datenbankzugriff"
            fctShowMessageError(strMsg, strTitl, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Reuses the cmd field for the journal query; daMahnungenSng keeps its own command, so the
    ''' reminder adapter still refills and updates correctly afterwards. The DataSet and
    ''' BindingSource are Shared, so the journal rows remain reachable from outside this instance.
    ''' </summary>
    Public Sub subZugriff_Journal()
        Dim intAnzahlDatensaetze As Integer
        Dim dc As DataColumn
        dsJournalMulti = New DataSet
        cmd = New SqlCommand
        cmd.Connection = con
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "usp_SelectJournalMulti"
        With cmd.Parameters
            .Add("@BuchungsIdent", SqlDbType.Int).Value = BuchungsIdent
        End With
        daJournalMulti = New SqlDataAdapter(cmd)
        daJournalMulti.MissingSchemaAction = MissingSchemaAction.AddWithKey
        dsJournalMulti.EnforceConstraints = False
        ' Same fill pattern as for the reminders: constraints off during loading, key schema added
        ' and all columns made writable afterwards.
        intAnzahlDatensaetze = daJournalMulti.Fill(dsJournalMulti, "Journal")
        dsJournalMulti.EnforceConstraints = True
        For Each dc In dsJournalMulti.Tables("Journal").Columns
            dc.ReadOnly = False
        Next

        '------------------------------------------------------------
        bsJournalMulti = New BindingSource
        bsJournalMulti.DataSource = dsJournalMulti
        bsJournalMulti.DataMember = "Journal"

        ' Full-row selection lets a click anywhere on a row make it current for the context menu
        ' and subShowJournal.
        With dgvJournal
            .DataSource = bsJournalMulti
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With

    End Sub

    ''' <summary>
    ''' Each lookup combo gets its list from a shared pool table through its own DataView, so
    ''' sorting or filtering here does not affect other users of that table. The list source is set
    ''' before the SelectedValue binding is added, so the bound ident can find its entry.
    ''' </summary>
    Public Sub subDatenBindung()
        'Datenbindung herstellen
        Try
            'Tabelle
            Dim dvAdressen As DataView
            Dim dvRechnungen As DataView
            Dim dvZuVM1 As DataView
            Dim dvZuVM2 As DataView
            Dim dvZuVM3 As DataView
            bsMahnungenSng = New BindingSource
            bsMahnungenSng.DataSource = dsMahnungenSng
            bsMahnungenSng.DataMember = "Mahnungen"
            dvAdressen = New DataView(modDB.dsDatenPool.Tables("Adressen"))
            dvAdressen.Sort = "KurzNameNummer"
            With cbAdressennummer
                ' Only these two combos clear old bindings first; the remaining controls would get
                ' duplicate bindings if this method ran twice.
                .DataBindings.Clear()
                .BeginUpdate()
                .DisplayMember = "KurzNameNummer"
                .ValueMember = "AdressenIdent"
                .DataSource = dvAdressen
                .EndUpdate()
                .DataBindings.Add(New Binding("SelectedValue", bsMahnungenSng, "AdressenIdent"))
            End With
            dvRechnungen = New DataView(modDB.dsDatenPool.Tables("Rechnungen"))
            dvRechnungen.Sort = "BuchungsIdent"
            With cbBuchungsnummer
                .DataBindings.Clear()
                .BeginUpdate()
                .DisplayMember = "BuchungsNummer"
                .ValueMember = "BuchungsIdent"
                .DataSource = dvRechnungen
                .EndUpdate()
                .DataBindings.Add(New Binding("SelectedValue", bsMahnungenSng, "BuchungsIdent"))
            End With
            ' Data-Binding
            txbMahntitel.DataBindings.Add(New Binding("Text", bsMahnungenSng, "Mahntitel"))
            _10txbBemerkung.DataBindings.Add(New Binding("Text", bsMahnungenSng, "Bemerkung"))
            rtbObererMahntext.DataBindings.Add("Rtf", bsMahnungenSng, "MahnObertext")
            rtbUntererMahntext.DataBindings.Add("Rtf", bsMahnungenSng, "MahnUntertext")
            chbJournalausgabe.DataBindings.Add("Checked", bsMahnungenSng, "Journalausgabe")
            ' Formatting is switched on for the cost amount and the date so the bound values are
            ' converted to and from their column types.
            nbMahnkosten.DataBindings.Add("Text", bsMahnungenSng, "Mahnkosten", True)
            nudMahnstufe.DataBindings.Add("Text", bsMahnungenSng, "Mahnstufe")
            nudTageNeueStufe.DataBindings.Add("Text", bsMahnungenSng, "TageNeueStufe")
            dtxbMahnstufenDatum.DataBindings.Add("DBValue", bsMahnungenSng, "MahnstufenDatum", True)
            'Sachbearbeiter
            Dim dvSB As New DataView(modDB.dsCrossRefZusatz.Tables("AnwenderDetails"))
            ' Only entries with an ident below 255 are offered as clerks.
            dvSB.RowFilter = "AnwenderdetailsIdent < 255 "
            With cbSachbearbeiter
                .BeginUpdate()
                .DataSource = dvSB
                .DisplayMember = "Name"
                .ValueMember = "AnwenderdetailsIdent"
                .EndUpdate()
                .DataBindings.Add(New Binding("SelectedValue", bsMahnungenSng, "SachbearbeiterIdent"))
            End With
            ' When the stored ident is NULL or missing from the filtered list, nothing is
            ' selected; the first entry is shown instead of a blank.
            If cbSachbearbeiter.SelectedIndex = -1 Then cbSachbearbeiter.SelectedIndex = 0
            'Zustellungsvermerke 1
            dvZuVM1 = New DataView(modDB.dsCrossRefAdressen.Tables("Zustellungsvermerke"))
            ' The three delivery-note combos share one table, split by Gruppe VF, SA and VV; ident
            ' 0 is kept in every list and rows with SperreMahnung set are left out.
            dvZuVM1.RowFilter = "(Gruppe = 'VF' OR ZustellungsvermerkIdent = 0) AND SperreMahnung = 0"
            With cbZustellungsvermerk1
                .BeginUpdate()
                .DataSource = dvZuVM1
                .DisplayMember = "Zustellungsvermerk"
                .ValueMember = "ZustellungsvermerkIdent"
                .EndUpdate()
                .DataBindings.Add(New Binding("SelectedValue", bsMahnungenSng, "VersendungsformIdent"))
            End With
            If cbZustellungsvermerk1.SelectedIndex = -1 Then cbZustellungsvermerk1.SelectedIndex = 0
            'Zustellungsvermerke 2
            dvZuVM2 = New DataView(modDB.dsCrossRefAdressen.Tables("Zustellungsvermerke"))
            dvZuVM2.RowFilter = "(Gruppe = 'SA' OR ZustellungsvermerkIdent = 0) AND SperreMahnung = 0"
            With cbZustellungsvermerk2
                .BeginUpdate()
                .DataSource = dvZuVM2
                .DisplayMember = "Zustellungsvermerk"
                .ValueMember = "ZustellungsvermerkIdent"
                .EndUpdate()
                .DataBindings.Add(New Binding("SelectedValue", bsMahnungenSng, "SendungsartIdent"))
            End With
            If cbZustellungsvermerk2.SelectedIndex = -1 Then cbZustellungsvermerk2.SelectedIndex = 0
            'Zustellungsvermerke 3
            dvZuVM3 = New DataView(modDB.dsCrossRefAdressen.Tables("Zustellungsvermerke"))
            dvZuVM3.RowFilter = "(Gruppe = 'VV' OR ZustellungsvermerkIdent = 0) AND SperreMahnung = 0"
            With cbZustellungsvermerk3
                .BeginUpdate()
                .DataSource = dvZuVM3
                .DisplayMember = "Zustellungsvermerk"
                .ValueMember = "ZustellungsvermerkIdent"
                .EndUpdate()
                .DataBindings.Add(New Binding("SelectedValue", bsMahnungenSng, "VorausverfuegungsIdent"))
            End With
            If cbZustellungsvermerk3.SelectedIndex = -1 Then cbZustellungsvermerk3.SelectedIndex = 0

        Catch ex As Exception
            Dim strTitl As String
            Dim strMsg(4) As String
            strTitl = "Datenbindung"
            strMsg(0) = Me.Name
            strMsg(1) = "subDatenbindung"
            strMsg(2) = CStr(Err.Number)
            strMsg(3) = Err.Description
            strMsg(4) = "Datenbindung nicht möglich"
            fctShowMessageError(strMsg, strTitl, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' The close reason is recorded before Close so FormClosing can tell OK from cancel.
        strClose = "OK"
        Me.Close()
    End Sub

    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        strClose = "CANCEL"
        Me.Close()
    End Sub

    Public Function fctValidierung() As Boolean

        Try
        Catch ex As Exception
            Dim strTitl As String
            Dim strMsg(4) As String
            strTitl = "Validierung"
            strMsg(0) = Me.Name
            strMsg(1) = "subValidierung"
            strMsg(2) = CStr(Err.Number)
            strMsg(3) = Err.Description
            strMsg(4) = "Fehler bei der Validierung"
            fctShowMessageError(strMsg, strTitl, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try
    End Function


    ''' <summary>
    ''' Decides whether and how to save when the dialog closes; setting e.Cancel keeps it open, and
    ''' those paths exit early so the layout is written only when the close goes ahead.
    ''' </summary>
    Private Sub frmMahnungenSng_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Nothing was loaded, so there is nothing to save; the pool is refreshed with DEL as
            ' the action and the layout is not written.
            If (intAnzahlMahnungen = 0) And (strAktion <> "NEW") Then
                subUpdateMulti("DEL")
                Exit Sub
            Else
                Select Case strAktion
                    Case Is = "EDIT", "DEL"
                        'Bei der Anzeige 
                        If strClose = "CANCEL" Then
                            ' EndEdit pushes pending control edits into the DataSet before the
                            ' change check, otherwise a value still being typed would count as
                            ' unchanged.
                            bsMahnungenSng.EndEdit()
                            If fctHatGeaendert(dsMahnungenSng, "Mahnungen", strAktion, "") Then
                                ' Yes on the cancel prompt discards the edit; No keeps the changes
                                ' and goes on to validate and save them.
                                If fctCancelMonitoring(strAktion, False, False) = DialogResult.Yes Then
                                    bsMahnungenSng.CancelEdit()
                                Else
                                    ' A True result from fctValidierung counts as a failed check
                                    ' and keeps the dialog open.
                                    If fctValidierung() = True Then
                                        e.Cancel = True
                                        Exit Sub
                                    Else
                                        ' fctDatenaktualisierung returns True when the save failed
                                        ' or the row must be reviewed again, and the dialog then
                                        ' stays open.
                                        If fctDatenaktualisierung() = True Then
                                            e.Cancel = True
                                            Exit Sub
                                        End If
                                    End If
                                End If
                            End If
                        ElseIf strClose = "OK" Then
                            bsMahnungenSng.EndEdit()
                            If fctHatGeaendert(dsMahnungenSng, "Mahnungen", strAktion, "") Then
                                ' Yes on the OK prompt saves; any other answer discards the edit.
                                If fctOKMonitoring(strAktion, False, False) = DialogResult.Yes Then
                                    If fctValidierung() = True Then
                                        e.Cancel = True
                                        Exit Sub
                                    Else
                                        If fctDatenaktualisierung() = True Then
                                            e.Cancel = True
                                            Exit Sub
                                        End If
                                    End If
                                Else
                                    bsMahnungenSng.CancelEdit()
                                End If
                            End If
                        End If
                    ' New and copied rows skip EndEdit and the change check; once confirmed they
                    ' go to fctIncludeRecord instead of the adapter update.
                    Case Is = "NEW", "COPY"
                        'Bei der Anzeige 
                        If strClose = "CANCEL" Then
                            If fctCancelMonitoring(strAktion, False, False) = DialogResult.Yes Then
                            Else
                                'Prüfung der Validierung
                                If fctValidierung() = True Then
                                    e.Cancel = True
                                    Exit Sub
                                Else
                                    fctIncludeRecord()
                                End If
                            End If
                        ElseIf strClose = "OK" Then
                            If fctOKMonitoring(strAktion, False, False) = DialogResult.Yes Then
                                'Prüfung der Validierung
                                If fctValidierung() = True Then
                                    e.Cancel = True
                                    Exit Sub
                                Else
                                    fctIncludeRecord()
                                End If
                            End If
                        End If
                End Select
            End If
            'Stammsatzgrösse schreiben und speichern
            subSchreibenSettings()
        Catch ex As System.Data.SqlClient.SqlException
            ' Any exception is shown as a plain message box, and the close then continues.
            MessageBox.Show("SQLException")
        Catch ex As Exception
            MessageBox.Show("Exception")
        End Try
    End Sub

    ''' <summary>
    ''' Writes the reminder row back when fctHatGeaendert reports changes and refreshes the pool
    ''' after a successful update; unchanged data is left alone.
    ''' </summary>
    Public Function fctDatenaktualisierung() As Boolean
        'Besteht die Möglichkeit im User-Control einzufügen
        Try
            If fctHatGeaendert(dsMahnungenSng, "Mahnungen", strAktion, "") Then
                ' The current user is stamped as clerk before the update, replacing whatever the
                ' clerk combo holds.
                bsMahnungenSng.Current("SachbearbeiterIdent") = projAnwenderIdent
                ' Update runs the INSERT, UPDATE or DELETE commands generated by the command
                ' builder, one per changed row, and throws DBConcurrencyException when a row no
                ' longer matches.
                daMahnungenSng.Update(dsMahnungenSng, "Mahnungen")
                If strAktion = "EDIT" Or strAktion = "NEW" Then
                    subUpdateMulti()
                ElseIf strAktion = "COPY" Then
                    subUpdateMulti()
                ElseIf strAktion = "DEL" Then
                    subUpdateMulti()
                End If
            End If
        Catch dbx As System.Data.DBConcurrencyException
            ' A concurrency error means the database row no longer matched. A refill decides what
            ' happened: zero rows means it was removed elsewhere, otherwise it was changed
            ' elsewhere. Returning True makes FormClosing cancel the close, so the dialog stays
            ' open with the reloaded data, as after a failed save; every other path returns False.
            Select Case strAktion
                Case Is = "NEW"
                    Call fctNoIncludeMonitoring()
                Case Is = "DEL"
                    ' The refill replaces the local data, so after this point the form shows what
                    ' is in the database rather than what the user typed.
                    If fctdsMahnungenSngFill() = 0 Then
                        Call fctDeleteNoRecordMonitoring()
                        subUpdateMulti()
                    Else
                        If fctDeleteChangeRecordMonitoring() = DialogResult.Yes Then
                            subUpdateMulti("EDIT")
                            ' The user chose to look at the changed row again, so the close is
                            ' stopped with the reloaded data on screen.
                            Return True
                        Else
                            subUpdateMulti("EDIT")
                        End If
                    End If
                Case Is = "EDIT"
                    If fctdsMahnungenSngFill() = 0 Then
                        Call fctEditNoRecordMonitoring()
                        subUpdateMulti()
                    Else
                        If fctEditChangeRecordMonitoring() = DialogResult.Yes Then
                            Return True
                        Else
                            subUpdateMulti()
                        End If
                    End If
            End Select
        Catch ex As Exception
            Dim strTitl As String
            Dim strMsg(4) As String
            strTitl = "Datenaktualisierung"
            strMsg(0) = Me.Name
            strMsg(1) = "subDatenaktualisierung"
            strMsg(2) = CStr(Err.Number)
            strMsg(3) = Err.Description
            strMsg(4) = "Probleme beim Aktualisieren der Daten"
            fctShowMessageError(strMsg, strTitl, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
            ' Any other failure also returns True, so the dialog stays open and the unsaved data
            ' is not lost.
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Clear runs first so the fill replaces the rows instead of merging them, and the count is
    ''' stored in intAnzahlMahnungen; for example, a row removed elsewhere yields 0, and the next
    ''' close takes the empty-row branch.
    ''' </summary>
    Public Function fctdsMahnungenSngFill() As Integer

        dsMahnungenSng.Clear()
        dsMahnungenSng.EnforceConstraints = False
        intAnzahlMahnungen = daMahnungenSng.Fill(dsMahnungenSng, "Mahnungen")
        dsMahnungenSng.EnforceConstraints = True
        Return intAnzahlMahnungen
    End Function

    ''' <summary>
    ''' Refreshes the shared pool after a write: the reminders first, then the open items table,
    ''' which is emptied before its reload.
    ''' </summary>
    Public Sub subUpdateMulti(Optional strWert As String = "")
        'Aktualisierung von Daten

        Dim strTempAkt As String
        Try
            ' An explicit strWert takes precedence over the form's action; an empty string falls
            ' back to strAktion.
            strTempAkt = IIf(strWert.Length > 0, strWert, strAktion)
            Select Case strTempAkt
                Case Else
            End Select
            Call modDB.subDatenPool("MAHNUNGEN", True, False)
            'Auswirkungen auf den Datenpool
            modDB.dsDatenPool.Tables("OffenePosten").Clear()
            Call modDB.subDatenPool("OFFENEPOSTEN", True, False)
        Catch ex As Exception
            Dim strTitl As String
            Dim strMsg(4) As String
            strTitl = "Update Übersicht"
            strMsg(0) = Me.Name
            strMsg(1) = "subAktionUpdateMulti"
            strMsg(2) = CStr(Err.Number)
            strMsg(3) = Err.Description
            strMsg(4) = "Fehler beim Update der Records in Datenübersicht"
            fctShowMessageError(strMsg, strTitl, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Public Function fctIncludeRecord() As Boolean
        'Aktion Include
        Try
            Dim cmd As SqlCommand
            Try
                ' Setting the connection string is allowed here because the connection is closed
                ' at this point.
                con.ConnectionString = strConnectionString
                'IDbCommand
                cmd = New SqlCommand
                cmd.Connection = con
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandText = "usp_IdentityNewNotizen"
                With cmd.Parameters
                    .Add("@AdressenIdent", SqlDbType.Int).Value = bsMahnungenSng.Current("AdressenIdent")
                    .Add("@ArtikelIdent", SqlDbType.Int).Value = bsMahnungenSng.Current("ArtikelIdent")
                    .Add("@LieferantenIdent", SqlDbType.Int).Value = bsMahnungenSng.Current("LieferantenIdent")
                    .Add("@Kurznotiz", SqlDbType.VarChar, 100).Value = bsMahnungenSng.Current("Kurznotiz")
                    .Add("@Notiz", SqlDbType.Text).Value = bsMahnungenSng.Current("Notiz")
                    .Add("@identity", SqlDbType.Int).Direction = ParameterDirection.Output
                End With
                'IDGeneratorCommand
                If con.State = ConnectionState.Closed Then con.Open()
                cmd.ExecuteNonQuery()
                bsMahnungenSng.Current("NotizenIdent") = cmd.Parameters("@identity").Value
                intNotizenIdent = cmd.Parameters("@identity").Value
                subUpdateMulti()
                ' Success returns True; after a failure the message is shown and the function
                ' returns its default value, False.
                Return True
            Catch ex As Exception
                Dim strMsg(4) As String
                strMsg(0) = Me.Name
                strMsg(1) = "fctIncludeRecord"
                strMsg(2) = CStr(Err.Number)
                strMsg(3) = Err.Description
                strMsg(4) = "Anlegen eines Datensatzes nicht möglich"
                fctShowMessageError(strMsg, "Neue Notiz", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            End Try

        Finally
            con.Close()
        End Try
    End Function

    ''' <summary>
    ''' An empty stored size means there is no saved layout, and the designer size stays. The grid
    ''' layout string holds one entry per column as name:display index:width, joined by semicolons,
    ''' such as "colA:0:120;colB:1:80", which puts colA first at 120 pixels.
    ''' </summary>
    Public Sub subLesenSettings()
        Try
            If Not fctReadSize("frmMahnungenSng_Size", "A"c, Nothing).IsEmpty Then
                Me.Size = fctReadSize("frmMahnungenSng_Size", "A"c, Nothing)
                Me.Location = fctReadPoint("frmMahnungenSng_Location", "A"c, Nothing)
                Dim tmpSetting As String = Nothing
                tmpSetting = fctReadString("frmMahnungenSng_dgvJournal_SI", "A"c, Nothing)
                Dim tmpArray As String() = tmpSetting.Split(";")
                Dim tmpElement As String
                For Each tmpElement In tmpArray
                    Dim tmpSpalte As String() = tmpElement.Split(":")
                    ' An unknown column name or a part that is not a number throws here and ends
                    ' up in the Catch below.
                    dgvJournal.Columns(tmpSpalte(0)).DisplayIndex = CInt(tmpSpalte(1))
                    dgvJournal.Columns(tmpSpalte(0)).Width = CInt(tmpSpalte(2))
                Next
            End If
        Catch ex As Exception
            Dim strTitl As String
            Dim strMsg(4) As String
            strTitl = "Einstellungen"
            strMsg(0) = Me.Name
            strMsg(1) = "subLesenSettings"
            strMsg(2) = CStr(Err.Number)
            strMsg(3) = Err.Description
            strMsg(4) = "Einstellungen für das Frame lassen sich nicht lesen"
            fctShowMessageError(strMsg, strTitl, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            ' Storing a zero size makes the IsEmpty check skip the restore next time, so a broken
            ' layout cannot fail on every open.
            subWriteSize("frmMahnungenSng_Size", New System.Drawing.Size(0, 0), "A"c, Nothing)
            bolSizeReset = True
        End Try
    End Sub

    ''' <summary>
    ''' Writes the size, location and grid layout in the format that subLesenSettings expects,
    ''' unless that read failed in this session.
    ''' </summary>
    Public Sub subSchreibenSettings()
        Try
            If bolSizeReset Then Exit Sub
            subWriteSize("frmMahnungenSng_Size", Me.Size, "A"c, Nothing)
            subWritePoint("frmMahnungenSng_Location", Me.Location, "A"c, Nothing)
            Dim sb As New StringBuilder(2000)
            Dim Zaehler As Integer = 0
            Dim Element As DataGridViewColumn

            For Each Element In dgvJournal.Columns
                Zaehler += 1
                ' The counter puts a semicolon before every entry except the first, so the string
                ' has no leading or trailing separator.
                If Zaehler <> 1 Then
                    sb.Append(";")
                End If
                sb.Append(Element.Name.ToString & ":" & Element.DisplayIndex.ToString & ":" & Element.Width.ToString)
            Next
            subWriteString("frmMahnungenSng_dgvJournal_SI", sb.ToString, "A"c, Nothing)
        Catch ex As Exception
            Dim strTitl As String
            Dim strMsg(4) As String
            strTitl = "Einstellungen"
            strMsg(0) = Me.Name
            strMsg(1) = "subSchreibenSettings"
            strMsg(2) = CStr(Err.Number)
            strMsg(3) = Err.Description
            strMsg(4) = "Einstellungen für das Frame lassen sich nicht schreiben"
            fctShowMessageError(strMsg, strTitl, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' The parameter hides the field of the same name, so strAktion here is the journal action, not
    ''' the reminder dialog's action.
    ''' </summary>
    Private Sub subShowJournal(ByVal strAktion As String)
        Try
            Using frmJS As New frmJournalSng
                ' Rights are checked against the requested action; without them a notice is shown
                ' and no dialog opens.
                If ZRAlle("FI_JOU", strAktion, False) = False Then
                    subZRMeldundNoAccessAlle(strAktion)
                Else
                    If strAktion = "NEW" Then
                        ' Ident 0 tells the journal dialog to create a new entry; every other
                        ' action passes the selected row's ident.
                        frmJS.intJournalIdent = 0
                    Else
                        frmJS.intJournalIdent = bsJournalMulti.Current("JournalIdent")
                    End If
                    ' The invoice and address idents come from the current journal row. With an
                    ' empty grid they come from this dialog's invoice and reminder row instead.
                    If bsJournalMulti.Current Is Nothing Then
                        frmJS.intBuchungsIdent = BuchungsIdent
                        frmJS.intAdressenIdent = bsMahnungenSng.Current("AdressenIdent")
                        ' The first booking also stores the invoice's own row, from its open item.
                        Dim dvOP As New DataView(dsDatenPool.Tables("OffenePosten"), "BuchungsIdent = " & BuchungsIdent, "", DataViewRowState.CurrentRows)
                        If dvOP.Count > 0 Then
                            frmJS.dateBuchungsDatum = dvOP(0)("BuchungsDatum")
                            frmJS.strBuchungsNummer = dvOP(0)("BuchungsNummer")
                            ' NULL amounts in the open item are passed on as 0.
                            frmJS.decSkontoBetrag = If(IsDBNull(dvOP(0)("SkontoBetrag")), 0D, dvOP(0)("SkontoBetrag"))
                            frmJS.decGesamtUmsatz = If(IsDBNull(dvOP(0)("GesamtUmsatz")), 0D, dvOP(0)("GesamtUmsatz"))
                        End If
                    Else
                        frmJS.intBuchungsIdent = bsJournalMulti.Current("BuchungsIdent")
                        frmJS.intAdressenIdent = bsJournalMulti.Current("AdressenIdent")
                    End If
                    frmJS.strGruppe = "Mahnung"
                    frmJS.strAktion = strAktion
                    ' Only a confirmed journal dialog reloads the reminder and open item pools;
                    ' cancelling leaves them unchanged.
                    If frmJS.ShowDialog = DialogResult.OK Then
                        Call modDB.subDatenPool("MAHNUNGEN", True, False)
                        Call modDB.subDatenPool("OFFENEPOSTEN", True, False)
                    End If
                End If
            End Using
        Catch ex As System.Exception
            Call fctShowMessageError((New String() {Me.Name, "subShowJournal", CStr(Err.Number), Err.Description, "Probleme beim Anzeigen der Form"}), "Form anzeigen", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub dgvJournal_DoubleClick(sender As Object, e As System.EventArgs) Handles dgvJournal.DoubleClick
        ' On an empty grid a double-click shows a notice instead of opening an editor with no row.
        If bsJournalMulti.Count = 0 Then
            fctLeeresDGV("Journal")
        Else
            Call subShowJournal("EDIT")
        End If
    End Sub

    Private Sub cmstJournal_miBearbeiten_Click(sender As Object, e As System.EventArgs) Handles cmstJournal_miBearbeiten.Click
        Call subShowJournal("EDIT")
    End Sub

    Private Sub cmstJournal_miNeu_Click(sender As Object, e As System.EventArgs) Handles cmstJournal_miNeu.Click
        Call subShowJournal("NEW")
    End Sub

    Private Sub cmstJournal_miLoeschen_Click(sender As Object, e As System.EventArgs) Handles cmstJournal_miLoeschen.Click
        Call subShowJournal("DEL")
    End Sub

    Private Sub cmstJournal_miKopieren_Click(sender As Object, e As System.EventArgs) Handles cmstJournal_miKopieren.Click
        Call subShowJournal("COPY")
    End Sub

    ''' <summary>
    ''' Enter edits, Delete deletes and Insert creates; Handled stops the grid from also applying
    ''' its own handling of these keys.
    ''' </summary>
    Private Sub dgvJournal_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dgvJournal.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Call subShowJournal("EDIT")
        ElseIf e.KeyCode = Keys.Delete Then
            e.Handled = True
            Call subShowJournal("DEL")
        ElseIf e.KeyCode = Keys.Insert Then
            e.Handled = True
            Call subShowJournal("NEW")
        End If
    End Sub

    ''' <summary>
    ''' Row-dependent items are first enabled by whether the grid has rows, then access rights can
    ''' only disable them further. cmstJournal_miNeu is only ever disabled here, never enabled
    ''' again.
    ''' </summary>
    Private Sub cmstJournal_Opening(sender As Object, e As CancelEventArgs) Handles cmstJournal.Opening
        If bsJournalMulti.Count = 0 Then
            cmstJournal_miBearbeiten.Enabled = False
            cmstJournal_miKopieren.Enabled = False
            cmstJournal_miLoeschen.Enabled = False
        Else
            cmstJournal_miBearbeiten.Enabled = True
            cmstJournal_miKopieren.Enabled = True
            cmstJournal_miLoeschen.Enabled = True
        End If
        If ZRAlle("FI_JOU", "NEW", False) = False Then
            cmstJournal_miNeu.Enabled = False
        End If
        If ZRAlle("FI_JOU", "EDIT", False) = False Then
            cmstJournal_miBearbeiten.Enabled = False
        End If
        If ZRAlle("FI_JOU", "COPY", False) = False Then
            cmstJournal_miKopieren.Enabled = False
        End If
        If ZRAlle("FI_JOU", "DEL", False) = False Then
            cmstJournal_miLoeschen.Enabled = False
        End If
    End Sub

    'Handles focus on right click
    Private Sub dgvJournal_CellMouseDown(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles dgvJournal.CellMouseDown
        ' Moving the BindingSource position makes the clicked row current before the menu opens; a
        ' row index of -1 is the header and is ignored.
        If e.Button = MouseButtons.Right And e.RowIndex >= 0 Then
            bsJournalMulti.Position = e.RowIndex
        End If
    End Sub

    ''' <summary>
    ''' The picked date goes both into the text box and straight into the current row, so the row
    ''' holds it even before the text box binding writes back.
    ''' </summary>
    Private Sub dtpMahnstufenDatum_TextChanged(sender As Object, e As EventArgs) Handles dtpMahnstufenDatum.ValueChanged
        dtxbMahnstufenDatum.DBValue = dtpMahnstufenDatum.Value
        bsMahnungenSng.Current("MahnstufenDatum") = dtpMahnstufenDatum.Value
    End Sub

    Private Sub dtxbMahnstufenDatum_LostFocus(sender As Object, e As EventArgs) Handles dtxbMahnstufenDatum.LostFocus
        ' Only valid date text is copied into the picker, which then raises ValueChanged and
        ' updates the row as well; invalid text leaves the picker and the row unchanged.
        If IsDate(dtxbMahnstufenDatum.Text) Then
            dtpMahnstufenDatum.Value = dtxbMahnstufenDatum.DBValue
        End If
    End Sub

End Class
