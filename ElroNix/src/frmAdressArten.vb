' Maintains the table of address types: it loads the rows through a stored procedure into a
' DataSet and shows them through one BindingSource, which feeds both the grid and the detail
' controls. Edits and soft deletes are written back through the data adapter, with commands from a
' command builder, while new rows go through a separate insert procedure that returns the new key.
' FormClosing is the hub: OK and Cancel record where the close came from and call Close, and the
' handler then decides to save, discard or keep the form open. An insert or a failed save cancels
' the close. The caller must set ZR before the form is shown, because Shown applies those rights
' to the buttons and groups.
Option Compare Text

Imports System.ComponentModel

Public Class frmAdressArten

#Region "Vereinbarung Variablen"
    ''' <summary>
    ''' Data objects created once in subDBZugriff and shared by every later step; bs is the single
    ''' binding source for grid and detail fields, so its Current row is what insert, delete,
    ''' validation and the LostFocus handlers act on.
    ''' </summary>
    Dim da As SqlClient.SqlDataAdapter
    Dim ds As DataSet
    Dim cmd As SqlClient.SqlCommand
    Dim con As SqlClient.SqlConnection
    Dim bs As BindingSource
    ''' <summary>
    ''' Attached to da in subDBZugriff so that da.Update in fctUpdate can generate the
    ''' UPDATE/INSERT/DELETE statements from the key schema that the fill added.
    ''' </summary>
    Dim cb As SqlClient.SqlCommandBuilder

    ''' <summary>
    ''' False during Load and while btnInsert prepares the new row; dgvDatenAnzeige_RowValidating
    ''' only saves when this is True, so row changes made by code don't raise save prompts.
    ''' </summary>
    Dim bolStart As Boolean = False
    ''' <summary>
    ''' Mode read by fctAktion, fctUpdate, fctValidierung and FormClosing; only btnInsert sets NEW
    ''' and btnDelete sets DEL, and every path that finishes an insert or delete puts it back to
    ''' EDIT.
    ''' </summary>
    Dim strAktion As Object = "EDIT"            'Mögliche Werte : NEW, EDIT, DEL
    Dim bolAktionOK As Boolean = False
    ''' <summary>
    ''' Maintained by the grid's GotFocus/LostFocus handlers; while True, RowValidating does
    ''' nothing, because the row change then comes from leaving the grid rather than from picking
    ''' another row.
    ''' </summary>
    Dim bolLostDGV As Boolean = False
    ''' <summary>
    ''' Set after any successful write (fctUpdate or an insert) and never cleared; at the end of
    ''' FormClosing it decides whether the caller gets DialogResult.Yes or No.
    ''' </summary>
    Dim bolChanges As Boolean = False
    Dim strWertvergleich As String
    Dim intAktuellePosition As Integer
    Dim intAktion As Integer = 0
    ''' <summary>
    ''' Name of the DataTable inside ds; the initial fill, bs.DataMember, da.Update, the refill and
    ''' the validation DataView all address the table by this name.
    ''' </summary>
    Dim strTabelle As Object = "Adressarten"

    ''' <summary>
    ''' Window titles by mode: index 0 normal editing, 1 inserting, 2 deleting.
    ''' </summary>
    Dim arrFormText() As String = {"Adress-Arten",
                                    "Adress-Arten einfügen",
                                    "Adress-Arten löschen"}
    ''' <summary>
    ''' Set by btnOK/btnAbbrechen just before Close; any other close (window button, system) finds
    ''' KREUZ, which FormClosing treats the same as OK.
    ''' </summary>
    Dim strCloseWoher As String = "KREUZ"   ' Modul: Abbrechen (ABBRECHEN)    OK: (OK)    Kreuz: (KREUZ)
    Dim ClosingFehlgeleitet As Boolean = False
    Dim strMessageboxText As String
    Dim strMessageboxTitel As String
    Dim drResult As DialogResult

    Dim _Aussensteuerung As Boolean
    ''' <summary>
    ''' Set when reading the saved layout fails; subSchreibenSettings then writes nothing, so the
    ''' zero size stored in the error path survives and the next opening uses the designer layout.
    ''' </summary>
    Dim bolSizeReset As Boolean = False
    ''' <summary>
    ''' Access-rights flags from the caller; subZR reads index 1 (edit: data and control groups), 2
    ''' (insert button) and 3 (delete button), so the array needs at least four elements.
    ''' </summary>
    Dim _ZR() As Boolean

    Public Property Aussensteuerung() As Boolean
        Get
            Return _Aussensteuerung
        End Get
        Set(value As Boolean)
            _Aussensteuerung = value
        End Set
    End Property

    ''' <summary>
    ''' Must be assigned before the form is shown, because Form_Shown calls subZR, which indexes it.
    ''' </summary>
    Public Property ZR() As Boolean()
        Get
            Return _ZR
        End Get
        Set(value As Boolean())
            _ZR = value
        End Set
    End Property
#End Region

#Region "Form - Anlage"

    ''' <summary>
    ''' Rights are applied after Load has finished binding, so the enabled state set here overrides
    ''' whatever the designer or Load left.
    ''' </summary>
    Private Sub Form_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        subZR()
    End Sub

    ''' <summary>
    ''' Starts from everything disabled and enables only what the flags allow; example ZR = {True,
    ''' True, False, True} enables both groups and Delete but leaves Insert off. If ZR is Nothing or
    ''' too short, the exception is reported and all four controls stay disabled. FormClosing calls
    ''' this again after each insert or save, because btnInsert disables both buttons.
    ''' </summary>
    Public Sub subZR()
        'INSERT = ON / Insert-Schaltfläche war vorher gesperrt und wird angeschalten (14.4.2015)

        'Lesen der Zugriffsrechte beim Start festgelegt auf nicht erlaubte Zugriffe
        '_ZR Field --> Rechte(0) beim Start kein Zugriff auf das Programm 

        Try
            'Starten der Form mit nicht zugänglichen Elementen
            btnInsert.Enabled = False
            btnDelete.Enabled = False
            gbDaten.Enabled = False
            gbSteuerung.Enabled = False

            'Anhand der geprüften Zugriffsrechte festlegen, wie die Elemente freigeschaltet werden dürfen
            If ZR(1) Then
                'Update- / Schreibrechte - Elemente mit Hintergrund schreiben zugänglich machen
                gbDaten.Enabled = True
                gbSteuerung.Enabled = True
            End If

            If ZR(2) Then
                'Insert - Neurecord - Button Enable
                btnInsert.Enabled = True
            End If

            If ZR(3) Then
                'Delete - Datenlöschung freigeschaltet
                btnDelete.Enabled = True
            End If

        Catch ex As Exception
            fctShowMessageError({Me.Name, "subZR", Err.Number.ToString, Err.Description, "Fehler beim Setzen der Zugriffsrechte"}, "Zugriffs-Rechte",
                             MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' Order matters: subDBZugriff creates bs, subDatenBindung binds the grid and controls to it,
    ''' and subLesenSettings then addresses grid columns by the names subDatenBindung gave them;
    ''' bolStart is set last so RowValidating stays inactive during setup.
    ''' </summary>
    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MakeDatenPool(False)
        subDBZugriff()
        subDatenBindung()

        subLesenSettings()

        Me.Text = arrFormText(0)
        Call subControlStyle(Me, False, False)

        'Tooltip zuteilen
        ttGruppe.Active = subReadBoolean("SysQuickInfo", "A"c, Nothing)

        dgvDatenAnzeige.Focus()
        dgvDatenAnzeige.Rows(0).Selected = True
        bolStart = True
    End Sub

#End Region

#Region "Daten - Anlage"

#Region "Database - Zugriff und Bearbeitung"

    ''' <summary>
    ''' Builds the connection, the select command and the adapter, fills the table and creates bs.
    ''' Any failure is only reported, which leaves bs or ds unset for the binding step that follows.
    ''' </summary>
    Public Sub subDBZugriff()   'Zugriff auf dgvDatenAnzeige

        'Festlegen aktuelle Datenbank
        subAktuelleDatenbank()

        Dim intAnzahl As Integer = 0

        '1. Try
        Try
            ' The connection is not opened here; da.Fill opens a closed connection itself and
            ' closes it again afterwards.
            con = New SqlClient.SqlConnection

            con.ConnectionString = strConnectionString
            ds = New DataSet
            cmd = New SqlClient.SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectAdressartenKomplex"

            da = New SqlClient.SqlDataAdapter(cmd)
            ' AddWithKey brings the primary key into the DataTable, which the command builder
            ' needs to build UPDATE/DELETE statements and which lets rows be located by key.
            da.MissingSchemaAction = MissingSchemaAction.AddWithKey

            ' Constraints are off during the fill and switched back on afterwards; turning them on
            ' re-checks all rows, and a violation throws into the catch below.
            ds.EnforceConstraints = False

            intAnzahl = da.Fill(ds, strTabelle)

            ds.EnforceConstraints = True

            ' cb keeps its generated commands tied to da; nothing else references it.
            cb = New SqlClient.SqlCommandBuilder(da)

            bs = New BindingSource
            bs.DataSource = ds
            bs.DataMember = CStr(strTabelle)

            ' Soft-deleted rows stay in ds but are hidden from grid and detail fields;
            ' fctValidierung works on the table itself and still sees them.
            bs.Filter = "DelFlag = 0"

            'Spalte AdressartIdent auf ReadWrite setzen
            For Each Spalte As DataColumn In ds.Tables(strTabelle).Columns
                'Ziel: AdressartIdent ReadWrite
                If Spalte.ColumnName = "AdressartIdent" Then
                    Spalte.ReadOnly = False
                End If
            Next
        Catch ex As Exception
            fctShowMessageError({Me.Name, "subDBZugriff", Err.Number.ToString, Err.Description, "Fehler bei Datenbankzugriff"}, "Datenbankzugriff",
                             MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the grid columns by hand; each DataPropertyName must match a column of the filled
    ''' table, and each Name is the key used by the alignment lines below and by the saved layout
    ''' string. Requires bs from subDBZugriff; otherwise the error is reported here.
    ''' </summary>
    Public Sub subDatenBindung()

        Try
            Dim I_ID As New DataGridViewTextBoxColumn
            Dim I_DelFlag As New DataGridViewCheckBoxColumn
            Dim I_AdressartKBZ As New DataGridViewTextBoxColumn
            Dim I_Adressart As New DataGridViewTextBoxColumn
            Dim I_SperreA As New DataGridViewCheckBoxColumn
            Dim I_SperreL As New DataGridViewCheckBoxColumn
            Dim I_SRF As New DataGridViewTextBoxColumn
            Dim I_Sperre As New DataGridViewCheckBoxColumn

            ' Ident and DelFlag are bound but hidden so that the row keeps both values while the
            ' user only sees the descriptive columns.
            With I_ID
                .DataPropertyName = "AdressartIdent"
                .HeaderText = "AdressartIdent"
                .Name = "AdressartIdent"
                .Visible = False
            End With

            With I_DelFlag
                .DataPropertyName = "DelFlag"
                .HeaderText = "DelFlag"
                .Name = "DelFlag"
                .Visible = False
            End With

            With I_AdressartKBZ
                .DataPropertyName = "AdressartKurzbezeichnung"
                .HeaderText = "Kurzzeichen"
                .Name = "AdressartKBZ"
                .Visible = True
            End With

            With I_Adressart
                .DataPropertyName = "Adressart"
                .HeaderText = "Adressen-Art"
                .Name = "Adressart"
                .Visible = True
                ' A Fill column takes the remaining width; subLesenSettings restores widths only
                ' for columns without an auto-size mode, so this one keeps filling.
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With

            With I_SperreA
                .DataPropertyName = "AdressenSperre"
                .HeaderText = "Sperre Adressen"
                .Name = "AdressenSperre"
                .SortMode = DataGridViewColumnSortMode.Automatic
                .Visible = True
            End With

            With I_SperreL
                .DataPropertyName = "LieferantenSperre"
                .HeaderText = "Sperre Lieferanten"
                .Name = "LieferantenSperre"
                .SortMode = DataGridViewColumnSortMode.Automatic
                .Visible = True
            End With

            ' SRF values of 0 are stored as DBNull (see subNewRecord and nudSRF_LostFocus), so
            ' this NullValue makes such rows show "..." instead of an empty cell.
            Dim DgvWDH_SRF As New DataGridViewCellStyle
            DgvWDH_SRF.NullValue = "..."
            DgvWDH_SRF.Alignment = DataGridViewContentAlignment.MiddleCenter

            With I_SRF
                .DefaultCellStyle = DgvWDH_SRF
                .DataPropertyName = "SRF"
                .HeaderText = "SRF"

                'Bindename sollten keine Leerzeichen enthalten - 18.9.2015
                .Name = "SRF"
                .Visible = True
            End With

            With I_Sperre
                .DataPropertyName = "Sperre"
                .HeaderText = "Sperre"
                .Name = "Sperre"
                .SortMode = DataGridViewColumnSortMode.Automatic
                .Visible = True
            End With

            With dgvDatenAnzeige
                .Columns.Add(I_ID)
                .Columns.Add(I_DelFlag)
                .Columns.Add(I_AdressartKBZ)
                .Columns.Add(I_Adressart)
                .Columns.Add(I_SperreA)
                .Columns.Add(I_SperreL)
                .Columns.Add(I_SRF)
                .Columns.Add(I_Sperre)
            End With

            ' Runs after the columns are added; it centres the headers and switches sorting off
            ' for these four, overriding the Automatic sort mode set above for three of them.
            dgvDatenAnzeige.Columns("SRF").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvDatenAnzeige.Columns("SRF").SortMode = DataGridViewColumnSortMode.NotSortable
            dgvDatenAnzeige.Columns("Sperre").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvDatenAnzeige.Columns("Sperre").SortMode = DataGridViewColumnSortMode.NotSortable
            dgvDatenAnzeige.Columns("AdressenSperre").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvDatenAnzeige.Columns("AdressenSperre").SortMode = DataGridViewColumnSortMode.NotSortable
            dgvDatenAnzeige.Columns("LieferantenSperre").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvDatenAnzeige.Columns("LieferantenSperre").SortMode = DataGridViewColumnSortMode.NotSortable

            With dgvDatenAnzeige
                ' The grid gets bs only after its columns exist, so the data columns bind to the
                ' prepared columns by DataPropertyName; the detail controls below share the same
                ' bs and follow its Current row.
                .DataSource = bs
                'ganze Zeile markieren bei Selektierung
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            End With

            'Datenbindung Detailansicht
            txbAdressartKBZ.DataBindings.Add("Text", bs, "AdressartKurzbezeichnung")
            txbAdressart.DataBindings.Add("Text", bs, "Adressart")
            ' The numeric box is bound through its Text, not Value; nudSRF_LostFocus additionally
            ' writes the value into the row itself, turning 0 into DBNull.
            nudSRF.DataBindings.Add("Text", bs, "SRF")
            ' The True enables formatting, so the Bit column value is converted to and from the
            ' checkbox's Boolean Checked state.
            chbSperre.DataBindings.Add("Checked", bs, "Sperre", True)
            chbAdressenSperre.DataBindings.Add("Checked", bs, "AdressenSperre", True)
            chbLieferantenSperre.DataBindings.Add("Checked", bs, "LieferantenSperre", True)


        Catch ex As Exception
            fctShowMessageError({Me.Name, "subDatenBindung", Err.Number.ToString, Err.Description, "Fehler bei Datenbindung"}, "Datenbindung",
                             MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' Writes the current (new) row through the insert procedure, copies the returned key into it
    ''' and marks the dataset unchanged, so a later da.Update won't insert the row a second time.
    ''' Called only from FormClosing; on error it shows a message and rethrows, so that handler can
    ''' keep the form open. The shared connection is closed in Finally on both paths.
    ''' </summary>
    Public Sub subNewRecord()
        'Anlage eines neuen Records und Such!!! der Identity

        '1. Try
        Try

            'Datenbindung zur Datentabelle aufbauen

            '2. Try
            Try

                ' ConnectionString can only be set on a closed connection; da.Fill closes it after
                ' filling and the Finally below closes it after every insert, so it is closed
                ' here.
                con.ConnectionString = strConnectionString

                ' Local command that shadows the cmd field, so the adapter's select command stays
                ' unchanged for later refills.
                Dim cmd As New SqlClient.SqlCommand
                With cmd
                    .Connection = con
                    .CommandType = System.Data.CommandType.StoredProcedure
                    .CommandText = "usp_IdentityNewAdressArten"

                    'INSERT
                    With .Parameters
                        ' bs.Current is the DataRowView of the new row; each parameter takes the
                        ' value the bound controls or btnInsert's defaults left in it.
                        .Add("@DelFlag", SqlDbType.Bit).Value = bs.Current("DelFlag")
                        .Add("@AdressartKurzBezeichnung", SqlDbType.Char, 3).Value = bs.Current("AdressartKurzBezeichnung")
                        .Add("@Adressart", SqlDbType.VarChar, 30).Value = bs.Current("Adressart")
                        .Add("@AdressenSperre", SqlDbType.Bit).Value = bs.Current("AdressenSperre")
                        .Add("@LieferantenSperre", SqlDbType.Bit).Value = bs.Current("LieferantenSperre")
                        ' 0 or DBNull goes to the database as NULL; OrElse stops at DBNull before
                        ' the comparison with 0. Example: SRF 0 sends NULL, SRF 5 sends 5.
                        .Add("@SRF", SqlDbType.TinyInt).Value = IIf(IsDBNull(bs.Current("SRF")) OrElse bs.Current("SRF") = 0, DBNull.Value, bs.Current("SRF"))
                        .Add("@Sperre", SqlDbType.Bit).Value = bs.Current("Sperre")
                        ' The key comes back in this output parameter, typed TinyInt, so it
                        ' arrives in the range 0 to 255.
                        .Add("@identity", SqlDbType.TinyInt).Direction = ParameterDirection.Output
                    End With

                End With

                'Verbindung prüfen und dann ausführen

                If con.State = ConnectionState.Closed Then con.Open()

                ' Output parameters are populated only once the command has finished executing, so
                ' the key is read after this call.
                cmd.ExecuteNonQuery()
                'bs.current("AdressartIdent") muss mit der ID aus der DB überschrieben werden, sonst letztes ID
                bs.Current("AdressartIdent") = cmd.Parameters("@identity").Value

                'Speichern
                ' Mono drops a pending AddNew row on AcceptChanges, so the new row is ended first.
                bs.EndEdit()
                ' AcceptChanges marks every pending change in ds as unchanged; because the grid is
                ' disabled during an insert, normally only the new row is pending.
                ds.AcceptChanges()

            Catch ex As Exception
                fctShowMessageError({Me.Name, "subNewRecord", Err.Number.ToString, Err.Description, "Anlegen eines Datensatzes nicht möglich"}, "Neuer Ort",
                             MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                ' Rethrown after the message so that the Try in FormClosing cancels the close and
                ' the new row stays open for correction.
                Throw
            End Try

        Finally
            ' Runs on success and on failure, so the shared connection is left closed for the next
            ' ConnectionString assignment.
            con.Close()
        End Try

    End Sub


#End Region 'Database - Zugriff und Bearbeitung

#Region "Insert - Button"

    ''' <summary>
    ''' Starts an insert. Pending edits are settled first, and a True from fctAktion (validation
    ''' failed) aborts. The handler then adds the row, fills defaults and locks the grid. The button
    ''' captions change because FormClosing now treats OK as save and Cancel as discard for the NEW
    ''' row.
    ''' </summary>
    Private Sub btnInsert_Click(sender As Object, e As EventArgs) Handles btnInsert.Click

        Try
            ' A pending edit of the row being left is saved or discarded first, as on a row change;
            ' the AcceptChanges or RejectChanges that ends the insert would drop it unwritten.
            If fctAktion() Then Exit Sub
            ' Both groups are enabled even without edit rights, so that the new row can be filled;
            ' subZR restores the rights once the insert ends.
            gbDaten.Enabled = True
            gbSteuerung.Enabled = True

            bolStart = False

            'Sperre dgv
            dgvDatenAnzeige.Enabled = False


            ' Mono leaves the position on the old row after AddNew.
            bs.Position = bs.IndexOf(bs.AddNew())

            Me.Text = arrFormText(1)

            'Defaultwerte eintragen

            bs.Current("AdressartIdent") = 0 'Legt fest das der Wert in der DB mit den nächsten werten Chonologisch ist
            ' Defaults go into the row and into the checkboxes so both agree before the binding
            ' pushes values. The empty strings keep CStr in fctValidierung from meeting DBNull and
            ' make its empty-field checks catch an unfilled row. Ident 0 also excludes the row
            ' from its own duplicate check.
            bs.Current("DelFlag") = False
            chbSperre.Checked = False
            bs.Current("Sperre") = 0
            chbAdressenSperre.Checked = False
            bs.Current("AdressenSperre") = 0
            chbLieferantenSperre.Checked = False
            bs.Current("LieferantenSperre") = 0
            bs.Current("AdressartKurzBezeichnung") = ""
            bs.Current("Adressart") = ""

            '//Buttons sperren/freischalten
            btnInsert.Enabled = False       'Versteckte Menüfunktion
            btnDelete.Enabled = False
            dgvDatenAnzeige.Enabled = False

            'Buttons 
            btnAbbrechen.Text = "Verwerfen"
            btnOK.Text = "Sichern"

            strAktion = "NEW"
            'MessageBox "Neuer Datensatz einfügen " wird in der Actionfunktion gesetzt

            Me.Text = arrFormText(1)
            bolStart = True

            ClosingFehlgeleitet = True
        Catch ex As Exception
            fctShowMessageError({Me.Name, "btnInsert_Click", Err.Number.ToString, Err.Description, "Probleme beim Anlegen eines neuen Records"}, "Neuer Datensatz",
                                         MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

#End Region 'Insert - Button

#Region "Delete - Button"

    ''' <summary>
    ''' Soft delete: it only sets DelFlag on the current row and lets fctAktion confirm. On Yes,
    ''' fctUpdate sends it as an UPDATE and the DelFlag filter then hides the row. On No,
    ''' RejectChanges puts DelFlag back. Validation is skipped for DEL.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click

        Try
            bs.Current("DelFlag") = True
            strAktion = "DEL"

            Me.Text = arrFormText(2)

            fctAktion()
        Catch ex As Exception
            fctShowMessageError({Me.Name, "btnDelete_Click", Err.Number.ToString, Err.Description, "Probleme beim Löschen des Datensatzes"}, "Löschen Datensatz",
                                         MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End Try


    End Sub

#End Region 'Delete - Button

#Region "Basis - Updatefunktionalität"

    ''' <summary>
    ''' Central save step for EDIT and DEL. It returns True only when fctValidierung reports a
    ''' problem; callers then keep the row or skip the insert. Every other path falls through to the
    ''' default False. For NEW, no case matches, so the new row stays pending until FormClosing
    ''' handles it.
    ''' </summary>
    Public Function fctAktion() As Boolean

        ' Pushes values still held by the bound controls into the row; without it HasChanges would
        ' miss the last edit.
        bs.EndEdit()

        ' HasChanges covers the whole DataSet, not only the current row.
        If ds.HasChanges Then       'Results True

            If fctValidierung() Then Return True    'Daten müssen angepasst werden
            Select Case strAktion
                Case "EDIT"
                    ' Yes writes through fctUpdate; any other answer discards. Example: rename a
                    ' type and click another row, answer No, and the old name returns.
                    If fctCrossChangeMonitoring() = Windows.Forms.DialogResult.Yes Then
                        'UPDATE
                        fctUpdate()

                    Else
                        ' RejectChanges reverts every pending change in ds, not only the current
                        ' row.
                        ds.RejectChanges()
                    End If

                ' The mode is reset to EDIT on both answers, so a later row change is treated as
                ' an ordinary edit again.
                Case "DEL"

                    '26.11.18 Neue Logik
                    If fctCrossDeleteMonitoring() = Windows.Forms.DialogResult.Yes Then
                        'UPDATE
                        fctUpdate()

                        'reset auf EDIT
                        strAktion = "EDIT"
                    Else
                        ds.RejectChanges()
                        'reset auf EDIT
                        strAktion = "EDIT"
                    End If

                    Me.Text = arrFormText(0)

            End Select
        End If
    End Function

    ''' <summary>
    ''' Returns True when da.Update wrote all changes. On a concurrency conflict with EDIT or DEL, a
    ''' Yes at the prompt reloads the table and returns False, while any other answer discards the
    ''' local changes and returns True. A conflict with NEW and any other exception return the
    ''' default False, the latter after a message, so FormClosing keeps the form open on False.
    ''' </summary>
    Public Function fctUpdate() As Boolean

        Try

            ' da.Update sends one command per changed row using the builder's statements; a row
            ' whose command affects no record raises DBConcurrencyException.
            da.Update(ds, CStr(strTabelle))

            ' Any successful write makes the caller see DialogResult.Yes on close.
            bolChanges = True

            fctUpdate = True

        Catch ex As DBConcurrencyException
            'Abfang Guard Condition bei Parrallelitätsverletzungen
            'bei New ds.reject changes setzen
            'Bei den Aktionen Edit oder Del hier angekommen wurde der Satz in der Datenbank bereits verändert

            Select Case strAktion
                Case "NEW"
                Case "EDIT", "DEL"

                    If fctCrossUpdateMonitoring() = Windows.Forms.DialogResult.Yes Then
                        ' Reloading drops the local edits and brings the database's current state
                        ' in.
                        subDatasetFill()
                        Return False
                    Else
                        ds.RejectChanges()
                        Return True
                    End If

            End Select

        Catch ex As Exception
            fctShowMessageError({Me.Name, "subUpdate", Err.Number.ToString, Err.Description, "Fehler aufgetreten. Bitte verständigen Sie den Systemadministrator!"}, "Parallelitätsverletzung",
                                   MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End Try

    End Function

    ''' <summary>
    ''' Clear discards all rows including pending changes before refilling; constraints are toggled
    ''' as in the initial load.
    ''' </summary>
    Sub subDatasetFill()

        Try
            ds.Clear()
            ds.EnforceConstraints = False
            da.Fill(ds, CStr(strTabelle))
            ds.EnforceConstraints = True
        Catch ex As Exception
            fctShowMessageError({Me.Name, "subDatasetFill", Err.Number.ToString, Err.Description, "Probleme beim Laden"}, "Parallelitätsverletzung",
                                        MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Together with LostFocus this keeps bolLostDGV True whenever the grid doesn't have focus.
    ''' </summary>
    Private Sub dgvDatenAnzeige_GotFocus(sender As Object, e As EventArgs) Handles dgvDatenAnzeige.GotFocus
        bolLostDGV = False
    End Sub

    Private Sub dgvDatenAnzeige_LostFocus(sender As Object, e As EventArgs) Handles dgvDatenAnzeige.LostFocus
        bolLostDGV = True
    End Sub

    ''' <summary>
    ''' Saves only when the user moves between rows inside the grid. With bolStart True, bolLostDGV
    ''' False and strAktion EDIT the inner expression is False, so Not makes it True and fctAktion
    ''' runs. A True from fctAktion cancels the row change, so the user stays on the row that failed
    ''' validation. During NEW nothing happens.
    ''' </summary>
    Private Sub dgvDatenAnzeige_RowValidating(sender As Object, e As DataGridViewCellCancelEventArgs) Handles dgvDatenAnzeige.RowValidating
        If Not ((Not bolStart Or bolLostDGV) Or strAktion = "NEW") Then
            'ON: Es wurde in eine andere Zeile der dgv geklickt
            'ON: Es wurde in Form gewechselt ohne Abschluss des Edit-Vorgangs
            'ON: GEändegt wird immer erst nach dem btnOK
            Dim bolRetry As Boolean = False

            bolRetry = fctAktion()

            If bolRetry Then
                e.Cancel = True
                bolRetry = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns True after showing a message (and for empty fields, focusing the field); returns
    ''' False when the row passes. DEL skips the whole block and returns the default False.
    ''' Comparisons use Option Compare Text, so they ignore case.
    ''' </summary>
    Public Function fctValidierung() As Boolean

        ' Empty means only spaces as well, since the text is trimmed before its length is checked.
        If strAktion <> "DEL" Then
            'Prüfung Kurzbezeichnung leer
            If txbAdressartKBZ.Text.Trim.Length = 0 Then
                MessageBox.Show("Das Feld KBZ Adress-Art ist leer" & vbNewLine & vbNewLine & " Bitte die Daten anpassen", "Validierung")
                txbAdressartKBZ.Focus()
                Return True
            End If

            'Prüfung Adress-Art leer
            If txbAdressart.Text.Trim.Length = 0 Then
                MessageBox.Show("Das Feld Adress-Art ist leer" & vbNewLine & vbNewLine & "Bitte die Daten anpassen", "Validierung")
                txbAdressart.Focus()
                Return True
            End If

            Dim id As Integer = 0
            Dim vergleich_Adressart As String = Nothing
            Dim Vergleich_KBZ As String = Nothing
            Dim bolDelFlag As Boolean = False
            Dim vergleich_DelFlag As Boolean = False

            Dim akt_Ident As Integer
            Dim akt_AdressartKBZ As String
            Dim akt_Adressart As String

            ' Values come from the row rather than the controls; fctAktion and FormClosing call
            ' EndEdit first, so both hold the same data.
            akt_Ident = CInt(bs.Current("AdressartIdent"))
            akt_AdressartKBZ = CStr(bs.Current("AdressartKurzbezeichnung"))
            akt_Adressart = CStr(bs.Current("Adressart"))

            'Prüfung der Wertevergleiche
            Dim exist_Adressart As Boolean = False
            Dim exist_DelFlag As Boolean = False
            Dim exist_mehrfach_Adressart As Boolean = False
            Dim bolDoppeltKBZ As Boolean = False

            'Filter setzen
            Dim dvAdressartenNotAktPosition As DataView = New DataView(ds.Tables(strTabelle))
            ' Excludes the current row by key; for a new row the key is still 0, so every stored
            ' row is compared. The view is over the table, not bs, so soft-deleted rows count as
            ' duplicates too.
            dvAdressartenNotAktPosition.RowFilter = "AdressartIdent <> " & bs.Current("AdressartIdent")

            For Each DRV As DataRowView In dvAdressartenNotAktPosition

                id = CInt(DRV.Item("AdressartIdent"))
                vergleich_Adressart = DRV("Adressart").trim
                Vergleich_KBZ = CStr(DRV("AdressartKurzbezeichnung"))
                vergleich_DelFlag = CBool(DRV("DelFlag"))

                ' Either field matching is enough. Example: current row "Kunde"/"KD" and another
                ' row " kunde"/"LF": after trimming, the names match case-insensitively, so the
                ' row is rejected.
                If akt_Adressart.Trim = vergleich_Adressart.Trim Or akt_AdressartKBZ.Trim = Vergleich_KBZ.Trim Then
                    'Adressart oder Kurzbezeichnung wurde bereits vergeben
                    exist_Adressart = True
                    If bolDelFlag Then
                        'Datensatz gefunden / nicht gelöscht und auf Sperre geprüft
                        exist_DelFlag = True
                        Exit For
                    End If
                    Exit For
                End If
            Next

            'Prüfung ob Adresse schon vorhanden
            If exist_Adressart Then
                If exist_DelFlag Then
                    MessageBox.Show("Die Adress-Art ist schon vorhanden!" & vbNewLine & "Duplikat ist gesperrt!" & vbNewLine & vbNewLine & "Bitte die Daten anpassen", "Validierung")
                    Return True
                Else
                    MessageBox.Show("Die Adress-Art ist schon vorhanden!" & vbNewLine & vbNewLine & "Bitte die Daten anpassen", "Validierung")
                    Return True
                End If

            End If

            'Prüfung Adressart Mehrfache vorhanden
            If exist_mehrfach_Adressart Then
                MessageBox.Show("Die Adress-Art kommt mehrfach vor!" & vbNewLine & "Duplikat ist gesperrt!" & vbNewLine & vbNewLine & "Bitte die Daten anpassen", "Validierung")
                Return True
            End If

            If bolDoppeltKBZ Then
                MessageBox.Show("Die Kurzbezeichnung für die Adress-Art kommt mehrfach vor!" & vbNewLine & "Duplikat ist gesperrt!" & vbNewLine & vbNewLine & "Bitte die Daten anpassen", "Validierung")
                Return True
            End If

            Return False        'Kein Problem gefunden
        End If
    End Function

#End Region 'Basis - Updatefunktionalität

#Region "Btn Abbrechen / OK"

    ''' <summary>
    ''' Close runs FormClosing synchronously; when that handler cancels (insert handled, validation
    ''' failed), control returns here and the source is reset so a later close by the window button
    ''' takes the save path.
    ''' </summary>
    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        Try
            strCloseWoher = "ABBRECHEN"
            Me.Close()
            strCloseWoher = "KREUZ"
        Catch ex As Exception
            fctShowMessageError({Me.Name, "btnAbbrechen_Click", Err.Number.ToString, Err.Description,
                                 "Probleme beim Abbrechen (Änderungsrücksetzung oder Verlassen der Form)"}, "Abbrechen",
                                         MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' No reset is needed after Close, because FormClosing treats OK and KREUZ the same way.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        Try
            strCloseWoher = "OK"
            Me.Close()
        Catch ex As Exception
            fctShowMessageError({Me.Name, "btnAbbrechen_Click", Err.Number.ToString, Err.Description,
                                 "Probleme beim Abbrechen (Änderungsrücksetzung oder Verlassen der Form)"}, "Parallelitätsverletzung",
                                         MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

#End Region 'Btn Abbrechen / OK 

#End Region 'Daten - Anlage

#Region "Settings - Einstellungen / Form - Grösse / Speicherung"

    ''' <summary>
    ''' Restores window size, position, splitter positions and grid column order and widths saved by
    ''' subSchreibenSettings. An empty saved size means nothing was saved, or the last read failed,
    ''' so the designer layout is used. Any error (unknown column name, unparsable number) is
    ''' reported, the saved size is reset to zero and bolSizeReset blocks saving on this close.
    ''' </summary>
    Sub subLesenSettings()

        Dim arrSearchColumnWidth() As String
        Dim strWerte As String
        Dim arrWerte As String
        Dim siGr As Size

        '1. Try
        Try
            ' Mono lays the form out only on Show, where the grid gains the hidden panKopf's height: now, so a saved distance stays
            PerformLayout()

            'Gespeicherte und sichtbare Spalten selektieren
            'Gespeicherte SortierungREihenfolge wieder herstellen
            'Dgv lesen und formatieren
            Dim siFiGr As Size = fctReadSize("frmAdressArten_Size", "A"c, Nothing)
            ' The size is read a second time for the assignment; both reads use the same key.
            If Not siFiGr.IsEmpty Then
                Me.Size = fctReadSize("frmAdressArten_Size", "A"c, Nothing)
                Me.Location = fctReadPoint("frmAdressArten_Location", "A"c, Nothing)
                ' A stored 0 counts as not saved, so the splitter keeps its designer distance;
                ' otherwise the stored distance is used.
                scDGV__Daten.SplitterDistance = If(fctReadInt32("frmAdressArten_scDGV__Daten", "A"c, Nothing) = 0, scDGV__Daten.SplitterDistance, fctReadInt32("frmAdressArten_scDGV__Daten", "A"c, Nothing))
                scDaten__Steuerung.SplitterDistance = If(fctReadInt32("frmAdressArten_scDaten__Steuerung", "A"c, Nothing) = 0, scDaten__Steuerung.SplitterDistance, fctReadInt32("frmAdressArten_scDaten__Steuerung", "A"c, Nothing))

                '(23.07.2014) wird auf Spalteninhalte und Ausrichtung selektiert und gespeichert
                'gespeicherten string lesen und in Array übertragen
                'direkt aus den Settings
                strWerte = fctReadString("frmAdressArten_dgvDatenAnzeige_SI", "A"c, Nothing)
                ' Format is Name:DisplayIndex:Width per column, joined by ";", as built in
                ' subSchreibenSettings; example "Adressart:3:250;SRF:6:40".
                arrSearchColumnWidth = strWerte.Split(CChar(";"))

                For Each arrWerte In arrSearchColumnWidth
                    ' Part 0 names the grid column, part 1 is its display position and part 2 its
                    ' width.
                    Dim arrMinW As String() = arrWerte.Split(CChar(":"))

                    '(23.07.2014) Wertezuweisung Spaltengröße und DisplayIndex
                    With dgvDatenAnzeige.Columns.Item(arrMinW(0))
                        .DisplayIndex = CInt(arrMinW(1))  'Reihenfolge getauscht
                        ' Only columns without an auto-size mode get the saved width; with the
                        ' example above Adressart (Fill) only moves to position 3, while SRF also
                        ' gets width 40.
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet _
                            OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                            .Width = CInt(arrMinW(2))   'Mindest Breite
                        End If
                    End With

                Next
            Else
                ' Mono's scaling of the form leaves the fixed Panel2 a few pixels high: the designer's distance again
                scDGV__Daten.SplitterDistance = 219
            End If

        Catch ex As Exception

            fctShowMessageError({Me.Name, "subLesenSettings", Err.Number.ToString, Err.Description,
                "Fehler beim Lesen der Einstellungen"}, "Lesen Einstellungen",
                MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

            ' A zero size makes the next Load take the default branch instead of failing on the
            ' same stored values again.
            siGr = New Size(0, 0)
            subWriteSize("frmAdressArten_Size", siGr, "A"c, Nothing)

            bolSizeReset = True

        End Try

    End Sub

    Sub subSchreibenSettings()

        'Form Grösse und Position speichern

        Dim intCount As Integer
        Dim sb As System.Text.StringBuilder

        '1. Try
        Try

            ' After a failed read nothing is saved, so the reset size written there stays in
            ' place.
            If bolSizeReset Then Exit Sub   'Reset for both - Form and Controls

            'Fenstergröße wird immer gespeichert
            subWriteSize("frmAdressArten_Size", Me.Size, "A"c, Nothing)
            subWritePoint("frmAdressArten_Location", Me.Location, "A"c, Nothing)
            subWriteInt32("frmAdressArten_scDGV__Daten", scDGV__Daten.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmAdressArten_scDaten__Steuerung", scDaten__Steuerung.SplitterDistance, "A"c, Nothing)


            '(23.07.2014) Spalten werden nun mit Position und breite der Spalten gespeichert
            'string in der Datenbank speichern - getrennt mit ;
            sb = New Text.StringBuilder(2000)
            ' The counter puts ";" only between entries; two columns give "A:0:50;B:1:80". Column
            ' names must not contain ":" or ";", which the names set in subDatenBindung don't.
            intCount = 0

            For Each Col As DataGridViewColumn In dgvDatenAnzeige.Columns

                intCount += 1           'Trennzeichen nicht vor dem ersten Key einfügen

                If intCount <> 1 Then
                    sb.Append(";")
                End If

                'Key:Value - hier sind die Werte die den Schlüssel identifizieren zu speichern
                '0 = Name
                '1 = Position in Spalten (DisplayIndex - auswertbar ist der Wert nach dem 1. Splitten des arry nach Spalten
                '2 = Breite (IDX_NAME + 1) verweist auf die Breite der Spalte
                sb.Append(Col.Name.ToString & ":" & Col.DisplayIndex.ToString & ":" & Col.Width.ToString)

            Next

            'save in settings 
            subWriteString("frmAdressArten_dgvDatenAnzeige_SI", sb.ToString(), "A"c, Nothing)

        Catch ex As Exception

            fctShowMessageError({Me.Name, "subSchreibenSettings", Err.Number.ToString, Err.Description,
                "Fehler beim Schreiben der Einstellungen"}, "Schreiben Einstellungen",
                MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try

    End Sub

#End Region 'Settings - Einstellungen / Form - Grösse / Speicherung

#Region "Eingabefelder "

    ' Mono validates every child when the form closes (.NET the active control only), which refuses
    ' the close for an empty number box and writes 0 for it into the row; the forms check their data.
    Public Overrides Function ValidateChildren() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Every close comes through here. With OK or the window button, a NEW row is saved or
    ''' discarded, and other pending changes are confirmed, validated and written or rejected. With
    ''' Cancel, a NEW row is discarded or, if declined, saved, and other pending changes are
    ''' rejected on Yes or otherwise validated and written. Any insert outcome, failed validation or
    ''' failed update cancels the close. Only a real close writes the layout and sets DialogResult
    ''' from bolChanges.
    ''' </summary>
    Private Sub frmAdressarten_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try

            'Change-Record Actions (Mono raises the close of a button's DialogResult before its Click, as UserClosing with the DialogResult set)
            If e.CloseReason = CloseReason.None Or DialogResult <> DialogResult.None Then
                ' Any close raised without a reason or with a DialogResult already set is refused,
                ' and the form stays open.
                e.Cancel = True
                ClosingFehlgeleitet = False     '27.8.2014
                Exit Sub
            Else

                'OK:         Daten Speichern
                'Abbrechen:  Daten verwerfen + Neueingabe verlassen
                'Kreuz:      Daten Speichern

                Select Case strCloseWoher       ' Modul: Abbrechen (ABBRECHEN)    OK: (OK)    Kreuz: (KREUZ)

                    Case "KREUZ", "OK"

                        ' During an insert the form is never closed: both answers end the insert
                        ' and cancel the close.
                        If strAktion = "NEW" Then

                            'MessageBox Neuer Datensatz verwerfen?
                            If fctCrossIncludeMonitoring("Einfügen fortsetzen?") = Windows.Forms.DialogResult.Yes Then
                                'Validierung
                                If fctValidierung() Then
                                    e.Cancel = True
                                    Exit Sub
                                Else
                                    'Daten sichern
                                    Try
                                        ' subNewRecord rethrows after its own message, so a failed
                                        ' insert keeps the form open with the new row intact.
                                        subNewRecord()
                                    Catch
                                        e.Cancel = True : Exit Sub
                                    End Try
                                    bs.EndEdit()
                                    ds.AcceptChanges()
                                    bolChanges = True

                                    'enable dgv
                                    dgvDatenAnzeige.Enabled = True
                                    btnAbbrechen.Text = "Abbrechen"
                                    btnOK.Text = "OK"
                                    strAktion = "EDIT"
                                    Me.Text = arrFormText(0)

                                    e.Cancel = True
                                    ' Re-enables the buttons btnInsert disabled, according to the
                                    ' rights.
                                    subZR() 'Reset access rights / 03.11.16
                                    Exit Sub
                                End If
                            Else
                                'Kein Einfügen
                                bs.EndEdit()
                                ' RejectChanges removes the added row entirely, since rows in the
                                ' Added state are dropped rather than reverted.
                                ds.RejectChanges()

                                'enable dgv
                                dgvDatenAnzeige.Enabled = True
                                btnAbbrechen.Text = "Abbrechen"
                                btnOK.Text = "OK"
                                strAktion = "EDIT"
                                Me.Text = arrFormText(0)
                                e.Cancel = True
                                ' Reselects the current row, which the grid has no guarantee of
                                ' having after the added row was removed.
                                If Not dgvDatenAnzeige.CurrentRow Is Nothing Then dgvDatenAnzeige.CurrentRow.Selected = True
                                subZR() 'Reset access rights / 03.11.16
                                Exit Sub
                            End If

                        Else

                            bs.EndEdit()

                            ' EndEdit above moves pending control values into the row first, so
                            ' this check includes the last edit.
                            If ds.HasChanges Then
                                'UPDATE
                                'Kein NEW

                                If fctCrossCloseMonitoring() = Windows.Forms.DialogResult.Yes Then
                                    'Validierung
                                    If fctValidierung() Then
                                        e.Cancel = True
                                        Exit Sub
                                    Else
                                        'UPDATE
                                        bs.EndEdit()
                                        ' False means the write failed or a conflict was resolved
                                        ' by reloading; the form stays open so the user sees the
                                        ' current data.
                                        If Not fctUpdate() Then
                                            e.Cancel = True
                                            Exit Sub
                                        End If
                                    End If
                                Else
                                    'keine Änderungen übernehmen
                                    ds.RejectChanges()
                                End If

                            End If

                            ' Reached when the close continues; the rights are reapplied before
                            ' the layout is saved.
                            subZR() 'Reset access rights / 03.11.16

                        End If

                    ' For Cancel, the prompts work the other way round: Yes discards and any other
                    ' answer saves.
                    Case "ABBRECHEN"
                        'ABBRECHEN: DS.rejectchanges (siehe oben)

                        If strAktion = "NEW" Then

                            'MessageBox Neuer Datensatz abbrechen?
                            If fctCrossIncludeMonitoring("Abbrechen fortsetzen?") = Windows.Forms.DialogResult.Yes Then

                                'NEW verwerfen
                                bs.CancelEdit()
                                ' CancelEdit drops the pending AddNew row and RejectChanges
                                ' reverts anything else left pending in ds.
                                ds.RejectChanges()

                                'enable dgv
                                dgvDatenAnzeige.Enabled = True
                                btnAbbrechen.Text = "Abbrechen"
                                btnOK.Text = "OK"
                                strAktion = "EDIT"
                                Me.Text = arrFormText(0)

                                e.Cancel = True
                                If Not dgvDatenAnzeige.CurrentRow Is Nothing Then dgvDatenAnzeige.CurrentRow.Selected = True
                                subZR() 'Reset access rights / 03.11.16
                                Exit Sub
                            Else
                                'UPDATE
                                If fctValidierung() Then
                                    ' Declining to cancel a NEW row means saving it, with the same
                                    ' validation and insert as the OK path.
                                    e.Cancel = True
                                    Exit Sub
                                Else
                                    'UPDATE
                                    Try
                                        subNewRecord()
                                    Catch
                                        e.Cancel = True : Exit Sub
                                    End Try
                                    bs.EndEdit()
                                    ds.AcceptChanges()
                                    bolChanges = True

                                    'enable dgv
                                    dgvDatenAnzeige.Enabled = True
                                    btnAbbrechen.Text = "Abbrechen"
                                    btnOK.Text = "OK"
                                    strAktion = "EDIT"
                                    Me.Text = arrFormText(0)

                                    e.Cancel = True
                                    subZR() 'Reset access rights / 03.11.16
                                    Exit Sub

                                End If
                            End If
                        Else
                            bs.EndEdit()

                            If ds.HasChanges Then       'Results True

                                ' Yes confirms the cancel and discards; any other answer validates
                                ' and writes as OK would.
                                If fctCrossCancelMonitoring() = Windows.Forms.DialogResult.Yes Then

                                    ds.RejectChanges()

                                Else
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

                            subZR() 'Reset access rights / 03.11.16

                        End If

                End Select

            End If

            ' Only closes that were not cancelled reach this point, so the layout is saved once,
            ' on the real close.
            subSchreibenSettings()

            ' Yes tells the caller that at least one write happened while the form was open.
            If bolChanges Then
                Me.DialogResult = Windows.Forms.DialogResult.Yes
            Else
                Me.DialogResult = Windows.Forms.DialogResult.No
            End If


        Catch ex As Exception
            fctShowMessageError({Me.Name, "Form_Closing", Err.Number.ToString, Err.Description,
                             "Probleme beim Schließen der Form"}, "Form Schließen",
                             MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' Copies the numeric box into the row and stores 0 as DBNull, matching the "..." null display
    ''' in the grid. Comparing the Text with 0 converts it to a number: "0" becomes DBNull and an
    ''' empty box, "12" is stored as 12. Text that doesn't convert, such as an empty box, throws and
    ''' is ignored, leaving the row unchanged.
    ''' </summary>
    Private Sub nudSRF_LostFocus(sender As Object, e As EventArgs) Handles nudSRF.LostFocus
        '23.07.2014 Anpassung an dgv - Behandlung im Binding Source 

        Try
            'Wertetransfer SRF   --> bie binding ohen diesen Schritt aktivieren
            bs.Current("SRF") = IIf(nudSRF.Text = 0, DBNull.Value, nudSRF.Text)
            ' The box is cleared for 0 so that it shows the same empty value the row now holds.
            nudSRF.Text = IIf(nudSRF.Text = 0, "", nudSRF.Text)

        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Writes the trimmed text into the row directly as well as into the box, so the stored value
    ''' and the duplicate check both see it without leading or trailing spaces. Errors are
    ''' swallowed, for example when there is no current row.
    ''' </summary>
    Private Sub txbAdressartKBZ_LostFocus(sender As Object, e As EventArgs) Handles txbAdressartKBZ.LostFocus
        '==============================================================

        '20.06.2016 Leerzeichen vor Text entfernen

        Try

            bs.Current("AdressartKurzbezeichnung") = txbAdressartKBZ.Text.Trim()
            txbAdressartKBZ.Text = txbAdressartKBZ.Text.Trim()


        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Same trimming as for the short name, for the full address-type name, so a value like " Kunde
    ''' " is stored and compared as "Kunde".
    ''' </summary>
    Private Sub txbAdressart_LostFocus(sender As Object, e As EventArgs) Handles txbAdressart.LostFocus
        '==============================================================

        '20.06.2016 Leerzeichen vor Text entfernen

        Try

            bs.Current("Adressart") = txbAdressart.Text.Trim()
            txbAdressart.Text = txbAdressart.Text.Trim()


        Catch
        End Try

    End Sub

#End Region 'Eingabefelder 

End Class
