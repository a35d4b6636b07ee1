' Dialog for one follow-up record: it shows, creates, copies, flags for deletion or edits the
' record. A stored procedure reads the record into a DataSet, one BindingSource binds it to the
' controls, and the record is written back when the form closes. Load runs settings, title,
' database read, styling, binding and the per-action preparation in that order. Shown then checks
' that the record exists, restores splitter positions and decides how much the current user may
' edit. FormClosing picks the save path from strAktion and strClose: existing rows go through the
' adapter's generated commands, new and copied rows through a separate insert procedure, and
' afterwards the shared pool tables and the window settings are refreshed.
Option Compare Text

''' <summary>
''' Because of Option Compare Text, every string comparison in this class ignores case, for example
''' strAktion = "NEW" or the creator check in Shown.
''' </summary>
Public Class frmWiedervorlagenSng

    'Objekte innerhalb des Forumlars
    Dim daWVSng As SqlClient.SqlDataAdapter 'Dataadapter für Datentransfer
    Dim dsWVSng As DataSet             'DataSet nimmt die Daten auf
    Dim cmd As SqlClient.SqlCommand   'Kommando zur Datenabfrage
    ''' <summary>
    ''' Built on daWVSng in subDBZugriff; it derives the update and delete commands from the select
    ''' and its key columns, which is why the fill uses AddWithKey.
    ''' </summary>
    Dim cmb As SqlClient.SqlCommandBuilder  'Commandbuilder für Insert, Updat und Delete
    ''' <summary>
    ''' Created in subDBZugriff and reused by fctIncludeRecord, which resets its connection string,
    ''' opens it only if closed and closes it in its Finally block.
    ''' </summary>
    Dim con As SqlClient.SqlConnection
    Dim bsWVSng As BindingSource           'Bindingsource für Datenbindung

    ''' <summary>
    ''' Rows returned by the last fill: above zero the record exists, 0 means it was not found, and
    ''' -1 marks a failed read in subDBZugriff. Shown, FormClosing and fctdsWiedervorlagenSngFill
    ''' all read or update it.
    ''' </summary>
    Dim intAnzahlWV As Integer
    ''' <summary>
    ''' Set by the OK and cancel buttons just before Close; FormClosing reads it, so a close without
    ''' pressing a button is handled as CANCEL.
    ''' </summary>
    Dim strClose As String = "CANCEL"
    ''' <summary>
    ''' Set when reading the window settings fails; it stops subSchreibenSettings from writing this
    ''' session's geometry over the reset size.
    ''' </summary>
    Dim bolSizeReset As Boolean = False

    'Public Properties an das Forumlar 
    Private _strAktion As String
    Public Property strAktion() As String
        Get
            Return _strAktion
        End Get
        Set(ByVal Value As String)
            _strAktion = Value
        End Set
    End Property

    ''' <summary>
    ''' Key passed to the select procedure; after an insert fctIncludeRecord overwrites it with the
    ''' new identity, so subUpdateMulti and the pool lookups find the created record.
    ''' </summary>
    Private _WiedervorlageIdent As Integer
    Public Property WiedervorlageIdent() As Integer
        Get
            Return _WiedervorlageIdent
        End Get
        Set(ByVal Value As Integer)
            _WiedervorlageIdent = Value
        End Set
    End Property

    ''' <summary>
    ''' Reference passed in for a new record. When it is nonzero, subDoAction copies it and the
    ''' following reference properties into the new row, and Shown hides the reference panel when it
    ''' is 0.
    ''' </summary>
    Private _VerweisIdent As Integer
    Public Property VerweisIdent() As Integer
        Get
            Return _VerweisIdent
        End Get
        Set(ByVal Value As Integer)
            _VerweisIdent = Value
        End Set
    End Property

    Private _VerweisNummer As String
    Public Property VerweisNummer() As String
        Get
            Return _VerweisNummer
        End Get
        Set(ByVal Value As String)
            _VerweisNummer = Value
        End Set
    End Property

    Private _VerweisbasisIdent As Integer
    Public Property VerweisbasisIdent() As Integer
        Get
            Return _VerweisbasisIdent
        End Get
        Set(ByVal Value As Integer)
            _VerweisbasisIdent = Value
        End Set
    End Property

    Private _StammIdent As Integer
    Public Property StammIdent() As Integer
        Get
            Return _StammIdent
        End Get
        Set(ByVal Value As Integer)
            _StammIdent = Value
        End Set
    End Property

    ''' <summary>
    ''' Read only by the NEW branch of subDoAction, and only when VerweisIdent is nonzero, to
    ''' prefill the short description.
    ''' </summary>
    Private _Kurzbeschreibung As String
    Public Property Kurzbeschreibung() As String
        Get
            Return _Kurzbeschreibung
        End Get
        Set(ByVal Value As String)
            _Kurzbeschreibung = Value
        End Set
    End Property

    ''' <summary>
    ''' The order matters: subDatenBindung needs the DataSet filled by subDBZugriff, and subDoAction
    ''' works on the BindingSource that subDatenBindung creates, so NEW can add its row only after
    ''' binding.
    ''' </summary>
    Private Sub frmWV_Load(sender As Object, e As EventArgs) Handles Me.Load
        'Settings einlesen
        Call subLesenSettings()                     'Einlesen der Settings

        'Startwerte einlesen z.B Titelanzeige
        Call subLesenStartwerte()                   'Einlesen der Startwerte

        'Datenbankzugriff
        Call subDBZugriff()                         'Datenbankzugriff

        ' The third argument is True only for DEL, the same value Shown passes when it locks the
        ' form for users who may not edit the record.
        Call subControlStyle(Me, False, If(strAktion = "DEL", True, False))     'Allen Controls den Style zuweisen

        Me.Icon = My.Resources.Monitoring

        Call subDatenBindung()                      'Databindung

        Call subDoAction()                          'Aktionen ausführen

        ' The mirror checkbox cannot be changed directly; it only follows chbErledigt through that
        ' checkbox's CheckedChanged handler.
        chbWVErledigt.Enabled = False

    End Sub

    ''' <summary>
    ''' Runs after the form is visible, so the steps here see the bound values already in the
    ''' controls. The window is locked while they change and unlocked again before an early close or
    ''' at the end.
    ''' </summary>
    Private Sub frmWiedervorlagenSng_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        Try
            Call cLockUpdate.LockWindow(Me.Handle, True)

            ' The record no longer exists, so the dialog closes. FormClosing sees the same
            ' condition and also removes the ident from the pooled lists. After a failed read (-1)
            ' the dialog only closes.
            If intAnzahlWV <= 0 And strAktion <> "NEW" Then
                If intAnzahlWV = 0 Then Call fctNoRecordMonitoring(0)
                Call cLockUpdate.LockWindow(Me.Handle, False)
                Me.Close()
                Exit Sub
            End If

            If strAktion = "DEL" Then
                btnAbbrechen.Focus()
            End If

            chbWVErledigt.Checked = chbErledigt.Checked
            If VerweisIdent = 0 Then
                panRefWV.Visible = False
            End If

            txbVerweisNummer.Enabled = False
            cbVerweisbasis.Enabled = False

            ' A stored distance of 0 means nothing was saved yet, so the designer distance stays;
            ' otherwise the value written by subSchreibenSettings is restored. The two splitters
            ' below follow the same rule.
            scStart__Ziel.SplitterDistance = If(fctReadInt32("frmWiedervorlagenSng_scStart__Ziel_SD", "A"c, Nothing) = 0, scStart__Ziel.SplitterDistance, fctReadInt32("frmWiedervorlagenSng_scStart__Ziel_SD", "A"c, Nothing))

            scZiel__Qualitaet.SplitterDistance = If(fctReadInt32("frmWiedervorlagenSng_scZiel__Qualitaet_SD", "A"c, Nothing) = 0, scZiel__Qualitaet.SplitterDistance, fctReadInt32("frmWiedervorlagenSng_scZiel__Qualitaet_SD", "A"c, Nothing))

            scQualitaet__Besitzer.SplitterDistance = If(fctReadInt32("frmWiedervorlagenSng_scQualitaet__Besitzer_SD", "A"c, Nothing) = 0, scQualitaet__Besitzer.SplitterDistance, fctReadInt32("frmWiedervorlagenSng_scQualitaet__Besitzer_SD", "A"c, Nothing))

            ' The bound text is copied into the picker only when it parses as a date, so an empty
            ' field leaves the picker as it is.
            If IsDate(dtxbStdAnzeigeDatum.Text) Then
                dtpStdAnzeigeDatum.Value = dtxbStdAnzeigeDatum.Text
            End If

            If IsDate(dtxbZielDatum.Text) Then
                dtpZielDatum.Value = dtxbZielDatum.Text
            End If

            tcWV.SelectedIndex = 1         'Damit Formatierung des Erledigung-Datum Datetimepickers funktioniert
            If IsDate(dtxbErledigtDatum.Text) Then
                dtpErledigtDatum.Value = dtxbErledigtDatum.Text
            End If

            ' Switches back to the first tab so the dialog opens there.
            tcWV.SelectedIndex = 0

            'Prüfung ob Anwender den Datensatz bearbeiten darf (Anwender ist Besitzer (auch bei Kopie) oder Administrator)
            txbDatenAnlageVon.Enabled = False
            txbDatenAnlageAm.Enabled = False

            Dim strAnwender As String = Nothing
            ' Looks up the current user's login name in the pooled user table through a view
            ' sorted on the ident, which Find requires; if the ident is not found, strAnwender
            ' stays Nothing.
            Dim dvAnwenderdetails As New DataView(dsAnwenderPool.Tables("Anwenderdetails"))

            'Zugriff auf die Anwenderdetails über den sortierten Index
            dvAnwenderdetails.Sort = "AnwenderdetailsIdent"
            Dim index As Integer = dvAnwenderdetails.Find(projAnwenderIdent)
            If index <> -1 Then       'Anwender gefunden
                strAnwender = dvAnwenderdetails(index)("LogInName")
            End If

            If strAnwender = "sa (Admin)" Then      'Admin auf 'sa' mappen
                strAnwender = "sa"
            End If

            'Prüfung ob Anwender den Datensatz bearbeiten darf
            ' A new follow-up has no creator yet: it is the user's own.
            If Not (strAktion = "NEW" OrElse bsWVSng.Current("DatenAnlageVon") = strAnwender Or projAnwenderIdent = 1) Then
                Call subControlStyle(Me, False, True)
                cmstWVNotizen_miNotizTrennen.Enabled = False

                ' If such a user is the responsible person, or the responsible ident is 255, the
                ' progress, status and completion fields are reopened, so only the completion can
                ' be recorded.
                If bsWVSng.Current("VerantwortlicherIdent") = projAnwenderIdent Or bsWVSng.Current("VerantwortlicherIdent") = 255 Then
                    nupFortschritt.ReadOnly = False
                    nupFortschritt.Enabled = True
                    cbStatus.Enabled = True
                    chbErledigt.Enabled = True
                    dtxbErledigtDatum.ReadOnly = False
                    dtxbErledigtDatum.Enabled = True
                    dtpErledigtDatum.Enabled = True
                    rtbErledigtVermerk.ReadOnly = False
                    rtbErledigtVermerk.Enabled = True
                End If
            End If

            Call cLockUpdate.LockWindow(Me.Handle, False)

            cbStatus.Focus()    'Hier wird, um das Scrollen zu erzwingen in 2 weitere Felder gesprungen
            txbKurzbeschreibung.Focus()
            ' Puts the caret after the last character and scrolls there, so a long short
            ' description shows its end.
            txbKurzbeschreibung.SelectionStart = txbKurzbeschreibung.Text.Length
            txbKurzbeschreibung.ScrollToCaret()

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Only sets the window title from strAktion; an unknown or empty action falls to Case Else and
    ''' gets the EDIT title.
    ''' </summary>
    Public Sub subLesenStartwerte()
        Dim strFormTitle As String = "Wiedervorlagen"

        Try
            Select Case strAktion
                Case "NEW"
                    Me.Text = strFormTitle + " neu anlegen"
                    Exit Sub
                Case "DEL"
                    Me.Text = strFormTitle + " - löschen"
                    Exit Sub
                Case "COPY"
                    Me.Text = strFormTitle + " - kopieren"
                    Exit Sub
                Case "EDIT"
                    Me.Text = strFormTitle + " - anzeigen / bearbeiten"
                    Exit Sub
                Case Else                   'Anzeige im Edit Modus vorbereiten wenn nicht bekannt
                    Me.Text = strFormTitle + " - anzeigen / bearbeiten"
                    Exit Sub
            End Select

        Catch ex As Exception
            Call fctShowMessageError(New String() {Me.Name, "subLesenStartwerte", Err.Number, Err.Description, "Fehler bei der Startwert-Übergabe"}, "Start-Parameter", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Prepares the bound row for the action. NEW adds and prefills a row and DEL marks the loaded
    ''' row. EDIT and COPY leave the loaded row as it is, so COPY differs from EDIT only on closing,
    ''' where fctIncludeRecord inserts the row as a new record.
    ''' </summary>
    Public Sub subDoAction()
        Try
            Select Case strAktion
                Case "EDIT"
                    Exit Sub
                Case "NEW"
                    ' The added row becomes the current item that FormClosing later hands to
                    ' fctIncludeRecord.
                    bsWVSng.AddNew()
                    bsWVSng.Current("DelFlag") = False
                    ' Without an incoming reference, the reference fields get zeros and an empty
                    ' number, so the insert procedure receives values instead of DBNull for them.
                    If VerweisIdent = 0 Then
                        bsWVSng.Current("VerweisIdent") = 0
                        bsWVSng.Current("VerweisNummer") = ""
                        bsWVSng.Current("VerweisbasisIdent") = 0
                        bsWVSng.Current("StammIdent") = 0
                    Else
                        bsWVSng.Current("VerweisIdent") = VerweisIdent
                        bsWVSng.Current("VerweisNummer") = VerweisNummer
                        txbVerweisNummer.Text = VerweisNummer
                        bsWVSng.Current("VerweisbasisIdent") = VerweisbasisIdent
                        cbVerweisbasis.SelectedValue = VerweisbasisIdent
                        bsWVSng.Current("Kurzbeschreibung") = Kurzbeschreibung
                        txbKurzbeschreibung.Text = Kurzbeschreibung
                        bsWVSng.Current("StammIdent") = StammIdent
                    End If

                    ' The earliest display date defaults to the day after today, taken from the
                    ' date part of Now; at a month end AddDays rolls into the next month. Each
                    ' default below is set on both the control and the row, so the display and the
                    ' inserted values agree.
                    Dim dtNow As Date = Date.Now.Date
                    Dim dtTomorrow As Date = dtNow.AddDays(1)
                    dtxbStdAnzeigeDatum.Text = dtTomorrow.ToString("dd.MM.yyyy")
                    bsWVSng.Current("StdAnzeigeDatum") = dtTomorrow
                    ' Priority 1 and the current user as the responsible person are set by value;
                    ' the combos show them only if their lists contain these idents.
                    cbPrioritaet.SelectedValue = 1
                    bsWVSng.Current("PrioIdent") = 1
                    cbStatus.Text = "Nicht angefangen"
                    bsWVSng.Current("Status") = "Nicht angefangen"
                    chbDeaktiviert.Checked = False
                    bsWVSng.Current("Deaktiviert") = False
                    chbErledigt.Checked = False
                    bsWVSng.Current("Erledigt") = False
                    cbVerantwortlicher.SelectedValue = projAnwenderIdent
                    bsWVSng.Current("Verantwortlicherident") = projAnwenderIdent
                    nupStdAnzeigeVorlauf.Text = 0
                    bsWVSng.Current("StdAnzeigeVorlauf") = 0
                    nupFortschritt.Text = 0
                    bsWVSng.Current("Fortschritt") = 0
                    ' Mono shows values set on the row only after this (and finds no Integer among Byte list
                    ' values), so the combos and date boxes would write them back empty on closing.
                    bsWVSng.ResetBindings(False)
                    Exit Sub
                Case "DEL"
                    ' DEL does not remove the row. It sets DelFlag and commits the edit, so
                    ' fctHatGeaendert sees a change and the adapter update in
                    ' fctDatenaktualisierung writes the flag when the dialog closes.
                    bsWVSng.Current("DelFlag") = True
                    bsWVSng.EndEdit()
                    Exit Sub
                Case "COPY"
                    Exit Sub
            End Select
        Catch ex As Exception
            Call fctShowMessageError(New String() {Me.Name, "subDoAction", Err.Number, Err.Description, "Fehler bei der Startwert-Übergabe"}, "Aktionen ausführen", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a fresh connection, DataSet and adapter for the single-record procedure and fills the
    ''' table Wiedervorlagen; Fill opens and closes the connection itself.
    ''' </summary>
    Public Sub subDBZugriff()
        '****************************************************
        'Datenzugriff auf die Datenbankfelder eines Datasets
        '****************************************************

        Try
            Dim strConn As String = strConnectionString

            'Connection zu der Datenbank
            con = New SqlClient.SqlConnection
            con.ConnectionString = strConn

            'Daten in den Dataset auslesen
            dsWVSng = New DataSet()
            cmd = New SqlClient.SqlCommand()
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectWiedervorlagenSng"
            'usp_SelectWiedervorlagenSng = Abfrage eines einzelnen WV-Records

            With cmd
                With .Parameters
                    .Add("@WiedervorlageIdent", SqlDbType.Int).Value = WiedervorlageIdent
                End With
            End With

            daWVSng = New SqlClient.SqlDataAdapter(cmd)                         'Daten in Datasets eintragen
            ' The key added by AddWithKey lets the command builder generate update and delete
            ' commands that find the row again; without a key, Update on a changed row fails.
            daWVSng.MissingSchemaAction = MissingSchemaAction.AddWithKey        'Setzt den PrimaryKey
            cmb = New SqlClient.SqlCommandBuilder(daWVSng)
            ' Constraints are off during the fill so the result loads as delivered. Switching them
            ' back on checks the loaded rows, and a violation ends in the Catch below.
            dsWVSng.EnforceConstraints = False
            intAnzahlWV = daWVSng.Fill(dsWVSng, "Wiedervorlagen")
            dsWVSng.EnforceConstraints = True

            'Alle Spalten der Tabelle beschreibbar machen
            For Each col As DataColumn In dsWVSng.Tables("Wiedervorlagen").Columns
                ' Columns the schema marks read-only, such as identity or computed ones, would
                ' otherwise reject assignments like the new key written in fctIncludeRecord.
                col.ReadOnly = False
            Next

        Catch ex As Exception
            Call fctShowMessageError(New String() {"frmWiedervorlagenSng", "subDBZugriff", Err.Number, Err.Description, "Fehler beim Datenbankzugriff"}, "Datenbankzugriff", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            ' Only a failure before Fill returned leaves the count at 0. That count is turned into
            ' -1, so Shown and FormClosing close the dialog without removing the record from the
            ' pooled lists.
            If intAnzahlWV = 0 Then intAnzahlWV = -1
        End Try
    End Sub

    ''' <summary>
    ''' Every control binds to the one BindingSource over Wiedervorlagen, so EndEdit and CancelEdit
    ''' on it act on all control edits at once. Each lookup combo gets its list source before its
    ''' SelectedValue binding, so the bound ident can be matched to a list entry.
    ''' </summary>
    Public Sub subDatenBindung()
        Try
            bsWVSng = New BindingSource
            bsWVSng.DataSource = dsWVSng
            bsWVSng.DataMember = "Wiedervorlagen"

            txbVerweisNummer.DataBindings.Add("Text", bsWVSng, "VerweisNummer")

            'Combobox Verweis-Basen
            Dim dvWVBasen As New DataView(dsCrossRefZusatz.Tables("WVBasen"))
            With cbVerweisbasis
                .DataBindings.Clear()
                .BeginUpdate()
                .DisplayMember = "WVBasis"                        'Angezeigter Wert
                .ValueMember = "WVBasisIdent"                     'Verstecktes Value
                .DataSource = dvWVBasen
                .EndUpdate()
                .DataBindings.Add(New Binding("SelectedValue", bsWVSng, "VerweisbasisIdent"))
            End With

            'Kurz-Beschreibung
            With txbKurzbeschreibung
                .DataBindings.Add(New Binding("Text", bsWVSng, "KurzBeschreibung"))
            End With

            'Combobox Verantwortlicher
            Dim dvVerantwortlich As New DataView(dsCrossRefZusatz.Tables("AnwenderDetails"))
            ' Rows with ident 0 or below are left out of the responsible-person list.
            dvVerantwortlich.RowFilter = "AnwenderdetailsIdent > 0"
            With cbVerantwortlicher
                .DataBindings.Clear()
                .BeginUpdate()
                .DisplayMember = "LogInName"
                .ValueMember = "AnwenderdetailsIdent"
                .DataSource = dvVerantwortlich
                .EndUpdate()
                .DataBindings.Add(New Binding("SelectedValue", bsWVSng, "VerantwortlicherIdent"))
            End With

            'Startanzeige - Anzeigedatum in WV-Liste
            dtxbStdAnzeigeDatum.DataBindings.Add("DBValue", bsWVSng, "StdAnzeigeDatum", True)
            nupStdAnzeigeVorlauf.DataBindings.Add("Text", bsWVSng, "StdAnzeigeVorlauf", True)

            'Endedatum
            dtxbEndeDatum.DataBindings.Add("DBValue", bsWVSng, "EndeDatum", True)

            'Zieldatum
            dtxbZielDatum.DataBindings.Add("DBValue", bsWVSng, "ZielDatum", True)
            nupFortschritt.DataBindings.Add("Text", bsWVSng, "Fortschritt", True)

            'Combobox Priorität
            Dim dvPrio As New DataView(dsCrossRefZusatz.Tables("WVPrio"))
            dvPrio.RowFilter = "WVPrioIdent > 0"
            ' The view is sorted ascending by ident, so index 1 below is the second entry of the
            ' filtered list, for example ident 2 when the idents are 1, 2 and 3.
            dvPrio.Sort = "WVPrioIdent"
            With cbPrioritaet
                .DataBindings.Clear()
                .BeginUpdate()
                .DisplayMember = "WVPrio"
                .ValueMember = "WVPrioIdent"
                .DataSource = dvPrio
                .EndUpdate()
                .DataBindings.Add(New Binding("SelectedValue", bsWVSng, "PrioIdent"))
            End With

            ' SelectedIndex is -1 when the row's PrioIdent matches no list entry, for example when
            ' it is DBNull.
            If cbPrioritaet.SelectedIndex = -1 Then
                cbPrioritaet.SelectedIndex = 1                              'Default ist Priorität normal
            End If

            ' Status is bound through Text, so a value typed into the combo is stored as it
            ' stands.
            cbStatus.DataBindings.Add("Text", bsWVSng, "Status")

            'Deaktiviert
            chbDeaktiviert.DataBindings.Add("Checked", bsWVSng, "Deaktiviert", True)

            'Erstellt von / am
            txbDatenAnlageVon.DataBindings.Add("Text", bsWVSng, "DatenAnlageVon")
            txbDatenAnlageAm.DataBindings.Add("Text", bsWVSng, "DatenAnlageAm")


            'Ausführliche Beschreibung
            With rtbBeschreibung
                ' The Rtf binding stores rich-text markup in the column, not plain text; the
                ' completion note below is bound the same way.
                .DataBindings.Add(New Binding("Rtf", bsWVSng, "Beschreibung"))
            End With

            'Detailinfos / Erledigt / Ausführlicher Erledigungsvermerk
            chbErledigt.DataBindings.Add("Checked", bsWVSng, "Erledigt", True)
            dtxbErledigtDatum.DataBindings.Add("DBValue", bsWVSng, "ErledigtDatum", True)
            With rtbErledigtVermerk
                .DataBindings.Add(New Binding("Rtf", bsWVSng, "ErledigtVermerk"))
            End With

        Catch ex As Exception
            Call fctShowMessageError(New String() {Me.Name, "subDatenbindung", Err.Number, Err.Description, "Datenbindung nicht möglich"}, "Datenbindung", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    'Events
    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        ' FormClosing reads strClose to choose between the OK question and the cancel question.
        strClose = "OK"
        Me.Close()
    End Sub

    Private Sub btnAbbrechen_Click(sender As System.Object, e As System.EventArgs) Handles btnAbbrechen.Click
        strClose = "CANCEL"
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns True when a check fails, after telling the user and focusing the field. The short
    ''' description is checked before the earliest display date, so only the first problem is
    ''' reported. When both checks pass, or when an exception is shown, the function ends without
    ''' Return and yields False.
    ''' </summary>
    Function fctValidierung() As Boolean
        'Prüfung auf valide und konsistente Daten

        Try
            ' Trim makes text consisting only of spaces count as empty.
            If txbKurzbeschreibung.Text.Trim.Length = 0 Then
                MessageBox.Show("Die Kurzbeschreibung darf nicht leer sein!" + vbNewLine + vbNewLine + "Bitte den Eintrag kontrollieren!", "Kontrolle Kurzbeschreibung", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txbKurzbeschreibung.Focus()
                Return True
            End If

            If Not IsDate(dtxbStdAnzeigeDatum.Text) Then
                MessageBox.Show("Das früheste Anzeigedatum ist leer!" + vbNewLine + vbNewLine + "Bitte den Eintrag kontrollieren!", "Kontrolle Frühestes Anzeigedatum", MessageBoxButtons.OK, MessageBoxIcon.Information)
                dtxbStdAnzeigeDatum.Focus()
                Return True
            End If

        Catch ex As Exception
            Call fctShowMessageError(New String() {Me.Name, "subValidierung", Err.Number, Err.Description, "Fehler bei der Validierung"}, "Validierung", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try
    End Function

    ''' <summary>
    ''' Decides from strAktion and strClose whether to discard, save or insert, and sets e.Cancel to
    ''' keep the dialog open when validation or saving fails. Every early Exit Sub also skips
    ''' writing the window settings at the end.
    ''' </summary>
    Private Sub frmWiedervorlagenSng_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' A reminder whose read failed (-1) stays in the pooled lists.
            If intAnzahlWV < 0 And strAktion <> "NEW" Then Exit Sub
            ' A record that was not found is removed from both pool tables by its ident for every
            ' action except NEW.
            If intAnzahlWV = 0 And strAktion <> "NEW" Then
                Call fctNoRecordMonitoring(0)
                Call subUpdateMulti("DEL")
                Exit Sub
            End If

            Select Case strAktion
                Case "EDIT", "DEL"
                    If strClose = "CANCEL" Then
                        bsWVSng.EndEdit()       'Damit die checkbox_checked-Änderung erfasst wird
                        ' EDIT and DEL ask a question only when fctHatGeaendert reports changes;
                        ' without changes the dialog simply closes.
                        If fctHatGeaendert(dsWVSng, "Wiedervorlagen", strAktion, "") Then
                            ' A Yes to the cancel question calls CancelEdit and closes without
                            ' saving; any other answer validates and saves, as the OK path does.
                            If fctCancelMonitoring(strAktion, False, False) = System.Windows.Forms.DialogResult.Yes Then
                                bsWVSng.CancelEdit()
                            Else
                                If fctValidierung() = True Then
                                    e.Cancel = True         'Abbruch wenn Validierung nicht OK ist
                                    Exit Sub
                                End If
                                If fctDatenaktualisierung() Then
                                    e.Cancel = True         'Abbruch wenn Datenaktualisierung nicht OK ist
                                    Exit Sub
                                End If
                            End If
                        End If
                    ElseIf strClose = "OK" Then
                        bsWVSng.EndEdit()
                        If fctHatGeaendert(dsWVSng, "Wiedervorlagen", strAktion, "") Then
                            ' After OK, a Yes validates and saves; any other answer calls
                            ' CancelEdit and closes without saving.
                            If fctOKMonitoring(strAktion, False, False) = System.Windows.Forms.DialogResult.Yes Then
                                If fctValidierung() = True Then
                                    e.Cancel = True         'Abbruch wenn Validierung nicht OK ist
                                    Exit Sub
                                End If
                                If fctDatenaktualisierung() Then
                                    e.Cancel = True         'Abbruch wenn Datenaktualisierung nicht OK ist
                                    Exit Sub
                                End If
                            Else
                                bsWVSng.CancelEdit()
                            End If
                        End If
                    End If

                ' New and copied rows are inserted without a change check. On CANCEL the insert
                ' runs for any answer other than Yes, on OK only for Yes, and a failed validation
                ' or insert keeps the dialog open.
                Case "NEW", "COPY"
                    If strClose = "CANCEL" Then
                        If fctCancelMonitoring(strAktion, False, False) <> System.Windows.Forms.DialogResult.Yes Then
                            If fctValidierung() Then
                                e.Cancel = True
                                Exit Sub
                            Else
                                If Not fctIncludeRecord() Then e.Cancel = True : Exit Sub
                            End If
                        End If
                    ElseIf strClose = "OK" Then
                        If fctOKMonitoring(strAktion, False, False) = System.Windows.Forms.DialogResult.Yes Then
                            If fctValidierung() Then
                                e.Cancel = True
                                Exit Sub
                            Else
                                If Not fctIncludeRecord() Then e.Cancel = True : Exit Sub
                            End If
                        End If
                    End If
            End Select

            'Writing the Settings
            Call subSchreibenSettings()                 'Schreiben der Settings

        Catch ex As SqlClient.SqlException
            MessageBox.Show(ex.ToString)
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True to keep the dialog open, also after an error. It returns False after a
    ''' successful save and after a handled conflict.
    ''' </summary>
    Function fctDatenaktualisierung() As Boolean
        ' Update sends the changed row through the commands generated by the builder in cmb; every
        ' handled action then refreshes the pool the same way.
        Try
            If fctHatGeaendert(dsWVSng, "Wiedervorlagen", strAktion, "") Then
                daWVSng.Update(dsWVSng, "Wiedervorlagen")

                Select Case strAktion
                    Case "EDIT", "NEW"
                        Call subUpdateMulti()
                    Case "COPY"
                        Call subUpdateMulti()
                    Case "DEL"
                        Call subUpdateMulti()
                    Case Else
                End Select
            End If

        Catch ex As DBConcurrencyException
            ' The adapter raises this when the update or delete affected no row. The record is
            ' therefore reread to tell a record deleted by others from one changed by others.
            Select Case strAktion
                Case "NEW"
                    Call fctNoIncludeMonitoring()
                Case "DEL"
                    ' For DEL, a record that is already gone is removed from the pools like a
                    ' normal delete.
                    If fctdsWiedervorlagenSngFill() = 0 Then
                        Call fctDeleteNoRecordMonitoring()
                        Call subUpdateMulti()
                    Else
                        ' If the record was changed by others, the pool is only reloaded, not
                        ' pruned. A Yes keeps the dialog open on the freshly read values; any
                        ' other answer returns False and the dialog closes.
                        If fctDeleteChangeRecordMonitoring() = Windows.Forms.DialogResult.Yes Then
                            Call subUpdateMulti("EDIT")
                            Return True
                        Else
                            Call subUpdateMulti("EDIT")
                        End If
                    End If
                Case "EDIT"
                    ' For EDIT, a record that has vanished is removed from the pools. A changed
                    ' one keeps the dialog open on the reread values after a Yes; otherwise only
                    ' the pool is reloaded and the dialog closes.
                    If fctdsWiedervorlagenSngFill() = 0 Then
                        Call fctEditNoRecordMonitoring()
                        Call subUpdateMulti("DEL")
                    Else
                        If fctEditChangeRecordMonitoring() = Windows.Forms.DialogResult.Yes Then
                            Return True
                        Else
                            Call subUpdateMulti()
                        End If
                    End If
            End Select

        Catch ex As Exception
            Call fctShowMessageError(New String() {Me.Name, "subDatenaktualisierung", Err.Number, Err.Description, "Probleme beim Aktualisieren der Daten"}, "Datenaktualisierung", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Clearing first drops the local row and its pending changes, so the refilled row reflects
    ''' only the server state. The count is also stored in intAnzahlWV, so a later close sees 0 for
    ''' a vanished record.
    ''' </summary>
    Function fctdsWiedervorlagenSngFill() As Integer
        Call dsWVSng.Clear()
        dsWVSng.EnforceConstraints = False
        intAnzahlWV = daWVSng.Fill(dsWVSng, "Wiedervorlagen")
        dsWVSng.EnforceConstraints = True

        Return intAnzahlWV
    End Function

    ''' <summary>
    ''' Keeps the pooled lists in dsDatenPool in step with this record. A nonempty strWert overrides
    ''' strAktion, only DEL removes entries, and every call ends by clearing and reloading
    ''' Wiedervorlagen. For example, subUpdateMulti("EDIT") while strAktion is DEL skips the removal
    ''' and only reloads.
    ''' </summary>
    Sub subUpdateMulti(Optional strWert As String = "")
        Dim strAktionX As String

        Try
            strAktionX = IIf(strWert.Length > 0, strWert, strAktion)
            Select Case strAktionX
                Case "DEL"
                    ' Find needs the view sorted on the searched column; -1 means the ident is not
                    ' in the pool, and then nothing is deleted.
                    Dim dvFindWV As New DataView(dsDatenPool.Tables("Wiedervorlagen"))
                    dvFindWV.Sort = "WiedervorlageIdent"
                    Dim i As Integer = dvFindWV.Find(WiedervorlageIdent)
                    If i <> -1 Then
                        dvFindWV.Item(i).Delete()
                    End If
                    ' AcceptChanges makes the deletion final in the local table, so the row does
                    ' not stay behind in the Deleted state.
                    dsDatenPool.Tables("Wiedervorlagen").AcceptChanges()

                    'Update der Datenbasis für dsWiedervorlagenMulti - zur Anpassung der Liste für Anzeige von WV in beliebigen Daten
                    Dim dvFindWVVerweis As New DataView(dsDatenPool.Tables("WiedervorlagenMulti"))
                    dvFindWVVerweis.Sort = "WiedervorlageIdent"
                    Dim j As Integer = dvFindWVVerweis.Find(WiedervorlageIdent)
                    If j <> -1 Then
                        dvFindWVVerweis.Item(j).Delete()
                    End If
                    dsDatenPool.Tables("WiedervorlagenMulti").AcceptChanges()
            End Select

            ' The table is emptied first, so afterwards it holds only what subDatenPool loads.
            dsDatenPool.Tables("Wiedervorlagen").Clear()
            Call subDatenPool("WIEDERVORLAGEN", True, False)


        Catch ex As Exception
            Call fctShowMessageError(New String() {Me.Name, "subAktionUpdateMulti", Err.Number, Err.Description, "Fehler beim Update der Records in Datenübersicht"}, "Update Übersicht", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' Inserts the current row through a stored procedure instead of the adapter, for NEW and COPY
    ''' alike, so a copy gets its own identity while the loaded record is not updated. It returns
    ''' True only after the insert and the pool refresh ran. An exception shows a warning and leaves
    ''' the result False, which makes FormClosing keep the dialog open.
    ''' </summary>
    Function fctIncludeRecord() As Boolean
        Try
            Dim cmd As SqlClient.SqlCommand
            Try
                con.ConnectionString = strConnectionString

                cmd = New SqlClient.SqlCommand()
                cmd.Connection = con
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandText = "usp_IdentityNewWiedervorlagen"

                With cmd
                    With .Parameters
                        ' DelFlag is sent as False in every insert; columns that are DBNull in the
                        ' row are passed on as SQL NULL.
                        .Add("@DelFlag", SqlDbType.Bit).Value = False
                        .Add("@VerweisIdent", SqlDbType.Int).Value = bsWVSng.Current("VerweisIdent")
                        .Add("@VerweisNummer", SqlDbType.VarChar, 30).Value = bsWVSng.Current("VerweisNummer")
                        .Add("@VerweisbasisIdent", SqlDbType.TinyInt).Value = bsWVSng.Current("VerweisbasisIdent")
                        .Add("@StammIdent", SqlDbType.Int).Value = bsWVSng.Current("StammIdent")
                        .Add("@Deaktiviert", SqlDbType.Bit).Value = bsWVSng.Current("Deaktiviert")
                        .Add("@StdAnzeigeDatum", SqlDbType.Date).Value = bsWVSng.Current("StdAnzeigeDatum")
                        .Add("@StdAnzeigeVorlauf", SqlDbType.TinyInt).Value = bsWVSng.Current("StdAnzeigeVorlauf")
                        .Add("@EndeDatum", SqlDbType.Date).Value = bsWVSng.Current("EndeDatum")
                        .Add("@Kurzbeschreibung", SqlDbType.VarChar, 100).Value = bsWVSng.Current("Kurzbeschreibung")
                        .Add("@Beschreibung", SqlDbType.Text).Value = bsWVSng.Current("Beschreibung")
                        .Add("@Fortschritt", SqlDbType.TinyInt).Value = bsWVSng.Current("Fortschritt")
                        .Add("@Anhang", SqlDbType.VarChar, 300).Value = bsWVSng.Current("Anhang")
                        .Add("@ZielDatum", SqlDbType.Date).Value = bsWVSng.Current("ZielDatum")
                        .Add("@Erledigt", SqlDbType.Bit).Value = bsWVSng.Current("Erledigt")
                        .Add("@ErledigtDatum", SqlDbType.Date).Value = bsWVSng.Current("ErledigtDatum")
                        .Add("@ErledigtVermerk", SqlDbType.Text).Value = bsWVSng.Current("ErledigtVermerk")
                        .Add("@VerantwortlicherIdent", SqlDbType.SmallInt).Value = bsWVSng.Current("VerantwortlicherIdent")
                        .Add("@PrioIdent", SqlDbType.TinyInt).Value = bsWVSng.Current("PrioIdent")
                        .Add("@Status", SqlDbType.VarChar, 20).Value = bsWVSng.Current("Status")

                        ' The procedure returns the new key in this output parameter, which is
                        ' read after ExecuteNonQuery.
                        .Add("@identity", SqlDbType.Int).Direction = ParameterDirection.Output
                    End With
                End With

                If con.State = ConnectionState.Closed Then con.Open()
                cmd.ExecuteNonQuery()

                ' The new key goes to both the row and the property, so subUpdateMulti and any
                ' later lookup refer to the inserted record.
                bsWVSng.Current("WiedervorlageIdent") = cmd.Parameters("@identity").Value
                WiedervorlageIdent = cmd.Parameters("@identity").Value

                'Update der Datenbasis für dsWiedervorlagenMulti - zur Anpassung der Liste für Anzeige von WV in beliebigen Daten
                Call subUpdateMulti()

                fctIncludeRecord = True
            Catch ex As Exception
                Call fctShowMessageError(New String() {Me.Name, "fctIncludeRecord", Err.Number, Err.Description, "Anlegen eines Datensatzes nicht möglich"}, "Neue Wiedervorlage", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            End Try
        Finally
            ' Finally runs on success and on failure alike, so this function does not leave the
            ' shared connection open.
            con.Close()
        End Try
    End Function

    ''' <summary>
    ''' Restores the window size and location saved by subSchreibenSettings; an empty size means
    ''' nothing was saved, and the designer layout stays. On error the stored size is reset to zero
    ''' so the next opening uses the default, and bolSizeReset stops this session from writing its
    ''' own geometry over that reset.
    ''' </summary>
    Public Sub subLesenSettings()
        Try
            Dim sReadSize As Size = fctReadSize("frmWiedervorlagenSng_Size", "A"c, Nothing)

            If Not sReadSize.IsEmpty Then
                Me.Size = fctReadSize("frmWiedervorlagenSng_Size", "A"c, Nothing)
                Me.Location = fctReadPoint("frmWiedervorlagenSng_Location", "A"c, Nothing)
            End If

        Catch ex As Exception
            Call fctShowMessageError(New String() {Me.Name, "subLesenSettings", Err.Number, Err.Description, "Einstellungen für das Frame lassen sich nicht lesen"}, "Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Call subWriteSize("frmWiedervorlagenSng_Size", New Size(0, 0), "A"c, Nothing)
            bolSizeReset = True
        End Try
    End Sub

    ''' <summary>
    ''' Writes the geometry under the same keys that subLesenSettings and Shown read back.
    ''' </summary>
    Public Sub subSchreibenSettings()
        Try
            If bolSizeReset = True Then Exit Sub

            Call subWriteSize("frmWiedervorlagenSng_Size", Me.Size, "A"c, Nothing)
            Call subWritePoint("frmWiedervorlagenSng_Location", Me.Location, "A"c, Nothing)

            Call subWriteInt32("frmWiedervorlagenSng_scStart__Ziel_SD", scStart__Ziel.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmWiedervorlagenSng_scZiel__Qualitaet_SD", scZiel__Qualitaet.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmWiedervorlagenSng_scQualitaet__Besitzer_SD", scQualitaet__Besitzer.SplitterDistance, "A"c, Nothing)

        Catch ex As Exception
            Call fctShowMessageError(New String() {Me.Name, "subSchreibenSettings", Err.Number, Err.Description, "Einstellungen für das Frame lassen sich nicht schreiben"}, "Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the display-only checkbox in step with the bound completion checkbox.
    ''' </summary>
    Private Sub chbErledigt_CheckedChanged(sender As Object, e As EventArgs) Handles chbErledigt.CheckedChanged
        Try
            chbWVErledigt.Checked = chbErledigt.Checked

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Although named TextChanged, this handler is wired to ValueChanged, so it runs only when the
    ''' picked date actually changes. The end, target and completion date pairs below repeat the
    ''' same pattern with their own columns.
    ''' </summary>
    Private Sub dtpStdAnzeigeDatum_TextChanged(sender As Object, e As EventArgs) Handles dtpStdAnzeigeDatum.ValueChanged
        'Übernahme des geänderten Wertes in den Databinding-Value

        dtxbStdAnzeigeDatum.DBValue = dtpStdAnzeigeDatum.Value                  'Zuweisung der Textboxwertes zum bindingsource für Schreiben in die Datenbank
        bsWVSng.Current("StdAnzeigeDatum") = dtpStdAnzeigeDatum.Value           'Zuweisung zum Bindingsource für Abfrage der Dirtystate beim Verlassen des Forms
    End Sub

    ''' <summary>
    ''' Only parseable text is copied to the picker, so an empty or invalid entry changes nothing.
    ''' If the date differs, the picker's ValueChanged handler above writes it back to the row.
    ''' </summary>
    Private Sub dtxbStdAnzeigeDatum_LostFocus(sender As Object, e As EventArgs) Handles dtxbStdAnzeigeDatum.LostFocus
        'Übernahme des geänderten Wertes in den Datepicker

        If IsDate(dtxbStdAnzeigeDatum.Text) Then
            dtpStdAnzeigeDatum.Value = dtxbStdAnzeigeDatum.DBValue
        End If
    End Sub

    Private Sub dtpEndeDatum_TextChanged(sender As Object, e As EventArgs) Handles dtpEndeDatum.ValueChanged
        'Übernahme des geänderten Wertes in den Databinding-Value

        dtxbEndeDatum.DBValue = dtpEndeDatum.Value                              'Zuweisung der Textboxwertes zum bindingsource für Schreiben in die Datenbank
        bsWVSng.Current("EndeDatum") = dtpEndeDatum.Value                       'Zuweisung zum Bindingsource für Abfrage der Dirtystate beim Verlassen des Forms
    End Sub

    Private Sub dtxbEndeDatum_LostFocus(sender As Object, e As EventArgs) Handles dtxbEndeDatum.LostFocus
        'Übernahme des geänderten Wertes in den Datepicker

        If IsDate(dtxbEndeDatum.Text) Then
            dtpEndeDatum.Value = dtxbEndeDatum.DBValue
        End If
    End Sub

    Private Sub dtpZielDatum_TextChanged(sender As Object, e As EventArgs) Handles dtpZielDatum.ValueChanged
        'Übernahme des geänderten Wertes in den Databinding-Value

        dtxbZielDatum.DBValue = dtpZielDatum.Value                              'Zuweisung der Textboxwertes zum bindingsource für Schreiben in die Datenbank
        bsWVSng.Current("ZielDatum") = dtpZielDatum.Value                       'Zuweisung zum Bindingsource für Abfrage der Dirtystate beim Verlassen des Forms
    End Sub

    Private Sub dtxbZielDatum_LostFocus(sender As Object, e As EventArgs) Handles dtxbZielDatum.LostFocus
        'Übernahme des geänderten Wertes in den Datepicker

        If IsDate(dtxbZielDatum.Text) Then
            dtpZielDatum.Value = dtxbZielDatum.DBValue
        End If
    End Sub

    Private Sub dtpErledigtDatum_TextChanged(sender As Object, e As EventArgs) Handles dtpErledigtDatum.ValueChanged
        'Übernahme des geänderten Wertes in den Databinding-Value

        dtxbErledigtDatum.DBValue = dtpErledigtDatum.Value                              'Zuweisung der Textboxwertes zum bindingsource für Schreiben in die Datenbank
        bsWVSng.Current("ErledigtDatum") = dtpErledigtDatum.Value                       'Zuweisung zum Bindingsource für Abfrage der Dirtystate beim Verlassen des Forms
    End Sub

    Private Sub dtxbErledigtDatum_LostFocus(sender As Object, e As EventArgs) Handles dtxbErledigtDatum.LostFocus
        'Übernahme des geänderten Wertes in den Datepicker

        If IsDate(dtxbErledigtDatum.Text) Then
            dtpErledigtDatum.Value = dtxbErledigtDatum.DBValue
        End If
    End Sub

#Region "Contextmenu bearbeiten"
    ''' <summary>
    ''' First enables the direct-view items from the row's reference base, then disables them again
    ''' for missing rights. The item for bases 1 to 3 stays enabled only if all three note rights
    ''' are held, and the global item only with its own right. Any other base, including 0 after
    ''' separating the note, leaves both items disabled.
    ''' </summary>
    Private Sub cmstWVNotizen_Aktiv(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmstWVNotizen.Opening
        Try
            cmstWVNotizen_miDirektAnsichtNotiz.Enabled = False
            cmstWVNotizen_miDirektAnsichtNotizGlobal.Enabled = False

            'Notizen-Menupunkt
            Select Case bsWVSng.Current("VerweisbasisIdent")
                Case 1, 2, 3         'Anschrift, Lieferant oder Artikel
                    cmstWVNotizen_miDirektAnsichtNotiz.Enabled = True

                Case 4        'Globale Notiz
                    cmstWVNotizen_miDirektAnsichtNotizGlobal.Enabled = True
            End Select

            'Prüfung der Berechtigung
            If Not ZRAlle("ADR_NOT", "EDIT", False) Then
                cmstWVNotizen_miDirektAnsichtNotiz.Enabled = False
            End If
            If Not ZRAlle("ART_NOT", "EDIT", False) Then
                cmstWVNotizen_miDirektAnsichtNotiz.Enabled = False
            End If
            If Not ZRAlle("LIEF_NOT", "EDIT", False) Then
                cmstWVNotizen_miDirektAnsichtNotiz.Enabled = False
            End If
            If Not ZRAlle("NOT", "EDIT", False) Then
                cmstWVNotizen_miDirektAnsichtNotizGlobal.Enabled = False
            End If

        Catch ex As Exception
            Call fctShowMessageError(New String() {Me.Name, "cmstWVNotizen_Aktiv", Err.Number, Err.Description, "Fehler beim Kontextmenu Notizen in Wiedervorlagen"}, "Kontextmenu Notizen", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub cmstWVNotizen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmstWVNotizen_miNotizTrennen.Click, cmstWVNotizen_miDirektAnsichtNotiz.Click, cmstWVNotizen_miDirektAnsichtNotizGlobal.Click
        Try

            ' Dispatches on the clicked item's name, which is resolved at run time through late
            ' binding.
            Select Case sender.name.ToString
                Case "cmstWVNotizen_miDirektAnsichtNotiz"
                    'Anzeige der Notiz mit den Eingangsparamtern, die im Formular hinterlegt sind
                    If Not ZRAlle("ART_NOT", "EDIT", False) And Not ZRAlle("ADR_NOT", "EDIT", False) And Not ZRAlle("LIEF_NOT", "EDIT", False) Then
                        Call subZRMeldundNoAccessAlle("EDIT")
                        Exit Sub
                    End If
                    ' A reference ident of 0 or below means no note is linked, for example after
                    ' separating it, and then only a message is shown.
                    If bsWVSng.Current("VerweisIdent") > 0 Then        'WV-Refernzen müssen vorhanden sein
                        Dim frmNotizen As New frmNotizenSng
                        ' The tag carries action, scope, note ident and a trailing 0, separated by
                        ' semicolons; for reference 42 it is EDIT;Alle;42;0.
                        frmNotizen.Tag = "EDIT" + ";" + "Alle" + ";" + bsWVSng.Current("VerweisIdent").ToString + ";" + "0"
                        frmNotizen.NotizenSng_DirektAnzeige = True
                        ' The note dialog is modal and is disposed right after it closes; the
                        ' global note dialog below is handled the same way.
                        frmNotizen.ShowDialog(Me)
                        frmNotizen.Dispose()
                    Else
                        MessageBox.Show("Anzeige nicht möglich!" + vbNewLine + "Die Notiz kann nicht angezeigt werden" + vbNewLine + "Evtl. wurde die Notiz von einem anderen Anwender gelöscht", "Anzeige verweigert")

                    End If

                Case "cmstWVNotizen_miDirektAnsichtNotizGlobal"
                    'Anzeige der Notiz mit den Eingangsparamtern, die im Formular hinterlegt sind
                    If Not ZRAlle("NOT", "EDIT", False) Then
                        Call subZRMeldundNoAccessAlle("EDIT")
                        Exit Sub
                    End If
                    If bsWVSng.Current("VerweisIdent") > 0 Then
                        Dim frmNotizenGlobal As New frmNotizenGlobalSng
                        frmNotizenGlobal.intNotizenIdent = bsWVSng.Current("VerweisIdent")
                        frmNotizenGlobal.strAktion = "EDIT"
                        frmNotizenGlobal.DirektAnzeige = True
                        frmNotizenGlobal.ShowDialog(Me)
                        frmNotizenGlobal.Dispose()
                    Else
                        MessageBox.Show("Anzeige nicht möglich!" + vbNewLine + "Die globale Notiz kann nicht angezeigt werden" + vbNewLine + "Evtl. wurde die Notiz von einem anderen Anwender gelöscht", "Anzeige verweigert")

                    End If

                Case "cmstWVNotizen_miNotizTrennen"
                    Dim answer As Windows.Forms.DialogResult = MessageBox.Show("Möchten Sie die Notiz von der Wiedervorlage trennen?" + vbCrLf + vbCrLf + "Der Vorgang kann nicht zurückgesetzt werden!", "Notiz von WV trennen", MessageBoxButtons.YesNo)
                    If answer = DialogResult.Yes Then
                        ' Separating changes only the bound row; it reaches the database only if
                        ' the closing path saves the row.
                        bsWVSng.Current("VerweisIdent") = 0
                        bsWVSng.Current("VerweisbasisIdent") = 0
                        bsWVSng.Current("StammIdent") = 0
                        bsWVSng.Current("VerweisNummer") = ""
                        bsWVSng.ResetBindings(False)    ' Mono: else the boxes write the old reference back on closing
                        panRefWV.Visible = False
                    End If

                Case Else
                    MessageBox.Show("Falsche Auswahl des Kontext-Menu für Notizen")
            End Select

        Catch ex As Exception
            Call fctShowMessageError(New String() {Me.Name, "cmstDataCenterNotizen_Click", Err.Number, Err.Description, "Fehler beim Kontext-Menu Notizen"}, "Kontextmenu Notizen", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
#End Region

    Private Sub cbStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbStatus.SelectedIndexChanged
    End Sub

End Class
