Option Compare Text
Option Explicit On

Imports System.Data.SqlClient

Public Class frmOffenePostenSng
    ' Daten für Journal
    Private daJournalMulti As SqlDataAdapter
    ''' <summary>
    ''' Shared, so every open instance of this form sees the DataSet that subDBZugriff created most
    ''' recently.
    ''' </summary>
    Public Shared dsJournalMulti As DataSet
    Public Shared bsJournalMulti As BindingSource

    Private cmd As SqlCommand
    Private cmb As SqlCommandBuilder
    Private con As SqlConnection
    ''' <summary>
    ''' Its SqlCommandBuilder (cmb) generates the update commands that fctDatenaktualisierung runs
    ''' with daOPSng.Update.
    ''' </summary>
    Private daOPSng As SqlDataAdapter
    Private dsOPSng As DataSet
    Public Shared bsOPSng As BindingSource
    ''' <summary>
    ''' Number of OP rows the last fill returned; FormClosing treats 0 as "record not found", and
    ''' fctdsOPSngFill refreshes it after a concurrency conflict.
    ''' </summary>
    Private intAnzahlOP As Integer
    Private intAnzahlJournal As Integer
    Private strGruppe As String
    Private intAllgemeinIdent As Integer
    Private intKundenPreisIdent As Integer
    Private bolDelFlagArtikelIdent As Boolean
    ''' <summary>
    ''' Starts as "CANCEL", so closing through the window frame takes the same path as the Cancel
    ''' button; only btnOK switches it to "OK".
    ''' </summary>
    Private strClose As String = "CANCEL"
    Private dvQualID1 As DataView
    ''' <summary>
    ''' Set when reading the settings failed; subSchreibenSettings then skips writing, so the reset
    ''' size written in the error handler survives until the next load.
    ''' </summary>
    Private bolSizeReset As Boolean = False
    Private intStart As Integer = 0
    Public Property strAktion As String
    ''' <summary>
    ''' Must be set before Load: both stored procedures and every lookup in the dsDatenPool tables
    ''' use it as the key.
    ''' </summary>
    Public Property intBuchungsIdent As Integer
    Public Property strBuchungsNummer As String
    Public Property dateBuchungsDatum As Date
    Public Property byteBuchungsstatusIdent As Byte
    Public Property intAdressenIdent As Integer
    ''' <summary>
    ''' Shown as the open amount in EDIT mode, until subLesenJournal replaces it with Soll minus
    ''' Haben once at least one journal row exists.
    ''' </summary>
    Public Property decOffenerBetrag As Decimal
    Public Property decSkontoBetrag As Decimal
    Public Property decGesamtUmsatz As Decimal

    ''' <summary>
    ''' The call order matters: subDoAction reads bsOPSng (created in subDatenBindung) and the
    ''' journal DataSet and connection (created in subDBZugriff). subLesenJournal runs last, so the
    ''' totals include any change made by subCheckFirstSoll.
    ''' </summary>
    Private Sub frmOP_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Zuerst die Einstellungen lesen
        subLesenSettings()

        'Startparameter werden ausgelesen
        subLesenStartwerte()

        'Zugriff auf eine DB mit Daten wird initialisiert
        subDBZugriff()

        'Datenbindung erfolgt
        subDatenBindung()

        'Aktion wird ausgeführt ...
        subDoAction()

        'Journal einlesen
        subLesenJournal()

        'Subroutine für das Stylen des Formulars
        modStyleAndEvents.subControlStyle(Me, False, False)

        Me.Icon = My.Resources.Loan

        'Textboxen readonly schalten
        nbOffenerBetrag.Enabled = False
        ' These combo boxes are bound to key columns of the record, so disabling them keeps the
        ' address and invoice assignment from being changed here.
        cbAdressennummer.Enabled = False
        cbRechnungsNr.Enabled = False
        nbSoll.Enabled = False
        nbHaben.Enabled = False
        nbAnzahl.Enabled = False

        'Vergleich ob Leserrechte für CrossRef bestehen
        If ZRAlle("FI_JOU", "NOZR", False) = False Then
            dgvJournal.Visible = False
        End If

        intStart = 1

    End Sub

    Public Sub subLesenStartwerte()
        Try
            'Hier muss gleich am Anfang alles gesetzt werden
            '--- Zuerst die Übergabewerte bearbeiten

            'Startparameter bearbeiten
            Dim strTextName As String = "Offener Posten / Journal"

            ' Only the window title depends on the action here; the Exit Sub in each case just
            ' leaves early, because nothing follows the Select.
            Select Case strAktion
                Case "NEW"
                    Me.Text = strTextName & " neu anlegen"
                    Exit Sub
                Case "DEL"
                    Me.Text = strTextName & " - löschen"
                    Exit Sub
                Case "COPY"
                    Me.Text = strTextName & " - kopieren"
                    Exit Sub
                Case "EDIT"
                    Me.Text = strTextName & " - anzeigen / bearbeiten"
                    Exit Sub
                Case Else
                    Me.Text = strTextName & " - anzeigen / bearbeiten"
            End Select
        Catch ex As Exception
            Dim strMessage As String = "Start-Parameter"
            Dim strTags() As String = {Me.Name, "subLesenStartwerte", Err.Number.ToString, Err.Description, "Fehler bei der Startwert-Übergabe"}
            fctShowMessageError(strTags, strMessage, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Public Sub subDoAction()
        Try
            ' Zuerst die Position des 1. Eintrages checken und ggf. anpassen für die Berechnung des Skonto
            subCheckFirstSoll()

            'Auswahl der jeweiligen Bearbeitungsform
            Select Case strAktion
                Case "EDIT" 'Zuerst die Textbox mit dem richtigen Wert füllen
                    Me.nbOffenerBetrag.Text = Me.decOffenerBetrag.ToString("N2")
                    Exit Select
                Case "NEW"
                    ' AddNew appends an empty OP row and makes it Current, so the assignments that
                    ' follow go into the new row.
                    bsOPSng.AddNew()
                    'Sonstige Initialisierungen
                    Select Case strGruppe
                        Case "Artikel"
                            bsOPSng.Current("AdressenIdent") = 0
                            bsOPSng.Current("ArtikelIdent") = intAllgemeinIdent
                    End Select
                    bsOPSng.Current("DelFlag") = False

                    Exit Select
                Case "DEL"
                    'Hier wird der Eintrag als Löschen markiert
                    bsOPSng.Current("DelFlag") = True
                    bsOPSng.EndEdit()
                    Exit Select
                Case "COPY"
                    Exit Select
            End Select

        Catch ex As Exception
            Dim strMessage As String = "Aktionen ausführen"
            Dim strTags() As String = {Me.Name, "subDoAction", Err.Number.ToString, Err.Description, "Fehler bei der Startwert-Übergabe"}
            fctShowMessageError(strTags, strMessage, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    Public Sub subCheckFirstSoll()
        Try
            If bsOPSng.Current("BuchungsstatusIdent") = 3 Then   ' Buchung abgeschlossen => Betrag bleibt
                Exit Sub
            End If
            Dim decFirstSoll As Decimal = 0
            Dim intJournalIdent As Integer = 0

            'Hier die längst fällige Summe des 1. Eintrages abklappern und summieren
            Dim dvJournal As New DataView(dsJournalMulti.Tables("Journal"))
            If dvJournal.Count = 0 Then
                Exit Sub
            End If
            For Each ZeileJournal As DataRowView In dvJournal
                ' Only the first row with LfdNr 1 is used; its JournalIdent identifies the row for
                ' both the database update and the local edit.
                If ZeileJournal("LfdNr") = 1 Then
                    decFirstSoll = CDec(ZeileJournal("Soll"))
                    intJournalIdent = CInt(ZeileJournal("JournalIdent"))
                    Exit For
                End If
            Next

            Dim bolSkontoVorhanden As Boolean = False
            Dim decSollBetrag As Decimal = 0

            'Zuerst checken ob es einen gültigen SKonto-Eintrag gibt
            If decSkontoBetrag <> 0 Then   ' Skontobetrag ist ausgefüllt
                If decSkontoBetrag <> decFirstSoll Then   'Skontiert wurde
                    bolSkontoVorhanden = True
                    decSollBetrag = decSkontoBetrag
                End If
            Else
                ' Skontobetrag leer => GesamtUmsatz checken, allerdings müsste hier die Mahnstufe jeder einzelnen Position geprüft werden
                ' Wenn die betrachtete Position beglichen ist OHNE Mahnung, dann Skonto ... ?
                ' Erstmal bleiben wir beim Gesamtbetrag
                If decGesamtUmsatz <> decFirstSoll Then
                    bolSkontoVorhanden = True
                    decSollBetrag = decGesamtUmsatz
                End If
            End If

            'Nun die Sollbeträge anpassen und alles ausrechnen
            Dim dvRechnungJournal As DataView

            If bolSkontoVorhanden Then
                'Hier die Tabelle "Journal" auf bolIsNull = "N" bis .sort vollziehen und dort updaten
                'Update startet hier
                con.ConnectionString = strConnectionString
                ' This local command shadows the cmd field, so the SELECT commands held by the
                ' adapters are not changed.
                Dim cmd As New SqlCommand
                cmd.Connection = con
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandText = "usp_UpdateJournal"

                With cmd.Parameters
                    .Add("@JournalIdent", SqlDbType.Int).Value = intJournalIdent
                    .Add("@SollBetrag", SqlDbType.Decimal, 9).Value = decSollBetrag
                End With
                If con.State = ConnectionState.Closed Then
                    con.Open()
                End If
                ' The Finally closes the connection even when the procedure fails; the exception
                ' still reaches the outer Catch, and the local copy is then left unchanged.
                Try
                    cmd.ExecuteNonQuery() 'Update ausführen
                Finally
                    con.Close()
                End Try

                'Journaleintrag in ds holen
                dvRechnungJournal = New DataView(dsJournalMulti.Tables("Journal"))
                With dvRechnungJournal
                    ' DataView.Find only works on the sort column, so the sort must be set to the
                    ' key before searching.
                    .Sort = "JournalIdent"
                    Dim IndexFoundJournal As Integer = .Find(intJournalIdent)
                    If (IndexFoundJournal <> -1) Then
                        .Item(IndexFoundJournal).BeginEdit()
                        .Item(IndexFoundJournal)("Soll") = decSollBetrag
                        .Item(IndexFoundJournal).EndEdit()
                    End If
                End With

                'Journal erneut einlesen
                subLesenJournal()

                Dim dvOffenePosten As New DataView(dsDatenPool.Tables("OffenePosten"))

                'Datensätze in OffenenPosten anpassen ...
                With dvOffenePosten
                    .Sort = "BuchungsIdent"
                    Dim IndexFound As Integer = .Find(intBuchungsIdent)
                    If (IndexFound <> -1) Then
                        .Item(IndexFound).BeginEdit()
                        ' The values are the formatted texts from the form's boxes and go into the
                        ' columns through DataRow's conversion to each column's type.
                        .Item(IndexFound)("OffenerBetrag") = Me.nbOffenerBetrag.Text
                        .Item(IndexFound)("Buchungsstatus") = Me.cbStatus.Text
                        .Item(IndexFound)("Soll") = Me.nbSoll.Text
                        .Item(IndexFound)("Haben") = Me.nbHaben.Text
                        .Item(IndexFound).EndEdit()
                    End If
                End With

            End If

        Catch ex As Exception
            Dim strMessage As String = "Anpassung 1. Eintrag"
            Dim strTags() As String = {Me.Name, "subCheckFirstSoll", Err.Number.ToString, Err.Description, "Anpassung des 1. Eintrages"}
            fctShowMessageError(strTags, strMessage, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub


    ''' <summary>
    ''' Builds the shared connection and two adapters, both keyed on intBuchungsIdent:
    ''' usp_SelectJournalMulti_OPSng fills table "OP" in dsOPSng, and usp_SelectJournalMulti fills
    ''' table "Journal" in dsJournalMulti. It then binds the journal grid through bsJournalMulti.
    ''' Errors are reported and leave the remaining objects unset.
    ''' </summary>
    Public Sub subDBZugriff()
        Try
            'Einlesen der Verbindungsvariablen aus modDB
            Dim strConnection As String = strConnectionString

            'Aufbau der Verbindung, Festlegung von Verbindungsstring und Command ...
            con = New SqlConnection
            con.ConnectionString = strConnection

            ' Eigenes Dataset für die OP's initialisieren
            dsOPSng = New DataSet

            cmd = New SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectJournalMulti_OPSng"

            With cmd.Parameters
                .Add("@BuchungsIdent", SqlDbType.Int).Value = intBuchungsIdent
            End With

            ' Daten einlesen - OPSng
            daOPSng = New SqlDataAdapter(cmd)
            ' AddWithKey loads the primary key with the schema; SqlCommandBuilder needs it to
            ' generate the UPDATE and DELETE commands.
            daOPSng.MissingSchemaAction = MissingSchemaAction.AddWithKey
            cmb = New SqlCommandBuilder(daOPSng)
            ' Constraints are off during Fill so the schema loaded with the key cannot reject rows
            ' halfway through; turning them back on validates the complete table.
            dsOPSng.EnforceConstraints = False
            ' The row count is kept, because FormClosing reads 0 as "record no longer exists".
            intAnzahlOP = daOPSng.Fill(dsOPSng, "OP")
            dsOPSng.EnforceConstraints = True

            ' Eigenes Dataset für das Journal initialisieren
            dsJournalMulti = New DataSet

            cmd = New SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectJournalMulti"

            With cmd.Parameters
                .Add("@BuchungsIdent", SqlDbType.Int).Value = intBuchungsIdent
            End With

            ' Daten einlesen - Kunden / Journal
            daJournalMulti = New SqlDataAdapter(cmd)
            daJournalMulti.MissingSchemaAction = MissingSchemaAction.AddWithKey
            dsJournalMulti.EnforceConstraints = False
            intAnzahlJournal = daJournalMulti.Fill(dsJournalMulti, "Journal")
            dsJournalMulti.EnforceConstraints = True

            ' ReadOnly des Journals auf false schalten, obwohl dies über die SP mit SELECT Count(*) geregelt wird
            For Each Column As DataColumn In dsJournalMulti.Tables("Journal").Columns
                Column.ReadOnly = False
            Next
            bsJournalMulti = New BindingSource
            ' Binding through a BindingSource gives a Current row and Position, which the context
            ' menu and the journal dialog use to know which line is meant.
            bsJournalMulti.DataSource = dsJournalMulti
            bsJournalMulti.DataMember = "Journal"

            With dgvJournal
                .DataSource = bsJournalMulti
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            End With

        Catch ex As Exception
            Dim strMessage As String = "Datenbankzugriff"
            Dim strTags() As String = {Me.Name, "subDBZugriff", Err.Number.ToString, Err.Description, "Fehler beim Datenbankzugriff"}
            fctShowMessageError(strTags, strMessage, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Connects bsOPSng to the "OP" table and binds the three combo boxes to its columns. The lists
    ''' come from the shared dsDatenPool and dsCrossRefZusatz tables, so those must already be
    ''' filled when the form loads.
    ''' </summary>
    Public Sub subDatenBindung()
        Try

            'Datenbindung
            bsOPSng = New BindingSource
            bsOPSng.DataSource = dsOPSng
            bsOPSng.DataMember = "OP"

            'Die einzelnen Datenbindungen erfolgen
            With cbAdressennummer
                .BeginUpdate()
                .DisplayMember = "KurzName"
                .ValueMember = "AdressenIdent"
                ' Display and value members are set before the DataSource so the list is bound
                ' only once with the right columns; BeginUpdate and EndUpdate suppress repainting
                ' in between.
                .DataSource = dsDatenPool.Tables("Adressen")
                .EndUpdate()
                ' Binding SelectedValue to bsOPSng makes the combo show the entry whose
                ' AdressenIdent equals the record's value, and writes a new selection back into
                ' the record.
                .DataBindings.Add("SelectedValue", bsOPSng, "AdressenIdent")
            End With

            With cbRechnungsNr
                .BeginUpdate()
                .DisplayMember = "Buchungsnummer"
                .ValueMember = "BuchungsIdent"
                .DataSource = dsDatenPool.Tables("Rechnungen")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsOPSng, "BuchungsIdent")
            End With

            ' Datenbindung: Buchungsstatus
            Dim dvMahnstatus As New DataView(dsCrossRefZusatz.Tables("BuchungsStatus"))
            ' Status IDs 0 and 255 and anything outside that range are left out of the choice
            ' list.
            dvMahnstatus.RowFilter = "BuchungsStatusIdent > 0 AND BuchungsStatusIdent < 255"

            With cbStatus
                .BeginUpdate()
                .DisplayMember = "BuchungsStatus"
                .ValueMember = "BuchungsstatusIdent"
                .DataSource = dvMahnstatus
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsOPSng, "BuchungsstatusIdent")
            End With

        Catch ex As Exception
            Dim strMessage As String = "Datenbindung"
            Dim strTags() As String = {Me.Name, "subDatenbindung", Err.Number.ToString, Err.Description, "Datenbindung nicht möglich"}
            fctShowMessageError(strTags, strMessage, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Totals every row in dsJournalMulti "Journal" and writes the Soll sum, Haben sum and row
    ''' count into the boxes. Example: Soll 100 and 20, Haben 50 gives Soll 120.00, Haben 50.00,
    ''' count 2 and open amount 70.00. With no rows the open amount box keeps its previous text.
    ''' </summary>
    Public Sub subLesenJournal()
        'Variablen festlegen
        Dim decSollSumme As Decimal = 0
        Dim decHabenSumme As Decimal = 0
        Dim decEintragGesamt As Decimal = 0
        Dim decDifferenz As Decimal = 0

        Dim dvJournal As New DataView(dsJournalMulti.Tables("Journal"))
        For Each ZeileJournal As DataRowView In dvJournal
            ' Soll and Haben are added through implicit conversion from the row values.
            decSollSumme += ZeileJournal("Soll")
            decHabenSumme += ZeileJournal("Haben")
            decEintragGesamt += 1
        Next

        decDifferenz = decSollSumme - decHabenSumme

        Me.nbSoll.Text = decSollSumme.ToString("N2")
        Me.nbHaben.Text = decHabenSumme.ToString("N2")
        Me.nbAnzahl.Text = decEintragGesamt

        ' Only a non-empty journal replaces the open amount, so an empty journal keeps the value
        ' passed in through decOffenerBetrag.
        If decEintragGesamt > 0 Then
            Me.nbOffenerBetrag.Text = decDifferenz.ToString("N2")
        End If

    End Sub


#Region "Button-Methoden"
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' FormClosing branches on strClose, so it must be set before Close.
        strClose = "OK"
        Me.Close()
    End Sub

    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        strClose = "CANCEL"
        Me.Close()
    End Sub

#End Region

    ''' <summary>
    ''' The closing handler reads a True result as "input invalid" and sets e.Cancel, keeping the
    ''' form open; VonWem only names the caller.
    ''' </summary>
    Function fctValidierung(VonWem As Object) As Boolean
        Dim bolReturnValue As Boolean
        Try

            Select Case strAktion
                Case "DEL"
            End Select


        Catch ex As Exception
            Dim strMessage As String = "Validierung"
            Dim strTags() As String = {Me.Name, "fctValidierung", Err.Number.ToString, Err.Description, "Fehler bei der Validierung"}
            fctShowMessageError(strTags, strMessage, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try

        Return bolReturnValue
    End Function

    ''' <summary>
    ''' Decides on closing whether to save or discard. Every branch that returns True from
    ''' fctValidierung or fctDatenaktualisierung sets e.Cancel and leaves the form open, and
    ''' settings are saved only when the handler runs to its end.
    ''' </summary>
    Private Sub frmOffenePostenSng_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Cancel-buttonbedarfsabhängige Abfrage 
        If intAnzahlOP = 0 And strAktion <> "NEW" Then   ' Kein Record ?
            'Monitoringmessage anzeigen ...
            fctNoRecordMonitoring(0)
            ' The record was not found at load time, so the overview pool is only reloaded; "DEL"
            ' makes subUpdateMulti skip patching rows that no longer match. This early exit also
            ' skips saving the settings.
            subUpdateMulti("DEL")
            Exit Sub
        Else   ' Ein Record ist vorhanden
            Select Case strAktion
                Case "EDIT", "DEL"
                    Select Case strClose
                        Case "CANCEL"
                            'Enderung der Daten auf der BindingSource
                            bsOPSng.EndEdit()
                            ' EndEdit first pushes any pending control edits into the row, so
                            ' fctHatGeaendert compares the final values.
                            If fctHatGeaendert(dsOPSng, "OP", strAktion, "") Then
                                'Message anzeigen ...
                                If fctCancelMonitoring(strAktion, False, False) = Windows.Forms.DialogResult.Yes Then
                                    'Enderung der Daten auf der BindingSource
                                    bsOPSng.CancelEdit()
                                Else
                                    ' Answering No to the cancel question means the changes are
                                    ' kept, so they are validated and saved like an OK.
                                    If fctValidierung("Schaltfläche") Then
                                        e.Cancel = True
                                        Exit Sub
                                    End If
                                    If fctDatenaktualisierung() Then
                                        e.Cancel = True
                                        Exit Sub
                                    End If
                                End If
                            End If

                        Case "OK"
                            'Enderung der Daten auf der BindingSource
                            bsOPSng.EndEdit()
                            ' On OK, a Yes to the confirmation saves; any other answer rolls the
                            ' row back with CancelEdit.
                            If fctHatGeaendert(dsOPSng, "OP", strAktion, "") Then
                                'Message anzeigen ...
                                If fctOKMonitoring(strAktion, False, False) = Windows.Forms.DialogResult.Yes Then
                                    If fctValidierung("Schaltfläche") Then
                                        e.Cancel = True
                                        Exit Sub
                                    End If
                                    If fctDatenaktualisierung() Then
                                        e.Cancel = True
                                        Exit Sub
                                    End If
                                Else
                                    'Enderung der Daten auf der BindingSource
                                    bsOPSng.CancelEdit()
                                End If
                            End If
                    End Select
                Case "NEW", "COPY"
                    Select Case strClose
                        Case "CANCEL"
                            ' A Yes to the cancel question discards the new record; the empty Then
                            ' branch needs nothing more, because the form simply closes.
                            If fctCancelMonitoring(strAktion, False, False) = Windows.Forms.DialogResult.Yes Then
                            Else
                                If fctValidierung("Schaltfläche") Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                                ' So, hier werden die Dinge in die Datenbank geschoben ...
                                fctIncludeRecord()
                            End If
                        Case "OK"
                            If fctOKMonitoring(strAktion, False, False) = Windows.Forms.DialogResult.Yes Then
                                If fctValidierung("Schaltfläche") Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                                ' So, hier werden die Dinge in die Datenbank geschoben ...
                                fctIncludeRecord()
                            End If
                    End Select
            End Select
        End If

        'Einstellungen speichern
        subSchreibenSettings()

    End Sub

    ''' <summary>
    ''' Saves the changed "OP" row through daOPSng and refreshes the overview pool. It returns True
    ''' when the form must stay open, which happens after an unexpected error or when the user
    ''' chooses to review a record that someone else changed. Without changes nothing is written.
    ''' </summary>
    Function fctDatenaktualisierung() As Boolean
        Dim bolReturnValue As Boolean = False

        Try
            ' Speichern der Daten
            If fctHatGeaendert(dsOPSng, "OP", strAktion, "") Then
                ' The commands come from the SqlCommandBuilder created in subDBZugriff; the
                ' DelFlag set for DEL goes out as an UPDATE.
                daOPSng.Update(dsOPSng, "OP")
                ' Aktionen je nach "strAktion" durchlaufen  ...
                Select Case strAktion
                    Case "EDIT", "NEW"
                        subUpdateMulti()
                    Case "COPY"
                        subUpdateMulti()
                    Case "DEL"
                        subUpdateMulti()
                End Select
            End If

        Catch DBEx As DBConcurrencyException

            ' A DBConcurrencyException means the UPDATE matched no row: the record was deleted or
            ' changed in the database after it was loaded.
            Select Case strAktion
                Case "NEW"
                    fctNoIncludeMonitoring()
                Case "DEL"
                    ' Refilling shows which case it is: 0 rows means the record is already gone,
                    ' so there is nothing left to delete.
                    If fctdsOPSngFill() = 0 Then
                        fctDeleteNoRecordMonitoring()
                        subUpdateMulti()
                    Else
                        Select Case fctDeleteChangeRecordMonitoring()
                            Case Windows.Forms.DialogResult.Yes
                                'Actualisieren
                                subUpdateMulti("EDIT")
                                ' Yes keeps the form open with the freshly filled data, so the
                                ' user can check the other user's changes before deciding again.
                                bolReturnValue = True
                                Exit Try
                            Case Else
                                subUpdateMulti("EDIT") 'Aktualisieren Journal etc.
                        End Select
                    End If
                Case "EDIT"
                    ' For EDIT, 0 rows means the record was deleted, so the pool is refreshed as
                    ' for DEL, without patching rows by BuchungsIdent.
                    If fctdsOPSngFill() = 0 Then
                        fctEditNoRecordMonitoring()
                        subUpdateMulti("DEL")
                    Else
                        Select Case fctEditChangeRecordMonitoring()
                            Case Windows.Forms.DialogResult.Yes
                                ' The refilled dsOPSng now holds the database values; the form
                                ' stays open to show them.
                                bolReturnValue = True
                                Exit Try
                            Case Else
                                subUpdateMulti()
                        End Select
                    End If
            End Select

        Catch ex As Exception
            Dim strMessage As String = "Datenaktualisierung"
            Dim strTags() As String = {Me.Name, "subDatenaktualisierung", Err.Number.ToString, Err.Description, "Probleme beim Aktualisieren der Daten"}
            fctShowMessageError(strTags, strMessage, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
            ' Any other error keeps the form open, so the unsaved input is not lost.
            bolReturnValue = True
        End Try

        Return bolReturnValue
    End Function

    ''' <summary>
    ''' Refills "OP" with the same command and BuchungsIdent used at load time. Clear drops the
    ''' local row and its pending changes first. Returns the new row count and stores it in
    ''' intAnzahlOP.
    ''' </summary>
    Function fctdsOPSngFill() As Integer
        dsOPSng.Clear()
        dsOPSng.EnforceConstraints = False
        intAnzahlOP = daOPSng.Fill(dsOPSng, "OP")
        dsOPSng.EnforceConstraints = True
        Return intAnzahlOP
    End Function

    ''' <summary>
    ''' strWert, when non-empty, overrides strAktion for this call only; the concurrency handling
    ''' passes "EDIT" or "DEL" to choose a path that fits the real state of the record.
    ''' </summary>
    Sub subUpdateMulti(Optional strWert As String = "")
        Try
            Dim strDGVAktion As String
            'Als erstes strDGVAktion festlegen
            strDGVAktion = CStr(IIf(strWert.Length > 0, strWert, strAktion))

            Dim bindingSourceMaster As New BindingSource
            Dim bindingSourceDetail As New BindingSource
            Dim bindingSourceDetail1 As New BindingSource

            Select Case strDGVAktion
                Case "NEW", "COPY"
                    GoTo weiterMulti03
                Case "EDIT"
weiterMulti03:
            End Select
            ' NEW and COPY jump to the label inside the DEL case, so they and DEL skip the row
            ' patching below and go straight to reloading the pools.
            Select Case strDGVAktion
                Case "NEW", "COPY"
                    GoTo weiterMulti02
                Case "EDIT"
                    'Zuerst den Primärschlüssel aufsuchen
                    Dim dvOffenePosten = New DataView(dsDatenPool.Tables("OffenePosten"))
                    ' The sort is set before Find, because Find searches only the sort column.
                    dvOffenePosten.Sort = ("BuchungsIdent")
                    Dim BsIndex As Integer = dvOffenePosten.Find(intBuchungsIdent)

                    With dvOffenePosten
                        If BsIndex <> -1 Then
                            .Item(BsIndex).BeginEdit()
                            ' The status ID comes from the bound record and the readable status
                            ' from the combo's display text, so the overview shows the new status.
                            .Item(BsIndex)("BuchungsstatusIdent") = bsOPSng.Current("BuchungsstatusIdent")
                            .Item(BsIndex)("BuchungsStatus") = cbStatus.Text
                            .Item(BsIndex).EndEdit()
                        End If
                    End With

                    ' The invoice list in the pool holds the same status text and is patched the
                    ' same way.
                    Dim dvRechnungdetail As New DataView(dsDatenPool.Tables("Rechnungen"))
                    With dvRechnungdetail
                        .Sort = ("BuchungsIdent")
                        Dim IndexFound As Integer = .Find(intBuchungsIdent)
                        If IndexFound <> -1 Then
                            .Item(IndexFound).BeginEdit()
                            .Item(IndexFound)("BuchungsStatus") = cbStatus.Text
                            .Item(IndexFound).EndEdit()
                        End If
                    End With

                Case "DEL"
weiterMulti02:
            End Select

            ' Reloads the reminder and open-item pool tables, so lists elsewhere in the program
            ' reflect the save.
            subDatenPool("MAHNUNGEN", True, False)
            ' OffenePosten is emptied before subDatenPool refills it.
            dsDatenPool.Tables("OffenePosten").Clear()
            subDatenPool("OFFENEPOSTEN", True, False)

        Catch ex As Exception
            Dim strMessage As String = "Update Übersicht"
            Dim strTags() As String = {Me.Name, "subAktionUpdateMulti", Err.Number.ToString, Err.Description, "Fehler beim Update der Records in Datenübersicht"}
            fctShowMessageError(strTags, strMessage, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Function fctIncludeRecord() As Boolean
        Dim bolReturnValue As Boolean
        Return bolReturnValue
    End Function

#Region "Einstellungen "

    ''' <summary>
    ''' Restores the form size, position, splitter distances and journal column layout saved by
    ''' subSchreibenSettings. If anything fails, a zero size is written, so the next load skips the
    ''' restore and falls back to the designer layout.
    ''' </summary>
    Sub subLesenSettings()
        Try
            ' An empty saved size stands for "nothing saved yet" or "reset after an error"; in
            ' both cases the designer defaults stay.
            If fctReadSize("frmOffenePostenSng_Size", "A"c, Nothing).IsEmpty = False Then
                ' Form-Settings e Position und Größe lesen
                Me.Size = fctReadSize("frmOffenePostenSng_Size", "A"c, Nothing)
                Me.Location = fctReadPoint("frmOffenePostenSng_Location", "A"c, Nothing)

                ' A stored 0 means no saved value, so the designer's splitter distance is kept;
                ' any other value is applied.
                scStatus__Betrag.SplitterDistance = If(fctReadInt32("frmOffenePostenSng_scStatus__Betrag_SD", "A"c, Nothing) = 0, scStatus__Betrag.SplitterDistance, fctReadInt32("frmOffenePostenSng_scStatus__Betrag_SD", "A"c, Nothing))
                scSoll__Anderen.SplitterDistance = If(fctReadInt32("frmOffenePostenSng_scSoll__Anderen_SD", "A"c, Nothing) = 0, scSoll__Anderen.SplitterDistance, fctReadInt32("frmOffenePostenSng_scSoll__Anderen_SD", "A"c, Nothing))
                scAnzahl__Haben.SplitterDistance = If(fctReadInt32("frmOffenePostenSng_scAnzahl__Haben_SD", "A"c, Nothing) = 0, scAnzahl__Haben.SplitterDistance, fctReadInt32("frmOffenePostenSng_scAnzahl__Haben_SD", "A"c, Nothing))

                ' The layout string holds one "Name:DisplayIndex:Width" entry per column,
                ' separated by ";". Example: "LfdNr:0:60;Soll:1:90" puts LfdNr first at 60 pixels,
                ' then Soll at 90.
                Dim strChildList As String = fctReadString("frmOffenePostenSng_dgvJournal_SI", "A"c, Nothing)
                Dim arrChildlist() As String = strChildList.Split(CChar(";"))
                Dim arrSITeile() As String

                For Each strChild As String In arrChildlist
                    'Sub-strings trennen
                    arrSITeile = strChild.Split(CChar(":"))

                    ' A saved column name that no longer exists in the grid makes this lookup
                    ' fail; the Catch then resets the saved size.
                    With dgvJournal.Columns(arrSITeile(0))
                        .DisplayIndex = CInt(arrSITeile(1))
                        ' Die Column muss vor dem folgenden Vergleich erst angesprochen werden, damit die Eigenschaft greift
                        ' Spaltenbreite vergleichen und ggf. aktualisieren
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse _
                                .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                            ' Einstellen der Spaltenbreite
                            .Width = CInt(arrSITeile(2))
                        End If
                    End With
                Next
            End If
        Catch ex As Exception
            Dim strMessage As String = "Einstellungen"
            Dim strTags() As String = {Me.Name, "subLesenSettings", Err.Number.ToString, Err.Description, "Einstellungen für das Frame lassen sich nicht lesen"}
            fctShowMessageError(strTags, strMessage, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            ' The reset size, together with bolSizeReset, keeps the broken settings from being
            ' read again or overwritten on closing.
            subWriteSize("frmOffenePostenSng_Size", New Size(0, 0), "A"c, Nothing)
            bolSizeReset = True
        End Try
    End Sub

    ''' <summary>
    ''' Saves the current size, position, splitter distances and journal column layout in the format
    ''' subLesenSettings reads back.
    ''' </summary>
    Sub subSchreibenSettings()
        Try
            ' After a failed restore the reset size must stay, so nothing is written.
            If bolSizeReset = True Then
                Exit Sub
            End If
            ' Form-Settings e Position und Größe speichern
            subWriteSize("frmOffenePostenSng_Size", Me.Size, "A"c, Nothing)
            subWritePoint("frmOffenePostenSng_Location", Me.Location, "A"c, Nothing)

            subWriteInt32("frmOffenePostenSng_scStatus__Betrag_SD", scStatus__Betrag.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmOffenePostenSng_scSoll__Anderen_SD", scSoll__Anderen.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmOffenePostenSng_scAnzahl__Haben_SD", scAnzahl__Haben.SplitterDistance, "A"c, Nothing)

            Dim sbSI As New System.Text.StringBuilder(2000)
            Dim intI As Integer = 0

            For Each Column As DataGridViewColumn In dgvJournal.Columns
                intI += 1
                ' The separator goes before every entry except the first. Example: two columns
                ' give "A:0:50;B:1:80" with no leading ";".
                If intI <> 1 Then
                    sbSI.Append(";")
                End If
                ' The order of name, display index and width must match what subLesenSettings
                ' splits apart.
                sbSI.Append(Column.Name.ToString & ":" & Column.DisplayIndex.ToString & ":" & Column.Width.ToString)
            Next
            Call subWriteString("frmOffenePostenSng_dgvJournal_SI", sbSI.ToString, "A"c, Nothing)
        Catch ex As Exception
            Dim strMessage As String = "Einstellungen"
            Dim strTags() As String = {Me.Name, "subSchreibenSettings", Err.Number.ToString, Err.Description, "Einstellungen für das Frame lassen sich nicht schreiben"}
            fctShowMessageError(strTags, strMessage, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

#End Region

#Region "Contextmenüs definieren"
    ''' <summary>
    ''' Opens frmJournalSng for one journal line with the chosen action, after checking the "FI_JOU"
    ''' right for that action. It passes the booking keys, the booking date and the discount and
    ''' turnover amounts from the pool row. After OK the pool tables are reloaded and the totals
    ''' recomputed. The parameter strAktion shadows the form's property of the same name.
    ''' </summary>
    Private Sub subShowJournal(strAktion As String)
        Try
            Using frmJournal As New frmJournalSng
                ' Without the right for this action the user is told and no dialog opens.
                If ZRAlle("FI_JOU", strAktion, False) = False Then
                    subZRMeldundNoAccessAlle(strAktion)
                    Exit Sub
                End If

                If strAktion = "NEW" Then
                    ' A new journal line has no ident yet, so 0 is passed; every other action
                    ' works on the grid's current row.
                    frmJournal.intJournalIdent = 0
                Else
                    frmJournal.intJournalIdent = CInt(bsJournalMulti.Current("JournalIdent"))
                End If
                frmJournal.intBuchungsIdent = CInt(bsOPSng.Current("BuchungsIdent"))

                'So, hier muss noch die weiteren Werte aus dem Formular übergeben werden, um Redundanzen zu vermeiden
                frmJournal.dateBuchungsDatum = Me.dateBuchungsDatum
                frmJournal.intAdressenIdent = CInt(bsOPSng.Current("AdressenIdent"))
                frmJournal.strGruppe = "OP"

                Dim bsIndex As Integer
                Dim dvOP As New DataView(dsDatenPool.Tables("OffenePosten"))

                With dvOP
                    .Sort = "BuchungsIdent"
                    ' The matching pool row supplies the booking number and amounts; if none is
                    ' found these properties stay unset.
                    bsIndex = .Find(bsOPSng.Current("BuchungsIdent"))
                    If bsIndex <> -1 Then
                        frmJournal.strBuchungsNummer = CStr(dvOP.Item(bsIndex)("BuchungsNummer"))
                        ' DBNull amounts are passed as 0, which the dialog's own comparison can
                        ' treat as "no discount".
                        frmJournal.decSkontoBetrag = If(IsDBNull(dvOP.Item(bsIndex)("SkontoBetrag")), 0D, CDec(dvOP.Item(bsIndex)("SkontoBetrag")))
                        frmJournal.decGesamtUmsatz = If(IsDBNull(dvOP.Item(bsIndex)("GesamtUmsatz")), 0D, CDec(dvOP.Item(bsIndex)("GesamtUmsatz")))
                    End If
                End With

                frmJournal.strAktion = strAktion
                ' The pools and totals are refreshed only after the dialog confirms with OK.
                If frmJournal.ShowDialog() = DialogResult.OK Then
                    ' Daten neu holen
                    subDatenPool("OFFENEPOSTEN", True, False)
                    subDatenPool("MAHNUNGEN", True, False)
                    subLesenJournal()
                End If
            End Using

        Catch ex As Exception
            Dim strMessage As String = "Form anzeigen"
            Dim strTags() As String = {Me.Name, "subShowJournal", Err.Number.ToString, Err.Description, "Probleme beim Anzeigen der Form"}
            fctShowMessageError(strTags, strMessage, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub dgvJournal_DoubleClick(sender As Object, e As EventArgs) Handles dgvJournal.DoubleClick
        ' Double-clicking an empty grid reports the empty list instead of opening an edit dialog
        ' with no current row.
        If bsJournalMulti.Count = 0 Then
            fctLeeresDGV("Journal")
        Else
            subShowJournal("EDIT")
        End If
    End Sub

    Private Sub cmstJournal_miBearbeiten_Click(sender As Object, e As EventArgs) Handles cmstJournal_miBearbeiten.Click
        'Neues Form starten zur Bearbeitung
        subShowJournal("EDIT")
    End Sub

    Private Sub cmstJournal_miNeu_Click(sender As Object, e As EventArgs) Handles cmstJournal_miNeu.Click
        'Neues Form starten zur Neuanlage
        subShowJournal("NEW")
    End Sub

    Private Sub cmstJournal_miLoeschen_Click(sender As Object, e As EventArgs) Handles cmstJournal_miLoeschen.Click
        'Neues Form starten zum Löschen
        subShowJournal("DEL")
    End Sub

    Private Sub cmstJournal_miKopieren_Click(sender As Object, e As EventArgs) Handles cmstJournal_miKopieren.Click
        'Neues Form starten zum Kopieren
        subShowJournal("COPY")
    End Sub

    Private Sub dgvJournal_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvJournal.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            'Neues Form starten zur Bearbeitung
            subShowJournal("EDIT")
        ElseIf e.KeyCode = Keys.Delete Then
            e.Handled = True
            'Neues Form starten zum Löschen
            subShowJournal("DEL")
        ElseIf e.KeyCode = Keys.Insert Then
            e.Handled = True
            'Neues Form starten zur Neuanlage
            subShowJournal("NEW")
        End If
    End Sub

    Private Sub cmstJournal_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmstJournal.Opening
        ' Edit, copy and delete first follow whether there are rows; the checks below can only
        ' disable items further, never re-enable them.
        If bsJournalMulti.Count = 0 Then
            cmstJournal_miBearbeiten.Enabled = False
            cmstJournal_miKopieren.Enabled = False
            cmstJournal_miLoeschen.Enabled = False
        Else
            cmstJournal_miBearbeiten.Enabled = True
            cmstJournal_miKopieren.Enabled = True
            cmstJournal_miLoeschen.Enabled = True
        End If

        'Prüfung der Zugriffsrechte für das: NEW / EDIT / DEL / COPY
        If ZRAlle("FI_JOU", "NEW", False) = False Then cmstJournal_miNeu.Enabled = False
        ' An item is disabled for every action the user has no "FI_JOU" right for.
        If ZRAlle("FI_JOU", "EDIT", False) = False Then cmstJournal_miBearbeiten.Enabled = False
        If ZRAlle("FI_JOU", "COPY", False) = False Then cmstJournal_miKopieren.Enabled = False
        If ZRAlle("FI_JOU", "DEL", False) = False Then cmstJournal_miLoeschen.Enabled = False

    End Sub

#End Region

    Private Sub dgvJournal_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvJournal.CellMouseDown
        'Addresse für das Kontextmenü ermitteln
        If e.Button = Windows.Forms.MouseButtons.Right And e.RowIndex >= 0 Then
            ' Moving the position to the clicked row makes the context menu act on that row;
            ' RowIndex -1 is the header, which is ignored.
            bsJournalMulti.Position = e.RowIndex  'Selektierte Row / Zeile einstellen
        End If
    End Sub

    Private Sub frmOffenePostenSng_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Focus starts on the Cancel button, so a keystroke right after opening does not confirm a
        ' save.
        btnAbbrechen.Focus()
    End Sub
End Class
