' Edits the rows that the stored procedure usp_SelectMahntexteKomplex returns, held in one DataSet
' table and shown through a single BindingSource in a grid and in bound detail controls. Form_Load
' must run the database access, then the binding, then the layout restore, and Form_Shown then
' applies the access rights in ZR. Changes are committed at three points: leaving a grid row
' (fctAktion), using the insert and delete buttons, and closing the form. New rows go through a
' stored procedure that returns their identity, while edits and soft deletes go through the
' adapter's generated commands. strAktion ("EDIT", "NEW", "DEL") and strCloseWoher carry the state
' between these paths, and Option Compare Text makes all of their string comparisons
' case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports System.Text


Public Class frmMahntexte
    'Designvorlage für die Bearbeitung von entsprechenden Eigenschaften der Umgebung bzw. der Datenquelle und Darstellung
    Dim da As SqlDataAdapter
    ''' <summary>
    ''' Holds the single table named by strTabelle. AcceptChanges and RejectChanges are called on
    ''' the whole DataSet, so they act on every pending row at once.
    ''' </summary>
    Dim ds As DataSet
    ''' <summary>
    ''' Select command of the adapter: the stored procedure whose result shape the command builder
    ''' and the grid columns depend on.
    ''' </summary>
    Dim cmd As SqlCommand
    ''' <summary>
    ''' Shared by the adapter and by subNewRecord. subNewRecord closes it in its Finally block, so
    ''' it is closed again after every insert.
    ''' </summary>
    Dim con As SqlConnection
    ''' <summary>
    ''' Every control binds through this one source, so its Position decides the row that edits,
    ''' inserts and deletes act on. Its DelFlag filter hides soft-deleted rows.
    ''' </summary>
    Dim bs As BindingSource
    ''' <summary>
    ''' Generates the insert, update and delete commands that da.Update in fctUpdate uses, derived
    ''' from the select and the key loaded with AddWithKey.
    ''' </summary>
    Dim cb As SqlCommandBuilder

    'Variablen für Abläufe bei verschiedenen Aktionen eintragen
    Dim bolStart As Boolean = False 'logischen Wert festhalten, der vor der Bindung des Datagridviews auf True gesetzt wird und entsprechend die Aktionen steuert
    ''' <summary>
    ''' Set to "NEW" by btnInsert_Click and to "DEL" by btnDelete_Click, and set back to "EDIT" when
    ''' those actions end. RowValidating, fctAktion, fctUpdate and FormClosing each branch on it.
    ''' </summary>
    Dim strAktion = "EDIT"          'Speichern der aktuellen Aktion
    Dim bolAktionOK As Boolean = False 'Ist bei dieser Form besser, dass die Steuerung implizit erfolgt und nicht extern. Wert merken, wenn eine Aktion erfolgreich war
    ''' <summary>
    ''' True while the grid lacks focus. RowValidating then skips fctAktion, so a row change caused
    ''' from outside the grid does not trigger the save prompt.
    ''' </summary>
    Dim bolLostDGV As Boolean = False
    ''' <summary>
    ''' Set only after a successful fctUpdate or a saved insert. FormClosing turns it into
    ''' DialogResult Yes (something was written) or No.
    ''' </summary>
    Dim bolChanges As Boolean = False   'Merker eingebaut, um zu kennzeichnen, dass Daten nach Beenden gesichert sind -> Veränderung an Parent durchgeben
    Dim strWertvergleich As String   'Merkerfeld zur Überprüfung des Speicherns
    Dim intAktuellePosition As Integer
    Dim intAktion As Integer = 0
    ''' <summary>
    ''' Table name used for Fill, Update, the BindingSource DataMember and fctHatGeaendert. All four
    ''' must agree for the change check to see the bound rows.
    ''' </summary>
    Dim strTabelle = "JournalTexte"

    ''' <summary>
    ''' Titles indexed 0 = normal, 1 = inserting, 2 = deleting. Every path that ends an insert or
    ''' delete restores index 0.
    ''' </summary>
    Dim arrFormText() As String = {"Mahntexte", "Mahntexte einfügen", "Mahntexte löschen"}

    ''' <summary>
    ''' Set by btnAbbrechen_Click to "ABBRECHEN" and by btnOK_Click to "OK" just before Close, and
    ''' read synchronously in FormClosing. "OK" and the default "KREUZ" take the same branch there,
    ''' so a value left at "OK" acts like a window close.
    ''' </summary>
    Dim strCloseWoher As String = "KREUZ"            'Variable benötigt, um herauszubekommen woher der Formclose kommt (Kreuz, OK, Abbrechen)
    Dim ClosingFehlgeleitet As Boolean = False

    Dim strMessageboxText As String     'Variable zur Übergabe des Textes für Messagebox (Änderung, Vergleichswert)
    Dim strMessageboxTitel As String    'Variable zur Übergabe des Titels für Messagebox (Änderung, Vergleichswert)
    Dim drResult As DialogResult  'Ergebnisvariable der Messagebox (Speichern, nicht Speichern, Vergleichswertüberprüfung)

    Dim _Aussensteuerung As Boolean
    Public Property Aussensteuerung() As Boolean
        Get
            Return _Aussensteuerung
        End Get
        Set(ByVal value As Boolean)
            _Aussensteuerung = value
        End Set
    End Property

    ''' <summary>
    ''' Set when reading the layout fails. subSchreibenSettings then skips writing, so the zero size
    ''' stored during the failure survives and the next start uses the designer layout.
    ''' </summary>
    Dim bolSizeReset As Boolean = False

    ''' <summary>
    ''' Access rights read by subZR at indexes 1 (read), 2 (insert) and 3 (delete). It must be
    ''' assigned before the form is shown and have at least four elements. Otherwise subZR fails
    ''' after disabling everything, and the form stays read-only.
    ''' </summary>
    Dim _ZR() As Boolean
    Public Property ZR() As Boolean()
        Get
            Return _ZR
        End Get
        Set(ByVal value As Boolean())
            _ZR = value
        End Set
    End Property

    ''' <summary>
    ''' Runs after Form_Load, so the rights are applied to controls whose bindings already exist.
    ''' </summary>
    Private Sub Form_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        'Zugriffsrechte feststellen und aufsetzen
        subSetDezimalstellen()
        subZR()
    End Sub

    ''' <summary>
    ''' Disables everything first, then enables each part only for the rights present. A missing or
    ''' short ZR array therefore leaves the form locked rather than open. It is called again after
    ''' each insert ends, to undo the button states that btnInsert_Click changed.
    ''' </summary>
    Public Sub subZR()
        Try
            'Alle Buttons zu Beginn außer Kraft setzen
            btnInsert.Enabled = False
            btnDelete.Enabled = False
            gbDaten.Enabled = False
            gbSteuerung.Enabled = False

            'Leserechte = 1
            If ZR(1) Then
                gbDaten.Enabled = True
                gbSteuerung.Enabled = True
            End If

            'Einfügen von neuen Datensätzen
            If ZR(2) Then
                btnInsert.Enabled = True
            End If

            ' Delete right, independent of the read right. A user with only ZR(3) gets an enabled
            ' delete button while the data groups stay disabled.
            If ZR(3) Then btnDelete.Enabled = True
        Catch ex As Exception
            ' The error message takes five entries: form name, routine, error number, error text
            ' and a user message. The same layout is repeated in every handler of this form.
            Dim arrTexte(4) As String
            Dim strTitel As String = "Zugriffs-Rechte"
            arrTexte(0) = Me.Name
            arrTexte(1) = "subZR"
            arrTexte(2) = Err.Number
            arrTexte(3) = Err.Description
            arrTexte(4) = "Fehler beim Setzen der Zugriffsrechte"
            fctShowMessageError(arrTexte, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' The order matters. subDatenBindung needs bs and ds from subDBZugriff, and subLesenSettings
    ''' looks up grid columns by name, so it must follow the binding. The PositionChanged handler
    ''' and bolStart are set last, so row changes made during setup reach neither
    ''' subSetDezimalstellen nor fctAktion.
    ''' </summary>
    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Variablen aus Modul für DB setzen
        Call MakeDatenPool(False)

        ' Loads the data and builds bs. If it fails, the message is shown and Load continues with
        ' whatever was created.
        Call subDBZugriff()   'Aktuelle Datentabelle auswählen
        Call subDatenBindung()
        ' Restores the size, position, splitters and column layout saved at the last close.
        Call subLesenSettings()   'Prüfen ob gespeicherte Einstellungen für Form-Größen und Anordnung vorhanden sind

        Me.Text = arrFormText(0)    'Originaltext für die Form zurücksetzen (nach Sprachumschaltung nötig)
        Call subControlStyle(Me, False, False) 'Prüfung der Component-Values

        'Readonly - Control um Tooltips zu deaktivieren, bei Bedarf wieder aktivieren -> Settings-Routine oder Einzeldeaktivierung möglich
        ttGruppe.Active = subReadBoolean("SysQuickInfo", "A"c, Nothing)

        'Ersten Datensatz markieren
        dgvDatenAnzeige.Focus()
        ' An empty result leaves no row to select, so the selection is made only when a row
        ' exists.
        If dgvDatenAnzeige.Rows.Count > 0 Then
            dgvDatenAnzeige.Rows(0).Selected = True
        End If

        ' Reapplies the two-decimal setting and the focus hop on every change of the current row,
        ' not only on Shown.
        AddHandler bs.PositionChanged, AddressOf subSetDezimalstellen
        ' From here on, RowValidating may run fctAktion when the user leaves a row.
        bolStart = True
    End Sub

    ''' <summary>
    ''' Fixes nbMahnkosten to two decimals, then moves focus through it so that it ends on the
    ''' description box. Both this form's Shown handler and every bs position change call it.
    ''' </summary>
    Public Sub subSetDezimalstellen()
        'Festlegen der Dezimalstellen
        nbMahnkosten.Decimale = 2
        nbMahnkosten.Focus()
        txbMahnbeschreibung.Focus()
    End Sub
    ''' <summary>
    ''' Builds the connection, adapter, DataSet, command builder and filtered BindingSource in that
    ''' order. Each later step depends on the objects created before it. A failure anywhere shows a
    ''' message and leaves later fields Nothing.
    ''' </summary>
    Public Sub subDBZugriff()
        Dim strVerbindungsString As String
        Dim intRecordCount As Integer = 0
        ' Prepares strConnectionString, which the next line copies into the connection.
        Call subAktuelleDatenbank()   'Zugriff auf aktuelle Datenbank

        strVerbindungsString = strConnectionString
        Try
            con = New SqlConnection
            con.ConnectionString = strVerbindungsString

            'Erstellen eines Datasets und der Commands
            ds = New DataSet
            cmd = New SqlCommand
            cmd.Connection = con
            ' The select runs as a stored procedure, so the columns bound later must match its
            ' result set.
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectMahntexteKomplex"

            'Instantiieren eines DataAdapters
            da = New SqlDataAdapter(cmd)
            ' Loads the primary key with the schema. The command builder needs a key to build
            ' update and delete commands, and a refill merges rows by that key.
            da.MissingSchemaAction = MissingSchemaAction.AddWithKey

            'Befüllen des DataSets
            ds.EnforceConstraints = False
            ' Constraints are off while filling, so rows are loaded even if they would break the
            ' schema mid-load. Re-enabling them on the next line throws if the loaded data
            ' violates a constraint, and the Catch below reports that.
            intRecordCount = da.Fill(ds, strTabelle)
            ' Re-enables constraint checks for edits made from now on.
            ds.EnforceConstraints = True
            'Instantiieren eines Commandbuilders und einer BindingSource

            cb = New SqlCommandBuilder(da)

            'Instantiieren der BindingSource
            bs = New BindingSource
            ' Binding to the DataSet plus DataMember, not to the table directly, lets the binding
            ' paths used later resolve against strTabelle.
            bs.DataSource = ds
            bs.DataMember = strTabelle
            'Fester Filter der Bindingsource für den nur lesenden Zugriff
            Dim strFilter As String
            strFilter = "DelFlag = 0"
            ' Soft-deleted rows stay in the table but are hidden. Setting DelFlag on the current
            ' row removes it from the grid once its edit is committed, and RejectChanges brings it
            ' back.
            bs.Filter = strFilter
            Dim dctable As DataColumn
            ' The key loaded with AddWithKey can arrive read-only. It is made writable because
            ' btnInsert_Click and subNewRecord assign MahntextIdent themselves.
            For Each dctable In ds.Tables(strTabelle).Columns
                If dctable.ColumnName = "MahntextIdent" Then
                    'MahntextIdent beschreibbar setzen
                    dctable.ReadOnly = False
                End If
            Next
        Catch ex As Exception
            Dim arrTexte(4) As String
            Dim strTitel As String = "Datenbankzugriff"
            arrTexte(0) = Me.Name
            arrTexte(1) = "subDBZugriff"
            arrTexte(2) = Err.Number
            arrTexte(3) = Err.Description
            arrTexte(4) = "Fehler bei Datenbankzugriff"
            fctShowMessageError(arrTexte, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the grid columns in code and adds them before DataSource is set, so the grid binds
    ''' them to data by DataPropertyName. Then it binds each detail control to the same
    ''' BindingSource and fills the three lookup combo boxes. Column Name values are the keys used
    ''' below and in the saved layout string, so renaming one breaks restoring its stored order and
    ''' width.
    ''' </summary>
    Public Sub subDatenBindung()
        Try
            Dim dgvCoMahntextIdent As System.Windows.Forms.DataGridViewTextBoxColumn
            Dim dgvCoDelFlag As System.Windows.Forms.DataGridViewCheckBoxColumn
            Dim dgvCoMahnbeschreibung As System.Windows.Forms.DataGridViewTextBoxColumn
            Dim dgvCoMahnstufe As System.Windows.Forms.DataGridViewTextBoxColumn
            Dim dgvCoMahntitel As System.Windows.Forms.DataGridViewTextBoxColumn
            Dim dgvCoMahntitelKB As System.Windows.Forms.DataGridViewTextBoxColumn
            Dim dgvCoMahnObertext As System.Windows.Forms.DataGridViewTextBoxColumn
            Dim dgvCoMahnUntertext As System.Windows.Forms.DataGridViewTextBoxColumn
            Dim dgvCoJournalausgabe As System.Windows.Forms.DataGridViewCheckBoxColumn
            Dim dgvCoFavorit As System.Windows.Forms.DataGridViewCheckBoxColumn
            Dim dgvCoMahnkosten As System.Windows.Forms.DataGridViewTextBoxColumn
            Dim dgvCoTageNeueStufe As System.Windows.Forms.DataGridViewTextBoxColumn
            Dim dgvCoSRF As System.Windows.Forms.DataGridViewTextBoxColumn
            Dim dgvCoSperre As System.Windows.Forms.DataGridViewCheckBoxColumn
            Dim dgvCoVersendungsformIdent As System.Windows.Forms.DataGridViewTextBoxColumn
            Dim dgvCoSendungsartIdent As System.Windows.Forms.DataGridViewTextBoxColumn
            Dim dgvCoVorausverfuegungsIdent As System.Windows.Forms.DataGridViewTextBoxColumn
            Dim DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
            dgvCoMahntextIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
            dgvCoDelFlag = New System.Windows.Forms.DataGridViewCheckBoxColumn()
            dgvCoMahnbeschreibung = New System.Windows.Forms.DataGridViewTextBoxColumn()
            dgvCoMahnstufe = New System.Windows.Forms.DataGridViewTextBoxColumn()
            dgvCoMahntitel = New System.Windows.Forms.DataGridViewTextBoxColumn()
            dgvCoMahntitelKB = New System.Windows.Forms.DataGridViewTextBoxColumn()
            dgvCoMahnObertext = New System.Windows.Forms.DataGridViewTextBoxColumn()
            dgvCoMahnUntertext = New System.Windows.Forms.DataGridViewTextBoxColumn()
            dgvCoJournalausgabe = New System.Windows.Forms.DataGridViewCheckBoxColumn()
            dgvCoFavorit = New System.Windows.Forms.DataGridViewCheckBoxColumn()
            dgvCoMahnkosten = New System.Windows.Forms.DataGridViewTextBoxColumn()
            dgvCoTageNeueStufe = New System.Windows.Forms.DataGridViewTextBoxColumn()
            dgvCoSRF = New System.Windows.Forms.DataGridViewTextBoxColumn()
            dgvCoSperre = New System.Windows.Forms.DataGridViewCheckBoxColumn()
            dgvCoVersendungsformIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
            dgvCoSendungsartIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
            dgvCoVorausverfuegungsIdent = New System.Windows.Forms.DataGridViewTextBoxColumn()
            DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()

            '
            'dgvCoMahntextIdent
            '
            dgvCoMahntextIdent.DataPropertyName = "MahntextIdent"
            ' Hidden key column. It stays in the grid so the saved layout string covers every
            ' column.
            dgvCoMahntextIdent.HeaderText = "MahntextIdent"
            dgvCoMahntextIdent.Name = "MahntextIdent"
            dgvCoMahntextIdent.Visible = False
            '
            'dgvCoDelFlag
            '
            dgvCoDelFlag.DataPropertyName = "DelFlag"
            dgvCoDelFlag.HeaderText = "DelFlag"
            dgvCoDelFlag.Name = "DelFlag"
            dgvCoDelFlag.Visible = False
            '
            'dgvCoMahnstufe
            '
            dgvCoMahnstufe.DataPropertyName = "Mahnstufe"
            ' The header text contains a space before "Stufe", which lets word wrap or a narrow
            ' column break it after the hyphen.
            dgvCoMahnstufe.HeaderText = "Mahn- Stufe"
            dgvCoMahnstufe.Name = "Mahnstufe"
            dgvCoMahnstufe.Visible = True
            '
            'dgvCoMahnbeschreibung
            '
            dgvCoMahnbeschreibung.DataPropertyName = "Mahnbeschreibung"
            dgvCoMahnbeschreibung.HeaderText = "Beschreibung der Mahntexte"
            dgvCoMahnbeschreibung.Name = "Mahnbeschreibung"
            dgvCoMahnbeschreibung.Visible = True
            '
            'dgvCoMahntitel
            '
            dgvCoMahntitel.DataPropertyName = "Mahntitel"
            dgvCoMahntitel.HeaderText = "Mahntitel"
            dgvCoMahntitel.Name = "Mahntitel"
            dgvCoMahntitel.Visible = True
            ' A Fill column takes the remaining width. subLesenSettings therefore restores only
            ' its display order, not a stored width.
            dgvCoMahntitel.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            '
            'dgvCoMahntitelKB
            '
            dgvCoMahntitelKB.DataPropertyName = "MahntitelKB"
            dgvCoMahntitelKB.HeaderText = "MahntitelKB"
            dgvCoMahntitelKB.Name = "MahntitelKB"
            dgvCoMahntitelKB.Visible = False
            ' Hidden, so its Fill sizing has no visible effect unless the column is shown.
            dgvCoMahntitelKB.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            '
            'dgvCoMahnObertext
            '
            dgvCoMahnObertext.DataPropertyName = "MahnObertext"
            dgvCoMahnObertext.HeaderText = "MahnObertext"
            dgvCoMahnObertext.Name = "MahnObertext"
            ' Sorting is allowed on this hidden column, but the user cannot click its header while
            ' it is hidden.
            dgvCoMahnObertext.SortMode = DataGridViewColumnSortMode.Automatic
            dgvCoMahnObertext.Visible = False
            '
            'dgvCoMahnUntertext
            '
            dgvCoMahnUntertext.DataPropertyName = "MahnUntertext"
            dgvCoMahnUntertext.HeaderText = "MahnUntertext"
            dgvCoMahnUntertext.Name = "MahnUntertext"
            dgvCoMahnUntertext.SortMode = DataGridViewColumnSortMode.Automatic
            dgvCoMahnUntertext.Visible = False
            '
            'dgvCoJournalausgabe
            '
            dgvCoJournalausgabe.DataPropertyName = "Journalausgabe"
            dgvCoJournalausgabe.HeaderText = "Journalausgabe"
            dgvCoJournalausgabe.Name = "Journalausgabe"
            dgvCoJournalausgabe.SortMode = DataGridViewColumnSortMode.Automatic
            dgvCoJournalausgabe.Visible = False
            '
            'dgvCoFavorit
            '
            dgvCoFavorit.DataPropertyName = "Favorit"
            dgvCoFavorit.HeaderText = "Favorit"
            dgvCoFavorit.Name = "Favorit"
            dgvCoFavorit.SortMode = DataGridViewColumnSortMode.Automatic
            dgvCoFavorit.Visible = True
            '
            'dgvCoMahnkosten
            '
            dgvCoMahnkosten.DataPropertyName = "Mahnkosten"
            dgvCoMahnkosten.HeaderText = "Mahnkosten"
            dgvCoMahnkosten.Name = "Mahnkosten"
            dgvCoMahnkosten.SortMode = DataGridViewColumnSortMode.Automatic
            dgvCoMahnkosten.Visible = False
            '
            'dgvCoTageNeueStufe
            '
            dgvCoTageNeueStufe.DataPropertyName = "TageNeueStufe"
            dgvCoTageNeueStufe.HeaderText = "TageNeueStufe"
            dgvCoTageNeueStufe.Name = "TageNeueStufe"
            dgvCoTageNeueStufe.SortMode = DataGridViewColumnSortMode.Automatic
            dgvCoTageNeueStufe.Visible = False
            '
            'dgvCoSRF
            '
            Dim dgvCs As New DataGridViewCellStyle
            ' Shown in place of a NULL SRF. Because subNewRecord sends 0 as NULL, a new row saved
            ' with SRF 0 also appears as "..." after reloading.
            dgvCs.NullValue = "..."
            dgvCs.Alignment = DataGridViewContentAlignment.MiddleCenter

            dgvCoSRF.DefaultCellStyle = dgvCs
            dgvCoSRF.DataPropertyName = "SRF"
            dgvCoSRF.HeaderText = "SRF"
            dgvCoSRF.Name = "SRF"
            dgvCoSRF.Visible = True
            '
            'dgvCoSperre
            '
            dgvCoSperre.DataPropertyName = "Sperre"
            dgvCoSperre.HeaderText = "Sperre"
            dgvCoSperre.Name = "Sperre"
            dgvCoSperre.SortMode = DataGridViewColumnSortMode.Automatic
            dgvCoSperre.Visible = True
            '
            'dgvCoVersendungsformIdent
            '
            dgvCoVersendungsformIdent.DataPropertyName = "VersendungsformIdent"
            dgvCoVersendungsformIdent.HeaderText = "VersendungsformIdent"
            dgvCoVersendungsformIdent.Name = "VersendungsformIdent"
            dgvCoVersendungsformIdent.Visible = False
            '
            'dgvCoSendungsartIdent
            '
            dgvCoSendungsartIdent.DataPropertyName = "SendungsartIdent"
            dgvCoSendungsartIdent.HeaderText = "SendungsartIdent"
            dgvCoSendungsartIdent.Name = "SendungsartIdent"
            dgvCoSendungsartIdent.Visible = False
            '
            'dgvCoVorausverfuegungsIdent
            '
            dgvCoVorausverfuegungsIdent.DataPropertyName = "VorausverfuegungsIdent"
            dgvCoVorausverfuegungsIdent.HeaderText = "VorausverfuegungsIdent"
            dgvCoVorausverfuegungsIdent.Name = "VorausverfuegungsIdent"
            dgvCoVorausverfuegungsIdent.Visible = False
            '
            'DataGridViewTextBoxColumn1
            '
            DataGridViewTextBoxColumn1.DataPropertyName = "Bemerkung"
            DataGridViewTextBoxColumn1.HeaderText = "Bemerkung"
            DataGridViewTextBoxColumn1.Name = "Bemerkung"
            DataGridViewTextBoxColumn1.Visible = False
            '
            'dgvDatenAnzeige
            '

            With dgvDatenAnzeige
                ' The order of Add sets the initial DisplayIndex. A saved layout overrides it in
                ' subLesenSettings.
                .Columns.Add(dgvCoMahntextIdent)
                .Columns.Add(dgvCoDelFlag)
                .Columns.Add(dgvCoMahnstufe)
                .Columns.Add(dgvCoMahnbeschreibung)
                .Columns.Add(dgvCoMahntitel)
                .Columns.Add(dgvCoMahntitelKB)
                .Columns.Add(dgvCoMahnObertext)
                .Columns.Add(dgvCoMahnUntertext)
                .Columns.Add(dgvCoJournalausgabe)
                .Columns.Add(dgvCoFavorit)
                .Columns.Add(dgvCoMahnkosten)
                .Columns.Add(dgvCoTageNeueStufe)
                .Columns.Add(dgvCoSRF)
                .Columns.Add(dgvCoSperre)
                .Columns.Add(dgvCoVersendungsformIdent)
                .Columns.Add(dgvCoSendungsartIdent)
                .Columns.Add(dgvCoVorausverfuegungsIdent)
                .Columns.Add(DataGridViewTextBoxColumn1)
            End With

            ' Centering both header and cells of the level column. The other visible columns get
            ' only header alignment here.
            dgvDatenAnzeige.Columns("Mahnstufe").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvDatenAnzeige.Columns("Mahnstufe").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvDatenAnzeige.Columns("Mahntitel").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            ' Title, SRF, lock and favourite are not sortable, so only the remaining visible
            ' columns can reorder the rows.
            dgvDatenAnzeige.Columns("Mahntitel").SortMode = DataGridViewColumnSortMode.NotSortable
            dgvDatenAnzeige.Columns("SRF").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvDatenAnzeige.Columns("SRF").SortMode = DataGridViewColumnSortMode.NotSortable
            dgvDatenAnzeige.Columns("Sperre").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvDatenAnzeige.Columns("Sperre").SortMode = DataGridViewColumnSortMode.NotSortable
            dgvDatenAnzeige.Columns("Favorit").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvDatenAnzeige.Columns("Favorit").SortMode = DataGridViewColumnSortMode.NotSortable

            'Zeilenumbruch der dgv-Anzeige einstellen
            dgvDatenAnzeige.Columns("Mahnbeschreibung").DefaultCellStyle.WrapMode = DataGridViewTriState.True
            dgvDatenAnzeige.Columns("Mahnbeschreibung").DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
            ' Row heights follow the content of all cells, which makes the wrapped descriptions
            ' fully visible.
            dgvDatenAnzeige.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders

            'BindingSource definieren
            With dgvDatenAnzeige
                ' From here on, the grid and bs share one current row, so selecting a grid row
                ' moves every bound control.
                .DataSource = bs
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            End With

            'Einrichten der Datenbindung speziell für die Textboxen
            txbMahnbeschreibung.DataBindings.Add("Text", bs, "Mahnbeschreibung")
            txbMahntitel.DataBindings.Add("Text", bs, "Mahntitel")
            txbMahntitelKB.DataBindings.Add("Text", bs, "MahntitelKB")
            ' Both long texts are bound through Rtf, so the columns store rich-text markup rather
            ' than plain text.
            rtbMahnObertext.DataBindings.Add("Rtf", bs, "MahnObertext")
            rtbMahnUntertext.DataBindings.Add("Rtf", bs, "MahnUntertext")
            _10txbBemerkung.DataBindings.Add("Text", bs, "Bemerkung")

            'Binden der Zahlenfelder
            nupMahnstufe.DataBindings.Add("Text", bs, "Mahnstufe")
            nupTageNeueStufe.DataBindings.Add("Text", bs, "TageNeueStufe")

            nbMahnkosten.DataBindings.Add("Text", bs, "Mahnkosten")

            ' The last argument turns on formatting, so bit and NULL values of the row convert to
            ' the Checked state.
            chbJournalausgabe.DataBindings.Add("Checked", bs, "Journalausgabe", True)
            chbFavorit.DataBindings.Add("Checked", bs, "Favorit", True)

            ' SRF is also bound through Text. nudSRF_LostFocus maps a 0 in this box to NULL in the
            ' row.
            nudSRF.DataBindings.Add("Text", bs, "SRF")
            chbSperre.DataBindings.Add("Checked", bs, "Sperre", True)

            'DataViews für die Zustellungsvermerke
            Dim dvZSWM As DataView = New DataView(dsCrossRefAdressen.Tables("Zustellungsvermerke"))
            dvZSWM.RowFilter = "(Gruppe = 'VF' OR ZustellungsvermerkIdent = 0) AND SperreMahnung = 0"

            With cbZustellungsvermerk1
                .BeginUpdate()
                .DataSource = dvZSWM
                .DisplayMember = "Zustellungsvermerk"
                .ValueMember = "ZustellungsvermerkIdent"
                .EndUpdate()
                ' The SelectedValue binding is added after DataSource, DisplayMember and
                ' ValueMember are set, so the bound ident can be matched against a filled list.
                .DataBindings.Add(New Binding("SelectedValue", bs, "VersendungsformIdent"))
            End With
            ' When the current row's ident has no entry in the view, nothing is selected. The
            ' first entry is then shown instead of an empty box.
            If cbZustellungsvermerk1.SelectedIndex = -1 Then
                cbZustellungsvermerk1.SelectedIndex = 0
            End If
            Dim dvZSVersandart As DataView = New DataView(dsCrossRefAdressen.Tables("Zustellungsvermerke"))
            dvZSVersandart.RowFilter = "(Gruppe = 'SA' OR ZustellungsvermerkIdent = 0) AND SperreMahnung = 0"
            With cbZustellungsvermerk2
                .BeginUpdate()
                .DataSource = dvZSVersandart
                .DisplayMember = "Zustellungsvermerk"
                .ValueMember = "ZustellungsvermerkIdent"
                .EndUpdate()
                .DataBindings.Add(New Binding("SelectedValue", bs, "SendungsartIdent"))
            End With
            ' Same fallback for the shipping-type lookup.
            If cbZustellungsvermerk2.SelectedIndex = -1 Then
                cbZustellungsvermerk2.SelectedIndex = 0
            End If

            Dim dvZSVorausVerfuegung As DataView = New DataView(dsCrossRefAdressen.Tables("Zustellungsvermerke"))
            dvZSVorausVerfuegung.RowFilter = "(Gruppe = 'VV' OR ZustellungsvermerkIdent = 0) AND SperreMahnung = 0"

            With cbZustellungsvermerk3
                .BeginUpdate()
                .DataSource = dvZSVorausVerfuegung
                .DisplayMember = "Zustellungsvermerk"
                .ValueMember = "ZustellungsvermerkIdent"
                .EndUpdate()
                .DataBindings.Add(New Binding("SelectedValue", bs, "VorausverfuegungsIdent"))
            End With
            ' Same fallback for the third lookup.
            If cbZustellungsvermerk3.SelectedIndex = -1 Then
                cbZustellungsvermerk3.SelectedIndex = 0
            End If
        Catch ex As Exception
            Dim arrTexte(4) As String
            Dim strTitel As String = "Datenbindung"
            arrTexte(0) = Me.Name
            arrTexte(1) = "subDatenBindung"
            arrTexte(2) = Err.Number
            arrTexte(3) = Err.Description
            arrTexte(4) = "Fehler bei Datenbindung"
            fctShowMessageError(arrTexte, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Inserts the current row through usp_IdentityNewMahntexte instead of da.Update. It copies
    ''' every field as a parameter, writes the returned identity into the row, then commits the edit
    ''' and accepts all changes, so a later da.Update does not insert the row again. On failure it
    ''' reports and rethrows, so FormClosing can keep the form open with the new row still pending.
    ''' </summary>
    Public Sub subNewRecord()
        Try
            Dim cmd As SqlCommand

            ' ConnectionString can only be assigned while con is closed. This method leaves con
            ' closed on every path through its Finally block.
            con.ConnectionString = strConnectionString
            cmd = New SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_IdentityNewMahntexte"

            With cmd.Parameters
                'Alle Inhalte des aktuellen Datensatzes übernehmen
                .Add("@DelFlag", SqlDbType.Bit).Value = bs.Current("DelFlag")
                ' Sizes 100, 40 and 10 on the title fields: longer text in the row is cut to the
                ' parameter size when the command is sent.
                .Add("@Mahnbeschreibung", SqlDbType.VarChar, 100).Value = bs.Current("Mahnbeschreibung")
                .Add("@Mahnstufe", SqlDbType.TinyInt).Value = bs.Current("Mahnstufe")
                .Add("@Mahntitel", SqlDbType.VarChar, 40).Value = bs.Current("Mahntitel")
                .Add("@MahntitelKB", SqlDbType.VarChar, 10).Value = bs.Current("MahntitelKB")
                ' Size -1 declares varchar(max) for the long text fields.
                .Add("@MahnObertext", SqlDbType.VarChar, -1).Value = bs.Current("MahnObertext")
                .Add("@MahnUntertext", SqlDbType.VarChar, -1).Value = bs.Current("MahnUntertext")
                .Add("@Journalausgabe", SqlDbType.Bit).Value = bs.Current("Journalausgabe")
                .Add("@Favorit", SqlDbType.Bit).Value = bs.Current("Favorit")
                .Add("@Mahnkosten", SqlDbType.SmallMoney).Value = bs.Current("Mahnkosten")
                .Add("@TageNeueStufe", SqlDbType.TinyInt).Value = bs.Current("TageNeueStufe")
                ' Both 0 and NULL are sent as NULL (the procedure stores 0, as the row keeps it).
                .Add("@SRF", SqlDbType.TinyInt).Value = IIf(IsDBNull(bs.Current("SRF")) = True OrElse bs.Current("SRF") = 0, DBNull.Value, bs.Current("SRF"))
                .Add("@Sperre", SqlDbType.Bit).Value = bs.Current("Sperre")
                .Add("@VersendungsformIdent", SqlDbType.TinyInt).Value = bs.Current("VersendungsformIdent")
                .Add("@SendungsartIdent", SqlDbType.TinyInt).Value = bs.Current("SendungsartIdent")
                .Add("@VorausverfuegungsIdent", SqlDbType.TinyInt).Value = bs.Current("VorausverfuegungsIdent")
                .Add("@Bemerkung", SqlDbType.VarChar, -1).Value = bs.Current("Bemerkung")

                ' The output parameter is TinyInt, so the identity read back lies in 0..255.
                .Add("@identity", SqlDbType.TinyInt).Direction = ParameterDirection.Output
            End With

            ' Opens the connection only if needed. The Finally block below closes it again either
            ' way.
            If con.State = ConnectionState.Closed Then con.Open()
            cmd.ExecuteNonQuery()

            ' Replaces the 0 that btnInsert_Click put into the key with the identity the procedure
            ' returned.
            bs.Current("MahntextIdent") = cmd.Parameters("@identity").Value
            ' Mono drops a pending AddNew row on AcceptChanges, so the new row is ended first.
            bs.EndEdit()
            ' Marks every row of the DataSet unchanged, not only the new one. Pending edits
            ' elsewhere are settled beforehand by the fctAktion call in btnInsert_Click.
            ds.AcceptChanges()

        Catch ex As Exception
            Dim arrTexte(4) As String
            Dim strTitel As String = "Neuer Ort"
            arrTexte(0) = Me.Name
            arrTexte(1) = "subNewRecord"
            arrTexte(2) = Err.Number
            arrTexte(3) = Err.Description
            arrTexte(4) = "Anlegen eines Datensatzes nicht möglich"
            fctShowMessageError(arrTexte, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            ' Rethrows after the message, so the callers' Try blocks in FormClosing cancel the
            ' close.
            Throw
        Finally
            ' Runs after both success and the rethrow, so the connection is never left open by
            ' this method.
            con.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Starts insert mode. It settles the row being left, adds a row through bs, fills defaults
    ''' into row and controls, locks the grid and the insert and delete buttons, and relabels OK and
    ''' Cancel. The row is written only later, by FormClosing, when the user confirms with OK,
    ''' Cancel or the window close.
    ''' </summary>
    Private Sub btnInsert_Click(sender As Object, e As EventArgs) Handles btnInsert.Click
        Try
            ' A pending edit of the row being left is saved or discarded first, as on a row change;
            ' the AcceptChanges or RejectChanges that ends the insert would drop it unwritten.
            If fctAktion() Then Exit Sub
            ' Opens the edit groups even if subZR had kept them disabled for lack of the read
            ' right.
            gbDaten.Enabled = True
            gbSteuerung.Enabled = True
            ' Keeps RowValidating from running fctAktion on the row change that AddNew causes.
            bolStart = False
            ' The grid stays disabled until insert mode ends, so the user cannot leave the new row
            ' through the grid.
            dgvDatenAnzeige.Enabled = False

            ' Mono leaves the position on the old row after AddNew.
            bs.Position = bs.IndexOf(bs.AddNew())
            Me.Text = arrFormText(1)      'Änderung des Textes (Titel) der Form um Änderungen zu signalisieren

            ' Placeholder key. subNewRecord replaces it with the identity from the database.
            bs.Current("MahntextIdent") = 0
            bs.Current("DelFlag") = False
            ' Defaults for the new row: level 0, no costs, 14 days until the next level, lookups
            ' at ident 0 and SRF 0. subNewRecord later sends SRF 0 as NULL.
            bs.Current("Mahnstufe") = 0
            nupMahnstufe.Text = "0"
            bs.Current("Mahntitel") = ""
            txbMahntitel.Text = ""
            bs.Current("Mahnbeschreibung") = ""
            txbMahnbeschreibung.Text = ""
            bs.Current("MahntitelKB") = ""
            txbMahntitelKB.Text = ""
            bs.Current("MahnObertext") = ""
            rtbMahnObertext.Text = ""
            bs.Current("MahnUntertext") = ""
            rtbMahnUntertext.Text = ""
            bs.Current("Journalausgabe") = 0
            bs.Current("Favorit") = 0
            bs.Current("Mahnkosten") = 0
            ' The German decimal format matches the two decimals set on this box by
            ' subSetDezimalstellen.
            nbMahnkosten.Text = "0,00"
            bs.Current("VersendungsformIdent") = 0
            bs.Current("SendungsartIdent") = 0
            bs.Current("VorausverfuegungsIdent") = 0
            bs.Current("TageNeueStufe") = 14
            bs.Current("SRF") = 0
            chbSperre.Checked = 0
            bs.Current("Sperre") = 0
            bs.Current("Bemerkung") = ""

            ' Disabled again after the grid line above, so no second insert or a delete can start
            ' while this one is open.
            btnInsert.Enabled = False
            btnDelete.Enabled = False
            dgvDatenAnzeige.Enabled = False

            ' The captions show that OK saves and Cancel discards. Each exit from insert mode in
            ' FormClosing restores them.
            btnAbbrechen.Text = "Verwerfen"
            btnOK.Text = "Sichern"
            ' "NEW" makes RowValidating skip fctAktion and sends FormClosing into its insert
            ' branches.
            strAktion = "NEW"
            Me.Text = arrFormText(1)
            ' Re-enabled only after the defaults are in place. Because strAktion is already "NEW",
            ' RowValidating still does nothing.
            bolStart = True
            ClosingFehlgeleitet = True

        Catch ex As Exception
            Dim arrTexte(4) As String
            Dim strTitel As String = "Neuer Datensatz"
            arrTexte(0) = Me.Name
            arrTexte(1) = "btnInsert_Click"
            arrTexte(2) = Err.Number
            arrTexte(3) = Err.Description
            arrTexte(4) = "Probleme beim Anlegen eines neuen Records"
            fctShowMessageError(arrTexte, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Soft delete: it sets DelFlag on the current row and lets fctAktion ask for confirmation. On
    ''' yes, fctUpdate writes the flag; on no, RejectChanges restores the row. With no current row,
    ''' bs.Current is Nothing, and the indexer fails into the Catch below.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Try
            ' The row leaves the filtered view once fctAktion commits the edit.
            bs.Current("DelFlag") = True
            strAktion = "DEL"
            Me.Text = arrFormText(2)      'Änderung des Textes (Titel) der Form um Änderungen zu signalisieren
            ' The result is not used here. fctAktion itself resets strAktion and the title.
            fctAktion()
        Catch ex As Exception
            Dim arrTexte(4) As String
            Dim strTitel As String = "Löschen Datensatz"
            arrTexte(0) = Me.Name
            arrTexte(1) = "btnDelete_Click"
            arrTexte(2) = Err.Number
            arrTexte(3) = Err.Description
            arrTexte(4) = "Probleme beim Löschen des Datensatzes"
            fctShowMessageError(arrTexte, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    ''' <summary>
    ''' Commits the pending edit and, if the table has changes, asks for confirmation according to
    ''' strAktion. Returns True only when fctValidierung reports a problem, which cancels the row
    ''' change in RowValidating and ends btnInsert_Click. Every other path returns the default
    ''' False. In "NEW" mode no Case matches, so nothing is saved here.
    ''' </summary>
    Public Function fctAktion() As Boolean
        'Mit der Funktion fctAktion wird die Änderung festgestellt
        'Ab jetzt keine Eingaben mehr in das Binding der DB möglich!!!!

        bs.EndEdit()

        ' fctHatGeaendert decides from ds, the table name and the action whether anything needs
        ' asking. With no changes, the method returns False at once.
        If fctHatGeaendert(ds, strTabelle, strAktion, "") Then
            'Validierungsroutine callen (Felder untereinander validieren)
            If fctValidierung() Then
                'Bei negativen Validierungsroutine Abbruch der Schleife
                Return True
            Else
                'wenn geändert, speichern fragen
                Select Case strAktion
                    ' Edit: Yes writes all changed rows through fctUpdate, and any other answer
                    ' discards every pending change in the DataSet.
                    Case "EDIT"
                        If fctCrossChangeMonitoring() = System.Windows.Forms.DialogResult.Yes Then
                            'Speichern des Datensatzes
                            fctUpdate()
                        Else
                            ds.RejectChanges()
                        End If
                    ' Delete: both answers end the delete action and return strAktion to "EDIT",
                    ' so the next row change is treated as an ordinary edit.
                    Case "DEL"
                        If fctCrossDeleteMonitoring() = System.Windows.Forms.DialogResult.Yes Then
                            fctUpdate()
                            strAktion = "EDIT"
                        Else
                            ds.RejectChanges()
                            strAktion = "EDIT"
                        End If
                        ' Restores the normal title after either answer to the delete prompt.
                        Me.Text = arrFormText(0) 'Originaltext für die Form zurücksetzen (nach Sprachumschaltung nötig)
                End Select
            End If
        End If
    End Function


    ''' <summary>
    ''' Writes all changed rows of the table through the adapter. It returns True on success or when
    ''' the user discards after a concurrency conflict. It returns False when the data was reloaded,
    ''' in "NEW" mode, or after any other error. FormClosing keeps the form open when the result is
    ''' False.
    ''' </summary>
    Public Function fctUpdate() As Boolean
        Try
            ' Uses the command builder's commands. A row whose original values no longer match the
            ' database raises DBConcurrencyException.
            da.Update(ds, strTabelle)
            ' Only a successful write sets the flag that later becomes DialogResult Yes.
            bolChanges = True 'Änderung an übergeordnetem Formular durchführen, damit Eltern auch reagieren können
            Return True
        Catch ex As DBConcurrencyException
            Select Case strAktion
                ' In "NEW" mode no Case body runs, so the method returns the default False.
                Case "NEW"
                    'Bei Einfügen wird nichts aktualisiert
                Case "EDIT", "DEL"
                    'Bei Update auf Datenbank kommt es zu Fehler wenn Parallelaktualisierung von Daten
                    'In diesem Fall Daten neu einlesen und vorhandene Eingabe verwerfen!
                    If fctCrossUpdateMonitoring() = System.Windows.Forms.DialogResult.Yes Then
                        Call subDatasetFill()
                        ' False keeps a closing form open, so the user sees the reloaded rows
                        ' before leaving.
                        Return False
                    Else
                        ds.RejectChanges()
                        ' The edits are dropped, so the close may go on.
                        Return True
                    End If

            End Select
        Catch ex As Exception
            'Bei Update auf DB interne Fehler
            Dim arrTexte(4) As String
            Dim strTitel As String = "Parallelitätsverletzung"
            arrTexte(0) = Me.Name
            arrTexte(1) = "fctUpdate"
            arrTexte(2) = Err.Number
            arrTexte(3) = Err.Description
            arrTexte(4) = "Fehler aufgetreten. Bitte verständigen Sie den Systemadministrator!"
            fctShowMessageError(arrTexte, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Function
    ''' <summary>
    ''' Reloads the table after a concurrency conflict. Clear empties the DataSet first, so the Fill
    ''' rebuilds the rows instead of merging into edited ones, and bs moves to the refilled rows.
    ''' </summary>
    Public Sub subDatasetFill()
        Try
            ds.Clear()
            ds.EnforceConstraints = False

            da.Fill(ds, strTabelle)
            ds.EnforceConstraints = True

        Catch ex As Exception
            Dim arrTexte(4) As String
            Dim strTitel As String = "Parallelitätsverletzung"
            arrTexte(0) = Me.Name
            arrTexte(1) = "subDatasetFill"
            arrTexte(2) = Err.Number
            arrTexte(3) = Err.Description
            arrTexte(4) = "Probleme beim Laden"
            fctShowMessageError(arrTexte, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' The grid has focus again, so RowValidating may run fctAktion once more.
    ''' </summary>
    Private Sub dgvDatenAnzeige_GotFocus(sender As Object, e As EventArgs) Handles dgvDatenAnzeige.GotFocus
        bolLostDGV = False
    End Sub

    Private Sub dgvDatenAnzeige_LostFocus(sender As Object, e As EventArgs) Handles dgvDatenAnzeige.LostFocus
        bolLostDGV = True
    End Sub

    ''' <summary>
    ''' Runs fctAktion only when setup has finished, the grid has focus and no insert is open.
    ''' Example: bolStart True, grid focused, strAktion "EDIT" makes the condition True, and the
    ''' user is asked before leaving a changed row. A True result from fctAktion cancels the move,
    ''' so the user stays on the row.
    ''' </summary>
    Private Sub dgvDatenAnzeige_RowValidating(sender As Object, e As DataGridViewCellCancelEventArgs) Handles dgvDatenAnzeige.RowValidating
        If Not (Not bolStart Or bolLostDGV Or strAktion = "NEW") Then
            Dim bolAenderungWB As Boolean
            bolAenderungWB = fctAktion()
            If bolAenderungWB Then
                e.Cancel = True
                bolAenderungWB = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' With an empty body it returns the default False. Every caller treats True as "stop", so as
    ''' it stands all save paths go on.
    ''' </summary>
    Function fctValidierung() As Boolean
        'Hier können selbsterstellte Validierungsinhalte angebracht 
        'werden
    End Function

    ''' <summary>
    ''' Marks the close as a cancel for FormClosing, which runs during Close. Afterwards the marker
    ''' goes back to "KREUZ", so a later window close is not mistaken for Cancel when FormClosing
    ''' kept the form open.
    ''' </summary>
    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        Try
            strCloseWoher = "ABBRECHEN"
            Me.Close()
            strCloseWoher = "KREUZ"

        Catch ex As Exception
            Dim arrTexte(4) As String
            Dim strTitel As String = "Abbrechen"
            arrTexte(0) = Me.Name
            arrTexte(1) = "btnAbbrechen_Click"
            arrTexte(2) = Err.Number
            arrTexte(3) = Err.Description
            arrTexte(4) = "Probleme beim Abbrechen (Änderungsrücksetzung oder Verlassen der Form)"
            fctShowMessageError(arrTexte, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Marks the close as OK. The marker is not reset, but "OK" takes the same FormClosing branch
    ''' as "KREUZ".
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try
            strCloseWoher = "OK"
            Me.Close()

        Catch ex As Exception
            Dim arrTexte(4) As String
            Dim strTitel As String = "Parallelitätsverletzung"
            arrTexte(0) = Me.Name
            arrTexte(1) = "btnAbbrechen_Click"
            arrTexte(2) = Err.Number
            arrTexte(3) = Err.Description
            arrTexte(4) = "Probleme beim Abbrechen (Änderungsrücksetzung oder Verlassen der Form)"
            fctShowMessageError(arrTexte, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Restores the layout written by subSchreibenSettings. An empty stored size means nothing
    ''' usable was saved, so only the designer splitter is set. The column string holds entries
    ''' "Name:DisplayIndex:Width" separated by semicolons. Example: "Mahnstufe:2:60;Mahntitel:4:200"
    ''' gives Mahnstufe position 2 and width 60, and Mahntitel position 4 only, because it is a Fill
    ''' column. Any failure stores a zero size, so the next start takes the default path.
    ''' </summary>
    Public Sub subLesenSettings()
        Dim arrSplit() As String
        Dim arrSplit2() As String
        Dim arrTexte() As String
        Dim strTitel As String
        Dim sTest As Size

        Try
            ' Mono lays the form out only on Show, where the grid gains the hidden panKopf's height: now, so a saved distance stays
            PerformLayout()
            'Einlesen der Daten aus den App-Settings
            '________________________Lesen Einstellungen 
            'Bildschirmausmaße = Top
            sTest = fctReadSize("frmMahntexte_Size", "A"c, Nothing)
            ' A non-empty size counts as proof that the other keys were written too, so they are
            ' read without their own check.
            If Not sTest.IsEmpty Then
                ' The size is read a second time rather than reusing sTest. Both reads return the
                ' same stored value.
                Me.Size = fctReadSize("frmMahntexte_Size", "A"c, Nothing)
                'Bildschirmposition = Top
                Me.Location = fctReadPoint("frmMahntexte_Location", "A"c, Nothing)
                'Größe der Objekte in scDGV__Daten
                scDGV__Daten.SplitterDistance = If(fctReadInt32("frmMahntexte_scDGV__Daten", "A"c, Nothing) = 0, scDGV__Daten.SplitterDistance, fctReadInt32("frmMahntexte_scDGV__Daten", "A"c, Nothing))
                'Größe der Objekte in scDaten__Steuerung
                scDaten__Steuerung.SplitterDistance = If(fctReadInt32("frmMahntexte_scDaten__Steuerung", "A"c, Nothing) = 0, scDaten__Steuerung.SplitterDistance, fctReadInt32("frmMahntexte_scDaten__Steuerung", "A"c, Nothing))

                ' A name in the string with no matching grid column makes the lookup below
                ' Nothing. The resulting exception lands in the Catch and resets the stored size.
                arrSplit = fctReadString("frmMahntexte_dgvDatenAnzeige_SI", "A"c, Nothing).Split(";"c)
                ' Spalten-Order
                For Each itm As String In arrSplit
                    ' The DisplayIndex and width parts are strings, converted implicitly when
                    ' assigned below. A non-numeric part also lands in the Catch.
                    arrSplit2 = itm.Split(":"c)
                    With dgvDatenAnzeige.Columns(arrSplit2(0))
                        'Spaltenreihenfolge mitgeben
                        .DisplayIndex = arrSplit2(1)
                        'Breite der Spaten übergeben
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                            '... wenn nicht sizeable
                            .Width = arrSplit2(2)
                        End If
                    End With

                Next
            Else
                ' Mono's scaling of the form leaves the fixed Panel2 a few pixels high: the designer's distance again
                scDGV__Daten.SplitterDistance = 100
            End If
        Catch ex As Exception
            ' Errors here include missing columns, malformed entries and a bad settings store.
            arrTexte = {Me.Name, "subLesenSettings", Err.Number, Err.Description, "Fehler beim Lesen der Einstellungen"}
            strTitel = "Lesen Einstellungen"
            fctShowMessageError(arrTexte, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            ' Stores an empty size, so the next load takes the default branch above.
            subWriteSize("frmMahntexte_Size", New Size(0, 0), "A"c, Nothing)
            ' Keeps subSchreibenSettings at this close from overwriting the zero size just stored.
            bolSizeReset = True
        End Try
    End Sub

    ''' <summary>
    ''' Saves the size, position, both splitters and one "Name:DisplayIndex:Width" entry per grid
    ''' column under the keys subLesenSettings reads. It is skipped after a failed read, so the
    ''' reset stored there stays in place.
    ''' </summary>
    Public Sub subSchreibenSettings()
        Dim arrTexte() As String
        Dim strTitel As String

        Try
            'Schreiben der Daten in die App-Settings
            '________________________Schreiben Einstellungen
            If bolSizeReset Then Exit Try
            'Bildschirmausmaße = Top
            subWriteSize("frmMahntexte_Size", Me.Size, "A"c, Nothing)
            'Bildschirmposition = Top
            subWritePoint("frmMahntexte_Location", Me.Location, "A"c, Nothing)
            'Größe der Objekte in scDGV__Daten
            subWriteInt32("frmMahntexte_scDGV__Daten", scDGV__Daten.SplitterDistance, "A"c, Nothing)
            'Größe der Objekte in scDaten__Steuerung
            subWriteInt32("frmMahntexte_scDaten__Steuerung", scDaten__Steuerung.SplitterDistance, "A"c, Nothing)
            ' Spalten-Order
            Dim sb As New StringBuilder(2000)
            ' Counter used only to put a semicolon before every entry except the first. Example:
            ' three columns give "a:0:50;b:1:80;c:2:120".
            Dim i As Integer = 0
            For Each itm As DataGridViewColumn In dgvDatenAnzeige.Columns
                i += 1
                If i <> 1 Then sb.Append(";")
                sb.Append(itm.Name.ToString & ":" & itm.DisplayIndex.ToString & ":" & itm.Width.ToString)
            Next
            ' The string is written as one value, so subLesenSettings must split it with the same
            ' separators.
            subWriteString("frmMahntexte_dgvDatenAnzeige_SI", sb.ToString, "A"c, Nothing)
        Catch ex As Exception
            arrTexte = {Me.Name, "subSchreibenSettings", Err.Number, Err.Description, "Fehler beim Schreiben der Einstellungen"}
            strTitel = "Schreiben Einstellungen"
            fctShowMessageError(arrTexte, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ' Mono validates every child when the form closes (.NET the active control only), which refuses
    ' the close for an empty number box and writes 0 for it into the row; the forms check their data.
    Public Overrides Function ValidateChildren() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Decides by close source and strAktion what happens to pending data. During an insert, every
    ''' answer (save or discard) ends the insert but keeps the form open, and only a close in edit
    ''' mode actually closes. In edit mode, OK and the window close ask whether to save, while
    ''' Cancel asks whether to discard, and a failed or refused save keeps the form open. On a real
    ''' close it stores the layout and reports through DialogResult whether anything was written.
    ''' </summary>
    Private Sub frmMahntexte_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing   'Damit Daten auch bei Close des Fensters ohne OK oder Abbrechen gesichert werden
        ' A close with CloseReason.None (as when a button's DialogResult closes a modal form;
        ' btnInsert and btnAbbrechen carry Cancel) is refused, so only explicit Close calls reach
        ' the save logic below. Mono raises that close before the button's Click, as UserClosing
        ' with the DialogResult set.
        Try
            'Geghört Close-Event wirklich zum Form oder kommt es aus einem anderen Control?
            'Abfangen des Neuen Aufrufs eines Controls innerhalb einer Form
            'Damit wird z.B. der Click-Event des Controls Toolstrip erfasst, der fortan auf das Form weitergeleitet wurde
            If e.CloseReason = CloseReason.None Or DialogResult <> DialogResult.None Then
                e.Cancel = True
                ClosingFehlgeleitet = False
                Exit Sub
            End If

            ' With Option Compare Text the source markers match regardless of case.
            Select Case strCloseWoher
                Case "KREUZ", "OK"
                    'Feststellen ob Aktion vorher beendet wurde (Speichern/nicht Speichern/Abbrechen)

                    If strAktion = "NEW" Then
                        Dim drResult As System.Windows.Forms.DialogResult
                        ' Yes continues the insert, which means saving the new row.
                        drResult = fctCrossIncludeMonitoring("Einfügen fortsetzen?")
                        If drResult = System.Windows.Forms.DialogResult.Yes Then
                            If fctValidierung() Then
                                e.Cancel = True
                                Exit Sub
                            Else
                                Try
                                    ' subNewRecord has already shown its error. Cancelling here
                                    ' keeps the form open with the new row still pending.
                                    Call subNewRecord()
                                Catch
                                    e.Cancel = True : Exit Sub
                                End Try
                                bs.EndEdit()
                                ds.AcceptChanges()
                                ' Counts the saved insert as a change for the DialogResult set at
                                ' the final close.
                                bolChanges = True

                                'Gridview readonly wiedereinschalten
                                dgvDatenAnzeige.Enabled = True

                                'Button und strAktion zurücksetzen
                                btnAbbrechen.Text = "Abbrechen"
                                btnOK.Text = "OK"
                                strAktion = "EDIT"
                                Me.Text = arrFormText(0) 'Originaltext für die Form zurücksetzen (nach Sprachumschaltung nötig)
                                ' The insert is finished, but the form stays open, so the user can
                                ' go on editing.
                                e.Cancel = True
                                ' Restores the button and group states that btnInsert_Click
                                ' changed, according to the rights.
                                Call subZR()
                                Exit Sub
                            End If
                        Else
                            ' Commits the pending new row so that RejectChanges below removes it
                            ' as an added row. Any other unsaved edit in the DataSet is discarded
                            ' with it.
                            bs.EndEdit()
                            ds.RejectChanges()

                            'Gridview readonly wiedereinschalten
                            dgvDatenAnzeige.Enabled = True

                            'Button und strAktion zurücksetzen
                            btnAbbrechen.Text = "Abbrechen"
                            btnOK.Text = "OK"
                            strAktion = "EDIT"
                            Me.Text = arrFormText(0)    'Originaltext für die Form zurücksetzen (nach Sprachumschaltung nötig)
                            e.Cancel = True
                            ' After the new row is removed, the grid's current row is selected
                            ' again so that a full row is highlighted.
                            If dgvDatenAnzeige.CurrentRow IsNot Nothing Then
                                dgvDatenAnzeige.CurrentRow.Selected = True
                            End If
                            Call subZR()
                            Exit Sub
                        End If
                    Else
                        'Feststellen, ob sich Daten verändert haben, wenn nicht, Form einfach schließen
                        bs.EndEdit()
                        ' Without changes, the close goes on directly to storing the layout.
                        If fctHatGeaendert(ds, strTabelle, strAktion, "") Then
                            'Wenn sich etwas geändert hat, Abfrage ob gespeichert werden soll

                            If fctCrossCloseMonitoring() = System.Windows.Forms.DialogResult.Yes Then
                                If fctValidierung() Then
                                    e.Cancel = True
                                    Exit Sub
                                Else
                                    bs.EndEdit()
                                    If Not fctUpdate() Then
                                        e.Cancel = True
                                        Exit Sub
                                    End If
                                End If
                            Else
                                'Originaldatenstand wiederherstellen, wenn keine Änderungen gespeichert werden sollen!!!
                                ds.RejectChanges()
                            End If
                        End If
                        ' Reached after saving or discarding. The close then goes on below.
                        Call subZR()
                    End If

                ' Cancel reverses the meaning of the prompts: during an insert Yes discards, and
                ' in edit mode Yes discards the changes.
                Case "ABBRECHEN"
                    'Feststellen ob Aktion vorher beendet wurde (Einfügen/Editieren)

                    If strAktion = "NEW" Then
                        Dim drResult As System.Windows.Forms.DialogResult
                        drResult = fctCrossIncludeMonitoring("Abbrechen fortsetzen?")
                        If drResult = System.Windows.Forms.DialogResult.Yes Then
                            ' CancelEdit drops the pending new row from bs. RejectChanges then
                            ' reverts anything else pending in the DataSet.
                            bs.CancelEdit()
                            ds.RejectChanges()

                            'Gridview readonly wiedereinschalten
                            dgvDatenAnzeige.Enabled = True

                            'Button und strAktion zurücksetzen
                            btnAbbrechen.Text = "Abbrechen"
                            btnOK.Text = "OK"
                            strAktion = "EDIT"
                            Me.Text = arrFormText(0)    'Originaltext für die Form zurücksetzen (nach Sprachumschaltung nötig)
                            e.Cancel = True
                            If dgvDatenAnzeige.CurrentRow IsNot Nothing Then
                                dgvDatenAnzeige.CurrentRow.Selected = True
                            End If
                            Call subZR()
                            Exit Sub
                        Else
                            ' No to abandoning the insert means keeping it, so the new row is
                            ' saved exactly as with OK.
                            If fctValidierung() Then
                                e.Cancel = True
                                Exit Sub
                            Else

                                Try
                                    Call subNewRecord()
                                Catch
                                    e.Cancel = True : Exit Sub
                                End Try
                                bs.EndEdit()
                                ds.AcceptChanges()
                                bolChanges = True

                                'Gridview readonly wiedereinschalten
                                dgvDatenAnzeige.Enabled = True

                                'Button und strAktion zurücksetzen
                                btnAbbrechen.Text = "Abbrechen"
                                btnOK.Text = "OK"
                                strAktion = "EDIT"
                                Me.Text = arrFormText(0)    'Originaltext für die Form zurücksetzen (nach Sprachumschaltung nötig)
                                e.Cancel = True
                                Call subZR()
                                Exit Sub
                            End If
                        End If
                    Else
                        'Feststellen, ob sich Daten verändert haben, wenn nicht, Form einfach schließen
                        bs.EndEdit()
                        ' Without changes, Cancel simply closes.
                        If fctHatGeaendert(ds, strTabelle, strAktion, "") Then
                            'Wenn sich etwas geändert hat, Abfrage ob gespeichert werden soll

                            If fctCrossCancelMonitoring() = System.Windows.Forms.DialogResult.Yes Then
                                'Original-Datenstand wieder zurückstellen
                                ds.RejectChanges()
                            Else
                                ' The user declined to discard, so the changes are saved. A failed
                                ' save keeps the form open.
                                If fctValidierung() Then
                                    e.Cancel = True
                                    Exit Sub
                                Else
                                    bs.EndEdit()
                                    If Not fctUpdate() Then
                                        e.Cancel = True
                                        Exit Sub
                                    End If
                                End If
                            End If
                        End If
                        ' Reached after discarding or saving. The close then proceeds.
                        Call subZR()
                    End If

                ' Any other marker value skips all data handling and closes with only the layout
                ' saved.
                Case Else
            End Select

            ' Datengridsettings speichern
            Call subSchreibenSettings()

            ' Tells the caller whether this form wrote anything during its lifetime, including
            ' inserts saved earlier while it stayed open.
            If bolChanges Then
                Me.DialogResult = System.Windows.Forms.DialogResult.Yes
            Else
                Me.DialogResult = System.Windows.Forms.DialogResult.No
            End If

        Catch ex As Exception
            Dim arrTexte(4) As String
            Dim strTitel As String = "Form Schließen"
            arrTexte(0) = Me.Name
            arrTexte(1) = "Form_Closing"
            arrTexte(2) = Err.Number
            arrTexte(3) = Err.Description
            arrTexte(4) = "Probleme beim Schließen der Form"
            fctShowMessageError(arrTexte, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Maps an SRF of 0 to NULL in the row and to an empty box. The grid then shows "..." for that
    ''' row. Example: "0" gives DBNull and an empty box, and "3" is written back as entered. An
    ''' empty box makes the comparison with 0 fail its conversion, and the empty Catch leaves the
    ''' row unchanged.
    ''' </summary>
    Private Sub nudSRF_LostFocus(sender As Object, e As EventArgs)
        Try
            ' The comparison of text with 0 converts the text to a number, so "00" also counts as
            ' 0.
            bs.Current("SRF") = IIf(nudSRF.Text = 0, DBNull.Value, nudSRF.Text)
            ' Clears the box so a 0 is shown as no value, matching the NULL just stored in the
            ' row.
            nudSRF.Text = IIf(nudSRF.Text = 0, "", nudSRF.Text)
        Catch ex As Exception
        End Try
    End Sub

End Class
