Option Compare Text
Imports System.Data.SqlClient
Imports System.ComponentModel
#Region "Klasse frmWarenGruppen"
Public Class frmWarenGruppen

#Region "Define"
    ''' <summary>
    ''' Adapter whose SelectCommand is cmd; Fill loads strTabelle and Update writes it back, and
    ''' fctUpdate replaces its UpdateCommand before each Update.
    ''' </summary>
    Private da As System.Data.SqlClient.SqlDataAdapter 'SQL Data Adapter
    Private ds As System.Data.DataSet                  'DataSet
    ''' <summary>
    ''' Select command of the adapter; subNewRecord declares its own local command of the same name
    ''' for the insert.
    ''' </summary>
    Private cmd As System.Data.SqlClient.SqlCommand    'SQL Command
    ''' <summary>
    ''' Shared by the adapter, the update command from fctCreateUpdateCommand and the insert in
    ''' subNewRecord, which opens and closes it itself.
    ''' </summary>
    Private con As System.Data.SqlClient.SqlConnection 'SQL Connection
    ''' <summary>
    ''' Its current row is what every handler reads and writes through bs.Current, and its filter
    ''' hides soft-deleted rows from grid and controls.
    ''' </summary>
    Private bs As System.Windows.Forms.BindingSource   'BindingSource (Datenquelle)
    ''' <summary>
    ''' Kept as a field so the builder stays attached to da and can supply the commands the adapter
    ''' has not been given explicitly.
    ''' </summary>
    Private cb As SqlCommandBuilder
#End Region

#Region "Eigenschaftsvariablen"
    Private _Aussensteuerung As Boolean
    Private _ZR() As Boolean
#End Region

#Region "Variablen"
    ''' <summary>
    ''' False while the form loads and while btnInsert sets up a new row, so RowValidating does not
    ''' save during these phases; it is set to True at the end of each.
    ''' </summary>
    Private bolStart As Boolean = False
    ''' <summary>
    ''' Mode that steers fctAktion, fctUpdate, fctValidierung and FormClosing: "EDIT" by default,
    ''' "NEW" while an inserted row is pending, "DEL" while a delete is being confirmed.
    ''' </summary>
    Private strAktion As Object = "EDIT"
    Private bolAktionOK As Boolean = False
    ''' <summary>
    ''' True while the grid lacks focus; RowValidating then skips saving, so row changes caused by
    ''' work in the detail controls do not run fctAktion.
    ''' </summary>
    Private bolLostDGV As Boolean = False
    ''' <summary>
    ''' Set after a successful write; FormClosing turns it into DialogResult Yes, otherwise No, so
    ''' the caller learns whether data changed.
    ''' </summary>
    Private bolChanges As Boolean = False
    ''' <summary>
    ''' One-shot request for subSortieren, cleared as soon as the sort has been applied.
    ''' </summary>
    Private bolSort As Boolean = False
    Private strWertvergleich As String
    ''' <summary>
    ''' Written by RowEnter as the binding position plus one; subSortieren moves back to it after
    ''' sorting.
    ''' </summary>
    Private intAktuellePosition As Integer
    Private intAktion As Integer = 0
    ''' <summary>
    ''' Name of the DataTable inside ds; Fill, Update, the DataMember and the validation view all
    ''' use this same string, so they must agree.
    ''' </summary>
    Private strTabelle As Object = "WarenGruppe"
    ''' <summary>
    ''' Form captions: index 0 for the list, 1 while inserting, 2 while deleting.
    ''' </summary>
    Private arrFormText() As String = New String() {"Waren-Gruppen",
        "Waren-Gruppe einfügen",
        "Waren-Gruppe löschen"}
    ''' <summary>
    ''' Origin of a close: "KREUZ" for the title bar, "OK" and "ABBRECHEN" set by the buttons just
    ''' before Me.Close; FormClosing branches on it.
    ''' </summary>
    Private strCloseWoher As String = "KREUZ"

    ''' <summary>
    ''' Set to True when an insert starts and back to False whenever FormClosing refuses a close
    ''' that came from a DialogResult.
    ''' </summary>
    Private ClosingFehlgeleitet As Boolean = False

    Private strMessageboxText As String
    Private strMessageboxTitel As String
    Private drResult As DialogResult

    ''' <summary>
    ''' Set when reading the layout failed; it stops subSchreibenSettings from overwriting the
    ''' stored size of 0 by 0 when the form closes.
    ''' </summary>
    Private bolSizeReset As Boolean = False
#End Region

#Region "Eigenschaften"
    Property Aussensteuerung() As Boolean
        Get
            Return _Aussensteuerung
        End Get
        Set(ByVal value As Boolean)
            _Aussensteuerung = value
        End Set
    End Property

    ''' <summary>
    ''' Access rights read by subZR at index 1 (data and control areas), 2 (insert button) and 3
    ''' (delete button); the array must be assigned before the form is shown, because the Shown
    ''' handler indexes it.
    ''' </summary>
    Property ZR() As Boolean()
        Get
            Return _ZR
        End Get
        Set(ByVal value As Boolean())
            _ZR = value
        End Set
    End Property
#End Region

#Region "Form_Shown"
    ''' <summary>
    ''' Rights are applied on Shown, after Load has built the controls and bound the data.
    ''' </summary>
    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        subZR()
    End Sub
#End Region

#Region "Zugriffsrechtssetzung"
    ''' <summary>
    ''' Starts with all four controls disabled and enables each one only when its right is True, so
    ''' a missing right means no access. If ZR is Nothing or too short, the indexing throws; the
    ''' catch reports it and the controls stay disabled. The insert and close paths call it again,
    ''' because btnInsert switches both buttons off.
    ''' </summary>
    Sub subZR()
        Try
            btnInsert.Enabled = False
            btnDelete.Enabled = False
            gbDaten.Enabled = False
            gbSteuerung.Enabled = False

            If ZR(1) = True Then    'Edit Recht wird als erstes behandelt, da dies die allgemeine Freigabe der Bereiche erledigt
                gbDaten.Enabled = True
                gbSteuerung.Enabled = True
            End If

            If ZR(2) = True Then
                btnInsert.Enabled = True
            End If

            If ZR(3) = True Then
                btnDelete.Enabled = True
            End If

        Catch ex As Exception
            Dim strErrormsg() = New String() {Me.Name, "subZR", CStr(Err.Number), Err.Description, "Fehler beim Setzen der Zugriffsrechte"}
            Dim strErrTitel = "Zugriffs-Rechte"
            fctShowMessageError(strErrormsg, strErrTitel, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
#End Region

#Region "Form_Load"
    ''' <summary>
    ''' Order matters: the BindingSource must exist before the columns and bindings are added, and
    ''' the grid columns must exist before subLesenSettings restores their order and width. bolStart
    ''' is set last so that row validation stays inactive during setup.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        MakeDatenPool(False)
        subDBZugriff()
        subDatenBindung()
        subLesenSettings()
        Me.Text = arrFormText(0)
        subControlStyle(Me, False, False)
        ' Tooltips follow the stored SysQuickInfo setting.
        ttGruppe.Active = subReadBoolean("SysQuickInfo", "A"c, Nothing)

        '--Focus setzen
        dgvDatenAnzeige.Focus()
        ' An empty table has no first row to select.
        If dgvDatenAnzeige.Rows.Count > 0 Then
            dgvDatenAnzeige.Rows(0).Selected = True
        End If

        ' The validity dates, discount base, type, method and discount checkbox are hidden here;
        ' their grid columns are hidden in subDatenBindung as well, while their bindings stay
        ' active.
        scGueltigVon__GueltigBis.Visible = False
        scRabattBasis__RabattArt.Visible = False
        lblRabattVerfahren.Visible = False
        cbRabattVerfahren.Visible = False
        chbWarengrpRabatt.Visible = False

        bolStart = True
    End Sub
#End Region

#Region "Form Shown"
    Private Sub frmWarenGruppen_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

    End Sub
#End Region

#Region "Datenzugriff"
    'Datenzugriff
    Sub subDBZugriff()
        Dim intRows As Integer

        subAktuelleDatenbank()
        Dim strConnectionString As String = modDB.strConnectionString
        intRows = Nothing
        Try
            'SQL Connection
            '--------------
            con = New System.Data.SqlClient.SqlConnection()
            con.ConnectionString = strConnectionString

            'ds anlegen
            '----------
            ds = New DataSet

            'SQL Command anlegen
            '-------------------
            cmd = New SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            ' The columns returned by this stored procedure define the schema of strTabelle, and
            ' the command builder derives its commands from that schema.
            cmd.CommandText = "usp_SelectWarenGruppenKomplex"

            'SQL DataAdapter
            '---------------
            da = New System.Data.SqlClient.SqlDataAdapter(cmd)

            'DataAdapter füllt DataSet
            '-------------------------
            da.MissingSchemaAction = MissingSchemaAction.AddWithKey
            ' Constraint checks are off during Fill, so the key added by AddWithKey is checked
            ' once after all rows are loaded; turning them back on raises an error if the loaded
            ' data breaks the key.
            ds.EnforceConstraints = False
            intRows = da.Fill(ds, strTabelle)
            ds.EnforceConstraints = True

            'DataAdapter als Builder
            '-----------------------
            cb = New SqlCommandBuilder(da)

            'BindungsSource (Datenquelle) und Filter setzen
            '----------------------------------------------
            bs = New System.Windows.Forms.BindingSource
            ' The BindingSource is placed on the DataSet with strTabelle as DataMember, not on the
            ' table itself.
            bs.DataSource = ds
            bs.DataMember = strTabelle
            ' Rows with DelFlag set are hidden, so a delete only sets the flag, and the row leaves
            ' the view once the flag is committed.
            bs.Filter = "DelFlag = 0"

            'Spalte WarenGruppeIdent schreibbar machen
            '-----------------------------------------
            For Each column As DataColumn In ds.Tables(strTabelle).Columns
                ' The schema loaded with key information can mark these columns read-only; the
                ' insert code writes WarenGruppenIdent itself, so it is made writable, and SORT
                ' with it.
                If column.ColumnName = "WarenGruppenIdent" Or column.ColumnName = "SORT" Then
                    column.ReadOnly = False
                End If
            Next

        Catch ex As Exception
            Dim strErrormsg() = New String() {Me.Name, "subDBZugriff", CStr(Err.Number), Err.Description, "Fehler bei Datenbankzugriff"}
            Dim strErrTitel = "Datenbankzugriff"
            fctShowMessageError(strErrormsg, strErrTitel, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
#End Region

#Region "Datenbindung"
    ''' <summary>
    ''' Builds twelve grid columns by hand, each bound through DataPropertyName to a field of
    ''' strTabelle, then binds the grid and the detail controls to the same BindingSource so they
    ''' always show and edit the same current row. The column Name values matter, because
    ''' subLesenSettings looks the columns up by name.
    ''' </summary>
    Sub subDatenBindung()
        Try
            'Spaltendefinitionen des DataGridViews erstellen 
            '-----------------------------------------------
            Dim WarenGruppenIdent As New DataGridViewTextBoxColumn()
            WarenGruppenIdent.DataPropertyName = "WarenGruppenIdent"
            WarenGruppenIdent.HeaderText = "WarenGruppenIdent"
            WarenGruppenIdent.Name = "WarenGruppenIdent"
            WarenGruppenIdent.Visible = False

            Dim DelFlag As New DataGridViewCheckBoxColumn()
            DelFlag.DataPropertyName = "DelFlag"
            DelFlag.HeaderText = "DelFlag"
            DelFlag.Name = "DelFlag"
            DelFlag.Visible = False

            Dim Warengruppe As New DataGridViewTextBoxColumn()
            Warengruppe.DataPropertyName = "WarenGruppe"
            Warengruppe.HeaderText = "Waren-Gruppe"
            Warengruppe.Name = "WarenGruppe"
            Warengruppe.Visible = True
            ' Fill makes this column absorb the spare width, which is why subLesenSettings does
            ' not restore its saved width.
            Warengruppe.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            Dim WarengrpRabatt As New DataGridViewCheckBoxColumn()
            WarengrpRabatt.DataPropertyName = "WarengrpRabatt"
            WarengrpRabatt.HeaderText = "Rabatt aktiv"
            WarengrpRabatt.Name = "WarengrpRabatt"
            WarengrpRabatt.Visible = False

            Dim WarengrpRabattVon As New DataGridViewTextBoxColumn()
            WarengrpRabattVon.DataPropertyName = "WarengrpRabattVon"
            WarengrpRabattVon.HeaderText = "WarengrpRabattVon"
            WarengrpRabattVon.Name = "WarengrpRabattVon"
            WarengrpRabattVon.Visible = False

            Dim WarengrpRabattBis As New DataGridViewTextBoxColumn()
            WarengrpRabattBis.DataPropertyName = "WarengrpRabattBis"
            WarengrpRabattBis.HeaderText = "WarengrpRabattBis"
            WarengrpRabattBis.Name = "WarengrpRabattBis"
            WarengrpRabattBis.Visible = False

            ' Combo column that stores RabattBasisIdent in the row and shows the matching
            ' RabattBasis text from the lookup table in dsCrossRefZusatz.
            Dim WarengrpRabattBasis As New DataGridViewComboBoxColumn()
            Dim viewRabattBasen As DataView = New DataView(dsCrossRefZusatz.Tables("RabattBasen"))
            Dim dataGridViewCBCell0 As New DataGridViewCellStyle()
            dataGridViewCBCell0.Alignment = DataGridViewContentAlignment.MiddleCenter
            With WarengrpRabattBasis
                .DefaultCellStyle = dataGridViewCBCell0
                .HeaderText = "Basis"
                .ValueMember = "RabattBasisIdent"
                .DisplayMember = "RabattBasis"
                .Name = "WarengrpRabattBasis"
                .DataSource = viewRabattBasen
                .DataPropertyName = "WarengrprabattBasis"
                ' The drop-down button appears only in the current cell; the other cells show
                ' plain text.
                .DisplayStyleForCurrentCellOnly = True
                .Visible = False
            End With


            Dim WarengrpRabattArt As New DataGridViewComboBoxColumn()
            Dim viewRabattArten As DataView = New DataView(dsCrossRefZusatz.Tables("RabattArten"))
            Dim dataGridViewCBCell1 As New DataGridViewCellStyle()
            dataGridViewCBCell1.Alignment = DataGridViewContentAlignment.MiddleCenter
            With WarengrpRabattArt
                .DefaultCellStyle = dataGridViewCBCell1
                .HeaderText = "Art"
                .ValueMember = "RabattArtIdent"
                .DisplayMember = "RabattArt"
                .DataSource = viewRabattArten
                .Name = "WarengrpRabattArt"
                .DataPropertyName = "WarengrpRabattArt"
                .DisplayStyleForCurrentCellOnly = True
                .Visible = False
            End With


            Dim WarengrpRabattVerfahren As New DataGridViewComboBoxColumn()
            Dim viewRabattVerfahren As DataView = New DataView(dsCrossRefZusatz.Tables("RabattVerfahren"))
            Dim dataGridViewCBCell2 As New DataGridViewCellStyle()
            dataGridViewCBCell2.Alignment = DataGridViewContentAlignment.MiddleCenter
            With WarengrpRabattVerfahren
                .DefaultCellStyle = dataGridViewCBCell2
                .HeaderText = "Verfahren"
                .ValueMember = "RabattVerfahrenIdent"
                ' The grid shows RabattVerfahrenKK, while cbRabattVerfahren below shows
                ' RabattVerfahren for the same ident.
                .DisplayMember = "RabattVerfahrenKK"
                .DataSource = viewRabattVerfahren
                .Name = "WarengrpRabattVerfahren"
                .DataPropertyName = "WarengrpRabattVerfahren"
                .DisplayStyleForCurrentCellOnly = True
                .Visible = False
            End With


            Dim SRF As New DataGridViewTextBoxColumn
            Dim stySRF As New DataGridViewCellStyle
            ' A DBNull SRF shows as "..."; nudSRF_LostFocus and subNewRecord turn 0 into DBNull,
            ' so an SRF of 0 appears as "..." too.
            stySRF.NullValue = "..."
            stySRF.Alignment = DataGridViewContentAlignment.MiddleCenter
            SRF.DefaultCellStyle = stySRF
            SRF.DataPropertyName = "SRF"
            SRF.HeaderText = "SRF"
            SRF.Name = "SRF"
            SRF.Visible = True

            Dim Sperre As New DataGridViewCheckBoxColumn
            Sperre.DataPropertyName = "Sperre"
            Sperre.HeaderText = "Sperre"
            Sperre.Name = "Sperre"
            Sperre.SortMode = DataGridViewColumnSortMode.Automatic
            Sperre.Visible = True

            ' SORT is loaded but hidden; subSortieren orders by it before WarenGruppe.
            Dim Sort As New DataGridViewTextBoxColumn
            Sort.DataPropertyName = "SORT"
            Sort.Visible = False

            'DGV aufbauen und mit DataSource verbinden
            '-----------------------------------------
            With dgvDatenAnzeige
                .Columns.Add(WarenGruppenIdent)
                .Columns.Add(DelFlag)
                .Columns.Add(Warengruppe)
                .Columns.Add(WarengrpRabatt)
                .Columns.Add(WarengrpRabattVon)
                .Columns.Add(WarengrpRabattBis)
                .Columns.Add(WarengrpRabattBasis)
                .Columns.Add(WarengrpRabattArt)
                .Columns.Add(WarengrpRabattVerfahren)
                .Columns.Add(SRF)
                .Columns.Add(Sperre)
                .Columns.Add(Sort)
            End With

            'Ausreichend große Header für diese Spalten erzeugen
            '----------------------------------------------------
            dgvDatenAnzeige.Columns("SRF").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' These columns cannot be sorted by a header click; for Sperre, NotSortable here
            ' overrides the Automatic mode set when the column was created.
            dgvDatenAnzeige.Columns("SRF").SortMode = DataGridViewColumnSortMode.NotSortable
            dgvDatenAnzeige.Columns("Sperre").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvDatenAnzeige.Columns("Sperre").SortMode = DataGridViewColumnSortMode.NotSortable
            dgvDatenAnzeige.Columns("WarengrpRabattVerfahren").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvDatenAnzeige.Columns("WarengrpRabattVerfahren").SortMode = DataGridViewColumnSortMode.NotSortable
            dgvDatenAnzeige.Columns("WarengrpRabattBasis").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvDatenAnzeige.Columns("WarengrpRabattBasis").SortMode = DataGridViewColumnSortMode.NotSortable
            dgvDatenAnzeige.Columns("WarengrpRabattArt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvDatenAnzeige.Columns("WarengrpRabattArt").SortMode = DataGridViewColumnSortMode.NotSortable
            dgvDatenAnzeige.Columns("WarengrpRabatt").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvDatenAnzeige.Columns("WarengrpRabatt").SortMode = DataGridViewColumnSortMode.NotSortable

            'DataGridView mit Datenquelle verbinden
            '--------------------------------------
            With dgvDatenAnzeige
                .DataSource = bs
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            End With

            ' Text box, combos, checkboxes and nudSRF bind to the same bs, so they follow the
            ' grid's current row and write into it.
            txbWarenGruppe.DataBindings.Add("Text", bs, "WarenGruppe")

            With cbRabattBasis
                ' The lookup source is set between BeginUpdate and EndUpdate, and SelectedValue is
                ' bound only after DisplayMember, ValueMember and DataSource are in place, so the
                ' bound ident can be matched to an item.
                .BeginUpdate()
                .DisplayMember = "RabattBasis"
                .ValueMember = "RabattBasisIdent"
                .DataSource = dsCrossRefZusatz.Tables("RabattBasen")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bs, "WarengrpRabattBasis")
            End With

            With cbRabattArt
                .BeginUpdate()
                .DisplayMember = "RabattArt"
                .ValueMember = "RabattArtIdent"
                .DataSource = dsCrossRefZusatz.Tables("RabattArten")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bs, "WarengrpRabattArt")

            End With

            With cbRabattVerfahren
                .BeginUpdate()
                .DisplayMember = "RabattVerfahren"
                .ValueMember = "RabattVerfahrenIdent"
                .DataSource = dsCrossRefZusatz.Tables("RabattVerfahren")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bs, "WarengrpRabattVerfahren")
            End With

            ' Passing True enables formatting, so the binding converts between the stored column
            ' value and the Boolean Checked property instead of assigning it directly.
            chbWarengrpRabatt.DataBindings.Add("Checked", bs, "WarengrpRabatt", True)
            ' nudSRF is bound through Text rather than Value; nudSRF_LostFocus writes the row
            ' itself to turn 0 into DBNull.
            nudSRF.DataBindings.Add("Text", bs, "SRF")
            chbSperre.DataBindings.Add("Checked", bs, "Sperre", True)

        Catch ex As Exception
            Dim strErrormsg() = New String() {Me.Name, "subDatenBindung", CStr(Err.Number), Err.Description, "Fehler bei Datenbindung"}
            Dim strErrTitel = "Datenbindung"
            fctShowMessageError(strErrormsg, strErrTitel, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
#End Region

#Region "Record anlegen"
    Sub subNewRecord()
        Try
            'Connectionstring setzen
            '-----------------------
            con.ConnectionString = strConnectionString

            'SQL Command festlegen
            '---------------------
            Dim cmd = New SqlCommand() With {
                            .Connection = con,
                            .CommandType = CommandType.StoredProcedure,
                            .CommandText = "usp_IdentityNewWarenGruppen"}

            'Parameter für insert anlegen
            '----------------------------
            With cmd.Parameters
                ' Values come from bs.Current, the row added by btnInsert and filled by the bound
                ' controls; types and sizes match the update command from fctCreateUpdateCommand.
                .Add("@DelFlag", SqlDbType.Bit).Value = bs.Current("DelFlag")
                .Add("@WarenGruppe", SqlDbType.VarChar, 40).Value = bs.Current("WarenGruppe")
                .Add("@WarengrpRabatt", SqlDbType.Bit).Value = bs.Current("WarengrpRabatt")
                .Add("@WarengrpRabattVon", SqlDbType.Date).Value = bs.Current("WarengrpRabattVon")
                .Add("@WarengrpRabattBis", SqlDbType.Date).Value = bs.Current("WarengrpRabattBis")
                .Add("@WarengrpRabattBasis", SqlDbType.TinyInt).Value = bs.Current("WarengrpRabattBasis")
                .Add("@WarengrpRabattVerfahren", SqlDbType.TinyInt).Value = bs.Current("WarengrpRabattVerfahren")
                .Add("@WarengrpRabattArt", SqlDbType.TinyInt).Value = bs.Current("WarengrpRabattArt")
                ' An SRF of DBNull or 0 is sent as NULL: an entry of 0 stores NULL, an entry of 7
                ' stores 7. OrElse stops the comparison with 0 when the value is DBNull.
                .Add("@SRF", SqlDbType.TinyInt).Value = IIf(IsDBNull(bs.Current("SRF")) = True OrElse bs.Current("SRF") = 0, DBNull.Value, bs.Current("SRF"))
                .Add("@Sperre", SqlDbType.Bit).Value = bs.Current("Sperre")

                'Parameter für den OUTPUT
                '-----------------------
                .Add("@identity", SqlDbType.TinyInt).Direction = ParameterDirection.Output

            End With

            'Kann nur angefügt werden wenn die DB geöffnet ist !!!
            '-----------------------------------------------------
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If

            cmd.ExecuteNonQuery()

            'Identity zurückliefern
            '----------------------
            bs.Current("WarenGruppenIdent") = cmd.Parameters.Item("@identity").Value
            ' After this, the inserted row counts as unchanged, so a later da.Update does not send
            ' it again through the builder's insert command.
            ' Mono drops a pending AddNew row on AcceptChanges, so the new row is ended first.
            bs.EndEdit()
            ds.AcceptChanges()

            ' Applies a pending re-sort, which also restores the grid position.
            subSortieren()
        Catch ex As Exception
            Dim strErrormsg() = New String() {Me.Name, "subNewRecord", CStr(Err.Number), Err.Description, "Anlegen eines Datensatzes nicht möglich"}
            fctShowMessageError(strErrormsg, "Neuer Ort", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)

            ' Rethrown after the message so FormClosing can cancel the close and keep the unsaved
            ' row.
            Throw
        Finally
            ' Runs after success and after the rethrow alike.
            con.Close()
        End Try
    End Sub
#End Region

#Region "buttons"
    'Neu button
    Private Sub btnInsert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInsert.Click
        ' Starts an insert: once the row being left has been resolved, it adds a blank row with
        ' default values, locks the grid so the user cannot leave that row, and renames the
        ' buttons to Sichern and Verwerfen. The row is written or dropped only in FormClosing,
        ' reached through OK, Abbrechen or the title-bar cross.
        Try
            ' A pending edit of the row being left is saved or discarded first, as on a row change;
            ' the AcceptChanges or RejectChanges that ends the insert would drop it unwritten.
            If fctAktion() Then Exit Sub
            gbDaten.Enabled = True
            gbSteuerung.Enabled = True
            ' Off while the new row is set up, so any RowValidating raised in the process does not
            ' run fctAktion.
            bolStart = False
            dgvDatenAnzeige.Enabled = False

            ' Mono leaves the position on the old row after AddNew.
            bs.Position = bs.IndexOf(bs.AddNew())
            Me.Text = arrFormText(1)

            ' Ident 0 stays until subNewRecord writes the key from @identity; fctValidierung
            ' excludes the current ident, so this row is left out of its own duplicate search.
            bs.Current("WarengruppenIdent") = 0
            bs.Current("DelFlag") = False
            bs.Current("WarenGruppe") = ""
            chbWarengrpRabatt.Checked = False
            bs.Current("WarengrpRabatt") = 0
            ' Each combo and checkbox gets the same default as the row, so control and row agree:
            ' base, type and method all start at ident 1.
            cbRabattBasis.SelectedValue = 1
            bs.Current("WarengrpRabattBasis") = 1
            cbRabattArt.SelectedValue = 1
            bs.Current("WarengrpRabattArt") = 1
            cbRabattVerfahren.SelectedValue = 1
            bs.Current("WarengrpRabattVerfahren") = 1
            chbSperre.Checked = False
            bs.Current("Sperre") = 0
            btnInsert.Enabled = False
            btnDelete.Enabled = False
            dgvDatenAnzeige.Enabled = False
            btnAbbrechen.Text = "Verwerfen"
            btnOK.Text = "Sichern"
            ' "NEW" makes RowValidating skip saving and routes the next close into the insert
            ' branches of FormClosing.
            strAktion = "NEW"
            Me.Text = arrFormText(1)
            bolStart = True
            ClosingFehlgeleitet = True

        Catch ex As Exception
            Dim strErrormsg() = New String() {Me.Name, "btnInsert_Click", CStr(Err.Number), Err.Description, _
                    "Probleme beim Anlegen eines neuen Records"}
            fctShowMessageError(strErrormsg, "Neuer Datensatz", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    'Delete Button (setzt DelFlag auf True)
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Soft delete: only DelFlag is set, then fctAktion asks for confirmation in its "DEL"
        ' branch and either writes the flag through the update command or rejects it. Validation
        ' cannot block this, because fctValidierung checks nothing for "DEL".
        Try
            bs.Current("DelFlag") = True
            strAktion = "DEL"
            Me.Text = arrFormText(2)
            fctAktion()

        Catch ex As Exception
            Dim strErrormsg() = New String() {Me.Name, "btnDelete_Click", CStr(Err.Number), Err.Description, "Probleme beim Löschen des Datensatzes"}
            fctShowMessageError(strErrormsg, "Löschen Datensatz", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
#End Region

#Region "Aktionsauswahl (NEW, EDIT, DEL)"
    ''' <summary>
    ''' Commits the pending edit and, if the DataSet has changes, validates them and then saves or
    ''' discards them according to strAktion. It returns True only when validation failed, which
    ''' RowValidating and btnInsert use to stay on the row; every other outcome, an exception
    ''' included, returns the default False. For "NEW" the changes are validated but neither saved
    ''' nor discarded.
    ''' </summary>
    Function fctAktion() As Boolean
        Try
            bs.EndEdit()

            ' HasChanges covers the whole DataSet, not only the current row.
            If ds.HasChanges() Then
                If fctValidierung() = True Then
                    Return True
                End If

                Select Case strAktion
                    Case "EDIT"
                        ' Yes saves through fctUpdate; any other answer commits the edit and
                        ' reverts every pending change in the DataSet.
                        If fctCrossChangeMonitoring() = Windows.Forms.DialogResult.Yes Then
                            fctUpdate()
                        Else
                            bs.EndEdit()
                            ds.RejectChanges()
                        End If


                    ' Both answers return the form to "EDIT"; after Yes the written row stays
                    ' hidden by the filter, while the rejection brings it back into view.
                    Case "DEL"
                        If fctCrossDeleteMonitoring() = Windows.Forms.DialogResult.Yes Then
                            fctUpdate()
                            strAktion = "EDIT"
                        Else
                            ds.RejectChanges()
                            strAktion = "EDIT"
                        End If
                        Me.Text = arrFormText(0)
                End Select
            End If

        Catch ex As Exception
            Dim strErrormsg() = New String() {Me.Name, "fctAktion()", CStr(Err.Number), Err.Description, _
                    "Fehler aufgetreten. Bitte verständigen Sie den Systemadministrator!"}
            fctShowMessageError(strErrormsg, "Speichern", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Function
#End Region

#Region "Update (and so fort den DataAdapter updaten)"
    ''' <summary>
    ''' Installs the hand-built update command and lets the adapter write every changed row of
    ''' strTabelle, with the builder supplying the commands for the other row states. It returns
    ''' True when done or when the user chose to drop a conflicting change, and False after a
    ''' reload, an unexpected error or a conflict in "NEW" mode; FormClosing keeps the form open on
    ''' False.
    ''' </summary>
    Function fctUpdate() As Boolean
        Try
            ' Recreated on every call and bound to the form's connection.
            da.UpdateCommand = fctCreateUpdateCommand(con)
            da.Update(ds, strTabelle)
            bolChanges = True
            subSortieren()
            Return True

        Catch ex As DBConcurrencyException
            ' The adapter raises this when a row's command affected no rows, for instance when the
            ' key in the WHERE clause no longer exists in the database.
            Select Case strAktion
                Case "NEW"
                    '0 rows affected 
                Case "EDIT", "DEL"
                    ' Yes reloads the table and returns False so the caller keeps the form open;
                    ' No reverts all pending changes and reports success.
                    If fctCrossUpdateMonitoring() = Windows.Forms.DialogResult.Yes Then
                        subDatasetFill()
                        Return False
                    Else
                        ds.RejectChanges()
                        Return True
                    End If
            End Select

        Catch ex As Exception
            Dim strErrormsg() = New String() {Me.Name, "subUpdate", CStr(Err.Number), Err.Description, "Fehler aufgetreten. Bitte verständigen Sie den Systemadministrator!"}
            fctShowMessageError(strErrormsg, "Parallelitätsverletzung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)

        End Try
    End Function
#End Region

#Region "Aktuelle Daten erneuern ()"
    ''' <summary>
    ''' Replaces the table's content with fresh data from the select command; Clear drops every row,
    ''' pending changes included, before the refill. Constraints are off during Fill for the same
    ''' reason as in subDBZugriff.
    ''' </summary>
    Sub subDatasetFill()
        Try
            ds.Clear()
            ds.EnforceConstraints = False
            da.Fill(ds, strTabelle)
            ds.EnforceConstraints = True
        Catch ex As Exception
            Dim strErrormsg() = New String() {Me.Name, "subDatasetFill", CStr(Err.Number), Err.Description, _
                   "Probleme beim Laden"}
            fctShowMessageError(strErrormsg, "Parallelitätsverletzung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
#End Region

#Region "Create Update Command for DataAdapter"
    ''' <summary>
    ''' Builds the UPDATE for tblWarenGruppen. Each parameter is bound to a source column, so for
    ''' every modified row the adapter fills it from that row's current value. The WHERE clause
    ''' matches on the key alone, so a key missing from the database gives zero affected rows and
    ''' leads to the concurrency handling in fctUpdate.
    ''' </summary>
    Function fctCreateUpdateCommand(ByVal con As SqlConnection) As SqlCommand
        Dim cmd As New SqlCommand

        cmd.CommandText = "UPDATE tblWarenGruppen SET DelFlag = @DelFlag, WarenGruppe = @WarenGruppe, WarengrpRabatt = @WarengrpRabatt, WarengrpRabattVon = @WarengrpRabattVon, WarengrpRabattBis = @WarengrpRabattBis, WarengrpRabattBasis = @WarengrpRabattBasis, WarengrpRabattVerfahren = @WarengrpRabattVerfahren, WarengrpRabattArt = @WarengrpRabattArt, SRF = @SRF, Sperre = @Sperre WHERE WarenGruppenIdent = @WarenGruppenIdent"

        cmd.Connection = con

        'Parameter vom Typ SqlParameter erzeugen
        '---------------------------------------
        With cmd.Parameters
            .Add(New SqlParameter("@DelFlag", SqlDbType.Bit, 1, "DelFlag"))
            .Add(New SqlParameter("@WarenGruppe", SqlDbType.VarChar, 40, "WarenGruppe"))
            .Add(New SqlParameter("@WarengrpRabatt", SqlDbType.Bit, 1, "WarengrpRabatt"))
            .Add(New SqlParameter("@WarengrpRabattVon", SqlDbType.Date, 3, "WarengrpRabattVon"))
            .Add(New SqlParameter("@WarengrpRabattBis", SqlDbType.Date, 3, "WarengrpRabattBis"))
            .Add(New SqlParameter("@WarengrpRabattBasis", SqlDbType.TinyInt, 1, "WarengrpRabattBasis"))
            .Add(New SqlParameter("@WarengrpRabattVerfahren", SqlDbType.TinyInt, 1, "WarengrpRabattVerfahren"))
            .Add(New SqlParameter("@WarengrpRabattArt", SqlDbType.TinyInt, 1, "WarengrpRabattArt"))
            .Add(New SqlParameter("@SRF", SqlDbType.TinyInt, 1, "SRF"))
            .Add(New SqlParameter("@Sperre", SqlDbType.Bit, 1, "Sperre"))

            'Originalwerte nehmen
            '--------------------
            Dim p As SqlParameter = New SqlParameter("@WarenGruppenIdent", SqlDbType.SmallInt, 2, "WarenGruppenIdent")
            .Add(p)
            ' Original version: the key is taken as loaded, not as edited, so the WHERE clause
            ' finds the stored row even if the ident in the DataSet was changed.
            p.SourceVersion = DataRowVersion.Original

        End With

        Return cmd
    End Function
#End Region

#Region "DataGrid Events"
    'Private Click's
    '----------------

    Private Sub dgvDatenAnzeige_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDatenAnzeige.GotFocus
        bolLostDGV = False
    End Sub

    Private Sub dgvDatenAnzeige_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDatenAnzeige.LostFocus
        bolLostDGV = True
    End Sub

    Private Sub dgvDatenAnzeige_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvDatenAnzeige.RowValidating

        ' Reads as: after load, while the grid has focus and no insert is pending. Only then does
        ' leaving a row save or discard its changes through fctAktion.
        If Not (Not bolStart Or bolLostDGV Or strAktion = "NEW") Then
            Dim bolFehler As Boolean = fctAktion()
            If bolFehler Then
                ' Cancelling keeps the grid on the invalid row until the user fixes it.
                e.Cancel = True
                bolFehler = False
                Return
            End If
        End If

    End Sub
#End Region

#Region "Validierung"
    ''' <summary>
    ''' Returns True when the current row must not be saved, after telling the user why: the
    ''' Waren-Gruppe is empty or blank, or another row already uses the name. For "DEL" nothing is
    ''' checked and the function ends without a Return, which yields False.
    ''' </summary>
    Function fctValidierung() As Boolean
        If strAktion <> "DEL" Then
            'Warengruppe auf leeren Inhalt prüfen
            '----------------------------------
            If txbWarenGruppe.Text.Trim.Length = 0 Then
                MessageBox.Show("Das Feld Waren-Gruppe ist leer" & vbCrLf & vbCrLf & " Bitte die Daten anpassen", "Validierung")
                txbWarenGruppe.Focus()
                'Abbruch der Funktion (keine weiteren Felder testen)
                '---------------------------------------------------
                Return True
            End If

            'Warengruppe auf Duplikat prüfen
            '-------------------------------
            Dim Satznummer As Integer = 0
            Dim altesFeld As String
            Dim neuesFeld As String = Nothing
            Dim aktuelleID As Integer
            Dim bolWaGrSperre As Boolean = False
            Dim bolWaGrDel As Boolean = False

            'Position herausfinden, und Wert auslesen
            '----------------------------------------
            aktuelleID = bs.Current("WarenGruppenIdent")
            altesFeld = bs.Current("WarenGruppe")

            Dim bolOrtGesperrt As Boolean = False
            Dim bolOrtDelFlag As Boolean = False
            Dim bolDuplikat As Boolean = False
            Dim bolDuplikatSperre As Boolean = False

            'Durchlaufen der Liste und ergänzen aller identischen Werte
            '-------------------------------------------------------------------
            Dim drv As DataRowView
            ' The view reads the table directly, so soft-deleted rows hidden by bs.Filter are
            ' compared too. The filter is built by concatenation: ident 7 gives "WarenGruppenIdent
            ' <> 7".
            Dim dv As DataView = New DataView(ds.Tables(strTabelle))
            dv.RowFilter = "WarenGruppenIdent <> " & bs.Current("WarenGruppenIdent")
            For Each drv In dv
                Satznummer = drv("WarenGruppenIdent")
                neuesFeld = drv("WarenGruppe")
                bolWaGrSperre = drv("Sperre")
                bolWaGrDel = drv("DelFlag")

                'Überprüfung Schreibweise, Vorhandensein (gesperrt; delflag; loeschFlag)
                '-----------------------------------------------------------------------
                If altesFeld.Trim = neuesFeld.Trim Then
                    bolDuplikat = True
                    If bolWaGrSperre = True Then
                        bolDuplikatSperre = True
                        Exit For
                    Else
                        Exit For
                    End If
                End If
            Next

            'Auswertung, ob Duplikat, oder Duplikat und gleichzeitig gesperrt
            '----------------------------------------------------------------
            If bolDuplikat = True Then
                ' A locked duplicate gets its own message; both cases block the save.
                If bolDuplikatSperre = True Then
                    MessageBox.Show("Die Waren-Gruppe ist schon vorhanden!" & vbCrLf & "Duplikat ist gesperrt!" & _
                                       vbCrLf & vbCrLf & "Bitte die Daten anpassen", "Validierung")
                    Return True
                Else
                    MessageBox.Show("Die Waren-Gruppe ist schon vorhanden!" & vbCrLf & vbCrLf & "Bitte die Daten anpassen", "Validierung")
                    Return True
                End If

            End If

            Return False
        End If
    End Function
#End Region

#Region "Abbrechen (ändert die Rückgabe für bolChanges"
    ''' <summary>
    ''' Marks the close as coming from Abbrechen for FormClosing, then resets the marker, so after a
    ''' close that FormClosing cancelled, the next title-bar close counts as "KREUZ".
    ''' </summary>
    Private Sub btnAbbrechen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        Try
            strCloseWoher = "ABBRECHEN"
            Me.Close()
            strCloseWoher = "KREUZ"

        Catch ex As Exception
            Dim strErrormsg() = New String() {Me.Name, "btnAbbrechen_Click", CStr(Err.Number), Err.Description, _
                    "Probleme beim Abbrechen (Änderungsrücksetzung oder Verlassen der Form)"}
            fctShowMessageError(strErrormsg, "Abbrechen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
#End Region

#Region "btnOK"
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' The marker is not reset here; FormClosing handles "OK" and "KREUZ" in the same
            ' branch, so a later title-bar close behaves the same.
            strCloseWoher = "OK"
            Me.Close()

        Catch ex As Exception
            Dim strErrormsg() = New String() {Me.Name, "btnAbbrechen_Click", CStr(Err.Number), Err.Description, _
                    "Probleme beim Abbrechen (Änderungsrücksetzung oder Verlassen der Form)"}
            fctShowMessageError(strErrormsg, "Parallelitätsverletzung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
#End Region

#Region "Settings einlesen"
    ''' <summary>
    ''' Restores size, position, both splitter distances and the order and width of the grid columns
    ''' from the stored settings. An empty stored size means no layout was saved, and only the
    ''' splitter default is applied. On any error the stored size is set to 0 by 0, so the next load
    ''' uses the defaults, and bolSizeReset keeps the close from writing the current layout over
    ''' that.
    ''' </summary>
    Sub subLesenSettings()
        Try
            ' Mono lays the form out only on Show, where the grid gains the hidden panKopf's height: now, so a saved distance stays
            PerformLayout()
            'Formposition und Größe setzen
            '-----------------------------

            Dim sizSizeFromSettings As Size = fctReadSize("frmWarenGruppen_Size", "A"c, Nothing)

            If Not sizSizeFromSettings.IsEmpty Then
                Me.Size = fctReadSize("frmWarenGruppen_Size", "A"c, Nothing)
                Me.Location = fctReadPoint("frmWarenGruppen_Location", "A"c, Nothing)
                ' A stored distance of 0 keeps the current distance; any other value replaces it.
                scDGV__Daten.SplitterDistance = If(fctReadInt32("frmWarenGruppen_scDGV__Daten", "A"c, Nothing) = 0, scDGV__Daten.SplitterDistance, fctReadInt32("frmWarenGruppen_scDGV__Daten", "A"c, Nothing))
                scDaten__Steuerung.SplitterDistance = If(fctReadInt32("frmWarenGruppen_scDaten__Steuerung", "A"c, Nothing) = 0, scDaten__Steuerung.SplitterDistance, fctReadInt32("frmWarenGruppen_scDaten__Steuerung", "A"c, Nothing))

                'Spaltenreihenfolge und Spaltenbreite
                'Split über einen Doppelpunkt (wird auf die Variable arrSpalte aufgebaut) wobei der erste Teil als Name
                'wiedergegeben werden kann und der 2. Teil die Spaltenposition, diese wird über die Eigenschaft DisplayIndex
                'an die Spalte vergeben
                '--------------------------------------------------------------------------------------------------------
                Dim arrZeile() As String = fctReadString("frmWarenGruppen_dgvDatenAnzeige_SI", "A"c, Nothing).Split(";")
                Dim arrSpalte() As String
                Dim Zeile As String

                ' The format written by subSchreibenSettings is entries separated by ";", each
                ' "Name:DisplayIndex:Width"; "SRF:9:60" moves column SRF to display position 9 and
                ' sets its width to 60. A name the grid does not know raises an error and leads to
                ' the reset in the Catch.
                For Each Zeile In arrZeile
                    arrSpalte = Zeile.Split(":")
                    With dgvDatenAnzeige.Columns(arrSpalte(0))
                        .DisplayIndex = arrSpalte(1)
                        ' Auto-sized columns such as WarenGruppe with Fill keep the width the grid
                        ' gives them.
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet Or .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                            .Width = arrSpalte(2)
                        End If

                    End With
                Next
            Else
                ' Mono's scaling of the form leaves the fixed Panel2 a few pixels high: the designer's distance again
                scDGV__Daten.SplitterDistance = 219
            End If

        Catch ex As Exception
            Dim strErrormsg() = New String() {Me.Name, "subLesenSettings", CStr(Err.Number), Err.Description, "Fehler beim Lesen der Einstellungen"}
            Dim strErrTitel = "Lesen Einstellungen"
            fctShowMessageError(strErrormsg, strErrTitel, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
            subWriteSize("frmWarenGruppen_Size", New Size(0, 0), "A"c, Nothing)
            bolSizeReset = True
        End Try
    End Sub
#End Region

#Region "Settings schreiben"
    ''' <summary>
    ''' Writes the layout that subLesenSettings reads back, unless reading failed during this
    ''' session.
    ''' </summary>
    Sub subSchreibenSettings()
        Try
            'Kontrolle ob das Form überhaupt auf die Settings zugegriffen hat
            '----------------------------------------------------------------
            If bolSizeReset Then
                Exit Sub
            End If

            subWriteSize("frmWarenGruppen_Size", Me.Size, "A"c, Nothing)
            subWritePoint("frmWarenGruppen_Location", Me.Location, "A"c, Nothing)
            subWriteInt32("frmWarenGruppen_scDGV__Daten", scDGV__Daten.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmWarenGruppen_scDaten__Steuerung", scDaten__Steuerung.SplitterDistance, "A"c, Nothing)

            'Spaltenreihenfolge und Spaltenbreite in eine Zeile zusammenschreiben.
            'Der Zähler i wird auf die einzelnen Spalten aufgebracht und dient zur Erkennung ob das Trennzeichen zu schreiben ist
            '------------------------------------------------------------------------------------------------------------------
            Dim str As New System.Text.StringBuilder(2000)
            Dim i As Integer = 0
            ' Every grid column is written in collection order, hidden ones included; for three
            ' columns the result looks like "A:0:50;B:1:80;C:2:100", with the separator added
            ' before every entry but the first.
            For Each spalte As DataGridViewColumn In dgvDatenAnzeige.Columns
                i = i + 1
                If i <> 1 Then
                    str.Append(";")
                End If
                str.Append(spalte.Name.ToString & ":" & spalte.DisplayIndex.ToString & ":" & spalte.Width.ToString)
            Next
            subWriteString("frmWarenGruppen_dgvDatenAnzeige_SI", str.ToString, "A"c, Nothing)

        Catch ex As Exception
            Dim strErrormsg() = New String() {Me.Name, "subSchreibenSettings", CStr(Err.Number), Err.Description, "Fehler beim Schreiben der Einstellungen"}
            Dim strErrTitel = "Schreiben Einstellungen"
            fctShowMessageError(strErrormsg, strErrTitel, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
#End Region

#Region "Form_Closing"
    ' Mono validates every child when the form closes (.NET the active control only), which refuses
    ' the close for an empty number box and writes 0 for it into the row; the forms check their data.
    Public Overrides Function ValidateChildren() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Central save point of the form. Depending on strCloseWoher and strAktion, it finishes or
    ''' discards a pending insert and then keeps the form open, or saves or discards pending edits
    ''' and lets the form close. Every path that keeps the form open sets e.Cancel; a path that
    ''' reaches the end writes the layout and sets DialogResult from bolChanges.
    ''' </summary>
    Private Sub frmWarenGruppen_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' A close with CloseReason.None, which is what a modal dialog reports when it ends
            ' only because a DialogResult was set, is always cancelled. The save logic below
            ' therefore runs only for the title-bar cross or the explicit Close calls from OK and
            ' Abbrechen. Mono raises the DialogResult close before the button's Click, as
            ' UserClosing with the DialogResult set.
            If e.CloseReason = CloseReason.None Or DialogResult <> DialogResult.None Then
                e.Cancel = True
                ClosingFehlgeleitet = False
                Exit Sub
            End If

            Select Case strCloseWoher
                Case "KREUZ", "OK"
                    'wenn New bedeutet, er fragt ob er einfügen fortsetzen soll.
                    '-----------------------------------------------------------
                    If strAktion = "NEW" Then
                        If fctCrossIncludeMonitoring("Einfügen fortsetzen?") = Windows.Forms.DialogResult.Yes Then
                            'Einfügen fortsetzen
                            '-------------------

                            'Prüfung des DS vor dem Einfügen
                            '------------------------------
                            If fctValidierung() = True Then
                                e.Cancel = True
                                Exit Sub
                            Else
                                'neuer Record
                                '------------
                                Try
                                    ' subNewRecord rethrows after showing its error, so the close
                                    ' is cancelled and the row stays pending.
                                    subNewRecord()
                                Catch
                                    e.Cancel = True : Exit Sub
                                End Try

                                'das Ergebnis hier anfügen
                                '-------------------------
                                bs.EndEdit()
                                ds.AcceptChanges()

                                'Rückgabe vorbereiten
                                '--------------------
                                bolChanges = True

                                'das Form auf den Ursprung versetzen
                                '-----------------------------------
                                dgvDatenAnzeige.Enabled = True
                                ' After the insert the form returns to list mode and stays open;
                                ' subZR restores the buttons that btnInsert disabled.
                                btnAbbrechen.Text = "Abbrechen"
                                btnOK.Text = "OK"
                                strAktion = "EDIT"
                                Me.Text = arrFormText(0)

                                'Schließen des Subformes unterdrücken
                                '------------------------------------
                                e.Cancel = True

                                'Zugriffsrechte setzen
                                '---------------------
                                subZR()
                                Exit Sub
                            End If
                        Else
                            'Einfügen abbrechen
                            '------------------

                            'Edit beenden und Dataset verwerfen
                            '----------------------------------
                            bs.EndEdit()
                            ' RejectChanges removes the new row, since it is still in the Added
                            ' state, and reverts every other pending change in the DataSet as
                            ' well.
                            ds.RejectChanges()

                            'DGV enabled setzen
                            '------------------
                            dgvDatenAnzeige.Enabled = True

                            'das Form auf den Ursprung versetzen
                            '-----------------------------------
                            btnAbbrechen.Text = "Abbrechen"
                            btnOK.Text = "OK"
                            strAktion = "EDIT"
                            Me.Text = arrFormText(0)

                            'Schließen des Subformes unterdrücken
                            '------------------------------------
                            e.Cancel = True

                            'aktuelle Zeile markieren
                            '------------------------
                            If dgvDatenAnzeige.CurrentRow IsNot Nothing Then
                                dgvDatenAnzeige.CurrentRow.Selected = True
                            End If

                            'Zugriffsrechte setzen
                            '---------------------
                            subZR()
                            Exit Sub
                        End If
                    Else
                        'Änderungen beenden
                        '------------------
                        bs.EndEdit()


                        'wenn geändert wurde, dann soll gesichert werden
                        '-----------------------------------------------
                        If ds.HasChanges() = True Then
                            If fctCrossCloseMonitoring() = Windows.Forms.DialogResult.Yes Then


                                'Prüfung des DS vor dem Update
                                '-----------------------------
                                If fctValidierung() = True Then
                                    e.Cancel = True
                                    Exit Sub
                                Else

                                    'Update des DS
                                    '-------------
                                    bs.EndEdit()
                                    ' False means the write did not complete (a reload after a
                                    ' conflict, or an error), so the form stays open.
                                    If fctUpdate() = False Then
                                        'Schließen des Subformes unterdrücken
                                        '------------------------------------
                                        e.Cancel = True
                                        Exit Sub
                                    End If
                                End If
                            Else
                                'DS verwerfen
                                '------------
                                ds.RejectChanges()

                            End If
                        End If
                        subZR()
                    End If


                Case "ABBRECHEN"
                    'wenn New bedeutet, er fragt ob er eine NewRecord abbrechen will.
                    '-----------------------------------------------------------
                    If strAktion = "NEW" Then
                        ' Through Abbrechen the question is inverted: Yes discards the new row and
                        ' No saves it.
                        If fctCrossIncludeMonitoring("Abbrechen fortsetzen?") = Windows.Forms.DialogResult.Yes Then
                            'Einfügen nicht fortsetzen
                            '-------------------------
                            'Edit abbrechen und Dataset verwerfen
                            '----------------------------------
                            bs.CancelEdit()
                            ' CancelEdit ends the pending AddNew without committing it;
                            ' RejectChanges then reverts the DataSet.
                            ds.RejectChanges()

                            'DGV enabled setzen
                            '------------------
                            dgvDatenAnzeige.Enabled = True

                            'das Form auf den Ursprung versetzen
                            '-----------------------------------
                            btnAbbrechen.Text = "Abbrechen"
                            btnOK.Text = "OK"
                            strAktion = "EDIT"
                            Me.Text = arrFormText(0)

                            'Schließen des Subformes unterdrücken
                            '------------------------------------
                            e.Cancel = True

                            'aktuelle Zeile markieren
                            '------------------------
                            If dgvDatenAnzeige.CurrentRow IsNot Nothing Then
                                dgvDatenAnzeige.CurrentRow.Selected = True
                            End If

                            'Zugriffsrechte setzen
                            '---------------------
                            subZR()
                            Exit Sub
                        Else
                            'Einfügen fortsetzen
                            '------------------
                            'Prüfung des DS vor dem Einfügen
                            '------------------------------
                            If fctValidierung() = True Then
                                e.Cancel = True
                                Exit Sub
                            Else
                                'neuer Record
                                '------------
                                Try
                                    subNewRecord()
                                Catch
                                    e.Cancel = True : Exit Sub
                                End Try

                                'das Ergebnis hier anfügen
                                '-------------------------
                                bs.EndEdit()
                                ds.AcceptChanges()

                                'Rückgabe vorbereiten
                                '--------------------
                                bolChanges = True

                                'das Form auf den Ursprung versetzen
                                '-----------------------------------
                                dgvDatenAnzeige.Enabled = True
                                btnAbbrechen.Text = "Abbrechen"
                                btnOK.Text = "OK"
                                strAktion = "EDIT"
                                Me.Text = arrFormText(0)

                                'Schließen des Subformes unterdrücken
                                '------------------------------------
                                e.Cancel = True

                                'Zugriffsrechte setzen
                                '---------------------
                                subZR()
                                Exit Sub
                            End If
                        End If
                    Else
                        'Änderungen beenden
                        '------------------
                        bs.EndEdit()

                        'wenn geändert wurde, dann soll gesichert werden
                        '-----------------------------------------------
                        If ds.HasChanges() = True Then
                            ' Here Yes discards the edits and No saves them, the reverse of the
                            ' close question in the cross and OK branch.
                            If fctCrossCancelMonitoring() = Windows.Forms.DialogResult.Yes Then
                                ds.RejectChanges()

                            Else
                                'Prüfung des DS vor dem Update
                                '-----------------------------
                                If fctValidierung() = True Then
                                    e.Cancel = True
                                    Exit Sub
                                Else

                                    'Update des DS
                                    '-------------
                                    bs.EndEdit()
                                    If fctUpdate() = False Then
                                        'Schließen des Subformes unterdrücken
                                        '------------------------------------
                                        e.Cancel = True
                                        Exit Sub
                                    End If
                                End If
                            End If
                        End If
                        subZR()
                    End If
            End Select

            'Größe und Position des Formes sichern
            '-------------------------------------
            subSchreibenSettings()

            'Rückgabebestimmung festlegen
            '---------------------------
            If bolChanges = True Then
                ' Yes tells the caller that at least one write succeeded while the form was open;
                ' only paths that let the form close get here.
                Me.DialogResult = Windows.Forms.DialogResult.Yes
            Else
                Me.DialogResult = Windows.Forms.DialogResult.No
            End If

        Catch ex As Exception
            ' Cancel is only true here if a step set it before the error; otherwise the form
            ' closes despite the exception.
            Dim strErrormsg() = New String() {Me.Name, "Form_Closing", CStr(Err.Number), Err.Description, "Probleme beim Schließen der Form"}
            fctShowMessageError(strErrormsg, "Form Schließen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
#End Region

#Region "Sub Sortieren"
    ''' <summary>
    ''' Sorts by SORT, then by name, only when bolSort requests it, then moves to the position saved
    ''' by RowEnter; without a request it does nothing.
    ''' </summary>
    Sub subSortieren()
        If bolSort Then
            bs.Sort = "SORT ASC, WarenGruppe ASC"
            bolSort = False
            bs.Position = intAktuellePosition
        End If
    End Sub
#End Region

#Region "Spalten Verschieben"
    Private Sub dgvDatenAnzeige_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDatenAnzeige.RowEnter
        ' Stores the binding position at the moment the row is entered, plus one: bs.Position 3
        ' stores 4.
        intAktuellePosition = bs.Position + 1
    End Sub
#End Region

#Region "DateTimePicker Änderungssteuerung"
    ''' <summary>
    ''' Each picker change is mirrored into the date text box and written straight into the current
    ''' row.
    ''' </summary>
    Private Sub dtpGueltigVon_TextChanged(sender As Object, e As EventArgs) Handles dtpGueltigVon.ValueChanged
        dtxbWarengrpRabattVon.DBValue = dtpGueltigVon.Value
        bs.Current("WarengrpRabattVon") = dtpGueltigVon.Value
    End Sub

    Private Sub dtpGueltigbis_TextChanged(sender As Object, e As EventArgs) Handles dtpGueltigBis.ValueChanged
        dtxbWarengrpRabattBis.DBValue = dtpGueltigBis.Value
        bs.Current("WarengrpRabattBis") = dtpGueltigBis.Value
    End Sub

    ''' <summary>
    ''' Only text that parses as a date goes into the picker; the picker's ValueChanged handler
    ''' above then writes the row, so typed dates reach the row through the picker.
    ''' </summary>
    Private Sub dtxbGueltigVon_LostFocus(sender As Object, e As EventArgs) Handles dtxbWarengrpRabattVon.LostFocus
        If IsDate(dtxbWarengrpRabattVon.Text) = True Then
            dtpGueltigVon.Value = dtxbWarengrpRabattVon.DBValue
        End If
    End Sub

    Private Sub dtxbGueltigbis_LostFocus(sender As Object, e As EventArgs) Handles dtxbWarengrpRabattBis.LostFocus
        If IsDate(dtxbWarengrpRabattBis.Text) = True Then
            dtpGueltigBis.Value = dtxbWarengrpRabattBis.DBValue
        End If

    End Sub
#End Region

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        For Each row As DataRow In ds.Tables(0).Rows
        Next
    End Sub

    ''' <summary>
    ''' Stores 0 as DBNull and clears the box, matching the NULL rule in subNewRecord; other values
    ''' go into the row as text. The text is compared with the number 0, so empty or non-numeric
    ''' text raises a conversion error, which the empty Catch discards, leaving the row unchanged.
    ''' </summary>
    Private Sub nudSRF_LostFocus(sender As Object, e As EventArgs) Handles nudSRF.LostFocus
        Try
            bs.Current("SRF") = IIf(nudSRF.Text = 0, DBNull.Value, nudSRF.Text)
            nudSRF.Text = IIf(nudSRF.Text = 0, "", nudSRF.Text)
        Catch Aex As Exception

        End Try
    End Sub
End Class
#End Region
