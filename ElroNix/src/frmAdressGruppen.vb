' Maintains the address-group table in a form. Rows come from the stored procedure
' usp_SelectAdressgruppenKomplex into a DataSet, and a BindingSource filtered to DelFlag = 0 feeds
' both the grid and the detail fields. Edits and soft deletes go back through da.Update using
' commands from a SqlCommandBuilder, while new rows are written by usp_IdentityNewAdressGruppen.
' The field strAktion ("EDIT", "NEW", "DEL") carries the mode between the buttons, RowValidating,
' fctAktion, fctValidierung and FormClosing. FormClosing finishes or discards an insert and then
' cancels the close, so only a close in edit mode lets the form go. The caller must assign ZR
' before the form is shown, because subZR runs on Shown and reads its elements 1 to 3.
Option Compare Text
Imports System.Text
Public Class frmAdressGruppen
    ''' <summary>
    ''' The adapter fills the table through the stored procedure in cmd, and its Update writes edits
    ''' and DelFlag changes back using the commands that cb derives.
    ''' </summary>
    Private da As SqlClient.SqlDataAdapter
    Private ds As DataSet
    Private cmd As SqlClient.SqlCommand
    Private con As SqlClient.SqlConnection
    ''' <summary>
    ''' The grid and the bound text boxes and check boxes share this one BindingSource, so selecting
    ''' a grid row moves bs.Current and the detail fields follow it.
    ''' </summary>
    Private bs As BindingSource
    ''' <summary>
    ''' Built from da once the table is filled; it generates the update and delete commands that
    ''' fctUpdate relies on, since da itself is only given a select command.
    ''' </summary>
    Private cb As SqlClient.SqlCommandBuilder

    ''' <summary>
    ''' RowValidating does nothing while this is False: before Load has finished and while
    ''' btnInsert_Click is adding the new row.
    ''' </summary>
    Private bolStart As Boolean = False
    ''' <summary>
    ''' One of "EDIT", "NEW" or "DEL". Option Compare Text makes the comparisons against these
    ''' literals case-insensitive.
    ''' </summary>
    Private strAktion = "EDIT"
    Private bolAktionOK As Boolean = False
    ''' <summary>
    ''' True while the grid lacks focus, so moving from the grid into the detail fields does not
    ''' start the save prompt in RowValidating.
    ''' </summary>
    Private bolLostDGV As Boolean = False
    ''' <summary>
    ''' Set once any write has reached the database, and it stays set. FormClosing turns it into
    ''' DialogResult Yes, and otherwise into No.
    ''' </summary>
    Private bolChanges As Boolean = False
    Private strWertvergleich As String
    Private intAktuellePosition As Integer
    Private intAktion As Integer = 0
    ''' <summary>
    ''' One name serves as the DataTable name for Fill and Update and as the BindingSource
    ''' DataMember.
    ''' </summary>
    Private strTabelle = "AdressGruppen"
    ''' <summary>
    ''' Index 0 is the normal title, 1 the insert title and 2 the delete title.
    ''' </summary>
    Private arrFormText() As String = {"Adress-Gruppen", "Adress-Gruppe einfügen", "Adress-Gruppe löschen"}
    ''' <summary>
    ''' "KREUZ" is the default and covers any close not started by a button. btnOK_Click sets "OK"
    ''' and btnAbbrechen_Click sets "ABBRECHEN" before calling Close.
    ''' </summary>
    Private strCloseWoher As String = "KREUZ"
    Private ClosingFehlgeleitet As Boolean = False
    Private strMessageboxText As String
    Private strMessageboxTitel As String
    Private drResult As DialogResult
    Private _Aussensteuerung As Boolean
    ''' <summary>
    ''' Set when reading the saved layout fails. subSchreibenSettings then keeps the zeroed size, so
    ''' the next opening falls back to the designer layout.
    ''' </summary>
    Private bolSizeReset As Boolean = False
    ''' <summary>
    ''' Access-right flags read by subZR: 1 enables the data and control groups, 2 the insert button
    ''' and 3 the delete button. Element 0 is not read here.
    ''' </summary>
    Private _ZR() As Boolean

    Public Property Aussensteuerung() As Boolean
        Get
            Return _Aussensteuerung
        End Get
        Set(value As Boolean)
            _Aussensteuerung = value
        End Set
    End Property

    Public Property ZR() As Boolean()
        Get
            Return _ZR
        End Get
        Set(value As Boolean())
            _ZR = value
        End Set
    End Property

    ''' <summary>
    ''' Shown follows Load, so the rights are applied after the data, bindings and layout are in
    ''' place.
    ''' </summary>
    Private Sub Form_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        subZR()
    End Sub

    ''' <summary>
    ''' Everything is disabled first and then re-enabled per right. If ZR is Nothing or shorter than
    ''' four elements, the exception arrives after the disabling, so the form stays locked. It also
    ''' runs after each insert ends, to restore the buttons that btnInsert_Click turned off.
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
            If ZR(2) Then
                btnInsert.Enabled = True
            End If
            If ZR(3) Then
                btnDelete.Enabled = True
            End If
        Catch ex As Exception
            fctShowMessageError({Me.Name, "subZR", Err.Number, Err.Description, "Fehler beim Setzen der Zugriffsrechte"}, "Zugriffs-Rechte", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' The order matters: subDBZugriff creates bs, subDatenBindung needs bs to bind, and
    ''' subLesenSettings looks grid columns up by the names that subDatenBindung gives them.
    ''' </summary>
    Private Sub Form_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        MakeDatenPool(False)
        subDBZugriff()
        subDatenBindung()
        subLesenSettings()
        Me.Text = arrFormText(0)
        Call subControlStyle(Me, False, False)

        ' Whether tooltips show comes from the stored setting.
        ttGruppe.Active = subReadBoolean("SysQuickInfo", "A", Nothing)     'TooltipsAktivieren

        dgvDatenAnzeige.Focus()
        ' An empty table leaves nothing selected.
        If dgvDatenAnzeige.Rows.Count > 0 Then
            dgvDatenAnzeige.Rows(0).Selected = True
        End If

        ' From here on, leaving a grid row triggers fctAktion through RowValidating.
        bolStart = True
    End Sub

    Public Sub subDBZugriff()
        ' Runs before strConnectionString is read on the next lines.
        subAktuelleDatenbank()

        Dim intCount As Integer

        Try
            con = New SqlClient.SqlConnection
            con.ConnectionString = strConnectionString
            ds = New DataSet
            cmd = New SqlClient.SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectAdressgruppenKomplex"
            da = New SqlClient.SqlDataAdapter(cmd)
            ' AddWithKey takes the key and column constraints from the result schema into the
            ' DataTable.
            da.MissingSchemaAction = MissingSchemaAction.AddWithKey

            ' Constraints are off while filling and are enforced again afterwards. If the loaded
            ' rows still break a constraint, the exception from re-enabling lands in the catch.
            ds.EnforceConstraints = False
            intCount = da.Fill(ds, strTabelle)
            ds.EnforceConstraints = True

            cb = New SqlClient.SqlCommandBuilder(da)
            bs = New BindingSource()

            bs.DataSource = ds
            bs.DataMember = strTabelle

            ' Soft-deleted rows stay in the DataTable but are hidden from the grid and fields. A
            ' row whose DelFlag is set to True by btnDelete_Click drops out of the view.
            bs.Filter = "DelFlag = 0"


            ' The key column comes back read-only with the schema. It is opened here because
            ' btnInsert_Click writes the placeholder 0 into it and subNewRecord writes the
            ' returned identity.
            For Each column As DataColumn In ds.Tables(strTabelle).Columns
                If column.ColumnName = "AdressGruppenIdent" Then
                    column.ReadOnly = False
                End If
            Next
        Catch ex As Exception
            fctShowMessageError({Me.Name, "subDBZugriff", Err.Number, Err.Description, "Fehler bei Datenbankzugriff"}, "Datenbankzugriff", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' The grid columns are built by hand. Their Name values, such as "AdressGruppenKBZ" and
    ''' "AdressGruppen", differ from the data fields and are the keys that subLesenSettings and
    ''' subSchreibenSettings store.
    ''' </summary>
    Public Sub subDatenBindung()
        Try
            Dim dgvtbcAdressGruppenIdent As New DataGridViewTextBoxColumn
            Dim dgvcbcDelFlag As New DataGridViewCheckBoxColumn
            Dim dgvtbcKBZ As New DataGridViewTextBoxColumn
            Dim dgvtbcAG As New DataGridViewTextBoxColumn

            Dim dgvtbcSRF As New DataGridViewTextBoxColumn
            Dim dgvcbcLieferantenSperre As New DataGridViewCheckBoxColumn
            Dim dgvcbcSperre As New DataGridViewCheckBoxColumn

            With dgvtbcAdressGruppenIdent
                .DataPropertyName = "AdressGruppenIdent"
                .HeaderText = "AdressGruppenIdent"
                .Name = "AdressGruppenIdent"
                .Visible = False
            End With

            With dgvcbcDelFlag
                .DataPropertyName = "DelFlag"
                .HeaderText = "DelFlag"
                .Name = "DelFlag"
                .Visible = False
            End With

            With dgvtbcKBZ
                .DataPropertyName = "AdressGruppenKurzbezeichnung"
                .HeaderText = "Kurzzeichen"
                .Name = "AdressGruppenKBZ"
                .Visible = True
            End With

            With dgvtbcAG
                .DataPropertyName = "AdressGruppenBezeichnung"
                .HeaderText = "Adressen-Gruppe"
                .Name = "AdressGruppen"
                .Visible = True
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With

            Dim columnStyleSRF As New DataGridViewCellStyle
            ' SRF is kept as DBNull where the user entered 0 (see nudSRF_LostFocus and
            ' subNewRecord), and the grid shows "..." for it.
            columnStyleSRF.NullValue = "..."
            columnStyleSRF.Alignment = DataGridViewContentAlignment.MiddleCenter

            With dgvtbcSRF
                .DefaultCellStyle = columnStyleSRF
                .DataPropertyName = "SRF"
                .HeaderText = "SRF"
                .Name = "SRF"
                .Visible = True
            End With

            With dgvcbcSperre
                .DataPropertyName = "Sperre"
                .HeaderText = "Sperre"
                .Name = "Sperre"
                .SortMode = DataGridViewColumnSortMode.Automatic
                .Visible = True
            End With

            With dgvcbcLieferantenSperre
                .DataPropertyName = "LieferantenSperre"
                .HeaderText = "Sperre Lieferanten"
                .Name = "LieferantenSperre"
                .SortMode = DataGridViewColumnSortMode.Automatic
                .Visible = True
            End With

            With dgvDatenAnzeige
                .Columns.Add(dgvtbcAdressGruppenIdent)
                .Columns.Add(dgvcbcDelFlag)
                .Columns.Add(dgvtbcKBZ)
                .Columns.Add(dgvtbcAG)
                .Columns.Add(dgvtbcSRF)
                .Columns.Add(dgvcbcSperre)
                .Columns.Add(dgvcbcLieferantenSperre)
            End With

            ' These lines run after the columns are added and replace the sort modes set above, so
            ' SRF, Sperre and LieferantenSperre cannot be sorted by a header click.
            dgvDatenAnzeige.Columns("SRF").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvDatenAnzeige.Columns("SRF").SortMode = DataGridViewColumnSortMode.NotSortable
            dgvDatenAnzeige.Columns("Sperre").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvDatenAnzeige.Columns("Sperre").SortMode = DataGridViewColumnSortMode.NotSortable
            dgvDatenAnzeige.Columns("LieferantenSperre").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvDatenAnzeige.Columns("LieferantenSperre").SortMode = DataGridViewColumnSortMode.NotSortable

            With dgvDatenAnzeige
                .DataSource = bs
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            End With

            With txbAdressGruppenKBZ
                .DataBindings.Add(New Binding("Text", bs, "AdressGruppenKurzBezeichnung"))
            End With
            With txbAdressGruppe
                .DataBindings.Add(New Binding("Text", bs, "AdressGruppenBezeichnung"))
            End With
            With nudSRF
                ' The numeric box is bound through its Text, and nudSRF_LostFocus turns a 0 into
                ' DBNull in the row.
                .DataBindings.Add(New Binding("Text", bs, "SRF"))
            End With
            ' Mono's Binding constructor drops formattingEnabled, and an unformatted DBNull fails on
            ' a new row; the collection's Add keeps it.
            With chbSperre
                .DataBindings.Add("Checked", bs, "Sperre", True)
            End With
            With chbLieferantenSperre
                .DataBindings.Add("Checked", bs, "LieferantenSperre", True)
            End With


        Catch ex As Exception
            fctShowMessageError({Me.Name, "subDatenBindung", Err.Number, Err.Description, "Fehler bei Datenbindung"}, "Datenbindung", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Writes bs.Current to the database with the insert procedure instead of da.Update, then puts
    ''' the returned identity into the row. If anything fails, the error is shown and
    ''' AdressGruppenIdent keeps the placeholder 0, which FormClosing checks to tell success from
    ''' failure.
    ''' </summary>
    Public Sub subNewRecord()
        Try

            Dim cmdInsert As SqlClient.SqlCommand

            Try
                ' The connection string can only be set while the connection is closed. The
                ' Finally below closes it after every insert, and Fill and Update close it again
                ' themselves.
                con.ConnectionString = strConnectionString

                cmdInsert = New SqlClient.SqlCommand()
                cmdInsert.Connection = con
                cmdInsert.CommandType = CommandType.StoredProcedure
                cmdInsert.CommandText = "usp_IdentityNewAdressGruppen"


                With cmdInsert.Parameters
                    ' All values come from bs.Current, which is the new row, because the grid
                    ' stays disabled for the whole insert.
                    .Add("@DelFlag", SqlDbType.Bit).Value = bs.Current("DelFlag")
                    .Add("@AdressGruppenKurzBezeichnung", SqlDbType.Char, 3).Value = bs.Current("AdressGruppenKurzBezeichnung")
                    .Add("@AdressGruppenBezeichnung", SqlDbType.VarChar, 50).Value = bs.Current("AdressGruppenBezeichnung")
                    ' OrElse keeps a DBNull from being compared with 0. For example, SRF DBNull or
                    ' 0 is sent as NULL, and SRF 5 is sent as 5.
                    .Add("@SRF", SqlDbType.TinyInt).Value = IIf(IsDBNull(bs.Current("SRF")) = True OrElse bs.Current("SRF") = 0, DBNull.Value, bs.Current("SRF"))
                    .Add("@Sperre", SqlDbType.Bit).Value = bs.Current("Sperre")
                    .Add("@LieferantenSperre", SqlDbType.Bit).Value = bs.Current("LieferantenSperre")

                    ' The new key is read back as TinyInt, so it arrives in the range 0 to 255.
                    .Add("@identity", SqlDbType.TinyInt).Direction = ParameterDirection.Output
                End With

                If con.State = ConnectionState.Closed Then
                    con.Open()
                End If

                cmdInsert.ExecuteNonQuery()

                ' The real key replaces the placeholder 0, which is how the callers in FormClosing
                ' see that the insert worked.
                bs.Current("AdressGruppenIdent") = cmdInsert.Parameters("@identity").Value

                ' Marks the inserted row Unchanged so a later da.Update does not send it a second
                ' time.
                ' Mono drops a pending AddNew row on AcceptChanges, so the new row is ended first.
                bs.EndEdit()
                ds.AcceptChanges()

            Catch ex As Exception
                fctShowMessageError({Me.Name, "subNewRecord", Err.Number, Err.Description, "Anlegen eines Datensatzes nicht möglich"}, "Neuer Ort", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            End Try
        Finally
            ' The connection is closed whether the insert succeeded or its error was shown.
            con.Close()
        End Try
    End Sub

    Private Sub btnInsert_Click(sender As Object, e As System.EventArgs) Handles btnInsert.Click
        Try
            ' A pending edit of the row being left is saved or discarded first, as on a row change;
            ' the AcceptChanges or RejectChanges that ends the insert would drop it unwritten.
            If fctAktion() Then Exit Sub

            gbDaten.Enabled = True
            gbSteuerung.Enabled = True

            ' This keeps RowValidating, raised while AddNew moves the position, from running
            ' fctAktion on the new row.
            bolStart = False
            dgvDatenAnzeige.Enabled = False
            ' Mono leaves the position on the old row after AddNew.
            bs.Position = bs.IndexOf(bs.AddNew())
            Me.Text = arrFormText(1)
            ' 0 is the placeholder key. fctValidierung filters on it to skip the new row itself,
            ' and FormClosing reads it to detect a failed insert.
            bs.Current("AdressGruppenIdent") = 0
            bs.Current("DelFlag") = False
            ' The check box and the row field are both set, so the control shows the value before
            ' its binding pushes anything.
            chbSperre.Checked = 0
            bs.Current("Sperre") = 0
            chbLieferantenSperre.Checked = 0
            bs.Current("LieferantenSperre") = 0
            ' Empty strings instead of DBNull let fctValidierung read these fields into String
            ' variables without a cast error.
            bs.Current("AdressGruppenKurzBezeichnung") = ""
            bs.Current("AdressGruppenBezeichnung") = ""
            btnInsert.Enabled = False
            btnDelete.Enabled = False
            dgvDatenAnzeige.Enabled = False
            btnAbbrechen.Text = "Verwerfen"
            btnOK.Text = "Sichern"
            ' In "NEW" mode RowValidating stays quiet, and FormClosing treats any close as the end
            ' of the insert.
            strAktion = "NEW"
            Me.Text = arrFormText(1)
            bolStart = True
            ClosingFehlgeleitet = True

        Catch ex As Exception
            fctShowMessageError({Me.Name, "btnInsert_Click", Err.Number, Err.Description, "Probleme beim Anlegen eines neuen Records"}, "Neuer Datensatz", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' Deletion is soft. DelFlag becomes True, fctAktion asks for confirmation and writes the
    ''' change through da.Update, and the filter then hides the row.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As System.EventArgs) Handles btnDelete.Click
        Try
            bs.Current("DelFlag") = True
            strAktion = "DEL"
            Me.Text = arrFormText(2)
            Call fctAktion()
        Catch ex As Exception
            fctShowMessageError({Me.Name, "btnDelete_Click", Err.Number, Err.Description, "Probleme beim Löschen des Datensatzes"}, "Löschen Datensatz", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when fctValidierung rejects the row, which tells the caller to keep the
    ''' user where they are. Every other path, including no changes at all, returns the default
    ''' False.
    ''' </summary>
    Public Function fctAktion() As Boolean
        Dim drResult As DialogResult
        ' Pushes pending edits from the bound controls into the row, so HasChanges sees them.
        bs.EndEdit()

        If ds.HasChanges Then
            ' In "DEL" mode fctValidierung returns False at once, so a delete is never blocked
            ' here.
            If fctValidierung() Then
                Return True
            End If
            Select Case strAktion
                Case "EDIT"
                    ' A Yes saves through fctUpdate. Any other answer rolls back every pending
                    ' change in the DataSet, not only the current row.
                    drResult = fctCrossChangeMonitoring()
                    If drResult = System.Windows.Forms.DialogResult.Yes Then
                        Call fctUpdate()
                    Else
                        ds.RejectChanges()
                    End If
                Case "DEL"
                    drResult = fctCrossDeleteMonitoring()
                    If drResult = System.Windows.Forms.DialogResult.Yes Then
                        Call fctUpdate()
                        ' strAktion goes back to "EDIT" whatever the answer, so the next row
                        ' change is treated as an edit again.
                        strAktion = "EDIT"
                    Else
                        ds.RejectChanges()
                        strAktion = "EDIT"
                    End If
                    Me.Text = arrFormText(0)
            End Select
        End If
    End Function

    ''' <summary>
    ''' Returns True when the rows were written, or when the user chose to discard after a
    ''' concurrency conflict. Returns False after a reload or any other error. FormClosing cancels
    ''' the close on False. For example, if another session changed the row and the user answers
    ''' Yes, the table is reloaded, False comes back and the form stays open showing the current
    ''' data.
    ''' </summary>
    Public Function fctUpdate() As Boolean
        Try
            da.Update(ds, strTabelle)
            ' Any successful write here makes the form report DialogResult Yes on closing.
            bolChanges = True
            Return True
        Catch ex As DBConcurrencyException
            Dim drResult As Integer
            Select Case strAktion
                Case "NEW"
                Case "EDIT", "DEL"
                    drResult = fctCrossUpdateMonitoring()
                    If drResult = DialogResult.Yes Then
                        Call subDatasetFill()
                        Return False
                    Else
                        ' The local changes are dropped, and True lets a pending close go ahead.
                        ds.RejectChanges()
                        Return True
                    End If
            End Select
        Catch ex As Exception
            fctShowMessageError({Me.Name, "subUpdate", Err.Number, Err.Description _
, "Fehler aufgetreten. Bitte verständigen Sie den Systemadministrator!"}, "Parallelitätsverletzung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Function

    ''' <summary>
    ''' Clear throws away all local rows and pending changes before refilling. Constraints are
    ''' switched off during the fill for the same reason as in subDBZugriff.
    ''' </summary>
    Public Sub subDatasetFill()
        Try
            ds.Clear()
            ds.EnforceConstraints = False
            da.Fill(ds, strTabelle)
            ds.EnforceConstraints = True
        Catch ex As Exception
            fctShowMessageError({Me.Name, "subDatasetFill", Err.Number, Err.Description, "Probleme beim Laden"}, "Parallelitätsverletzung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub dgvDatenAnzeige_GotFocus(sender As Object, e As System.EventArgs) Handles dgvDatenAnzeige.GotFocus
        bolLostDGV = False
    End Sub

    Private Sub dgvDatenAnzeige_LostFocus(sender As Object, e As System.EventArgs) Handles dgvDatenAnzeige.LostFocus
        bolLostDGV = True
    End Sub

    ''' <summary>
    ''' Acts only when Load has finished (bolStart), the grid still has focus and no insert is
    ''' running. If fctAktion reports a failed validation, e.Cancel keeps the selection on the row
    ''' being left.
    ''' </summary>
    Private Sub dgvDatenAnzeige_RowValidating(sender As Object, e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvDatenAnzeige.RowValidating

        If Not (Not bolStart Or bolLostDGV Or strAktion = "NEW") Then
            Dim bolResult As Boolean
            bolResult = fctAktion()
            If bolResult Then
                e.Cancel = True
                bolResult = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the row is invalid and False when it may be saved, the reverse of the
    ''' usual sense. Empty fields are checked on the text boxes, and duplicates are checked against
    ''' the other rows of the DataTable.
    ''' </summary>
    Public Function fctValidierung() As Boolean
        If strAktion = "DEL" Then      'Löschfall ohne Validierung
            Exit Function
        End If

        ' Trim makes a field of only spaces count as empty. Focus moves to the offending box so
        ' the user can fix it.
        If txbAdressGruppenKBZ.Text.Trim.Length = 0 Then
            MessageBox.Show("Das Feld KBZ Adress-Gruppe ist leer" + vbCrLf + vbCrLf + _
                            " Bitte die Daten anpassen", "Validierung")
            txbAdressGruppenKBZ.Focus()
            Return True
        End If
        If txbAdressGruppe.Text.Trim.Length = 0 Then
            MessageBox.Show("Das Feld Adress-Gruppe ist leer" + vbCrLf + vbCrLf + _
                            "Bitte die Daten anpassen", "Validierung")
            txbAdressGruppe.Focus()     ' --> Adress-Gruppe
            Return True
        End If

        Dim intIdent As Integer = 0, bolDelFlag As Boolean, strGruppe As String = Nothing, strKBZ As String = Nothing
        Dim dvMyView As DataView
        Dim drMyRowView As DataRowView
        Dim intPKIdent As Integer, bolDelFlagGesperrt As Boolean = False, strNeueAdressGruppe As String, strNeueAdressGruppeKBZ As String

        ' These values are cast straight to Integer and String, so the current row must not hold
        ' DBNull here; btnInsert_Click sets them for new rows.
        intPKIdent = bs.Current("AdressGruppenIdent")
        strNeueAdressGruppeKBZ = bs.Current("AdressGruppenKurzBezeichnung")
        strNeueAdressGruppe = bs.Current("AdressGruppenBezeichnung")

        Dim bolFoundAdressGruppe As Boolean, bolFoundAdressGruppeKBZ As Boolean
        Dim bolFoundAdressGruppeDouble As Boolean, bolFoundAdressGruppeKBZDouble As Boolean
        Dim bolFoundAdressGruppeDelFlaGesperrt As Boolean

        bolFoundAdressGruppe = False
        bolFoundAdressGruppeKBZ = False
        bolFoundAdressGruppeDelFlaGesperrt = False
        bolFoundAdressGruppeDouble = False
        bolFoundAdressGruppeKBZDouble = False

        ' The view is built on the whole table, not on bs, so rows hidden by DelFlag = 0 are
        ' compared too: the name of a soft-deleted group cannot be used again.
        dvMyView = New DataView(ds.Tables(strTabelle))
        ' Leaves out the row being checked. For example, editing key 7 gives the filter
        ' "AdressGruppenIdent <> 7", and a new row gives "<> 0".
        dvMyView.RowFilter = "AdressGruppenIdent <> " & bs.Current("AdressGruppenIdent")

        For Each drMyRowView In dvMyView
            intIdent = drMyRowView("AdressGruppenIdent")
            strGruppe = drMyRowView("AdressGruppenBezeichnung")
            strKBZ = drMyRowView("AdressGruppenKurzBezeichnung")
            bolDelFlag = drMyRowView("DelFlag")

            ' A match on either the name or the short code is enough. Both sides are trimmed and,
            ' under Option Compare Text, compared case-insensitively, so "Kunden " matches
            ' "kunden". The loop stops at the first hit.
            If strNeueAdressGruppe.Trim = strGruppe.Trim Or strNeueAdressGruppeKBZ.Trim = strKBZ.Trim Then
                bolFoundAdressGruppe = True
                If bolDelFlagGesperrt Then
                    bolFoundAdressGruppeDelFlaGesperrt = True
                    Exit For
                Else
                    Exit For
                End If
            End If
        Next

        If bolFoundAdressGruppe Then
            If bolFoundAdressGruppeDelFlaGesperrt Then
                MessageBox.Show("Die Adress-Gruppe ist schon vorhanden!" + vbCrLf + _
                                "Duplikat ist gesperrt!" + vbCrLf + vbCrLf + _
                                "Bitte die Daten anpassen", "Validierung")
                Return True
            Else
                MessageBox.Show("Die Adress-Gruppe ist schon vorhanden!" + vbCrLf + vbCrLf + _
                                "Bitte die Daten anpassen", "Validierung")
                Return True
            End If
        End If

        If bolFoundAdressGruppeDouble Then
            MessageBox.Show("Die Adress-Gruppe kommt mehrfach vor!" + vbCrLf + _
                            "Duplikat ist gesperrt!" + vbCrLf + vbCrLf + _
                            "Bitte die Daten anpassen", "Validierung")
            Return True
        End If

        If bolFoundAdressGruppeKBZDouble Then
            MessageBox.Show("Die Kurzbezeichnung für die AdressGruppe kommt mehrfach vor!" + vbCrLf + _
                            "Duplikat ist gesperrt!" + vbCrLf + vbCrLf + _
                            "Bitte die Daten anpassen", "Validierung")
            Return True
        End If

        ' No empty field and no duplicate: the row may be saved.
        Return False
    End Function

    ''' <summary>
    ''' "ABBRECHEN" sends FormClosing down the discard branches. The value is set back to "KREUZ"
    ''' after Close returns, because a cancelled close leaves the form open and a later title-bar
    ''' close must not be taken for Cancel.
    ''' </summary>
    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        Try
            strCloseWoher = "ABBRECHEN"
            Me.Close()
            strCloseWoher = "KREUZ"
        Catch ex As Exception
            fctShowMessageError({Me.Name, "btnAbbrechen_Click", Err.Number, Err.Description _
, "Probleme beim Abbrechen (Änderungsrücksetzung oder Verlassen der Form)"}, _
                                "Abbrechen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' The value is not reset, which makes no difference, since FormClosing handles "OK" and
    ''' "KREUZ" the same way.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try
            strCloseWoher = "OK"
            Me.Close()
        Catch ex As Exception
            fctShowMessageError({Me.Name, "btnAbbrechen_Click", Err.Number, Err.Description _
, "Probleme beim Abbrechen (Änderungsrücksetzung oder Verlassen der Form)"} _
, "Parallelitätsverletzung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Public Sub subLesenSettings()
        Dim arrSettings() As String
        Dim strColumn As String
        Dim arrColumn() As String

        Try
            ' Mono lays the form out only on Show, where the grid gains the hidden panKopf's height: now, so a saved distance stays
            Me.PerformLayout()
            ' An empty size means nothing was saved yet, or an earlier read failed and the size
            ' was reset to 0 × 0. In that case the designer layout is used.
            Dim sizActual As Size = fctReadSize("frmAdressGruppen_Size", "A", Nothing)
            If Not sizActual.IsEmpty Then
                Me.Size = fctReadSize("frmAdressGruppen_Size", "A", Nothing)
                Me.Location = fctReadPoint("frmAdressGruppen_Location", "A", Nothing)
                ' A stored 0 keeps the current distance. For example, a stored 0 leaves the
                ' designer value, and a stored 300 sets 300.
                Me.scDGV__Daten.SplitterDistance = If(fctReadInt32("frmAdressGruppen_scDGV__Daten", "A", Nothing) = 0, Me.scDGV__Daten.SplitterDistance, fctReadInt32("frmAdressGruppen_scDGV__Daten", "A", Nothing))
                Me.scDaten__Steuerung.SplitterDistance = If(fctReadInt32("frmAdressGruppen_scDaten__Steuerung", "A", Nothing) = 0, Me.scDaten__Steuerung.SplitterDistance, fctReadInt32("frmAdressGruppen_scDaten__Steuerung", "A", Nothing))

                ' The format is written by subSchreibenSettings as "Name:DisplayIndex:Width"
                ' entries joined by ";", for example "AdressGruppenKBZ:2:80;AdressGruppen:3:250".
                arrSettings = fctReadString("frmAdressGruppen_dgvDatenAnzeige_SI", "A", Nothing).Split(";")
                For Each strColumn In arrSettings
                    arrColumn = strColumn.Split(":")
                    With Me.dgvDatenAnzeige.Columns(arrColumn(0))
                        .DisplayIndex = arrColumn(1)
                        ' Only columns without an auto-size mode get their stored width. The Fill
                        ' column "AdressGruppen" sizes itself.
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                            .Width = arrColumn(2)
                        End If
                    End With
                Next
            Else
                ' Mono's scaling of the form leaves the fixed Panel2 a few pixels high: the designer's distance again
                Me.scDGV__Daten.SplitterDistance = 219
            End If
        Catch ex As Exception
            fctShowMessageError({Me.Name, "subLesenSettings", Err.Number, Err.Description, "Fehler beim Lesen der Einstellungen"}, "Lesen Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            ' Any read error zeroes the stored size, so the next opening uses the defaults.
            ' bolSizeReset then keeps the closing form from saving over that.
            subWriteSize("frmAdressGruppen_Size", New Size(0, 0), "A", Nothing)
            bolSizeReset = True
        End Try
    End Sub

    Public Sub subSchreibenSettings()
        Dim Settings As New StringBuilder(2000)
        Dim intColumnCounter As Integer
        Dim column As DataGridViewColumn

        Try
            ' After a failed read nothing is written, so the zeroed size survives until the next
            ' opening.
            If bolSizeReset Then Exit Sub

            subWriteSize("frmAdressGruppen_Size", Me.Size, "A", Nothing)
            subWritePoint("frmAdressGruppen_Location", Me.Location, "A", Nothing)
            subWriteInt32("frmAdressGruppen_scDGV__Daten", Me.scDGV__Daten.SplitterDistance, "A", Nothing)
            subWriteInt32("frmAdressGruppen_scDaten__Steuerung", Me.scDaten__Steuerung.SplitterDistance, "A", Nothing)

            intColumnCounter = 0
            ' Every grid column is written, the hidden ones included, in collection order; only
            ' the first entry has no leading ";". With seven columns this gives seven
            ' "Name:DisplayIndex:Width" entries.
            For Each column In Me.dgvDatenAnzeige.Columns
                intColumnCounter += 1
                If intColumnCounter <> 1 Then
                    Settings.Append(";")
                End If
                Settings.Append(column.Name.ToString & ":" & _
                                column.DisplayIndex.ToString & ":" & _
                                column.Width.ToString)
            Next
            subWriteString("frmAdressGruppen_dgvDatenAnzeige_SI", Settings.ToString, "A", Nothing)
        Catch ex As Exception
            fctShowMessageError({Me.Name, "subSchreibenSettings", Err.Number, Err.Description, "Fehler beim Schreiben der Einstellungen"}, "Schreiben Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ' Mono validates every child when the form closes (.NET the active control only), which refuses
    ' the close for an empty number box and writes 0 for it into the row; the forms check their data.
    Public Overrides Function ValidateChildren() As Boolean
        ' Returning True lets the close go ahead; FormClosing and fctValidierung do the checking
        ' instead.
        Return True
    End Function

    ''' <summary>
    ''' Decides per close source (strCloseWoher) and mode (strAktion) whether to save, discard or
    ''' keep the form open. Every insert branch ends the insert and then sets e.Cancel, so the form
    ''' stays open in edit mode. Only the edit branches reach the end, which saves the layout and
    ''' sets DialogResult.
    ''' </summary>
    Private Sub frmAdressGruppen_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try

            ' Closes with CloseReason.None are cancelled, and so is the one a button's DialogResult
            ' raises under Mono (before the Click, as UserClosing with the DialogResult set).
            If e.CloseReason = CloseReason.None Or DialogResult <> DialogResult.None Then
                ' Cancels the close and then returns without touching data or settings.
                e.Cancel = True
                ClosingFehlgeleitet = False
                Exit Sub
            End If

            Select Case strCloseWoher
                Case "KREUZ", "OK"
                    ' Under "KREUZ" or "OK", answering Yes finishes the insert, and any other
                    ' answer discards the new row.
                    If strAktion = "NEW" Then
                        If fctCrossIncludeMonitoring("Einfügen fortsetzen?") = DialogResult.Yes Then
                            If fctValidierung() Then
                                e.Cancel = True
                                Exit Sub
                            End If
                            Call subNewRecord()
                            ' The key is still the placeholder 0 when subNewRecord failed; its
                            ' error has already been shown, and the form stays in insert mode so
                            ' the user can correct and retry.
                            If bs.Current("AdressGruppenIdent") = 0 Then
                                e.Cancel = True
                                Exit Sub
                            End If
                            bs.EndEdit()
                            ds.AcceptChanges()
                            bolChanges = True
                            dgvDatenAnzeige.Enabled = True
                            btnAbbrechen.Text = "Abbrechen"
                            btnOK.Text = "OK"
                            strAktion = "EDIT"
                            Me.Text = arrFormText(0)
                            e.Cancel = True
                            ' Restores the insert and delete buttons according to ZR, since
                            ' btnInsert_Click turned them off.
                            Call subZR()
                            Exit Sub
                        Else
                            bs.EndEdit()
                            ' RejectChanges removes the added row from the table.
                            ds.RejectChanges()
                            dgvDatenAnzeige.Enabled = True
                            btnAbbrechen.Text = "Abbrechen"
                            btnOK.Text = "OK"
                            strAktion = "EDIT"
                            Me.Text = arrFormText(0)
                            e.Cancel = True
                            ' Highlights the row the grid lands on again after the new row is
                            ' gone.
                            If Not dgvDatenAnzeige.CurrentRow Is Nothing Then
                                dgvDatenAnzeige.CurrentRow.Selected = True
                            End If
                            Call subZR()
                            Exit Sub
                        End If
                    Else
                        ' Edit mode: pending control edits are flushed first. A Yes validates and
                        ' saves, and a failed validation or update keeps the form open. Any other
                        ' answer discards the changes and lets the close go ahead.
                        bs.EndEdit()
                        If ds.HasChanges Then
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
                                ds.RejectChanges()
                            End If
                        End If
                    End If
                ' Under "ABBRECHEN" a Yes discards, the reverse of the "KREUZ"/"OK" branch; in
                ' insert mode any other answer saves the new row instead.
                Case "ABBRECHEN"
                    If strAktion = "NEW" Then
                        If fctCrossIncludeMonitoring("Abbrechen fortsetzen?") = DialogResult.Yes Then
                            ' CancelEdit ends the pending AddNew, and RejectChanges drops anything
                            ' left in the DataSet.
                            bs.CancelEdit()
                            ds.RejectChanges()
                            dgvDatenAnzeige.Enabled = True
                            btnAbbrechen.Text = "Abbrechen"
                            btnOK.Text = "OK"
                            strAktion = "EDIT"
                            Me.Text = arrFormText(0)
                            e.Cancel = True
                            If Not dgvDatenAnzeige.CurrentRow Is Nothing Then
                                dgvDatenAnzeige.CurrentRow.Selected = True
                            End If
                            Call subZR()
                            Exit Sub
                        Else
                            ' Any answer other than Yes to "Abbrechen fortsetzen?" saves the
                            ' insert on the same path as the OK branch.
                            If fctValidierung() Then
                                e.Cancel = True
                                Exit Sub
                            End If
                            Call subNewRecord()
                            If bs.Current("AdressGruppenIdent") = 0 Then
                                e.Cancel = True
                                Exit Sub
                            End If
                            bs.EndEdit()
                            ds.AcceptChanges()
                            bolChanges = True
                            dgvDatenAnzeige.Enabled = True
                            btnAbbrechen.Text = "Abbrechen"
                            btnOK.Text = "OK"
                            strAktion = "EDIT"
                            Me.Text = arrFormText(0)
                            e.Cancel = True
                            Call subZR()
                            Exit Sub
                        End If
                    Else
                        bs.EndEdit()
                        If ds.HasChanges Then
                            ' A Yes discards the changes and the form closes. Any other answer
                            ' validates and saves, and a failure keeps the form open.
                            If fctCrossCancelMonitoring() = System.Windows.Forms.DialogResult.Yes Then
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
                        Call subZR()
                    End If


            End Select
            ' Reached only when the close goes ahead, because every branch that cancels returns
            ' earlier.
            Call subSchreibenSettings()
            ' Tells the caller whether any write reached the database while the form was open.
            If bolChanges = True Then
                Me.DialogResult = DialogResult.Yes
            Else
                Me.DialogResult = DialogResult.No
            End If
        Catch ex As Exception
            fctShowMessageError({Me.Name, "Form_Closing", Err.Number, Err.Description, "Probleme beim Schließen der Form"}, "Form Schließen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' A 0 is stored as DBNull in the row and the box is cleared, so the grid shows "..."; for
    ''' example, 0 becomes NULL and 4 stays 4. Any error during the conversion is swallowed and the
    ''' row is left as it was.
    ''' </summary>
    Private Sub nudSRF_LostFocus(sender As Object, e As EventArgs) Handles nudSRF.LostFocus
        Try
            bs.Current("SRF") = IIf(nudSRF.Text = 0, DBNull.Value, nudSRF.Text)
            nudSRF.Text = IIf(nudSRF.Text = 0, "", nudSRF.Text)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The trimmed text goes into both the row and the box, so the duplicate check and the save
    ''' work on the same value: "  ABC " becomes "ABC".
    ''' </summary>
    Private Sub txbAdressGruppenKBZ_LostFocus(sender As Object, e As EventArgs) Handles txbAdressGruppenKBZ.LostFocus
        Try
            bs.Current("AdressGruppenKurzBezeichnung") = txbAdressGruppenKBZ.Text.Trim
            txbAdressGruppenKBZ.Text = txbAdressGruppenKBZ.Text.Trim
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Trims the name the same way as the short code above, so fctValidierung compares and
    ''' subNewRecord writes the trimmed text.
    ''' </summary>
    Private Sub txbAdressGruppe_LostFocus(sender As Object, e As EventArgs) Handles txbAdressGruppe.LostFocus
        Try
            bs.Current("AdressGruppenBezeichnung") = txbAdressGruppe.Text.Trim
            txbAdressGruppe.Text = txbAdressGruppe.Text.Trim
        Catch ex As Exception

        End Try
    End Sub

End Class
