' Lets the user browse, add, edit and soft-delete rows of the Anreden table through a grid and
' bound detail controls that share one BindingSource. Form_Load fills a DataSet with the stored
' procedure usp_SelectAnreden, builds the grid columns and bindings, and restores the saved
' layout. Form_Shown then applies the ZR flags to the buttons and groups. Edits are saved per row:
' leaving a grid row, deleting or closing goes through fctAktion or the closing handler, which
' check with fctValidierung and write with fctUpdate. New rows go in separately through
' subNewRecord, and the mode string strAktion decides how each of these paths reacts. When the
' form closes it stores its layout, and DialogResult tells the caller whether anything was
' written.
Option Compare Text

Imports System.Text

Public Class frmAnreden

#Region "Deklarationen und Initialisierungen"
    Private da As SqlClient.SqlDataAdapter
    Private ds As DataSet
    Private cmd As SqlClient.SqlCommand
    ''' <summary>
    ''' Shared by the adapter, subNewRecord and the UPDATE from fctCreateUpdateCommand; subNewRecord
    ''' opens it itself and closes it again in its Finally.
    ''' </summary>
    Private con As SqlClient.SqlConnection
    Private bs As BindingSource
    Private cb As SqlClient.SqlCommandBuilder
    ''' <summary>
    ''' False while loading and while btnInsert_Click prepares a new row; RowValidating does nothing
    ''' while it is False, so row changes caused by setup do not run fctAktion.
    ''' </summary>
    Private bolStart As Boolean = False
    ''' <summary>
    ''' Holds "EDIT", "NEW" or "DEL"; btnInsert_Click and btnDelete_Click switch it, and it returns
    ''' to "EDIT" once that action is saved or discarded.
    ''' </summary>
    Private strAktion = "EDIT"
    Private bolAktionOK As Boolean = False
    ''' <summary>
    ''' Set by the grid's focus events; while True, RowValidating skips the save step.
    ''' </summary>
    Private bolLostDGV As Boolean = False
    ''' <summary>
    ''' True once fctUpdate or an insert has written to the database; FormClosing turns it into
    ''' DialogResult Yes, otherwise No.
    ''' </summary>
    Private bolChanges As Boolean = False
    ''' <summary>
    ''' subSortieren sorts only while this is True and clears it afterwards.
    ''' </summary>
    Private bolSort As Boolean = False
    Private strSortGruppe As String = Nothing
    Private strWertvergleich As String
    ''' <summary>
    ''' Position recorded by RowEnter (bs.Position plus one), which subSortieren assigns back after
    ''' sorting.
    ''' </summary>
    Private intAktuellePosition As Integer
    Private intAktion As Integer = 0
    ''' <summary>
    ''' Name of the DataTable inside the DataSet and the BindingSource's DataMember; every Fill,
    ''' Update and table lookup uses it.
    ''' </summary>
    Private strTabelle = "Anreden" ' tblAnreden
    ''' <summary>
    ''' Window titles: index 0 for normal editing, 1 while a new row is entered, 2 during a delete.
    ''' </summary>
    Private arrFormText As String() = {"Anreden", "Anrede einfügen", "Anrede löschen"}
    ''' <summary>
    ''' Tells FormClosing what started the close: "ABBRECHEN" or "OK" from the buttons, otherwise
    ''' the default "KREUZ", which is handled like "OK".
    ''' </summary>
    Private strCloseWoher As String = "KREUZ"
    Private ClosingFehlgeleitet As Boolean = False
    Private strMessageboxText As String
    Private strMessageboxTitel As String
    Private drResult As DialogResult
    ''' <summary>
    ''' Set when reading the settings failed; subSchreibenSettings then writes nothing, so the reset
    ''' size of 0,0 stays stored and the next start uses the designer layout.
    ''' </summary>
    Private bolSizeReset As Boolean = False


#Region "Properties"
    Private _Aussensteuerung As Boolean
    Private _ZR() As Boolean

    Public Property Aussensteuerung() As Boolean
        Get
            Return Me._Aussensteuerung
        End Get
        Set(ByVal value As Boolean)
            Me._Aussensteuerung = value
        End Set
    End Property
    ''' <summary>
    ''' Must hold at least four entries before the form is shown, because Form_Shown calls subZR,
    ''' which reads entries 1, 2 and 3; entry 0 is not read in this form.
    ''' </summary>
    Public Property ZR() As Boolean()
        Get
            Return _ZR
        End Get
        Set(ByVal value As Boolean())
            _ZR = value
        End Set
    End Property

#End Region

#End Region

#Region "Form Zugriffsrechte"
    ''' <summary>
    ''' Runs after Form_Load, so the flags act on controls that loading has already set up.
    ''' </summary>
    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        subZR()
    End Sub

    ''' <summary>
    ''' Disables everything first and then enables only what the flags allow, so a repeated call
    ''' also takes rights away again. ZR(1) enables both group boxes, ZR(2) the insert button and
    ''' ZR(3) the delete button. It is called again after each insert or close step, which undoes
    ''' the buttons that btnInsert_Click disabled. If ZR is Nothing or too short, indexing throws,
    ''' the error dialog appears and the controls stay disabled.
    ''' </summary>
    Public Sub subZR()
        Try

            btnInsert.Enabled = False
            btnDelete.Enabled = False

            gbDaten.Enabled = False
            gbSteuerung.Enabled = False

            If ZR(1) Then
                gbDaten.Enabled = True
                gbSteuerung.Enabled = True
            End If
            If ZR(2) Then btnInsert.Enabled = True
            If ZR(3) Then btnDelete.Enabled = True


        Catch ex As Exception
            modDialoge.fctShowMessageError(
                    New String() {Me.Name,                      '[0] Formular Name
                                  "subZR",                 '[1] Prozedurname
                                  Err.Number,                   '[2] Fehlernummer
                                  Err.Description,              '[3] Fehlerbeschreibung
                                  "Fehler beim Setzen der Zugriffsrechte"},         '[4] Anwenderdefinierte Fehlerbeschreibung
                "Zugriffs-Rechte",
                MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try

    End Sub

#End Region

#Region "Form Load"
    ''' <summary>
    ''' The order matters. subDBZugriff must run before subDatenBindung, which binds to the
    ''' BindingSource created there. subLesenSettings must come after the grid columns exist,
    ''' because it looks them up by name.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        modDB.MakeDatenPool(False)
        ' 1. DB-Zugriff
        subDBZugriff()

        ' 2. Datenquellen zuweisen
        subDatenBindung()

        ' Einstellungen
        subLesenSettings()

        ' Form-Text
        Me.Text = arrFormText(0)

        ' Alle Controls mittels Extender Provider kontrollieren
        modStyleAndEvents.subControlStyle(Me, False, False)


        ' Tooltip Aktivierungsstatus
        ttGruppe.Active = modSettings.subReadBoolean("SysQuickInfo", "A"c, Nothing)

        ' Fokusierung auf dgv
        dgvDatenAnzeige.Focus()
        ' Selects the first row only when the filtered list has one, so an empty table raises no
        ' index error.
        If dgvDatenAnzeige.Rows.Count > 0 Then dgvDatenAnzeige.Rows(0).Selected = True

        ' Set last, so row changes caused by binding and selection during loading do not reach
        ' fctAktion through RowValidating.
        bolStart = True

    End Sub

#End Region

#Region "DB-Zugriff Sub"
    ''' <summary>
    ''' Creates a new connection, DataSet, adapter and BindingSource on each call. It loads the
    ''' table and prepares the BindingSource that the grid and the detail controls later bind to.
    ''' </summary>
    Public Sub subDBZugriff()
        ' Aktuelle Datenbank?
        modDB.subAktuelleDatenbank()
        Dim RecordsAffected As Integer = 0

        Try

            con = New SqlClient.SqlConnection

            con.ConnectionString = modDB.strConnectionString

            ds = New DataSet

            cmd = New SqlClient.SqlCommand

            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectAnreden"

            da = New SqlClient.SqlDataAdapter(cmd)

            ' AddWithKey loads the primary key together with the schema, so the DataTable knows
            ' its key column and carries schema flags such as ReadOnly on it.
            da.MissingSchemaAction = MissingSchemaAction.AddWithKey

            ' Constraints are off while filling so that rows are not checked one by one during the
            ' load; switching them on afterwards checks the whole table at once, and a violation
            ' ends in the Catch.
            ds.EnforceConstraints = False

            RecordsAffected = da.Fill(ds, strTabelle)

            ds.EnforceConstraints = True

            ' Attached to the adapter; fctUpdate still installs its own UpdateCommand before each
            ' Update.
            cb = New SqlClient.SqlCommandBuilder(da)

            bs = New BindingSource

            bs.DataSource = ds
            bs.DataMember = strTabelle

            ' Rows with DelFlag set are hidden from both grid and details; btnDelete_Click relies
            ' on this, because setting DelFlag makes the row leave the view.
            bs.Filter = "DelFlag = 0"

            ' These columns are made writable because btnInsert_Click sets AnredeIdent to 0 and
            ' subNewRecord writes the new identity into it; the key schema loaded with AddWithKey
            ' can mark such columns read-only.
            For Each dct As DataColumn In ds.Tables.Item(strTabelle).Columns
                If dct.ColumnName = "AnredeIdent" Or
                    dct.ColumnName = "SORT" Then

                    dct.ReadOnly = False
                End If
            Next

        Catch ex As Exception
            modDialoge.fctShowMessageError(
                    New String() {Me.Name,                      '[0] Formular Name
                                  "subDBZugriff",                 '[1] Prozedurname
                                  Err.Number,                   '[2] Fehlernummer
                                  Err.Description,              '[3] Fehlerbeschreibung
                                  "Fehler bei Datenbankzugriff"},         '[4] Anwenderdefinierte Fehlerbeschreibung
                "Datenbankzugriff",
                MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)


        End Try
    End Sub
#End Region

#Region "Datenbindung"
    ''' <summary>
    ''' Adds the grid columns in a fixed order, which gives their default display order;
    ''' subLesenSettings later overrides order and width by column name. Hidden columns are part of
    ''' the saved layout string too, because subSchreibenSettings walks every column.
    ''' </summary>
    Public Sub subDatenBindung()
        Try
            ' Bennenung der Spalten etc
            '#############################
            ' dgvDatenanzeige 
            ' AnredeIdent,AnredeKurzbezeichnung,Anrede,SRF,Sperre,SperreAPP,SORT
            '#############################

            '' 1. Spalte
            Dim dgcIDENT As New DataGridViewTextBoxColumn
            With dgcIDENT
                .DataPropertyName = "AnredeIdent"
                .HeaderText = "AnredeIdent"
                .Name = "AnredeIdent"
                .Visible = False
            End With

            Dim dgcDelFlag As New DataGridViewCheckBoxColumn
            With dgcDelFlag
                .DataPropertyName = "DelFlag"
                .HeaderText = "DelFlag"
                .Name = "DelFlag"
                .Visible = False
            End With

            Dim dgcAnredeKurzbezeichnung As New DataGridViewTextBoxColumn
            With dgcAnredeKurzbezeichnung
                .DataPropertyName = "AnredeKurzbezeichnung"
                .HeaderText = "Anrde KBZ"
                .Name = "AnredeKurzbezeichnung"
                .Visible = True

            End With

            Dim dgcAnrede As New DataGridViewTextBoxColumn
            With dgcAnrede
                .DataPropertyName = "Anrede"
                .HeaderText = "Anrede"
                .Name = "Anrede"
                .Visible = True
                .MinimumWidth = 100
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With

            ' Combo wird aus anderer tabelle bedient tblAnreden <- tblBriefanrede
            Dim dgcStdBriefanrede As New DataGridViewComboBoxColumn
            ' The combo column gets its own DataView over the shared lookup table Briefanreden,
            ' while the detail combo binds the table itself.
            Dim dvStdBrfanrde As New System.Data.DataView(modDB.dsCrossRefAdressen.Tables("Briefanreden"))
            Dim dcsStdBrfanrde As New DataGridViewCellStyle
            dcsStdBrfanrde.Alignment = DataGridViewContentAlignment.MiddleLeft
            With dgcStdBriefanrede
                .DefaultCellStyle = dcsStdBrfanrde
                .HeaderText = "Briefanrede"
                .DataSource = dvStdBrfanrde
                ' The cell stores BriefanredeIdent and shows the matching Briefanrede text; a
                ' stored ident that is missing from the lookup table raises the grid's DataError
                ' event.
                .ValueMember = "BriefanredeIdent"
                .DisplayMember = "Briefanrede"
                .Name = "StdBriefanredeIdent"
                .DataPropertyName = "StdBriefanredeIdent"
                ' The drop-down button is drawn only in the current cell; the other cells show
                ' plain text.
                .DisplayStyleForCurrentCellOnly = True
                .Visible = True
            End With


            ' Combo wird aus anderer tabelle bedient tblAnreden <- tblBriefgruesse
            Dim dgcStdBriefgruss As New DataGridViewComboBoxColumn
            Dim dvStdBrfgruss As New System.Data.DataView(modDB.dsCrossRefAdressen.Tables("Briefgruesse"))
            Dim dcsStdBrfgruss As New DataGridViewCellStyle
            dcsStdBrfgruss.Alignment = DataGridViewContentAlignment.MiddleLeft
            With dgcStdBriefgruss
                .DefaultCellStyle = dcsStdBrfgruss
                .HeaderText = "Briefgruß"
                .DataSource = dvStdBrfgruss
                .ValueMember = "BriefgrussIdent"
                .DisplayMember = "Briefgruss"
                .Name = "StdBriefgrussIdent"
                .DataPropertyName = "StdBriefgrussIdent"
                .DisplayStyleForCurrentCellOnly = True
                .Visible = True
            End With

            Dim dcsSRF As New DataGridViewCellStyle
            ' A NULL SRF shows as "..." in the grid. Because nudSRF_LostFocus stores 0 as NULL, an
            ' entered 0 also appears as "...".
            dcsSRF.NullValue = "..."
            dcsSRF.Alignment = DataGridViewContentAlignment.MiddleCenter

            Dim dgcSRF As New DataGridViewTextBoxColumn
            With dgcSRF
                .DefaultCellStyle = dcsSRF
                .DataPropertyName = "SRF"
                .HeaderText = "SRF"
                .Name = "SRF"
                .Visible = True
            End With

            Dim dgcSperre As New DataGridViewCheckBoxColumn
            With dgcSperre
                .DataPropertyName = "Sperre"
                .HeaderText = "Sperre"
                .Name = "Sperre"
                .SortMode = DataGridViewColumnSortMode.Automatic
                .Visible = True
            End With

            Dim dgcSperreAPP As New DataGridViewCheckBoxColumn
            With dgcSperreAPP
                .DataPropertyName = "SperreAPP"
                .HeaderText = "Sperre ASP"
                .Name = "SperreAPP"
                .SortMode = DataGridViewColumnSortMode.Automatic
                .Visible = True
            End With

            Dim dgcPrivatanrede As New DataGridViewCheckBoxColumn
            With dgcPrivatanrede
                .DataPropertyName = "Privatanrede"
                .HeaderText = "Anrede Privat"
                .Name = "Privatanrede"
                .SortMode = DataGridViewColumnSortMode.Automatic
                .Visible = False
            End With

            Dim dgcSORT As New DataGridViewTextBoxColumn
            With dgcSORT
                .DataPropertyName = "SORT"
                .HeaderText = "SORT"
                .Name = "SORT"
                .SortMode = DataGridViewColumnSortMode.Automatic
                .Visible = False
            End With

            With dgvDatenAnzeige
                .Columns.Add(dgcIDENT)
                .Columns.Add(dgcDelFlag)
                .Columns.Add(dgcAnredeKurzbezeichnung)
                .Columns.Add(dgcAnrede)
                .Columns.Add(dgcStdBriefanrede)
                .Columns.Add(dgcStdBriefgruss)
                .Columns.Add(dgcSRF)
                .Columns.Add(dgcSperre)
                .Columns.Add(dgcSperreAPP)
                .Columns.Add(dgcPrivatanrede)
                .Columns.Add(dgcSORT)
            End With
            '' Kopfausrichtung zentrieren
            dgvDatenAnzeige.Columns("SRF").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' These header cells are centred, and clicking them does not sort, overriding the
            ' Automatic mode set when the columns were created.
            dgvDatenAnzeige.Columns("SRF").SortMode = DataGridViewColumnSortMode.NotSortable
            dgvDatenAnzeige.Columns("Sperre").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvDatenAnzeige.Columns("Sperre").SortMode = DataGridViewColumnSortMode.NotSortable
            dgvDatenAnzeige.Columns("SperreAPP").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvDatenAnzeige.Columns("SperreAPP").SortMode = DataGridViewColumnSortMode.NotSortable

            dgvDatenAnzeige.Columns("Privatanrede").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvDatenAnzeige.Columns("Privatanrede").SortMode = DataGridViewColumnSortMode.NotSortable

            ' Feldinhalte BS -> DataGridView
            With dgvDatenAnzeige
                ' Binding to the same BindingSource as the details means selecting a grid row
                ' moves every detail control to that row.
                .DataSource = bs
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            End With

            ' Details mittels Text Manipulation darstellen ab jetzt und die zugehörigen Spalten erstellen
            txbAnredeKurzbezeichnung.DataBindings.Add("Text", bs, "AnredeKurzbezeichnung")
            txbAnrede.DataBindings.Add("Text", bs, "Anrede")
            ' Combo wird aus anderer tabelle bedient tblAnrede.StdBriefanredeIdent <-> tblBriefanreden
            With cbStdBriefanrede
                .BeginUpdate()
                .DisplayMember = "Briefanrede"
                .ValueMember = "BriefanredeIdent"
                .DataSource = modDB.dsCrossRefAdressen.Tables("Briefanreden")
                .EndUpdate()

                .DataBindings.Add("SelectedValue", bs, "StdBriefanredeIdent")
            End With
            With cbStdBriefgruss
                .BeginUpdate()
                .DisplayMember = "Briefgruss"
                .ValueMember = "BriefgrussIdent"
                .DataSource = modDB.dsCrossRefAdressen.Tables("Briefgruesse")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bs, "StdBriefgrussIdent")
            End With

            ' formattingEnabled is True so the binding converts between the column value and the
            ' Checked state in both directions.
            chbSperre.DataBindings.Add("Checked", bs, "Sperre", True)
            chbSperreAPP.DataBindings.Add("Checked", bs, "SperreAPP", True)
            chbPrivatanrede.DataBindings.Add("Checked", bs, "Privatanrede", True)
            ' This binds Text rather than Value, so an empty box can stand for NULL.
            ' nudSRF_LostFocus does the conversion.
            nudSRF.DataBindings.Add("Text", bs, "SRF")

        Catch ex As Exception
            ' Shows the full exception text before the standard error dialog.
            MessageBox.Show(ex.ToString)
            modDialoge.fctShowMessageError(
                    New String() {Me.Name,                      '[0] Formular Name
                                  "subDatenBindung",                 '[1] Prozedurname
                                  Err.Number,                   '[2] Fehlernummer
                                  Err.Description,              '[3] Fehlerbeschreibung
                                  "Fehler bei Datenbindung"},         '[4] Anwenderdefinierte Fehlerbeschreibung
                "Datenbindung",
                MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try

    End Sub
#End Region

#Region "Neuanlage eines Datensatzes"
    Public Sub subNewRecord()
        Try

            Dim cmd As SqlClient.SqlCommand

            Try
                con.ConnectionString = modDB.strConnectionString
                cmd = New SqlClient.SqlCommand
                With cmd
                    .Connection = con
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "usp_IdentityNewAnreden"

                    ' prmIdent is reused for each parameter; types and sizes (Bit, Char 3, VarChar
                    ' 40, TinyInt) match those of fctCreateUpdateCommand.
                    Dim prmIdent = .Parameters.Add("@DelFlag", SqlDbType.Bit)
                    prmIdent.Value = bs.Current("DelFlag")

                    prmIdent = .Parameters.Add("@AnredeKurzbezeichnung", SqlDbType.[Char], 3)
                    prmIdent.Value = bs.Current("AnredeKurzbezeichnung")

                    prmIdent = .Parameters.Add("@Anrede", SqlDbType.VarChar, 40)
                    prmIdent.Value = bs.Current("Anrede")

                    prmIdent = .Parameters.Add("@SRF", SqlDbType.TinyInt)
                    ' NULL or 0 is sent as NULL, as nudSRF_LostFocus also stores it: SRF 0 becomes
                    ' DBNull.Value, while SRF 3 is sent as 3.
                    prmIdent.Value = IIf(IsDBNull(bs.Current("SRF")) = True OrElse bs.Current("SRF") = 0, DBNull.Value, bs.Current("SRF"))

                    prmIdent = .Parameters.Add("@Sperre", SqlDbType.Bit)
                    prmIdent.Value = bs.Current("Sperre")
                    prmIdent = .Parameters.Add("@SperreAPP", SqlDbType.Bit)
                    prmIdent.Value = bs.Current("SperreAPP")

                    prmIdent = .Parameters.Add("@Privatanrede", SqlDbType.Bit)
                    prmIdent.Value = bs.Current("Privatanrede")

                    prmIdent = .Parameters.Add("@StdBriefanredeIdent", SqlDbType.TinyInt)
                    prmIdent.Value = bs.Current("StdBriefanredeIdent")
                    prmIdent = .Parameters.Add("@StdBriefgrussIdent", SqlDbType.TinyInt)
                    prmIdent.Value = bs.Current("StdBriefgrussIdent")

                    .Parameters.Add("@identity", SqlDbType.TinyInt).Direction = ParameterDirection.Output

                End With


                ' Opened only when closed; the Finally closes it again, so the adapter finds it
                ' closed, as it was after loading.
                If con.State = ConnectionState.Closed Then

                    con.Open()

                End If

                cmd.ExecuteNonQuery()
                ' The output value replaces the 0 that btnInsert_Click set, so later updates and
                ' duplicate checks find this row by its real key.
                bs.Current("AnredeIdent") = cmd.Parameters("@identity").Value

                ' Mono drops a pending AddNew row on AcceptChanges, so the new row is ended first.
                bs.EndEdit()
                ' AcceptChanges marks the added row Unchanged, so a later fctUpdate does not send
                ' it a second time; it also accepts every other pending change in the DataSet.
                ds.AcceptChanges()
                subSortieren()
            Catch ex As Exception
                modDialoge.fctShowMessageError(
                        New String() {Me.Name,                      '[0] Formular Name
                                  "subNewRecord",                 '[1] Prozedurname
                                  Err.Number,                   '[2] Fehlernummer
                                  Err.Description,              '[3] Fehlerbeschreibung
                                  "Anlegen eines Datensatzes nicht möglich"},         '[4] Anwenderdefinierte Fehlerbeschreibung
                    "Neuer Ort",
                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)

                ' Rethrown after the message; the callers in FormClosing catch it and set
                ' e.Cancel, so the new row stays for correction.
                Throw
            End Try
        Finally
            con.Close()
        End Try

    End Sub
#End Region

#Region "Record Einfügen/Neu"
    ''' <summary>
    ''' Starts entering a new row: adds it to the BindingSource, fills defaults into both the row
    ''' and the detail controls, locks the grid and switches the buttons into save and discard mode.
    ''' </summary>
    Private Sub btnInsert_Click(sender As Object, e As System.EventArgs) Handles btnInsert.Click
        Try
            ' A pending edit of the row being left is saved or discarded first, as on a row change;
            ' the AcceptChanges or RejectChanges that ends the insert would drop it unwritten.
            If fctAktion() Then Exit Sub
            ' The detail groups are enabled here even when ZR(1) is False; subZR restores the
            ' rights once the insert ends.
            gbDaten.Enabled = True
            gbSteuerung.Enabled = True
            ' Keeps RowValidating quiet while AddNew moves the current row.
            bolStart = False

            ' With the grid disabled, the user cannot leave the new row until it is saved or
            ' discarded with the OK or Abbrechen button.
            dgvDatenAnzeige.Enabled = False
            ' Mono leaves the position on the old row after AddNew.
            bs.Position = bs.IndexOf(bs.AddNew())

            Me.Text = arrFormText(1)

            ' AnredeIdent 0 makes fctValidierung's filter "AnredeIdent <> 0" compare the new row
            ' with every loaded row. The empty strings let it report the text fields as empty
            ' instead of reading DBNull.
            bs.Current("AnredeIdent") = 0
            bs.Current("DelFlag") = False
            chbSperre.Checked = False
            bs.Current("Sperre") = 0
            chbSperreAPP.Checked = False
            bs.Current("SperreAPP") = 0
            chbPrivatanrede.Checked = False
            bs.Current("Privatanrede") = 0
            cbStdBriefanrede.SelectedValue = 0
            bs.Current("StdBriefanredeIdent") = 0
            cbStdBriefgruss.SelectedValue = 0
            bs.Current("StdBriefgrussIdent") = 0
            bs.Current("AnredeKurzbezeichnung") = ""
            bs.Current("Anrede") = ""

            btnInsert.Enabled = False
            btnDelete.Enabled = False
            dgvDatenAnzeige.Enabled = False

            ' While strAktion is "NEW", FormClosing turns both buttons into saving or discarding
            ' this row and keeps the form open, hence the new labels.
            btnAbbrechen.Text = "Verwerfen"
            btnOK.Text = "Sichern"

            ' "NEW" makes RowValidating skip fctAktion and sends FormClosing into its insert
            ' branches.
            strAktion = "NEW"

            Me.Text = arrFormText(1)
            bolStart = True
            ' ClosingFehlgeleitet is set here and cleared by FormClosing when it refuses a close.
            ClosingFehlgeleitet = True
        Catch ex As Exception
            modDialoge.fctShowMessageError(
                    New String() {Me.Name,                      '[0] Formular Name
                                  "btnInsert_Click",                 '[1] Prozedurname
                                  Err.Number,                   '[2] Fehlernummer
                                  Err.Description,              '[3] Fehlerbeschreibung
                                  "Probleme beim Anlegen eines neuen Records"},         '[4] Anwenderdefinierte Fehlerbeschreibung
                "Neuer Datensatz",
                MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)

        End Try

    End Sub

#End Region

#Region "Delete/Löschen der Zeile Button Click"
    ''' <summary>
    ''' Soft delete: DelFlag is set on the current row, and the BindingSource filter then hides it.
    ''' In "DEL" mode fctAktion asks the user and either writes the change with fctUpdate or brings
    ''' the row back with RejectChanges. The return value is not needed, because fctValidierung
    ''' checks nothing in "DEL" mode.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As System.EventArgs) Handles btnDelete.Click
        Try

            bs.Current("DelFlag") = True

            strAktion = "DEL"
            Me.Text = arrFormText(2)

            ' Aktions Abstimmung Funktion
            fctAktion()
        Catch ex As Exception
            modDialoge.fctShowMessageError(
                    New String() {Me.Name,                      '[0] Formular Name
                                  "btnDelete_Click",                 '[1] Prozedurname
                                  Err.Number,                   '[2] Fehlernummer
                                  Err.Description,              '[3] Fehlerbeschreibung
                                  "Probleme beim Löschen des Datensatzes"},         '[4] Anwenderdefinierte Fehlerbeschreibung
                "Löschen Datensatz",
                MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)

        End Try
    End Sub

#End Region

#Region "Aktion im nachinein sichern"
    ''' <summary>
    ''' Returns True only when fctValidierung refuses the pending changes; callers then cancel the
    ''' row change or the insert. Every other path returns False: Return Nothing in a Boolean
    ''' function gives False, and so does reaching the end when there are no changes.
    ''' </summary>
    Public Function fctAktion() As Boolean
        Try

            '' End the current edit in the BindingSource and
            '' commit changes by calling EndEdit on each
            '' record's IEditableObject interface,
            '' forcing the underlying DataTable to commit the changes as well
            bs.EndEdit()

            ' Kontrollieren ob die sonst irgend eit geändert wurde und das ohne jegliche 
            '   Anzeichen der Notwendigkeit gespeichert zu werden und wenn dann nachfragen 
            '   besser als nur RejectChanges??
            If ds.HasChanges Then
                ' The changes stay pending and the user stays on the row, with focus already
                ' placed on the offending box.
                If fctValidierung() Then
                    Return True
                End If
                Select Case strAktion
                    Case "EDIT"
                        ' A Yes answer writes all pending changes; any other answer reverts the
                        ' whole DataSet with RejectChanges, not just the current row.
                        If fctCrossChangeMonitoring() = Windows.Forms.DialogResult.Yes Then
                            '' Verarbeiten

                            fctUpdate()

                        Else
                            bs.EndEdit()
                            ds.RejectChanges()

                        End If

                        Return Nothing

                    Case "DEL"
                        If fctCrossDeleteMonitoring() = Windows.Forms.DialogResult.Yes Then
                            fctUpdate()

                            ' Both answers return to "EDIT", so the next row change is handled as
                            ' a normal edit.
                            strAktion = "EDIT"
                        Else
                            ds.RejectChanges()
                            strAktion = "EDIT"

                        End If
                        ' Restores the normal title that btnDelete_Click had changed.
                        Me.Text = arrFormText(0)

                        Return Nothing

                End Select
            End If


        Catch ex As Exception
            modDialoge.fctShowMessageError(
                    New String() {Me.Name,                      '[0] Formular Name
                                  "fctAktion()",                 '[1] Prozedurname
                                  Err.Number,                   '[2] Fehlernummer
                                  Err.Description,              '[3] Fehlerbeschreibung
                                  "Fehler aufgetreten. Bitte verständigen Sie den Systemadministrator!"},         '[4] Anwenderdefinierte Fehlerbeschreibung
                "Speichern",
                MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)

        End Try

    End Function
#End Region

#Region "Update des Datenbestandes da.Update"
    ''' <summary>
    ''' Writes all pending changes of the table with a freshly built UpdateCommand and returns True
    ''' on success. The adapter throws DBConcurrencyException when an update affects no row, for
    ''' example when the original AnredeIdent no longer exists. For "EDIT" and "DEL" the user then
    ''' chooses: Yes reloads from the database and returns False, which keeps FormClosing open; any
    ''' other answer discards the changes and returns True. In "NEW" mode, and after any other
    ''' error, the function runs to its end and returns False.
    ''' </summary>
    Public Function fctUpdate() As Boolean
        Try

            da.UpdateCommand = fctCreateUpdateCommand(con)
            da.Update(ds, strTabelle)

            ' Makes the closing handler report DialogResult Yes to the caller.
            bolChanges = True
            subSortieren()

            Return True

        Catch ex As DBConcurrencyException

            Select Case strAktion
                Case "NEW"

                Case "EDIT", "DEL"
                    If fctCrossUpdateMonitoring() = Windows.Forms.DialogResult.Yes Then
                        subDatasetFill()
                        Return False
                    Else
                        ds.RejectChanges()
                        Return True

                    End If
            End Select

        Catch ex As Exception
            modDialoge.fctShowMessageError(
                   New String() {Me.Name,                      '[0] Formular Name
                                  "subUpdate",                 '[1] Prozedurname
                                  Err.Number,                   '[2] Fehlernummer
                                  Err.Description,              '[3] Fehlerbeschreibung
                                  "Fehler aufgetreten. Bitte verständigen Sie den Systemadministrator!"},         '[4] Anwenderdefinierte Fehlerbeschreibung
               "Parallelitätsverletzung",
               MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try

    End Function
#End Region

#Region "Dataset Refresh/Überlagern (Clear & Fill)"
    ''' <summary>
    ''' Clear removes every row, pending changes included, before reloading. The BindingSource shows
    ''' the refilled table because it is bound to the same DataSet and member.
    ''' </summary>
    Public Sub subDatasetFill()
        Try
            ds.Clear()
            ds.EnforceConstraints = False
            da.Fill(ds, strTabelle)
            ds.EnforceConstraints = True

        Catch ex As Exception
            modDialoge.fctShowMessageError(
                    New String() {Me.Name,                      '[0] Formular Name
                                  "subDatasetFill",           '[1] Prozedurname
                                  Err.Number,                   '[2] Fehlernummer
                                  Err.Description,              '[3] Fehlerbeschreibung
                                  "Probleme beim Laden"},         '[4] Anwenderdefinierte Fehlerbeschreibung
                "Parallelitätsverletzung",
                MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
#End Region

#Region "Update Command"
    ''' <summary>
    ''' Each parameter names its source column, so the adapter fills it from every Modified row. The
    ''' soft delete from btnDelete_Click is such an update, of DelFlag.
    ''' </summary>
    Public Function fctCreateUpdateCommand(ByVal con As SqlClient.SqlConnection) As SqlClient.SqlCommand
        '' create UpdateCommand

        Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand

        cmd.CommandText = "UPDATE tblAnreden SET DelFlag = @DelFlag, AnredeKurzbezeichnung = @AnredeKurzbezeichnung, Anrede = @Anrede, SRF = @SRF, Sperre = @Sperre, SperreAPP = @SperreAPP, StdBriefanredeIdent = @StdBriefanredeIdent, " &
                    "StdBriefgrussIdent = @StdBriefgrussIdent WHERE AnredeIdent = @AnredeIdent"

        cmd.Connection = con

        With cmd.Parameters

            .Add(New SqlClient.SqlParameter("@DelFlag", SqlDbType.Bit, 1, "DelFlag"))
            .Add(New SqlClient.SqlParameter("@AnredeKurzbezeichnung", SqlDbType.[Char], 3, "AnredeKurzbezeichnung"))
            .Add(New SqlClient.SqlParameter("@Anrede", SqlDbType.VarChar, 40, "Anrede"))
            .Add(New SqlClient.SqlParameter("@SRF", SqlDbType.TinyInt, 1, "SRF"))
            .Add(New SqlClient.SqlParameter("@Sperre", SqlDbType.Bit, 1, "Sperre"))
            .Add(New SqlClient.SqlParameter("@SperreAPP", SqlDbType.Bit, 1, "SperreAPP"))
            .Add(New SqlClient.SqlParameter("@StdBriefanredeIdent", SqlDbType.TinyInt, 1, "StdBriefanredeIdent"))
            .Add(New SqlClient.SqlParameter("@StdBriefgrussIdent", SqlDbType.TinyInt, 1, "StdBriefgrussIdent"))
            Dim parameter As SqlClient.SqlParameter = .Add(New SqlClient.SqlParameter("@AnredeIdent", SqlDbType.TinyInt, 1, "AnredeIdent"))
            ' The WHERE key takes the Original row version, so the row is found by the key it was
            ' loaded with even if the current value differs.
            parameter.SourceVersion = DataRowVersion.Original

        End With


        Return cmd


    End Function

#End Region

#Region "Datenbindungsmanager Event für Gruppencheckbox"
    ''' <summary>
    ''' RowValidating reads this flag; gaining focus allows the save step again.
    ''' </summary>
    Private Sub dgvDatenAnzeige_GotFocus(sender As Object, e As System.EventArgs) Handles dgvDatenAnzeige.GotFocus
        bolLostDGV = False
    End Sub
    Private Sub dgvDatenAnzeige_LostFocus(sender As Object, e As System.EventArgs) Handles dgvDatenAnzeige.LostFocus
        bolLostDGV = True
    End Sub

    ''' <summary>
    ''' fctAktion runs on leaving a row only when loading is finished, the grid has focus and no
    ''' insert is pending. If it returns True, the row change is cancelled and the user stays on the
    ''' invalid row.
    ''' </summary>
    Private Sub dgvDatenAnzeige_RowValidating(sender As Object, e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvDatenAnzeige.RowValidating
        If Not ((bolStart = False) Or (bolLostDGV = True) Or (strAktion = "NEW")) Then
            Dim bolAktion As Boolean
            bolAktion = fctAktion()

            If bolAktion = True Then
                e.Cancel = True
                bolAktion = False
            End If
        End If
    End Sub
#End Region

#Region "Validierung vor dem Speichern"
    ''' <summary>
    ''' Returns True when the current row must not be saved, after telling the user why. It returns
    ''' False, the default, when all checks pass or when strAktion is "DEL", where nothing is
    ''' checked. It first checks the detail text boxes for empty text, then compares the current row
    ''' with every other row of the table.
    ''' </summary>
    Public Function fctValidierung() As Boolean
        If strAktion <> "DEL" Then
            If txbAnredeKurzbezeichnung.Text.Trim.Length = 0 Then
                MessageBox.Show("Das Feld Anrede Kurzbezeichnung ist leer" & vbNewLine & vbNewLine & _
                                " Bitte die Daten anpassen", "Validierung")
                txbAnredeKurzbezeichnung.Focus()
                Return True
            ElseIf txbAnrede.Text.Trim.Length = 0 Then
                MessageBox.Show("Das Feld Anrede ist leer" & vbNewLine & vbNewLine & _
                                "Bitte die Daten anpassen", "Validierung")
                txbAnrede.Focus()
                Return True
            End If
            Dim AnredeIdent As Integer = 0
            Dim strAnrede As String = Nothing
            Dim strAnredeKBZ As String
            Dim bolDelFlag As Boolean = False
            Dim bolAnredeDup As Boolean
            Dim bolDupOK As Boolean
            Dim bolDupSperre As Boolean = False
            Dim bolAnredeVorhanden As Boolean = False
            Dim bolBrfanredeVorhanden As Boolean = False
            Dim bolAnredeKBZVorhanden As Boolean = False

            '' Prüfung auf Eindeutigkeit des Datensatzes
            ''
            ' aktuelle Zeile mit der ganzen Liste vergleichen
            Dim position As Integer = bs.Current("AnredeIdent")
            Dim strAnredeAkt As String = bs.Current("AnredeKurzbezeichnung")
            Dim strAnredeVal As String = bs.Current("Anrede")
            ''
            ' Anreden Duplikate
            ''
            bolAnredeDup = False
            bolDupOK = False
            bolDupSperre = False
            strAnrede = Nothing
            strAnredeKBZ = Nothing
            bolDelFlag = False

            bolAnredeVorhanden = False
            bolAnredeKBZVorhanden = False
            bolBrfanredeVorhanden = False

            Dim dt As DataTable = ds.Tables.Item(strTabelle)

            Dim dv As New DataView(dt)
            ' The filter drops only the current row by its key. The DataView has no DelFlag
            ' filter, so soft-deleted rows also count as duplicates; for a new row with key 0 it
            ' reads "AnredeIdent <> 0" and compares against all loaded rows.
            dv.RowFilter = "AnredeIdent <> " & bs.Current("AnredeIdent")

            For Each rv As DataRowView In dv
                AnredeIdent = CInt(rv("AnredeIdent"))
                strAnrede = rv("Anrede")
                strAnredeKBZ = rv("AnredeKurzbezeichnung")
                bolDelFlag = CBool(rv("DelFlag"))

                '' Prüfung ob Anrede gefunden wurde 
                ''
                If strAnredeVal.Trim = strAnrede.Trim Or strAnredeAkt.Trim = strAnredeKBZ.Trim Then
                    bolAnredeVorhanden = True

                    If bolAnredeDup = True Then
                        bolDupSperre = True

                        Exit For
                    End If
                    Exit For
                End If
            Next

            If bolAnredeVorhanden = True Then
                If bolDupSperre = True Then
                    MessageBox.Show("Die Anrede ist schon vorhanden!" & vbNewLine & "Duplikat ist gesperrt!" & vbNewLine & vbNewLine & _
                                    "Bitte die Daten anpassen", "Validierung")

                    Return True


                Else
                    MessageBox.Show("Die Anrede ist schon vorhanden!" & vbNewLine & vbNewLine & _
                                    "Bitte die Daten anpassen", "Validierung")

                    Return True
                End If

            ElseIf bolBrfanredeVorhanden = True Then
                MessageBox.Show("Die Briefanrede kommt mehrfach vor!" & vbNewLine & _
                                "Duplikat ist gesperrt!" & vbNewLine & vbNewLine & _
                                "Bitte die Daten anpassen", "Validierung")
                Return True

            ElseIf bolAnredeKBZVorhanden = True Then
                MessageBox.Show("Die Kurzbezeichnung für die Anrede kommt mehrfach vor!" & vbNewLine & _
                                "Duplikat ist gesperrt!" & vbNewLine & vbNewLine & _
                                "Bitte die Daten anpassen", "Validierung")
                Return True

            End If

        End If

    End Function
#End Region

#Region "Form Abbrechen & OK"
    ''' <summary>
    ''' Before Close, the flag tells FormClosing that the close came from this button. Close returns
    ''' whether or not the form really closed, for example after a refused close in insert mode, and
    ''' the flag then goes back to "KREUZ" for a later click on the window's close box.
    ''' </summary>
    Private Sub btnAbbrechen_Click(sender As Object, e As System.EventArgs) Handles btnAbbrechen.Click
        Try
            strCloseWoher = "ABBRECHEN"
            Me.Close()
            strCloseWoher = "KREUZ"
        Catch ex As Exception
            modDialoge.fctShowMessageError(
                  New String() {Me.Name,                      '[0] Formular Name
                                  "btnAbbrechen_Click",                 '[1] Prozedurname
                                  Err.Number,                   '[2] Fehlernummer
                                  Err.Description,              '[3] Fehlerbeschreibung
                                  "Probleme beim Abbrechen (Änderungsrücksetzung oder Verlassen der Form)"},         '[4] Anwenderdefinierte Fehlerbeschreibung
                "Abbrechen",
                MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' FormClosing treats "OK" like the window's close box: in edit mode pending changes are
    ''' offered for saving, in insert mode the new row is offered for saving.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As System.EventArgs) Handles btnOK.Click
        Try
            strCloseWoher = "OK"
            Me.Close()
        Catch ex As Exception
            modDialoge.fctShowMessageError(
                  New String() {Me.Name,                      '[0] Formular Name
                                  "btnAbbrechen_Click",                 '[1] Prozedurname
                                  Err.Number,                   '[2] Fehlernummer
                                  Err.Description,              '[3] Fehlerbeschreibung
                                  "Probleme beim Abbrechen (Änderungsrücksetzung oder Verlassen der Form)"},         '[4] Anwenderdefinierte Fehlerbeschreibung
                "Parallelitätsverletzung",
                MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

#End Region

#Region "Settings abfragen"

    ''' <summary>
    ''' Restores size, location, splitter positions and column order and width as written by
    ''' subSchreibenSettings. An empty stored size means no layout was saved, and the designer
    ''' layout is used.
    ''' </summary>
    Public Sub subLesenSettings()
        Dim SpaltenArray() As String

        Try
            ' Mono lays the form out only on Show, where the grid gains the hidden panKopf's height: now, so a saved distance stays
            Me.PerformLayout()
            Dim spalten() As String
            Dim strText As String

            Dim MySize As Size = modSettings.fctReadSize("frmAnreden_Size", "A"c, Nothing)
            If Not MySize.IsEmpty Then
                Me.Size = modSettings.fctReadSize("frmAnreden_Size", "A"c, Nothing)
                Me.Location = modSettings.fctReadPoint("frmAnreden_Location", "A"c, Nothing)
                ' A stored 0 counts as not stored, so the designer value stays.
                Me.scDGV__Daten.SplitterDistance = If(modSettings.fctReadInt32("frmAnreden_scDGV__Daten", "A"c, Nothing) = 0, Me.scDGV__Daten.SplitterDistance, modSettings.fctReadInt32("frmAnreden_scDGV__Daten", "A"c, Nothing))
                Me.scDaten__Steuerung.SplitterDistance = If(modSettings.fctReadInt32("frmAnreden_scDaten__Steuerung", "A"c, Nothing) = 0, Me.scDaten__Steuerung.SplitterDistance, modSettings.fctReadInt32("frmAnreden_scDaten__Steuerung", "A"c, Nothing))
                ' The string written by subSchreibenSettings has entries separated by ";", each
                ' "Name:DisplayIndex:Width". For example "Anrede:3:250" moves the Anrede column to
                ' display position 3, but its width is not applied because that column uses Fill.
                SpaltenArray = modSettings.fctReadString("frmAnreden_dgvDatenAnzeige_SI", "A"c, Nothing).Split(CChar(";"))
                For Each strText In SpaltenArray
                    spalten = strText.Split(CChar(":"))
                    With Me.dgvDatenAnzeige.Columns(spalten(0))
                        .DisplayIndex = CInt(spalten(1))
                        ' Width is applied only to columns that are not auto-sized, because the
                        ' grid sizes the others itself.
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.[None] Then
                            .Width = CInt(spalten(2))
                        End If
                    End With
                Next strText
            Else
                ' Mono's scaling of the form leaves the fixed Panel2 a few pixels high: the designer's distance again
                Me.scDGV__Daten.SplitterDistance = 219
            End If

        Catch ex As Exception
            modDialoge.fctShowMessageError(
                   New String() {Me.Name,                      '[0] Formular Name
                                  "subLesenSettings",                 '[1] Prozedurname
                                  Err.Number,                   '[2] Fehlernummer
                                  Err.Description,              '[3] Fehlerbeschreibung
                                  "Fehler beim Lesen der Einstellungen"},         '[4] Anwenderdefinierte Fehlerbeschreibung
               "Lesen Einstellungen",
               MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            ' After any read error the stored size is reset to 0,0, so the next start takes the
            ' default path. bolSizeReset keeps this session from writing the broken values back.
            modSettings.subWriteSize("frmAnreden_Size", New Size(0, 0), "A"c, Nothing)
            bolSizeReset = True

        End Try
    End Sub
#End Region

#Region "Settings schreiben"

    ''' <summary>
    ''' Stores the current layout under the same keys and in the same format that subLesenSettings
    ''' reads. Nothing is written in a session whose settings failed to load.
    ''' </summary>
    Public Sub subSchreibenSettings()
        Try
            If bolSizeReset = True Then
                Exit Sub
            End If

            modSettings.subWriteSize("frmAnreden_Size", Me.Size, "A"c, Nothing)
            modSettings.subWritePoint("frmAnreden_Location", Me.Location, "A"c, Nothing)
            modSettings.subWriteInt32("frmAnreden_scDGV__Daten", Me.scDGV__Daten.SplitterDistance, "A"c, Nothing)
            modSettings.subWriteInt32("frmAnreden_scDaten__Steuerung", Me.scDaten__Steuerung.SplitterDistance, "A"c, Nothing)

            Dim sbSI As StringBuilder = New StringBuilder(2000)
            Dim j As Integer = 0
            '
            ' DataGridView: Spaltenbreite und Reihenfolge speichern
            ''--------------------------
            For Each dc As DataGridViewColumn In Me.dgvDatenAnzeige.Columns
                j += 1
                ' The counter puts ";" only between entries, so three columns give
                ' "a:0:w;b:1:w;c:2:w" with no trailing separator.
                If j <> 1 Then
                    sbSI.Append(";")
                End If
                sbSI.Append(([String].Concat(New String() {dc.Name.ToString, ":", dc.DisplayIndex.ToString, ":", dc.Width.ToString})))
            Next dc

            modSettings.subWriteString("frmAnreden_dgvDatenAnzeige_SI", sbSI.ToString, "A"c, Nothing)
        Catch ex As Exception
            modDialoge.fctShowMessageError(
                   New String() {Me.Name,                      '[0] Formular Name
                                  "subSchreibenSettings",                 '[1] Prozedurname
                                  Err.Number,                   '[2] Fehlernummer
                                  Err.Description,              '[3] Fehlerbeschreibung
                                  "Fehler beim Schreiben der Einstellungen"},         '[4] Anwenderdefinierte Fehlerbeschreibung
               "Schreiben Einstellungen",
               MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
#End Region

#Region "Form Closing"
    ' Mono validates every child when the form closes (.NET the active control only), which refuses
    ' the close for an empty number box and writes 0 for it into the row; the forms check their data.
    Public Overrides Function ValidateChildren() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Decides, by close source and mode, whether to save, discard or stay open. In "NEW" mode the
    ''' form never closes: the row is saved through subNewRecord or discarded, the mode returns to
    ''' "EDIT" and the close is cancelled. In edit mode pending changes are saved or discarded after
    ''' a question, and a failed check or a False result from fctUpdate cancels the close. Only a
    ''' close that gets through writes the settings and sets DialogResult from bolChanges.
    ''' </summary>
    Private Sub frmAnreden_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' A close with CloseReason.None is always refused; btnInsert carries DialogResult Cancel
            ' in the designer, so clicking it can raise this close request (Mono: before the Click,
            ' as UserClosing with the DialogResult set).
            If e.CloseReason = CloseReason.None Or DialogResult <> DialogResult.None Then
                e.Cancel = True
                ClosingFehlgeleitet = False
                Exit Sub

            Else
                Select Case strCloseWoher
                    Case "KREUZ", "OK"
                        If strAktion = "NEW" Then
                            ' Yes continues the insert: check, insert, accept and stay open in
                            ' edit mode. Any other answer discards the new row.
                            Select Case fctCrossIncludeMonitoring("Einfügen fortsetzen?")
                                Case Windows.Forms.DialogResult.Yes
                                    If fctValidierung() = True Then
                                        e.Cancel = True
                                        Exit Sub
                                    Else
                                        Try
                                            subNewRecord()
                                        Catch
                                            ' subNewRecord has already shown the error; the close
                                            ' is refused and the new row stays for correction.
                                            e.Cancel = True : Exit Sub
                                        End Try
                                        bs.EndEdit()
                                        ds.AcceptChanges()
                                        bolChanges = True

                                        dgvDatenAnzeige.Enabled = True

                                        btnAbbrechen.Text = "Abbrechen"
                                        btnOK.Text = "OK"

                                        strAktion = "EDIT"
                                        Me.Text = arrFormText(0)

                                        ' The close is cancelled on purpose: after a saved insert
                                        ' the form stays open for further work.
                                        e.Cancel = True

                                        'Settings anpassen
                                        subZR()

                                        Exit Sub
                                    End If
                                Case Else

                                    bs.EndEdit()
                                    ' RejectChanges removes the added row entirely, because its
                                    ' state is Added.
                                    ds.RejectChanges()

                                    dgvDatenAnzeige.Enabled = True

                                    btnAbbrechen.Text = "Abbrechen"
                                    btnOK.Text = "OK"

                                    strAktion = "EDIT"
                                    Me.Text = arrFormText(0)

                                    e.Cancel = True

                                    ' Re-selects the current grid row, because discarding the new
                                    ' row changes the row the grid shows.
                                    If dgvDatenAnzeige.CurrentRow IsNot Nothing Then dgvDatenAnzeige.CurrentRow.Selected = True

                                    'Settings anpassen
                                    subZR()

                                    Exit Sub

                            End Select
                        Else
                            bs.EndEdit()
                            If ds.HasChanges Then
                                ' Yes saves the changes; any other answer reverts them.
                                If fctCrossCloseMonitoring() = Windows.Forms.DialogResult.Yes Then
                                    If fctValidierung() = True Then
                                        e.Cancel = True
                                        Exit Sub
                                    End If
                                    bs.EndEdit()

                                    ' False means a reload after a concurrency conflict, or an
                                    ' error; the form stays open in both cases.
                                    Select Case fctUpdate()
                                        Case False
                                            e.Cancel = True
                                            Exit Sub
                                    End Select

                                Else
                                    ds.RejectChanges()
                                End If
                            End If

                            subZR()

                        End If

                    Case "ABBRECHEN"
                        If strAktion = "NEW" Then

                            ' Here the question is about cancelling: Yes discards the new row, and
                            ' any other answer saves it as the "OK" path does.
                            Select Case fctCrossIncludeMonitoring("Abbrechen fortsetzen?")
                                Case Windows.Forms.DialogResult.Yes
                                    ' CancelEdit drops the pending AddNew row before RejectChanges
                                    ' reverts any remaining changes.
                                    bs.CancelEdit()
                                    ds.RejectChanges()

                                    dgvDatenAnzeige.Enabled = True

                                    btnAbbrechen.Text = "Abbrechen"
                                    btnOK.Text = "OK"

                                    strAktion = "EDIT"
                                    Me.Text = arrFormText(0)

                                    e.Cancel = True

                                    If dgvDatenAnzeige.CurrentRow IsNot Nothing Then dgvDatenAnzeige.CurrentRow.Selected = True

                                    'Settings anpassen
                                    subZR()

                                    Exit Sub
                                Case Else

                                    If fctValidierung() = True Then
                                        e.Cancel = True
                                        Exit Sub
                                    Else
                                        Try
                                            subNewRecord()
                                        Catch
                                            e.Cancel = True : Exit Sub
                                        End Try
                                        bs.EndEdit()
                                        ds.AcceptChanges()

                                        bolChanges = True

                                        dgvDatenAnzeige.Enabled = True

                                        btnAbbrechen.Text = "Abbrechen"
                                        btnOK.Text = "OK"

                                        strAktion = "EDIT"
                                        Me.Text = arrFormText(0)

                                        e.Cancel = True

                                        'Settings anpassen
                                        subZR()

                                        Exit Sub
                                    End If
                            End Select

                        Else
                            bs.EndEdit()

                            If ds.HasChanges Then
                                ' For Abbrechen, a Yes means discard; any other answer checks the
                                ' changes and saves them.
                                If fctCrossCancelMonitoring() = Windows.Forms.DialogResult.Yes Then
                                    ds.RejectChanges()
                                Else
                                    If fctValidierung() = True Then
                                        e.Cancel = True
                                        Exit Sub
                                    Else
                                        bs.EndEdit()

                                        Select Case fctUpdate()

                                            Case False
                                                e.Cancel = True
                                                Exit Sub
                                        End Select
                                    End If
                                End If
                            End If
                            subZR()

                        End If

                End Select

                'Settings anpassen
                subSchreibenSettings()

                ' Tells the caller whether the database was changed during this session, whatever
                ' button closed the form.
                If bolChanges = True Then
                    Me.DialogResult = Windows.Forms.DialogResult.Yes
                Else
                    Me.DialogResult = Windows.Forms.DialogResult.No

                End If
            End If

        Catch ex As Exception
            modDialoge.fctShowMessageError(
                        New String() {Me.Name,                      '[0] Formular Name
                                          "Form_Closing",                 '[1] Prozedurname
                                          Err.Number,                   '[2] Fehlernummer
                                          Err.Description,              '[3] Fehlerbeschreibung
                                          "Probleme beim Schließen der Form"},         '[4] Anwenderdefinierte Fehlerbeschreibung
                        "Form Schließen",
                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)

        End Try

    End Sub
#End Region

#Region "txbAnrede.lostfocus"
    ''' <summary>
    ''' Writes the trimmed text into both the row and the box, so the stored value and the duplicate
    ''' check use the trimmed form: "  Herr " becomes "Herr". Any error only shows a general
    ''' message.
    ''' </summary>
    Private Sub txbAnrede_LostFocus(sender As Object, e As System.EventArgs) Handles txbAnrede.LostFocus
        Try
            bs.Current("Anrede") = txbAnrede.Text.Trim
            txbAnrede.Text = txbAnrede.Text.Trim

        Catch ex As Exception
            MessageBox.Show("Es ist ein Fehler aufgetreten!")

        End Try
    End Sub
#End Region

#Region "Datensatz sortieren"
    ''' <summary>
    ''' Sorts by SORT and then Anrede only when bolSort is True, clears the flag so the sort runs
    ''' once, and moves back to the position that RowEnter recorded.
    ''' </summary>
    Public Sub subSortieren()

        Dim strSort As String

        If bolSort = True Then
            strSort = "SORT ASC, Anrede ASC"
            bs.Sort = strSort
            bolSort = False
            bs.Position = intAktuellePosition

        End If


    End Sub
#End Region

#Region "Datensatz Aktuell Position festhalten dgcAnreden_RowEnter"
    ''' <summary>
    ''' Stores one more than the BindingSource position at the time of the event: position 2 is kept
    ''' as 3, which subSortieren later assigns back.
    ''' </summary>
    Private Sub dgvDatenAnzeige_RowEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDatenAnzeige.RowEnter
        intAktuellePosition = bs.Position + 1

    End Sub
#End Region

#Region "nudSRF lostfocus"
    ''' <summary>
    ''' The text is written to the row only when it converts to a number. 0 is stored as DBNull and
    ''' the box is cleared; "4" is stored as "4". An empty box makes CDbl throw, and the empty Catch
    ''' swallows that, so the row keeps its previous value.
    ''' </summary>
    Private Sub nudSRF_LostFocus(sender As Object, e As System.EventArgs) Handles nudSRF.LostFocus
        Try
            bs.Current("SRF") = IIf(CDbl(nudSRF.Text) = 0, DBNull.Value, nudSRF.Text)
            nudSRF.Text = IIf(CDbl(nudSRF.Text) = 0, "", nudSRF.Text)
        Catch ex As Exception

        End Try

    End Sub
#End Region

End Class
