' Edits one journal row in a dialog and mirrors the result into the journal table of a parent
' form. On load it restores the window layout, sets the caption from strAktion, loads the row by
' intJournalIdent through usp_SelectJournalSng, binds the controls to it, and then prepares the
' row for the chosen action. All saving happens in FormClosing. Depending on strAktion and on the
' button that set strClose, it asks the user, validates, and then either writes through the data
' adapter (EDIT, DEL) or inserts through usp_IdentityNewJournal (NEW, COPY). strGruppe chooses the
' parent: "OP" means frmOffenePostenSng, any other value means frmMahnungenSng. The caller must
' set the properties before the form loads. Option Compare Text makes every string comparison and
' Select Case here case-insensitive, so "del" matches "DEL".
Option Compare Text
Public Class frmJournalSng

    ''' <summary>
    ''' Created in subDBZugriff around usp_SelectJournalSng. fctdsJournalSngFill reuses it to reload
    ''' the row, and fctDatenaktualisierung reuses it to write changes back with the commands
    ''' generated by cmb.
    ''' </summary>
    Dim daJournalSng As SqlClient.SqlDataAdapter
    Dim dsJournalSng As DataSet
    Dim bsJournalSng As BindingSource

    Dim cmd As SqlClient.SqlCommand
    ''' <summary>
    ''' Derives the INSERT, UPDATE and DELETE commands that daJournalSng.Update runs. These commands
    ''' rest on the key schema that MissingSchemaAction.AddWithKey loads.
    ''' </summary>
    Dim cmb As SqlClient.SqlCommandBuilder
    ''' <summary>
    ''' Shared by the adapter and by both insert functions. Those functions set its connection
    ''' string again, open it only when it is closed, and close it in their Finally blocks.
    ''' </summary>
    Dim con As SqlClient.SqlConnection

    ''' <summary>
    ''' Row count from the most recent Fill. It is -1 when the read in subDBZugriff failed before a
    ''' count came back, and 0 when no row matched. FormClosing checks it before anything else.
    ''' </summary>
    Private intAnzahlJournal As Integer

    ''' <summary>
    ''' Only the two buttons change this value. Any other way of closing the form keeps "CANCEL" and
    ''' goes down the cancel branches of FormClosing.
    ''' </summary>
    Private strClose As String = "CANCEL"
    Private intStart As Integer = 0
    ''' <summary>
    ''' Set when reading the settings failed and the stored size was reset to 0,0.
    ''' subSchreibenSettings then writes nothing, so the reset survives until the next load.
    ''' </summary>
    Private bolSizeReset As Boolean = False

#Region "Deklarationen"

    'Das sind die Properties für den Formularnamen zum Schreiben und zum Lesen
    Private _strAktion As String
    ''' <summary>
    ''' Expected values are "NEW", "EDIT", "DEL" and "COPY". Any other value gets the EDIT caption,
    ''' but it matches no branch in subDoAction or FormClosing, so nothing is saved.
    ''' </summary>
    Public Property strAktion() As String
        Get
            Return Me._strAktion
        End Get
        Set(ByVal value As String)
            Me._strAktion = value
        End Set
    End Property
    Private _intJournalIdent As Integer
    Public Property intJournalIdent() As Integer
        Get
            Return Me._intJournalIdent
        End Get
        Set(ByVal value As Integer)
            Me._intJournalIdent = value
        End Set
    End Property
    Private _intBuchungsIdent As Integer
    ''' <summary>
    ''' Written into new rows, into the insert parameters and into the mirrored parent rows. It is
    ''' never read from the loaded row.
    ''' </summary>
    Public Property intBuchungsIdent() As Integer
        Get
            Return Me._intBuchungsIdent
        End Get
        Set(ByVal value As Integer)
            Me._intBuchungsIdent = value
        End Set
    End Property
    Private _intAdressenIdent As Integer
    Public Property intAdressenIdent() As Integer
        Get
            Return Me._intAdressenIdent
        End Get
        Set(ByVal value As Integer)
            Me._intAdressenIdent = value
        End Set
    End Property
    Private _strBuchungsNummer As String
    ''' <summary>
    ''' This property and the three that follow are read only by fctIncludeRecord_First, to build
    ''' the automatic first journal row.
    ''' </summary>
    Public Property strBuchungsNummer() As String
        Get
            Return Me._strBuchungsNummer
        End Get
        Set(ByVal value As String)
            Me._strBuchungsNummer = value
        End Set
    End Property
    Private _dateBuchungsDatum As Date
    Public Property dateBuchungsDatum() As Date
        Get
            Return Me._dateBuchungsDatum
        End Get
        Set(ByVal value As Date)
            Me._dateBuchungsDatum = value
        End Set
    End Property

    Private _decSkontoBetrag As Decimal
    Public Property decSkontoBetrag() As Decimal
        Get
            Return Me._decSkontoBetrag
        End Get
        Set(ByVal value As Decimal)
            Me._decSkontoBetrag = value
        End Set
    End Property
    Private _decGesamtUmsatz As Decimal
    Public Property decGesamtUmsatz() As Decimal
        Get
            Return Me._decGesamtUmsatz
        End Get
        Set(ByVal value As Decimal)
            Me._decGesamtUmsatz = value
        End Set
    End Property
    Private _strGruppe As String
    ''' <summary>
    ''' "OP" routes every parent-table access to frmOffenePostenSng. Anything else, including
    ''' Nothing, routes it to frmMahnungenSng.
    ''' </summary>
    Public Property strGruppe() As String
        Get
            Return Me._strGruppe
        End Get
        Set(ByVal value As String)
            Me._strGruppe = value
        End Set
    End Property
#End Region

    '1. Laden der Seite
    Private Sub frmJournalSng_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The layout is restored before the data work starts. This keeps the saved size and
        ' splitter positions from depending on whether the database read succeeds.
        subLesenSettings()

        subLesenStartwerte()

        ' Order matters: subDatenBindung binds to the dataset that subDBZugriff fills, and
        ' subDoAction works on the BindingSource that subDatenBindung creates.
        subDBZugriff()
        subDatenBindung()
        subDoAction()

        ' The third argument is True only when strAktion is "DEL".
        modStyleAndEvents.subControlStyle(Me, False, IIf(Me.strAktion = "DEL", True, False))

        'Setzen des Icons für das Formular
        Me.Icon = My.Resources.Loan
        intStart = 1
    End Sub
    'Subs und Funktionen

    'Setzen der Startwerte
    Public Sub subLesenStartwerte()
        Try
            Dim strTabelle As String = "Journal"
            ' Only the caption depends on the action here. The row itself is prepared later in
            ' subDoAction, once the binding exists.
            Select Case Me.strAktion
                Case "NEW"
                    Me.Text = strTabelle & " neu anlegen"
                Case "DEL"
                    Me.Text = strTabelle & " - löschen"
                Case "COPY"
                    Me.Text = strTabelle & " - kopieren"
                Case "EDIT"
                    Me.Text = strTabelle & " - anzeigen / bearbeiten"
                Case Else
                    Me.Text = strTabelle & " - anzeigen / bearbeiten"
            End Select
        Catch ex As Exception
            Dim strMsgTitle As String = "Start-Parameter"
            ' Every error handler in the form builds the same array: form name, method name, Err
            ' number, Err description and a message text.
            Dim strError() As String = {Me.Name, "subLesenStartwerte", Err.Number, Err.Description, "Fehler bei der Startwert-Übergabe"}
            fctShowMessageError(strError, strMsgTitle, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    'Datenbankzugriffe durchführen
    Public Sub subDoAction()
        Try

            ' The number is never typed in. NEW and COPY compute it below, and the other modes
            ' keep the stored value.
            nbLfdNr.Enabled = False
            ' Mono validates every child when the form closes, disabled ones too: "1,00" does not parse back into
            ' the number, and the form would not close
            nbLfdNr.CausesValidation = False

            Select Case Me.strAktion
                ' EDIT leaves the loaded row exactly as read.
                Case "EDIT"
                Case "NEW"
                    ' AddNew appends an empty row to the local Journal table and makes it Current,
                    ' so the assignments below fill that new row.
                    bsJournalSng.AddNew()
                    bsJournalSng.Current("BuchungsIdent") = Me.intBuchungsIdent
                    bsJournalSng.Current("AdressenIdent") = Me.intAdressenIdent
                    bsJournalSng.Current("DelFlag") = False

                    Dim dvJournal As DataView = Nothing
                    Dim lfdNrMax As Integer = 0

                    ' The next number comes from the parent's whole journal table, not from the
                    ' single local row. A DataView shows current rows by default, so rows already
                    ' deleted there are skipped.
                    If strGruppe = "OP" Then
                        dvJournal = New DataView(ElroNix.frmOffenePostenSng.dsJournalMulti.Tables("Journal"))
                    Else
                        dvJournal = New DataView(ElroNix.frmMahnungenSng.dsJournalMulti.Tables("Journal"))
                    End If

                    ' Worked example: parent rows with LfdNr 1, 2 and 4 give a maximum of 4, so
                    ' the new row gets 5. An empty parent table gives 0 and then 1, and on save
                    ' that 1 makes fctIncludeRecord insert the automatic first row.
                    For Each rowview As DataRowView In dvJournal
                        If rowview.Item("LfdNr") > lfdNrMax Then
                            lfdNrMax = rowview.Item("LfdNr")
                        End If
                    Next

                    lfdNrMax = lfdNrMax + 1

                    ' Both the control text and the field are set, because the binding already
                    ' exists and the disabled box is never edited.
                    nbLfdNr.Text = lfdNrMax
                    bsJournalSng.Current("LfdNr") = lfdNrMax
                    bsJournalSng.Current("AutoBuchung") = False
                    bsJournalSng.Current("NichtDrucken") = False
                    bsJournalSng.Current("MahnBuchung") = False
                    ' Both amounts start at zero, so the Soll/Haben check in fctValidierung passes
                    ' until the user fills both sides.
                    nbSoll.Text = 0.0
                    bsJournalSng.Current("Soll") = 0.0
                    nbHaben.Text = 0.0
                    bsJournalSng.Current("Haben") = 0.0

                Case "DEL"
                    ' The row stays in the dataset with only DelFlag set. The later adapter Update
                    ' therefore sends an UPDATE for a modified row, not a DELETE.
                    bsJournalSng.Current("DelFlag") = True
                    bsJournalSng.EndEdit()
                ' COPY keeps every loaded value, including the original JournalIdent, and
                ' renumbers only LfdNr. The copy is saved by fctIncludeRecord through the stored
                ' procedure, not by the adapter.
                Case "COPY"
                    Dim dvJournal As DataView = Nothing
                    Dim lfdNrMax As Integer = 0

                    If strGruppe = "OP" Then
                        dvJournal = New DataView(ElroNix.frmOffenePostenSng.dsJournalMulti.Tables("Journal"))
                    Else
                        dvJournal = New DataView(ElroNix.frmMahnungenSng.dsJournalMulti.Tables("Journal"))
                    End If

                    For Each rowview As DataRowView In dvJournal
                        If rowview.Item("LfdNr") > lfdNrMax Then
                            lfdNrMax = rowview.Item("LfdNr")
                        End If
                    Next

                    lfdNrMax = lfdNrMax + 1
                    nbLfdNr.Text = lfdNrMax
                    bsJournalSng.Current("LfdNr") = lfdNrMax
            End Select


        Catch ex As Exception
            Dim strMsgTitle As String = "Aktionen ausführen"
            Dim strError() As String = {Me.Name, "subDoAction", Err.Number, Err.Description, "Fehler bei der Startwert-Übergabe"}
            fctShowMessageError(strError, strMsgTitle, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    'Allgemeiner Datenbankzugriff
    Public Sub subDBZugriff()
        Try
            Dim strConnectionString As String = modDB.strConnectionString

            'Verbindung herstellen
            con = New SqlClient.SqlConnection
            con.ConnectionString = strConnectionString

            dsJournalSng = New DataSet
            'Kommando an SQL-Server
            cmd = New SqlClient.SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            ' The procedure's only parameter is @JournalIdent. Its value is fixed here, and
            ' fctdsJournalSngFill reuses it unchanged.
            cmd.CommandText = "usp_SelectJournalSng"
            'Parameter übergeben
            With cmd.Parameters
                .Add("@JournalIdent", SqlDbType.Int).Value = Me.intJournalIdent
            End With
            'DataAdapter herstellen
            daJournalSng = New SqlClient.SqlDataAdapter(cmd)
            ' AddWithKey loads the primary key. The command builder needs it to build UPDATE and
            ' DELETE. The generated UPDATE compares original values, so a row changed elsewhere
            ' updates zero rows and raises DBConcurrencyException.
            daJournalSng.MissingSchemaAction = MissingSchemaAction.AddWithKey
            cmb = New SqlClient.SqlCommandBuilder(daJournalSng)
            'Datset füllen
            dsJournalSng.EnforceConstraints = False
            ' Returns 0 when no row has this JournalIdent. This is the normal case for NEW,
            ' because no ident has been assigned yet.
            intAnzahlJournal = daJournalSng.Fill(dsJournalSng, "Journal")
            dsJournalSng.EnforceConstraints = True
            ' A schema loaded with keys can mark columns such as identity columns as read-only.
            ' Clearing the flag lets the code assign JournalIdent and the other fields directly
            ' after an insert.
            For Each column As DataColumn In dsJournalSng.Tables("Journal").Columns
                column.ReadOnly = False
            Next

        Catch ex As Exception
            ' The count becomes -1 only if the failure came before Fill returned. If Fill
            ' succeeded and only the constraint check failed, the real count stays.
            If intAnzahlJournal = 0 Then intAnzahlJournal = -1
            Dim strMsgTitle As String = "Datenbankzugriff"
            Dim strError() As String = {Me.Name, "subDBZugriff", Err.Number, Err.Description, "Fehler beim Datenbankzugriff"}
            fctShowMessageError(strError, strMsgTitle, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    'Daten an Controls binden
    Public Sub subDatenBindung()
        Try
            'Binding zum Tabellen-Datensatz herstellen
            bsJournalSng = New BindingSource
            ' With one loaded row, Current is that row. With zero rows (NEW), Current only exists
            ' after subDoAction calls AddNew.
            bsJournalSng.DataSource = dsJournalSng
            bsJournalSng.DataMember = "Journal"
            nbLfdNr.DataBindings.Add("Text", bsJournalSng, "LfdNr")
            ' The date travels through the picker's Text property, so the column receives it as a
            ' string and the DataTable converts it.
            dtpBuchungsDatum.DataBindings.Add("Text", bsJournalSng, "BuchungsDatum")
            'Buchungs-Text
            With cbBuchungsText
                ' BeginUpdate and EndUpdate stop redrawing while the shared JournalTexte lookup
                ' becomes the list source. Binding Text rather than SelectedValue lets a text that
                ' is not in the list still reach the row.
                .BeginUpdate()
                .ValueMember = "JNBuchungsText"
                .DisplayMember = "JNBuchungsText"
                .DataSource = modDB.dsCrossRefZusatz.Tables("JournalTexte")
                .EndUpdate()
                .DataBindings.Add("Text", bsJournalSng, "BuchungsText")
            End With
            ' Both amounts are bound through Text, so fctValidierung reads them back as strings.
            nbSoll.DataBindings.Add("Text", bsJournalSng, "Soll")
            nbHaben.DataBindings.Add("Text", bsJournalSng, "Haben")
            _10txbBemerkung.DataBindings.Add("Text", bsJournalSng, "Bemerkung")
            chbMahnbuchung.DataBindings.Add("Checked", bsJournalSng, "Mahnbuchung")
            chbNichtDrucken.DataBindings.Add("Checked", bsJournalSng, "NichtDrucken")
        Catch ex As Exception
            Dim strMsgTitle As String = "Datenbindung"
            Dim strError() As String = {Me.Name, "subDatenbindung", Err.Number, Err.Description, "Datenbindung nicht möglich"}
            fctShowMessageError(strError, strMsgTitle, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    'Close-Button wurde geklickt
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' The buttons only record which one was pressed. The saving decisions are made in
        ' frmJournalSng_FormClosing.
        strClose = "OK"
        Me.Close()
    End Sub
    'Cancel-Button wurde geklickt
    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        strClose = "CANCEL"
        Me.Close()
    End Sub
    'Validierung
    Public Function fctValidierung(ByVal VonWem As Object) As Boolean
        Try
            ' Deleting needs no input checks, because only DelFlag changes.
            If Not Me.strAktion = "DEL" Then
                If Me.cbBuchungsText.Text.Length = 0 Then
                    MessageBox.Show("Der Buchungs-Text darf nicht leer sein!" & vbCrLf & vbCrLf & _
                                    "Bitte den Eintrag kontrollieren!", _
                                    "Kontrolle Buchungs-Text", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.cbBuchungsText.Focus()
                    Return True
                End If


                ' The control texts are converted to numbers for the comparison. Soll 10 with
                ' Haben 5 fails, while Soll 10 with Haben 0 passes. And evaluates both sides in
                ' every case.
                If Me.nbSoll.Text > 0 And Me.nbHaben.Text > 0 Then
                    MessageBox.Show("Es kann nicht Soll- und Haben-Seite gefüllt sein!" & vbCrLf & vbCrLf & _
                                    "Bitte die Einträge kontrollieren!", _
                                    "Kontrolle Soll/Haben", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.nbSoll.Focus()
                    Return True
                End If
            End If
        Catch ex As Exception
            Dim strMsgTitle As String = "Validierung"
            Dim strError() As String = {Me.Name, "fctValidierung", Err.Number, Err.Description, "Fehler bei der Validierung"}
            fctShowMessageError(strError, strMsgTitle, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try
    End Function

    '10. Before Close
    Private Sub frmJournalSng_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        'Keinen Datensatz gefunden
        ' After a failed read (-1) the form only closes, and the booking stays in the overview.
        If intAnzahlJournal < 0 And Not Me.strAktion = "NEW" Then Exit Sub
        ' The row was not found at load, so the user is told, and the parent's current row is
        ' removed through subUpdateMulti("DEL"). Neither early exit saves the settings.
        If intAnzahlJournal = 0 And Not Me.strAktion = "NEW" Then
            fctNoRecordMonitoring(0)
            subUpdateMulti("DEL")
            Exit Sub
        End If

        'CLose-Ereignisse
        Select Case Me.strAktion
            'Alle Routineen für bearbeitete oder gelöschte Datensätze
            Case "EDIT", "DEL"
                ' EndEdit pushes pending control edits into the row first, so fctHatGeaendert can
                ' see them.
                If strClose = "CANCEL" Then
                    '13. Suchen nach Veränderungen
                    bsJournalSng.EndEdit()

                    '25. Haben sich die Daten geändert
                    If fctHatGeaendert(dsJournalSng, "Journal", Me.strAktion, "") Then
                        '30. Nachfrage zum Aktualisieren
                        If fctCancelMonitoring(Me.strAktion, False, False) = Windows.Forms.DialogResult.Yes Then
                            bsJournalSng.CancelEdit()
                        Else
                            '31. Validierung
                            If fctValidierung("Schaltfläche") Then
                                ' Setting e.Cancel keeps the form open so the user can correct the
                                ' entry. The same pattern follows every failed check or save
                                ' below.
                                e.Cancel = True
                                Exit Sub
                            End If
                            '32. Aktionen ausführen
                            If fctDatenaktualisierung() Then
                                e.Cancel = True
                                Exit Sub
                            End If
                        End If
                    End If
                    '20. OK-Button zum Schließen des Formulars; Variante 1: Nur geänderte Daten sichern
                ElseIf strClose = "OK" Then
                    '22. Suchen nach Veränderungen
                    bsJournalSng.EndEdit()
                    '23. Haben sich die Daten geändert
                    If fctHatGeaendert(dsJournalSng, "Journal", Me.strAktion, "") Then
                        '24. Nachfrage zum Aktualisieren
                        If fctOKMonitoring(Me.strAktion, False, False) = Windows.Forms.DialogResult.Yes Then
                            '26. Validierung
                            If fctValidierung("Schaltfläche") Then
                                e.Cancel = True
                                Exit Sub
                            End If
                            '27. Aktionen ausführen
                            If fctDatenaktualisierung() Then
                                e.Cancel = True
                                Exit Sub
                            End If
                        Else
                            bsJournalSng.CancelEdit()
                        End If
                    End If
                End If

            ' NEW and COPY skip the change check and always ask. Discarding leaves the new row
            ' only in the local dataset, which goes away with the form.
            Case "NEW", "COPY"
                '10. Routineabfragen: wenn Cancel-Button geklickt
                If strClose = "CANCEL" Then
                    '11. Nachfrage ob die Änderungen verworfen werden sollen? OK/Cancel
                    If fctCancelMonitoring(Me.strAktion, False, False) = Windows.Forms.DialogResult.Yes Then
                        '.  JA
                        '.. Nichts passiert
                    Else
                        '12.  NEIN:
                        '.. Validierung
                        If fctValidierung("Schaltfläche") Then
                            e.Cancel = True
                            Exit Sub
                        End If
                        ' fctIncludeRecord returns True only after a successful insert. An
                        ' exception inside it yields False, so the form stays open.
                        If Not fctIncludeRecord() Then
                            e.Cancel = True
                            Exit Sub
                        End If
                    End If
                    '21. OK-Button zum Schließen des Formulars
                ElseIf strClose = "OK" Then
                    '23. in nderungen in aktuelles Recordset spiegeln
                    If fctOKMonitoring(Me.strAktion, False, False) = Windows.Forms.DialogResult.Yes Then
                        '24. Validierung
                        If fctValidierung("Schaltfläche") Then
                            e.Cancel = True
                            Exit Sub
                        End If
                        '25. Aktionen ausführen
                        If Not fctIncludeRecord() Then
                            e.Cancel = True
                            Exit Sub
                        End If
                    Else
                        '.. NEIN:
                        '.. Nichts passiert
                    End If
                End If
        End Select

        'Speichern von Settings
        subSchreibenSettings()

    End Sub
    'Daten aktualisieren
    Public Function fctDatenaktualisierung() As Boolean
        ' This returns True in the concurrency branches where the user chose to look at the
        ' reloaded data, and after a failed save; the caller then keeps the form open. Every other
        ' path returns False, and the form closes.
        Try
            'Wurden Daten geändert?
            If fctHatGeaendert(dsJournalSng, "Journal", Me.strAktion, "") Then
                '32. Dataset Provider UPDATE/VERZWEIGUNG
                daJournalSng.Update(dsJournalSng, "Journal")
                '33. Daten der Hauptmaske aktualisieren: UPDAtE/DELETE
                Select Case Me.strAktion
                    Case "EDIT", "NEW"
                        subUpdateMulti()
                    Case "COPY"
                        subUpdateMulti()
                    Case "DEL"
                        '34. Anzahl der Datensätze in DS wurden entsprechend verändert
                        subUpdateMulti()
                End Select
            End If
        Catch ex As System.Data.DBConcurrencyException
            ' A zero-row result from the generated command ends up here. For NEW only a message is
            ' shown, and the function returns False, so the form closes.
            Select Case Me.strAktion
                '35. Aktualisierungsfehler : Kein Record in der Datenbank zum Insert oder Update oder Delete gefunden
                Case "NEW"
                    '36. Fehlermeldung für Include
                    fctNoIncludeMonitoring()
                Case "DEL"
                    ' The reload tells the two cases apart. No row means it was deleted elsewhere,
                    ' so it is removed from the parent as well. A row that is found was changed
                    ' elsewhere.
                    If fctdsJournalSngFill() = 0 Then
                        '37. Fehlermeldung für Delete
                        fctDeleteNoRecordMonitoring()
                        subUpdateMulti()

                    Else
                        '39. Auffrischung der Haupttabelle
                        If fctDeleteChangeRecordMonitoring() = Windows.Forms.DialogResult.Yes Then
                            ' Passing "EDIT" overrides "DEL", so the parent row is updated with
                            ' the reloaded values instead of being removed.
                            subUpdateMulti("EDIT")
                            Return True
                        Else
                            subUpdateMulti("EDIT")
                        End If
                    End If

                Case "EDIT"
                    ' Same check as for DEL. Answering Yes leaves the parent row untouched, while
                    ' any other answer copies the reloaded values into it.
                    If fctdsJournalSngFill() = 0 Then
                        '41. Fehlermeldung für Edit
                        fctEditNoRecordMonitoring()
                        subUpdateMulti()
                    Else
                        '42. Auffrischung der Haupttabelle
                        If fctEditChangeRecordMonitoring() = Windows.Forms.DialogResult.Yes Then
                            Return True
                        Else
                            subUpdateMulti()
                        End If
                    End If
            End Select
        Catch ex As Exception
            Dim strMsgTitle As String = "Datenaktualisierung"
            Dim strError() As String = {Me.Name, "subDatenaktualisierung", Err.Number, Err.Description, "Probleme beim Aktualisieren der Daten"}
            fctShowMessageError(strError, strMsgTitle, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Return True
        End Try
    End Function
    'Datensätze nach Aktualisieren füllen
    Public Function fctdsJournalSngFill() As Integer
        ' Clear drops the row that failed to save before the reload. The adapter's select still
        ' carries the @JournalIdent value set in subDBZugriff.
        dsJournalSng.Clear()
        dsJournalSng.EnforceConstraints = False
        ' Also updates the shared count, so later checks of intAnzahlJournal see the reloaded
        ' state.
        intAnzahlJournal = daJournalSng.Fill(dsJournalSng, "Journal")
        dsJournalSng.EnforceConstraints = True
        Return intAnzahlJournal
    End Function
    'FUNKTION/SUB: Haupttabelle aktualisieren
    Sub subUpdateMulti(Optional ByVal strWert As String = "")
        Try
            ' A non-empty strWert overrides strAktion. For example, the DEL concurrency path
            ' passes "EDIT" to update the parent row rather than remove it.
            Dim aktAktion As String = IIf(strWert.Length > 0, strWert, Me.strAktion)
            ' The two branches do the same thing; they differ only in which parent form's journal
            ' data they change.
            If Me.strGruppe = "OP" Then
                Select Case aktAktion
                    ' A new parent row is built from intJournalIdent, which by now holds the
                    ' @identity returned by the insert. Date and text come from the controls, and
                    ' the other values come from the local row.
                    Case "NEW", "COPY"

                        Dim dtJournal As DataTable = Nothing
                        'DataTable mit den entsprechenden Werten füllen
                        dtJournal = ElroNix.frmOffenePostenSng.dsJournalMulti.Tables("Journal")
                        'Neue Zeile anfügen
                        Dim dRow As DataRow = dtJournal.NewRow()
                        With dRow
                            'Textfelder zuweisen
                            .Item("JournalIdent") = Me.intJournalIdent
                            .Item("AdressenIdent") = Me.intAdressenIdent
                            .Item("BuchungsIdent") = Me.intBuchungsIdent
                            .Item("LfdNr") = bsJournalSng.Current("LfdNr")
                            .Item("BuchungsDatum") = dtpBuchungsDatum.Text
                            .Item("BuchungsText") = cbBuchungsText.Text
                            .Item("Soll") = bsJournalSng.Current("Soll")
                            .Item("Haben") = bsJournalSng.Current("Haben")

                            'Zeile anfügen und bearbeiten beenden
                            dtJournal.Rows.Add(dRow)
                            .EndEdit()
                        End With

                    Case "EDIT"

                        ' Precondition: the parent's bsJournalMulti must still be positioned on
                        ' the row this dialog was opened for, because that row is overwritten.
                        Dim dRowView As DataRowView = Nothing
                        'DataRowVoew füllen
                        dRowView = ElroNix.frmOffenePostenSng.bsJournalMulti.Current
                        'bestehende Zeile anpassen
                        With dRowView
                            'Textfelder zuweisen
                            .Item("JournalIdent") = Me.intJournalIdent
                            .Item("AdressenIdent") = Me.intAdressenIdent
                            .Item("BuchungsIdent") = Me.intBuchungsIdent
                            .Item("LfdNr") = bsJournalSng.Current("LfdNr")
                            .Item("BuchungsDatum") = dtpBuchungsDatum.Text
                            .Item("BuchungsText") = cbBuchungsText.Text
                            .Item("Soll") = bsJournalSng.Current("Soll")
                            .Item("Haben") = bsJournalSng.Current("Haben")
                            .EndEdit()
                        End With
                    ' After removing the row, MovePrevious moves the parent's selection to the row
                    ' above.
                    Case "DEL"
                        ElroNix.frmOffenePostenSng.bsJournalMulti.RemoveCurrent()
                        ElroNix.frmOffenePostenSng.bsJournalMulti.EndEdit()
                        ElroNix.frmOffenePostenSng.bsJournalMulti.MovePrevious()
                End Select
                ' Marks the form's dialog result as OK after a change to the parent data.
                Me.DialogResult = DialogResult.OK
            Else
                Select Case aktAktion
                    Case "NEW", "COPY"

                        Dim dtJournal As DataTable = Nothing
                        'DataTable mit den entsprechenden Werten füllen
                        dtJournal = ElroNix.frmMahnungenSng.dsJournalMulti.Tables("Journal")
                        'Neue Zeile anfügen
                        Dim dRow As DataRow = dtJournal.NewRow()
                        With dRow
                            'Textfelder zuweisen
                            .Item("JournalIdent") = Me.intJournalIdent
                            .Item("AdressenIdent") = Me.intAdressenIdent
                            .Item("BuchungsIdent") = Me.intBuchungsIdent
                            .Item("LfdNr") = bsJournalSng.Current("LfdNr")
                            .Item("BuchungsDatum") = dtpBuchungsDatum.Text
                            .Item("BuchungsText") = cbBuchungsText.Text
                            .Item("Soll") = bsJournalSng.Current("Soll")
                            .Item("Haben") = bsJournalSng.Current("Haben")
                            'Zeile anfügen und bearbeiten beenden
                            dtJournal.Rows.Add(dRow)
                            .EndEdit()
                        End With

                    Case "EDIT"

                        Dim dRowView As DataRowView = Nothing
                        'DataRowVoew füllen
                        dRowView = ElroNix.frmMahnungenSng.bsJournalMulti.Current
                        'bestehende Zeile anpassen
                        With dRowView
                            'Textfelder zuweisen
                            .Item("JournalIdent") = Me.intJournalIdent
                            .Item("AdressenIdent") = Me.intAdressenIdent
                            .Item("BuchungsIdent") = Me.intBuchungsIdent
                            .Item("LfdNr") = bsJournalSng.Current("LfdNr")
                            .Item("BuchungsDatum") = dtpBuchungsDatum.Text
                            .Item("BuchungsText") = cbBuchungsText.Text
                            .Item("Soll") = bsJournalSng.Current("Soll")
                            .Item("Haben") = bsJournalSng.Current("Haben")
                            .EndEdit()
                        End With
                    Case "DEL"
                        ElroNix.frmMahnungenSng.bsJournalMulti.RemoveCurrent()
                        ElroNix.frmMahnungenSng.bsJournalMulti.EndEdit()
                        ElroNix.frmMahnungenSng.bsJournalMulti.MovePrevious()
                End Select
                Me.DialogResult = DialogResult.OK
            End If
            'Aktualisieren der Daten
            subDatenPool("MAHNUNGEN", True, False)
            subDatenPool("OFFENEPOSTEN", True, False)
        Catch ex As Exception 'Error bei Update der Haupttabelle
            Dim strMsgTitle As String = "Update Übersicht"
            Dim strError() As String = {Me.Name, "subAktionUpdateMulti", Err.Number, Err.Description, "Fehler beim Update der Records in Datenübersicht"}
            fctShowMessageError(strError, strMsgTitle, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    ' Neuen Journal-Datensatz anlegen
    Public Function fctIncludeRecord() As Boolean
        Try
            Try
                ' LfdNr 1 means the parent table had no journal rows when subDoAction counted. An
                ' automatic first row is inserted first and takes number 1, so the user's row is
                ' then saved as 2.
                If bsJournalSng.Current("LfdNr") = 1 Then
                    If Not fctIncludeRecord_First() Then
                        Return False
                    End If
                End If


                'Verbindung herstellen
                con.ConnectionString = modDB.strConnectionString

                'Kommando an SQL-Server
                Dim cmd As New SqlClient.SqlCommand
                ' This local cmd hides the field of the same name, so the adapter's select command
                ' stays unchanged.
                cmd.Connection = con
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandText = "usp_IdentityNewJournal"
                'Parameter übergeben
                With cmd.Parameters
                    .Add("@AdressenIdent", SqlDbType.Int).Value = Me.intAdressenIdent
                    .Add("@BuchungsIdent", SqlDbType.Int).Value = Me.intBuchungsIdent
                    .Add("@LfdNr", SqlDbType.SmallInt).Value = bsJournalSng.Current("LfdNr")
                    ' AutoBuchung 0 marks a row entered by hand, as opposed to the 1 that
                    ' fctIncludeRecord_First sends.
                    .Add("@AutoBuchung", SqlDbType.Bit).Value = 0
                    ' The date comes from the picker text, and the other values come from the
                    ' bound row.
                    .Add("@BuchungsDatum", SqlDbType.SmallDateTime).Value = dtpBuchungsDatum.Text
                    .Add("@BuchungsText", SqlDbType.VarChar, 50).Value = bsJournalSng.Current("BuchungsText")
                    .Add("@Soll", SqlDbType.Decimal, 9).Value = bsJournalSng.Current("Soll")
                    .Add("@Haben", SqlDbType.Decimal, 9).Value = bsJournalSng.Current("Haben")
                    .Add("@MahnBuchung", SqlDbType.Bit).Value = bsJournalSng.Current("MahnBuchung")
                    .Add("@NichtDrucken", SqlDbType.Bit).Value = bsJournalSng.Current("NichtDrucken")
                    .Add("@Bemerkung", SqlDbType.Text).Value = bsJournalSng.Current("Bemerkung")
                    ' The new key comes back in this output parameter. It is read after
                    ' ExecuteNonQuery.
                    .Add("@identity", SqlDbType.Int).Direction = ParameterDirection.Output
                End With
                'Verbindungen öffnen
                If con.State = System.Data.ConnectionState.Closed Then
                    con.Open()
                End If
                cmd.ExecuteNonQuery()
                ' This assignment works because subDBZugriff cleared ReadOnly on every column.
                bsJournalSng.Current("JournalIdent") = cmd.Parameters("@identity").Value
                Me.intJournalIdent = cmd.Parameters("@identity").Value

                'Form schließen
                subUpdateMulti()
                Return True

            Catch ex As Exception
                Dim strError() As String = {Me.Name, "fctIncludeRecord", Err.Number, Err.Description, "Anlegen eines Datensatzes nicht möglich"}
                fctShowMessageError(strError, "Neue Notiz", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            End Try
        Finally
            ' Runs on every path, including the early Return False after a failed first-row
            ' insert.
            con.Close()

        End Try
    End Function
    Public Function fctIncludeRecord_First() As Boolean
        Try
            Try

                Dim dRow As DataRow
                Dim dt As DataTable

                'Verbindung herstellen
                con.ConnectionString = modDB.strConnectionString

                'Kommando an SQL-Server
                Dim cmd As New SqlClient.SqlCommand
                cmd.Connection = con
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandText = "usp_IdentityNewJournal"
                'Parameter übergeben
                With cmd.Parameters
                    .Add("@AdressenIdent", SqlDbType.Int).Value = Me.intAdressenIdent
                    .Add("@BuchungsIdent", SqlDbType.Int).Value = Me.intBuchungsIdent
                    .Add("@LfdNr", SqlDbType.SmallInt).Value = bsJournalSng.Current("LfdNr")
                    ' AutoBuchung 1 marks the row as system-made. Its date, text and amount come
                    ' from the properties, not from the controls.
                    .Add("@AutoBuchung", SqlDbType.Bit).Value = 1
                    .Add("@BuchungsDatum", SqlDbType.SmallDateTime).Value = Me.dateBuchungsDatum
                    .Add("@BuchungsText", SqlDbType.VarChar, 50).Value = "Rechnung: " + Me.strBuchungsNummer
                    ' A Decimal compared with Nothing tests for zero. Skonto 0 with a total of
                    ' 119.00 books 119.00 as Soll, while a Skonto of 116.62 books 116.62.
                    .Add("@Soll", SqlDbType.Decimal, 9).Value = If(Me.decSkontoBetrag = Nothing, Me.decGesamtUmsatz, Me.decSkontoBetrag)
                    .Add("@Haben", SqlDbType.Decimal, 9).Value = 0
                    .Add("@MahnBuchung", SqlDbType.Bit).Value = bsJournalSng.Current("MahnBuchung")
                    .Add("@NichtDrucken", SqlDbType.Bit).Value = bsJournalSng.Current("NichtDrucken")
                    .Add("@Bemerkung", SqlDbType.Text).Value = "Die Rechnungsbuchung wurde vom System durchgeführt"
                    .Add("@identity", SqlDbType.Int).Direction = ParameterDirection.Output
                End With

                'Verbindungen öffnen
                If con.State = System.Data.ConnectionState.Closed Then
                    con.Open()
                End If
                cmd.ExecuteNonQuery()
                ' These idents are overwritten when fctIncludeRecord inserts the user's row
                ' immediately after.
                bsJournalSng.Current("JournalIdent") = cmd.Parameters("@identity").Value
                Me.intJournalIdent = cmd.Parameters("@identity").Value


                'Anpassen der Datenpool-Tabelle durch Einfügen der Zeile und Commit
                If strGruppe = "OP" Then
                    dt = ElroNix.frmOffenePostenSng.dsJournalMulti.Tables("Journal")
                Else
                    dt = ElroNix.frmMahnungenSng.dsJournalMulti.Tables("Journal")
                End If

                dRow = dt.NewRow()
                With dRow
                    .Item("JournalIdent") = Me.intJournalIdent
                    .Item("AdressenIdent") = Me.intAdressenIdent
                    .Item("BuchungsIdent") = Me.intBuchungsIdent
                    .Item("LfdNr") = bsJournalSng.Current("LfdNr")
                    ' Stored as text, like the picker value in subUpdateMulti; the DataTable
                    ' converts it to the column type.
                    .Item("BuchungsDatum") = Me.dateBuchungsDatum.ToString
                    .Item("BuchungsText") = "Rechnung: " + Me.strBuchungsNummer
                    .Item("Soll") = If(Me.decSkontoBetrag = Nothing, Me.decGesamtUmsatz, Me.decSkontoBetrag)
                    .Item("Haben") = 0
                    dt.Rows.Add(dRow)
                    .EndEdit()
                End With

                'Journalzeile nummerieren
                bsJournalSng.Current("LfdNr") = bsJournalSng.Current("LfdNr") + 1
                Return True

            Catch ex As Exception
                Dim strError() As String = {Me.Name, "fctIncludeRecord", Err.Number, Err.Description, "Anlegen eines Datensatzes nicht möglich"}
                fctShowMessageError(strError, "Neue Notiz", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            End Try
        Finally
            ' The connection is closed here, so fctIncludeRecord finds it closed and opens it
            ' again for its own insert.
            con.Close()

        End Try
    End Function
    'Settings lesen
    Public Sub subLesenSettings()
        Try
            ' An empty stored size means nothing was saved yet or the size was reset, so the
            ' designer layout stays.
            If Not fctReadSize("frmJournalSng_Size", "A"c, Nothing).IsEmpty Then
                Me.Size = fctReadSize("frmJournalSng_Size", "A"c, Nothing)
                Me.Location = fctReadPoint("frmJournalSng_Location", "A"c, Nothing)
                ' A stored value of 0 reads as Nothing, and then the designer's splitter distance
                ' is kept.
                scNR__Datum.SplitterDistance = If(fctReadInt32("frmJournalSng_scNR__Datum_SD", "A"c, Nothing) = Nothing, scNR__Datum.SplitterDistance, fctReadInt32("frmJournalSng_scNR__Datum_SD", "A"c, Nothing))
                scSoll__Haben.SplitterDistance = If(fctReadInt32("frmJournalSng_scSoll__Haben_SD", "A"c, Nothing) = Nothing, scSoll__Haben.SplitterDistance, fctReadInt32("frmJournalSng_scSoll__Haben_SD", "A"c, Nothing))
            End If
        Catch ex As Exception
            Dim strMsgTitle As String = "Einstellungen"
            Dim strError() As String = {Me.Name, "subLesenSettings", Err.Number, Err.Description, "Einstellungen für das Frame lassen sich nicht lesen"}
            fctShowMessageError(strError, strMsgTitle, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            ' Storing an empty size makes the next load skip restoring the layout. bolSizeReset
            ' stops this session from overwriting that reset.
            subWriteSize("frmJournalSng_Size", New System.Drawing.Size(0, 0), "A"c, Nothing)
            bolSizeReset = True
        End Try
    End Sub
    'Settings schreiben
    Public Sub subSchreibenSettings()
        Try

            ' Keeps the reset written by subLesenSettings in place after a failed read.
            If bolSizeReset = True Then Exit Sub
            subWriteSize("frmJournalSng_Size", Me.Size, "A"c, Nothing)
            subWritePoint("frmJournalSng_Location", Me.Location, "A"c, Nothing)
            subWriteInt32("frmJournalSng_scNR__Datum_SD", scNR__Datum.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmJournalSng_scSoll__Haben_SD", scSoll__Haben.SplitterDistance, "A"c, Nothing)
        Catch ex As Exception
            Dim strMsgTitle As String = "Einstellungen"
            Dim strError() As String = {Me.Name, "subSchreibenSettings", Err.Number, Err.Description, "Einstellungen für das Frame lassen sich nicht schreiben"}
            fctShowMessageError(strError, strMsgTitle, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub frmJournalSng_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Runs after Load, when the bindings have already filled both boxes. Focus passes through
        ' both number boxes and comes to rest on btnAbbrechen.
        Me.nbSoll.Decimale = 2
        Me.nbSoll.Focus()
        Me.nbHaben.Decimale = 2
        Me.nbHaben.Focus()
        Me.btnAbbrechen.Focus()
    End Sub
End Class
