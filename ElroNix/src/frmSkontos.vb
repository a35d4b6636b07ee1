' Keeps the Skontos table in a grid with bound detail fields. Form_Load loads the rows through
' usp_SelectSkontosKomplex into a DataSet, binds the grid and the fields to one BindingSource that
' hides rows with DelFlag set, and restores the saved layout. Edits are written through the
' adapter when the grid row changes or the form closes, after fctValidierung and a confirmation; a
' delete only sets DelFlag and is written the same way. A new row is added by btnInsert and
' written only from FormClosing via usp_IdentityNewSkontos, which keeps the form open and returns
' it to edit mode. The mode is held in strAktion and the close origin in strCloseWoher, and the
' flags in ZR decide which groups and buttons stay enabled.
Option Compare Text
Imports System.Text
Imports System.Data.SqlClient


Public Class frmSkontos
#Region "Variablendeklaration"
    ''' <summary>
    ''' Adapter, dataset, connection and BindingSource are created once in subDBZugriff and shared
    ''' by every later load, insert, update and refill, so that method must run before any of the
    ''' others.
    ''' </summary>
    Dim da As SqlDataAdapter
    Dim ds As DataSet
    Dim cmd As SqlCommand
    Dim con As SqlConnection
    Dim bs As BindingSource
    Dim cb As SqlCommandBuilder

    ''' <summary>
    ''' Stays False until the form is shown and while btnInsert sets the defaults of a new row, so
    ''' RowValidating does not run fctAktion during loading or during AddNew.
    ''' </summary>
    Dim bolStart As Boolean = False
    ''' <summary>
    ''' Mode of the form: "EDIT" by default, "NEW" from btnInsert until FormClosing ends the insert,
    ''' and "DEL" only for the duration of btnDelete_Click. Under Option Compare Text the
    ''' comparisons with these strings ignore case.
    ''' </summary>
    Dim strAktion As Object = "EDIT"
    Dim bolAktionOK As Boolean = False
    ''' <summary>
    ''' True while the grid has no focus; RowValidating then leaves saving to the button or closing
    ''' path that took the focus.
    ''' </summary>
    Dim bolLostDGV As Boolean = False
    ''' <summary>
    ''' Set once any write has reached the database; FormClosing turns it into DialogResult Yes,
    ''' otherwise No.
    ''' </summary>
    Dim bolChanges As Boolean = False
    Dim strWertvergleich As String
    Dim intAktuellePosition As Integer

    Dim intAktion As Integer = 0
    Dim strTabelle As Object = "Skontos"
    ''' <summary>
    ''' Index 0 is the normal title, 1 the title while inserting, 2 the title while deleting.
    ''' </summary>
    Dim arrFormText() As String = {"Skontos", "Skonto einfügen", "Skonto löschen"}
    ''' <summary>
    ''' Origin of a close request: "KREUZ" for the window's close box, "OK" or "ABBRECHEN" while the
    ''' matching button calls Close. FormClosing branches on it.
    ''' </summary>
    Dim strCloseWoher As String = "KREUZ"
    Dim ClosingFehlgeleitet As Boolean = False

    Dim strMessageboxText As String
    Dim strMessageboxTitel As String
    Dim drResult As DialogResult

    '---> 25.09.2015 Start
    Dim _Aussensteuerung As Boolean
    ''' <summary>
    ''' Access flags read by subZR at indexes 1 to 3, so an assigned array needs at least four
    ''' elements.
    ''' </summary>
    Dim _ZR() As Boolean
    '----> 25.09.2015 Ende
#End Region

    Public Property Aussensteuerung() As Boolean
        Get
            Return _Aussensteuerung
        End Get
        Set(value As Boolean)
            _Aussensteuerung = value
        End Set
    End Property

    ''' <summary>
    ''' Must be set before the form is shown, because the Shown handler reads it through subZR.
    ''' </summary>
    Public Property ZR() As Boolean()
        Get
            Return _ZR
        End Get
        Set(value As Boolean())
            _ZR = value
        End Set
    End Property

    Private Sub Form_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown
        '----> 25.09.2015 Start
        subZR()
    End Sub
    ''' <summary>
    ''' Disables everything first, then enables per flag: ZR(1) opens the data and control groups,
    ''' ZR(2) the insert button, ZR(3) the delete button. If ZR is Nothing or shorter than four
    ''' elements the exception lands in the Catch after the disabling, so the form stays fully
    ''' locked. FormClosing calls this again after every insert or edit cycle because btnInsert
    ''' enables the groups unconditionally.
    ''' </summary>
    Public Sub subZR()
        Try
            btnInsert.Enabled = False
            btnDelete.Enabled = False
            gbDaten.Enabled = False
            gbSteuerung.Enabled = False
            If ZR(1) = True Then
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
            Dim strMessage() As String = {Me.Name, "subZR", Err.Number, Err.Description, "Fehler beim Setzen der Zugriffsrechte"}
            fctShowMessageError(strMessage, "Zugriffs-Rechte", _
                           MessageBoxButtons.OK, _
                           MessageBoxIcon.Error, _
                           MessageBoxDefaultButton.Button1)
        End Try
    End Sub

#Region "Form Load Aufbereitung"
    ''' <summary>
    ''' The order matters: subDBZugriff creates the BindingSource that subDatenBindung binds to, and
    ''' subLesenSettings looks up grid columns by name, which only exist after subDatenBindung.
    ''' </summary>
    Private Sub Form_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        MakeDatenPool(False)
        subDBZugriff()
        subDatenBindung()
        subLesenSettings()

        Me.Text = arrFormText(0)

        subControlStyle(Me, False, False)

        dgvDatenAnzeige.Focus()
        ' With an empty table there is no row to select, so the selection is only set when at
        ' least one row passed the DelFlag filter.
        If dgvDatenAnzeige.Rows.Count > 0 Then
            dgvDatenAnzeige.Rows.Item(0).Selected = True
        End If

        ' Tooltips of the form follow the "SysQuickInfo" setting.
        ttSkonto.Active = subReadBoolean("SysQuickInfo", "A"c, Nothing)
    End Sub
    Private Sub frmSkontos_Shown(sender As Object, e As System.EventArgs) _
                                               Handles Me.Shown
        ' Only from here on does a row change in the grid trigger validation and saving.
        bolStart = True
    End Sub
#End Region

#Region "Datenbindung einrichten"
    Public Sub subDBZugriff()

        Dim strOrte As String
        Dim intRows As Integer = 0

        subAktuelleDatenbank()

        ' strConnectionString is read only after subAktuelleDatenbank has run.
        strOrte = strConnectionString

        Try

            con = New SqlConnection
            con.ConnectionString = strOrte
            ds = New DataSet
            cmd = New SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectSkontosKomplex"
            da = New SqlDataAdapter(cmd)
            ' AddWithKey brings the primary key into the DataTable, which the command builder and
            ' the duplicate search rely on to identify rows.
            da.MissingSchemaAction = MissingSchemaAction.AddWithKey
            ' Constraints are off during Fill so that loading cannot fail on them, then switched
            ' back on for editing.
            ds.EnforceConstraints = False
            intRows = da.Fill(ds, strTabelle)
            ds.EnforceConstraints = True
            ' The builder supplies the commands that da.Update uses in fctUpdate to write edits
            ' and DelFlag changes back.
            cb = New SqlCommandBuilder(da)

            bs = New BindingSource
            bs.DataSource = ds
            bs.DataMember = strTabelle

            ' Deletion is soft: rows whose DelFlag is set stay in the DataTable but disappear from
            ' the grid and the bound fields.
            bs.Filter = "DelFlag = 0"

            'jetzt nur noch die Bearbeitung der Spalte ermöglichen, 
            'die die Relation zur neu einzufügenden enthält
            For Each col As DataColumn In ds.Tables(strTabelle).Columns
                ' An identity key loaded with AddWithKey is read-only; opening it lets btnInsert
                ' write 0 into a new row and subNewRecord write the returned identity.
                If col.ColumnName = "SkontoIdent" Then
                    col.ReadOnly = False
                End If
            Next

        Catch ex As Exception
            Dim strMessage() As String = {Me.Name, "subDBZugriff", Err.Number, Err.Description, "Fehler bei Datenbankzugriff"}

            fctShowMessageError(strMessage, "Datenbankzugriff", _
                                  MessageBoxButtons.OK, _
                                  MessageBoxIcon.Error, _
                                  MessageBoxDefaultButton.Button1)

        End Try
    End Sub

    ''' <summary>
    ''' Adds a fixed set of columns to the grid, then binds the grid and each detail control to the
    ''' same BindingSource, so selecting a grid row moves all fields to that row.
    ''' </summary>
    Public Sub subDatenBindung()

        Dim colSI As DataGridViewTextBoxColumn
        Dim colDF As DataGridViewCheckBoxColumn
        Dim colSB As DataGridViewTextBoxColumn
        Dim colSRF As DataGridViewTextBoxColumn
        Dim colSPRR As DataGridViewCheckBoxColumn

        Dim colSA_1 As DataGridViewTextBoxColumn
        Dim colSA_2 As DataGridViewTextBoxColumn
        Dim colSA_3 As DataGridViewTextBoxColumn
        Dim colSA_4 As DataGridViewTextBoxColumn

        Dim colSZ_1 As DataGridViewTextBoxColumn
        Dim colSZ_2 As DataGridViewTextBoxColumn
        Dim colSZ_3 As DataGridViewTextBoxColumn
        Dim colSZ_4 As DataGridViewTextBoxColumn

        Dim colZielT As DataGridViewTextBoxColumn
        Dim colSumRndKenner As DataGridViewTextBoxColumn

        Dim colMT As DataGridViewTextBoxColumn
        Dim colRT As DataGridViewTextBoxColumn
        Dim colAT As DataGridViewTextBoxColumn
        Dim colSZ As DataGridViewTextBoxColumn
        Dim colBem As DataGridViewTextBoxColumn

        Dim column_header_style As DataGridViewCellStyle

        Try

            colSI = New DataGridViewTextBoxColumn
            colDF = New DataGridViewCheckBoxColumn
            colSB = New DataGridViewTextBoxColumn
            colSRF = New DataGridViewTextBoxColumn
            colSPRR = New DataGridViewCheckBoxColumn
            colSA_1 = New DataGridViewTextBoxColumn
            colSZ_1 = New DataGridViewTextBoxColumn
            colSA_2 = New DataGridViewTextBoxColumn
            colSZ_2 = New DataGridViewTextBoxColumn
            colSA_3 = New DataGridViewTextBoxColumn
            colSZ_3 = New DataGridViewTextBoxColumn
            colSA_4 = New DataGridViewTextBoxColumn
            colSZ_4 = New DataGridViewTextBoxColumn
            colZielT = New DataGridViewTextBoxColumn
            colSumRndKenner = New DataGridViewTextBoxColumn
            colMT = New DataGridViewTextBoxColumn
            colRT = New DataGridViewTextBoxColumn
            colAT = New DataGridViewTextBoxColumn
            colSZ = New DataGridViewTextBoxColumn
            colBem = New DataGridViewTextBoxColumn

            With colSI
                .DataPropertyName = "SkontoIdent"
                .HeaderText = "SkontoIdent"
                .Name = "SkontoIdent"
                .Visible = False
            End With

            With colDF
                .DataPropertyName = "DelFlag"
                .HeaderText = "DelFlag"
                .Name = "DelFlag"
                .Visible = False
            End With

            With colSB
                .DataPropertyName = "SkontoBezeichnung"
                .HeaderText = "Skonto-Bezeichnung"
                .Name = "SkontoBezeichnung"
                .Visible = True
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With

            ' A NULL SRF is shown as "..." in the grid, which is how subNewRecord stores an SRF of
            ' 0.
            column_header_style = New DataGridViewCellStyle
            column_header_style.NullValue = "..."
            column_header_style.Alignment = DataGridViewContentAlignment.MiddleCenter
            With colSRF
                .DefaultCellStyle = column_header_style
                .DataPropertyName = "SRF"
                .HeaderText = "SRF"
                .Name = "SRF"
                .Visible = True
            End With

            With colSPRR
                .DataPropertyName = "Sperre"
                .HeaderText = "Sperre"
                .Name = "Sperre"
                .SortMode = DataGridViewColumnSortMode.Automatic
                .Visible = True
            End With

            With colSA_1
                .DataPropertyName = "SkontoSatz1"
                .Visible = False
            End With

            With colSZ_1
                .DataPropertyName = "SkontoZeitraum1"
                .Visible = False
            End With

            With colSA_2
                .DataPropertyName = "SkontoSatz2"
                .Visible = False
            End With

            With colSZ_2
                .DataPropertyName = "SkontoZeitraum2"
                .Visible = False
            End With

            With colSA_3
                .DataPropertyName = "SkontoSatz3"
                .Visible = False
            End With

            With colSZ_3
                .DataPropertyName = "SkontoZeitraum3"
                .Visible = False
            End With

            With colSA_4
                .DataPropertyName = "SkontoSatz4"
                .Visible = False
            End With

            With colSZ_4
                .DataPropertyName = "SkontoZeitraum4"
                .Visible = False
            End With

            With colZielT
                .DataPropertyName = "ZahlungsZiel"
                .Visible = False
            End With

            With colSumRndKenner
                .DataPropertyName = "SumRndKenner"
                .Visible = False
            End With

            With colMT
                .DataPropertyName = "MaskenText"
                .Visible = False
            End With

            With colRT
                .DataPropertyName = "RechnungsText"
                .Visible = False
            End With

            With colAT
                .DataPropertyName = "AngebotsText"
                .Visible = False
            End With

            With colSZ
                .DataPropertyName = "SkontoZusatz"
                .Visible = False
            End With

            With colBem
                .DataPropertyName = "Bemerkung"
                .Visible = False
            End With

            ' Hidden columns are added too; they take part in the layout string that
            ' subSchreibenSettings saves and subLesenSettings restores.
            With dgvDatenAnzeige
                .Columns.Add(colSI)
                .Columns.Add(colDF)
                .Columns.Add(colSB)
                .Columns.Add(colSRF)
                .Columns.Add(colSPRR)
                .Columns.Add(colSA_1)
                .Columns.Add(colSZ_1)
                .Columns.Add(colSA_2)
                .Columns.Add(colSZ_2)
                .Columns.Add(colSA_3)
                .Columns.Add(colSZ_3)
                .Columns.Add(colSA_4)
                .Columns.Add(colSZ_4)
                .Columns.Add(colZielT)
                .Columns.Add(colSumRndKenner)
                .Columns.Add(colMT)
                .Columns.Add(colRT)
                .Columns.Add(colAT)
                .Columns.Add(colSZ)
                .Columns.Add(colBem)
            End With

            'Style-Geschichte Spalte SRF ausrichten
            dgvDatenAnzeige.Columns.Item("SRF").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvDatenAnzeige.Columns.Item("SRF").SortMode = DataGridViewColumnSortMode.NotSortable

            'Style-Geschichte Spalte Sperre ausrichten
            dgvDatenAnzeige.Columns.Item("Sperre").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvDatenAnzeige.Columns.Item("Sperre").SortMode = DataGridViewColumnSortMode.NotSortable

            With dgvDatenAnzeige
                ' The grid gets its rows only here, after its columns exist, so each bound column
                ' matches one of the added columns by DataPropertyName.
                .DataSource = bs
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            End With

            With txbSkontoBezeichnung
                .DataBindings.Add("Text", bs, "SkontoBezeichnung")
            End With

            With nudZahlungsziel
                .DataBindings.Add("Text", bs, "ZahlungsZiel")
            End With

            ' The list comes from the SkontoAbrunden table of dsCrossRefArtikel, so its values
            ' must cover every SumRndKenner stored in Skontos.
            With cbSumRndKenner
                .BeginUpdate()
                .DisplayMember = "AbrundenText"
                .ValueMember = "AbrundenIdent"
                .DataSource = dsCrossRefArtikel.Tables("SkontoAbrunden")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bs, "SumRndKenner")
            End With
            ' When the current row's SumRndKenner has no entry in the list, the box would show
            ' nothing; the first entry is selected instead.
            If cbSumRndKenner.SelectedIndex = -1 Then
                cbSumRndKenner.SelectedIndex = 0
            End If

            With nbSkontoSatz1
                .DataBindings.Add("Text", bs, "SkontoSatz1")
            End With
            With nudSkontoZeitraum1
                .DataBindings.Add("Text", bs, "SkontoZeitraum1")
            End With
            With nbSkontoSatz2
                .DataBindings.Add("Text", bs, "SkontoSatz2")
            End With
            With nudSkontoZeitraum2
                .DataBindings.Add("Text", bs, "SkontoZeitraum2")
            End With
            With nbSkontoSatz3
                .DataBindings.Add("Text", bs, "SkontoSatz3")
            End With
            With nudSkontoZeitraum3
                .DataBindings.Add("Text", bs, "SkontoZeitraum3")
            End With
            With nbSkontoSatz4
                .DataBindings.Add("Text", bs, "SkontoSatz4")
            End With
            With nudSkontoZeitraum4
                .DataBindings.Add("Text", bs, "SkontoZeitraum4")
            End With

            With _10txbMaskentext
                .DataBindings.Add("Text", bs, "MaskenText")
            End With
            With _10txbSkontoZusatz
                .DataBindings.Add("Text", bs, "SkontoZusatz")
            End With
            With _10txbRechnungstext
                .DataBindings.Add("Text", bs, "RechnungsText")
            End With
            With _10txbAngebotstext
                .DataBindings.Add("Text", bs, "AngebotsText")
            End With

            With nudSRF
                .DataBindings.Add("Text", bs, "SRF")
            End With

            With chbSperre
                ' Formatting is enabled so the bit column's values convert to and from the Checked
                ' state.
                .DataBindings.Add("Checked", bs, "Sperre", True)
            End With
            With _10txbBemerkung
                .DataBindings.Add("Text", bs, "Bemerkung")
            End With

        Catch ex As Exception
            Dim strMessage() As String = {Me.Name, "subDatenBindung", Err.Number, Err.Description, "Fehler bei Datenbindung"}

            fctShowMessageError(strMessage, "Datenbindung", _
                                  MessageBoxButtons.OK, _
                                  MessageBoxIcon.Error, _
                                  MessageBoxDefaultButton.Button1)
        End Try

    End Sub
#End Region

#Region "Name: subNewRecord "
    '**************************************************************************************
    '**************************************************************************************
    'Name:      subNewRecord
    'Hinweise:  Rahmengebender Name: sub'Tablename'Record
    'Stand: 25.07.2010
    '**************************************************************************************
    Public Sub subNewRecord()
        ' Inserts the current row through usp_IdentityNewSkontos with an output identity instead
        ' of through da.Update, writes the identity back into the row and then marks the dataset
        ' unchanged. Any failure is shown and rethrown, so FormClosing can cancel the close and
        ' stay in insert mode.
        Dim cmd As SqlCommand
        Try

            ' Reuses the shared connection so Finally can close it whatever happens; da works on
            ' the same object.
            con.ConnectionString = strConnectionString

            cmd = New SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_IdentityNewSkontos"

            ' Every parameter is read from the current row, so the defaults from btnInsert and the
            ' user's edits must already be in the row. A value above a TinyInt's 0 to 255, such as
            ' a period of 300, makes ExecuteNonQuery fail and ends in the Catch.
            With cmd.Parameters
                .Add("@DelFlag", SqlDbType.Bit).Value = bs.Current("DelFlag")
                .Add("@SkontoBezeichnung", SqlDbType.VarChar, 100).Value = bs.Current("SkontoBezeichnung")

                .Add("@SkontoSatz1", SqlDbType.Decimal, 4, 2).Value = bs.Current("SkontoSatz1")
                .Add("@SkontoZeitraum1", SqlDbType.TinyInt).Value = bs.Current("SkontoZeitraum1")

                .Add("@SkontoSatz2", SqlDbType.Decimal, 4, 2).Value = bs.Current("SkontoSatz2")
                .Add("@SkontoZeitraum2", SqlDbType.TinyInt).Value = bs.Current("SkontoZeitraum2")

                .Add("@SkontoSatz3", SqlDbType.Decimal, 4, 2).Value = bs.Current("SkontoSatz3")
                .Add("@SkontoZeitraum3", SqlDbType.TinyInt).Value = bs.Current("SkontoZeitraum3")

                .Add("@SkontoSatz4", SqlDbType.Decimal, 4, 2).Value = bs.Current("SkontoSatz4")
                .Add("@SkontoZeitraum4", SqlDbType.TinyInt).Value = bs.Current("SkontoZeitraum4")

                .Add("@ZahlungsZiel", SqlDbType.SmallInt).Value = bs.Current("ZahlungsZiel")
                .Add("@SumRndKenner", SqlDbType.TinyInt).Value = bs.Current("SumRndKenner")

                .Add("@MaskenText", SqlDbType.VarChar, 300).Value = bs.Current("MaskenText")

                .Add("@RechnungsText", SqlDbType.VarChar, 1000).Value = bs.Current("RechnungsText")
                .Add("@AngebotsText", SqlDbType.VarChar, 1000).Value = bs.Current("AngebotsText")

                .Add("@SkontoZusatz", SqlDbType.VarChar, 1000).Value = bs.Current("SkontoZusatz")

                ' An SRF of 0 is sent as NULL, not 0; Sperre below follows the same rule (the
                ' procedure stores 0 for it, as the row keeps it).
                .Add("@SRF", SqlDbType.TinyInt).Value = IIf(IsDBNull(bs.Current("SRF")) OrElse bs.Current("SRF") = 0, _
                                                            DBNull.Value, bs.Current("SRF"))

                .Add("@Sperre", SqlDbType.Bit).Value = IIf(IsDBNull(bs.Current("Sperre")) OrElse bs.Current("Sperre") = 0, _
                                                           DBNull.Value, bs.Current("Sperre"))
                .Add("@Bemerkung", SqlDbType.Text).Value = bs.Current("Bemerkung")

                ' The new key returns as a TinyInt, so keys above 255 cannot come back through
                ' this parameter.
                .Add("@identity", SqlDbType.TinyInt).Direction = ParameterDirection.Output
            End With
            ' Opened only when closed, since the shared connection may already be open.
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            cmd.ExecuteNonQuery()
            ' Replaces the 0 placed by btnInsert, so the duplicate check and later updates address
            ' the row by its real key.
            bs.Current("SkontoIdent") = cmd.Parameters("@identity").Value

            ' AcceptChanges marks the inserted row as unchanged so a later da.Update does not
            ' insert it a second time. It also clears the pending state of every other row in the
            ' dataset.
            ' Mono drops a pending AddNew row on AcceptChanges, so the new row is ended first.
            bs.EndEdit()
            ds.AcceptChanges()

        Catch ex As Exception
            Dim strMessage() As String = {Me.Name, "subNewRecord", _
                      Err.Number, Err.Description, _
                      "Anlegen eines Datensatzes nicht möglich"}

            fctShowMessageError(strMessage, "Neuer Ort", _
                                  MessageBoxButtons.OK, _
                                  MessageBoxIcon.Warning, _
                                  MessageBoxDefaultButton.Button1)


            ' The rethrow is what the Try around each subNewRecord call in FormClosing catches to
            ' keep the form open.
            Throw
        Finally
            con.Close()

        End Try

    End Sub
#End Region

#Region "Einfügen / Löschen"
    ''' <summary>
    ''' Adds a row with zero and empty defaults, locks the grid and switches to "NEW"; the row is
    ''' written only when the form is closed through OK, Abbrechen or the close box.
    ''' </summary>
    Private Sub btnInsert_Click(sender As Object, e As System.EventArgs) Handles btnInsert.Click
        Try
            ' A pending edit of the row being left is saved or discarded first, as on a row change;
            ' the AcceptChanges or RejectChanges that ends the insert would drop it unwritten.
            If fctAktion() Then Exit Sub

            ' Both groups are enabled here regardless of ZR; subZR restores the access limits once
            ' the insert ends.
            gbDaten.Enabled = True
            gbSteuerung.Enabled = True

            ' Suppresses RowValidating while AddNew moves the position to the new row.
            bolStart = False

            dgvDatenAnzeige.Enabled = False

            ' Mono leaves the position on the old row after AddNew.
            bs.Position = bs.IndexOf(bs.AddNew())

            Me.Text = arrFormText(1)

            'hier die Defaults einsetzen
            bs.Current("SkontoIdent") = 0
            ' Each default goes into the row and, where a control is bound, into the control too,
            ' so the fields show the new values at once and fctValidierung, which reads some
            ' values from the controls, sees them.
            bs.Current("DelFlag") = False

            chbSperre.Checked = False
            bs.Current("Sperre") = 0
            bs.Current("SkontoBezeichnung") = ""
            bs.Current("SkontoSatz1") = 0
            bs.Current("SkontoZeitraum1") = 0
            nbSkontoSatz1.Text = CStr(0.0)
            nudSkontoZeitraum1.Text = CStr(0)

            bs.Current("SkontoSatz2") = 0
            bs.Current("SkontoZeitraum2") = 0
            nbSkontoSatz2.Text = CStr(0.0)
            nudSkontoZeitraum2.Text = CStr(0)

            bs.Current("SkontoSatz3") = 0
            bs.Current("SkontoZeitraum3") = 0
            nbSkontoSatz3.Text = CStr(0.0)
            nudSkontoZeitraum3.Text = CStr(0)

            bs.Current("SkontoSatz4") = 0
            bs.Current("SkontoZeitraum4") = 0
            nbSkontoSatz4.Text = CStr(0.0)
            nudSkontoZeitraum4.Text = CStr(0)

            ' DataRow column lookup ignores case when the name is unique, so "Zahlungsziel"
            ' reaches the ZahlungsZiel column.
            bs.Current("Zahlungsziel") = 0
            nudZahlungsziel.Text = CStr(0)

            bs.Current("SumRndKenner") = 0
            cbSumRndKenner.SelectedValue = 0

            bs.Current("MaskenText") = ""
            _10txbMaskentext.Text = ""
            bs.Current("RechnungsText") = ""
            _10txbRechnungstext.Text = ""
            bs.Current("AngebotsText") = ""
            _10txbAngebotstext.Text = ""
            bs.Current("SkontoZusatz") = ""

            ' Insert and delete stay off and the grid stays locked until FormClosing ends the
            ' insert, so only one new row is pending at a time.
            btnInsert.Enabled = False
            btnDelete.Enabled = False
            dgvDatenAnzeige.Enabled = False

            ' Relabels the two buttons for the insert; FormClosing restores "Abbrechen" and "OK".
            btnAbbrechen.Text = "Verwerfen"
            btnOK.Text = "Sichern"

            ' From here RowValidating skips fctAktion and FormClosing takes the insert branch.
            strAktion = "NEW"
            Me.Text = arrFormText(1)

            bolStart = True
            ClosingFehlgeleitet = True

        Catch ex As Exception
            Dim strMessage() As String = {Me.Name, "btnInsert_Click", _
                          Err.Number, Err.Description, _
                          "Probleme beim Anlegen eines neuen Records"}

            fctShowMessageError(strMessage, "Neuer Datensatz", _
                                   MessageBoxButtons.OK, _
                                   MessageBoxIcon.Warning, _
                                   MessageBoxDefaultButton.Button1)

        End Try
    End Sub

    ''' <summary>
    ''' Soft delete: sets DelFlag on the current row and lets fctAktion confirm and write it as an
    ''' ordinary update.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As System.EventArgs) Handles btnDelete.Click
        Try

            bs.Current("DelFlag") = True
            strAktion = "DEL"
            Me.Text = arrFormText(2)

            ' With "DEL", fctValidierung checks nothing, so fctAktion goes straight to the delete
            ' confirmation. If the write succeeds, the DelFlag filter removes the row from the
            ' grid.
            fctAktion()

        Catch ex As Exception
            Dim strMessage() As String = {Me.Name, "btnDelete_Click", _
                          Err.Number, Err.Description, _
                          "Probleme beim Löschen des Datensatzes"}

            fctShowMessageError(strMessage, "Löschen Datensatz", _
                                   MessageBoxButtons.OK, _
                                   MessageBoxIcon.Warning, _
                                   MessageBoxDefaultButton.Button1)

        End Try
    End Sub

    ''' <summary>
    ''' Commits the pending edit, then checks, confirms and writes any change in the dataset. It
    ''' returns True only when validation fails; callers treat True as "stay here". Every other path
    ''' ends without a Return and yields False.
    ''' </summary>
    Function fctAktion() As Boolean

        ' EndEdit pushes the bound controls' values into the row, so HasChanges sees them.
        bs.EndEdit()

        ' HasChanges covers the whole dataset, not just the current row.
        If ds.HasChanges Then

            If fctValidierung() Then
                Return True
            End If

            Select Case strAktion
                Case "EDIT"
                    ' Yes writes all pending changes through fctUpdate; any other answer discards
                    ' every pending change in the dataset.
                    If fctCrossChangeMonitoring() = Windows.Forms.DialogResult.Yes Then
                        fctUpdate()
                    Else
                        ds.RejectChanges()
                    End If
                Case "DEL"
                    ' A declined delete restores DelFlag through RejectChanges; in both cases the
                    ' mode goes back to "EDIT".
                    If fctCrossDeleteMonitoring() = Windows.Forms.DialogResult.Yes Then
                        fctUpdate()
                        strAktion = "EDIT"
                    Else
                        ds.RejectChanges()
                        strAktion = "EDIT"
                    End If
                    'jetzt noch den Form- Titel richten
                    Me.Text = arrFormText(0)
            End Select
        End If
    End Function
#End Region

#Region "DB-Updates"
    ''' <summary>
    ''' Writes all pending changes of the table through the adapter. Returns True on success or when
    ''' the user drops a conflicting edit, and False when the data was reloaded, when a "NEW"
    ''' conflict occurred or after any other error; FormClosing keeps the form open on False.
    ''' </summary>
    Function fctUpdate() As Boolean
        Try

            da.Update(ds, strTabelle)

            ' Read only by FormClosing, to report to the caller through DialogResult that data was
            ' written.
            bolChanges = True

            fctUpdate = True

        Catch ex As DBConcurrencyException
            Select Case strAktion
                Case "NEW"
                    ' Leaving the Try without assigning keeps the result False.
                    Exit Try

                Case "EDIT", "DEL"
                    ' On Yes the table is reloaded from the database and the user's pending edits
                    ' are lost; False then keeps the form open so the fresh data can be seen.
                    If fctCrossUpdateMonitoring() = DialogResult.Yes Then
                        subDatasetFill()
                        fctUpdate = False
                    Else
                        ' Dropping the changes counts as done, so the close may continue.
                        ds.RejectChanges()
                        fctUpdate = True
                    End If
                    Exit Try
            End Select

        Catch ex As Exception
            ' Any other database error leaves the result False, so a close in progress is
            ' cancelled.
            Dim strMessage() As String = {Me.Name, "subUpdate", _
                          Err.Number, Err.Description, _
                          "Fehler aufgetreten. Bitte verständigen Sie den Systemadministrator!"}
            fctShowMessageError(strMessage, "Parallelitätsverletzung", _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Warning, _
                                MessageBoxDefaultButton.Button1)
        End Try
    End Function

    Public Sub subDatasetFill()
        Try

            ' Clear empties the table but keeps its columns, and the BindingSource stays attached
            ' to the same table, so the grid shows the reloaded rows.
            ds.Clear()
            ds.EnforceConstraints = False
            da.Fill(ds, strTabelle)
            ds.EnforceConstraints = True

        Catch ex As Exception
            Dim strMessage() As String = {Me.Name, "subDatasetFill", _
                          Err.Number, Err.Description, _
                          "Probleme beim Laden"}
            fctShowMessageError(strMessage, "Parallelitätsverletzung", _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Warning, _
                                MessageBoxDefaultButton.Button1)
        End Try
    End Sub
#End Region

#Region "Focusübergabe Maus im DGV"

    ''' <summary>
    ''' Paired with LostFocus to tell RowValidating whether the row change comes from within the
    ''' grid.
    ''' </summary>
    Private Sub dgvDatenAnzeige_GotFocus(sender As Object, e As System.EventArgs) Handles dgvDatenAnzeige.GotFocus
        bolLostDGV = False
    End Sub

    Private Sub dgvDatenAnzeige_LostFocus(sender As Object, e As System.EventArgs) Handles dgvDatenAnzeige.LostFocus
        bolLostDGV = True
    End Sub
    Private Sub dgvDatenAnzeige_RowValidating(sender As Object, e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvDatenAnzeige.RowValidating

        ' Runs fctAktion only when the form has been shown, the grid still has focus and no insert
        ' is in progress. Example: bolStart True, grid focused, mode "EDIT" gives Not (False Or
        ' False Or False) = True, so the row is checked and saved.
        If Not (Not bolStart Or bolLostDGV Or strAktion = "NEW") Then

            Dim intUebergabe As Boolean = fctAktion()

            If intUebergabe Then
                ' Cancelling keeps the grid on the row whose validation failed, so the user can
                ' correct it before leaving.
                e.Cancel = True
                intUebergabe = False

            End If
        End If
    End Sub
#End Region

#Region "Funktions zur Validierung"
    ''' <summary>
    ''' Returns True when the current row must not be saved and has already shown the reason, False
    ''' when it may be saved. For "DEL" nothing is checked. The checks run in order and stop at the
    ''' first failure: description, mask text, invoice text, the first discount pair with rounding
    ''' and payment term, then a duplicate description.
    ''' </summary>
    Function fctValidierung() As Boolean

        Dim intSkontoIdent_Act As Integer
        Dim strSkontoBezeichnung_Act As String

        Dim bolFoundID, bolFoundSkonto As Boolean
        Dim bolFoundSperre As Boolean
        Dim bolEgal As Boolean

        Dim bolDoppelSperre As Boolean
        Dim bolInvalidSperre As Boolean

        Dim arrSort As DataView
        Dim drvSort As DataRowView

        Dim bolSkontoHasValue As Boolean

        If strAktion <> "DEL" Then

            '------------------------
            'Validierung der Textfelder
            If txbSkontoBezeichnung.Text.Trim.Length = 0 Then
                ' The description is read from the text box, so the check sees the typed text even
                ' before the binding writes it to the row.
                MessageBox.Show("Die Skonto-Bezeichnung ist nicht vorhanden!" & vbNewLine & vbNewLine & _
                                "Bitte die fehlenden Daten nachtragen", "Validierung")

                txbSkontoBezeichnung.Focus()
                Return True
            End If

            ' A row with SkontoIdent 1 passes after the description check alone; mask text,
            ' invoice text, discount values and duplicates are not checked for it.
            If bs.Current("SkontoIdent") = 1 Then
                Return False
            End If


            ' Mask and invoice text come from the row, not the controls; the empty-text check gets
            ' its row value through the earlier EndEdit.
            Dim strMaskentext As String = bs.Current("Maskentext")
            If strMaskentext.Trim.Length = 0 Then
                MessageBox.Show("Der Masken-Text ist nicht vorhanden!" & vbNewLine & vbNewLine & _
                                "Bitte die fehlenden Daten nachtragen", "Validierung")
                tcAllgemein.SelectedTab = tpMaskentext
                _10txbMaskentext.Focus()
                Return True
            End If

            Dim strRechnungstext As String = bs.Current("Rechnungstext")
            If strRechnungstext.Trim.Length = 0 Then
                MessageBox.Show("Der Rechnungs-Text ist nicht vorhanden!" & vbNewLine & vbNewLine & _
                                "Bitte die fehlenden Daten nachtragen", "Validierung")
                tcAllgemein.SelectedTab = tpRechnungstext
                _10txbRechnungstext.Focus()
                Return True
            End If

            '------------------------
            'Konsistenz-Abfrage auf Werte der Skonto-Felder
            bolSkontoHasValue = False
            ' Only rate 1, period 1, rounding and payment term are checked; pairs 2 to 4 are never
            ' looked at. All four zero is rejected. Example: rate 0, period 0, rounding 0, term 30
            ' skips both branches and passes without a discount.
            If CDec(nbSkontoSatz1.Text) = 0 And CInt(nudSkontoZeitraum1.Text) = 0 And _
                    cbSumRndKenner.SelectedValue = 0 And CInt(nudZahlungsziel.Text) = 0 Then
                MessageBox.Show("Sie haben keine Daten für Skonto eingetragen!" & vbNewLine & vbNewLine & _
                                "Bitte alle Daten nachtragen", "Validierung")
                nbSkontoSatz1.Focus()
                Return True
            ElseIf CDec(nbSkontoSatz1.Text) > 0 Or CInt(nudSkontoZeitraum1.Text) > 0 Or _
                   cbSumRndKenner.SelectedValue > 0 Then

                ' A started discount needs rate and period both above zero, unless rounding is
                ' set. Example: rate 2, period 0, rounding 0 gives (True And False) Or False =
                ' False, so the message appears.
                If Not (CDec(nbSkontoSatz1.Text) > 0 And CInt(nudSkontoZeitraum1.Text) > 0 _
                   Or cbSumRndKenner.SelectedValue > 0) Then
                    MessageBox.Show("Es sind nicht alle Skontoangabe vorhanden!" & vbNewLine & vbNewLine & _
                                    "Bitte die fehlenden Daten nachtragen", "Validierung")
                    nbSkontoSatz1.Focus()
                    Return True
                End If

                bolSkontoHasValue = True
            End If

            ' A complete discount also needs a payment term. Example: rate 3, period 10, term 0 is
            ' rejected here.
            If bolSkontoHasValue AndAlso CInt(nudZahlungsziel.Text) = 0 Then

                MessageBox.Show("Es wurde kein Zahlungs-Ziel eingetragen!" & vbNewLine & vbNewLine & _
                                "Bitte den fehlenden Wert nachtragen", "Validierung")

                nudZahlungsziel.Focus()
                Return True

            End If

            '----------------------------------------------------------

            intSkontoIdent_Act = 0
            strSkontoBezeichnung_Act = Nothing
            bolDoppelSperre = False
            bolFoundSperre = False

            '------ Suche im DataView - sort by Skontoname - nach Skontoname (Changes)
            '               Implementierung 08.08.2010
            '-------------------------------------------------------
            'Angeforderte Daten vom Bindingsource auf die akt. Form holen

            Dim intSIAkt As Integer = bs.Current("SkontoIdent")
            ' The description is compared with the row value, which after EndEdit equals the text
            ' box.
            Dim strSBAkt As String = bs.Current("SkontoBezeichnung")

            bolFoundID = False
            bolFoundSkonto = False
            bolInvalidSperre = False
            bolEgal = False

            'Wird nun auch suchstringunabhängig benötigt und 
            'eigentlich wäre das schon vorher sinnvoll gewesen ... 11.11.2010
            arrSort = New DataView(ds.Tables(strTabelle))

            'DataView vorfiltern, damit zu verarbeitende Recordzahl geringer wird
            'und einem "bestimmten" minimierten Bereich angehört ==> weniger Laufzeit
            'und konkretere (richtigere) Ergebnisse

            arrSort.RowFilter = "SkontoIdent <> " & bs.Current("SkontoIdent")

            ' The view covers the whole table with only the current row left out; the grid's
            ' DelFlag filter does not apply, so a description held by a soft-deleted row also
            ' counts as a duplicate.
            For Each drvSort In arrSort
                intSkontoIdent_Act = CInt(drvSort("SkontoIdent"))
                'Trim hier als Schutz gegen irgendwelche sonstigen
                '"verursachten" doppelten TrailingBlanks
                strSkontoBezeichnung_Act = CStr(drvSort("SkontoBezeichnung"))
                bolFoundSperre = CBool(drvSort("DelFlag"))


                ' Both sides are trimmed, and Option Compare Text makes the comparison ignore
                ' case: "Netto 30 " and "netto 30" count as equal. The loop stops at the first
                ' match.
                If strSBAkt.Trim = strSkontoBezeichnung_Act.Trim Then
                    bolFoundSkonto = True

                    If bolDoppelSperre Then
                        bolInvalidSperre = True
                        Exit For
                    Else
                        Exit For
                    End If
                End If
            Next

            ' Any match blocks the save with a message; no match lets it go ahead.
            If bolFoundSkonto Then
                If bolInvalidSperre Then
                    MessageBox.Show("Die Skonto-Bezeichnung ist schon vorhanden!" & vbNewLine & _
                                    "Duplikat ist gesperrt!" & vbNewLine & vbNewLine & _
                                    "Bitte die Daten anpassen", "Validierung")
                    Return True
                Else
                    MessageBox.Show("Die Skonto-Bezeichnung ist schon vorhanden!" & vbNewLine & vbNewLine & _
                                    "Bitte die Daten anpassen", "Validierung")
                    Return True
                End If
            Else
                Return False
            End If
        End If

        ' Reached only in "DEL" mode; the function's own never-assigned value is returned, which
        ' is False.
        Return fctValidierung

    End Function
#End Region

#Region "Abbrechen / OK / Schließen"
    ''' <summary>
    ''' Closes with the origin "ABBRECHEN"; FormClosing usually cancels such a close and leaves the
    ''' form open.
    ''' </summary>
    Private Sub btnAbbrechen_Click(sender As Object, e As System.EventArgs) Handles btnAbbrechen.Click
        Try
            strCloseWoher = "ABBRECHEN"
            Me.Close()
            ' Reset after Close returns, so a later close through the close box is handled as
            ' "KREUZ" rather than as a cancel.
            strCloseWoher = "KREUZ"
        Catch ex As Exception
            Dim strMessage() As String = {Me.Name, "btnAbbrechen_Click", _
                          Err.Number, Err.Description, _
                          "Probleme beim Abbrechen (Änderungsrücksetzung oder Verlassen der Form)"}

            fctShowMessageError(strMessage, "Abbrechen", _
                                   MessageBoxButtons.OK, _
                                   MessageBoxIcon.Warning, _
                                   MessageBoxDefaultButton.Button1)

        End Try
    End Sub

    Private Sub btnOK_Click(sender As Object, e As System.EventArgs) Handles btnOK.Click
        Try
            ' Not reset after Close; "OK" and "KREUZ" take the same branch in FormClosing, so a
            ' later close is handled the same way.
            strCloseWoher = "OK"
            Me.Close()
        Catch ex As Exception
            Dim strMessage() As String = {Me.Name, "btnAbbrechen_Click", _
                          Err.Number, Err.Description, _
                          "Probleme beim Abbrechen (Änderungsrücksetzung oder Verlassen der Form)"}

            fctShowMessageError(strMessage, "Parallelitätsverletzung", _
                                   MessageBoxButtons.OK, _
                                   MessageBoxIcon.Warning, _
                                   MessageBoxDefaultButton.Button1)

        End Try
    End Sub
#End Region

#Region "Settings lesen / speichern"
    '**************************************************************************************
    '**************************************************************************************
    'Name:       subLesenSettings
    'Funktion:  Lesen aller diesem Form betreffenden Settings aus My.User on Laufzeitanfang
    '           
    'Aufruf:    von Form_Load
    'Aufruf von: - 
    'Hinweise:  Rahmengebender Name: sub'Tablename'Spalten-Name
    'Stand: 13.02.2008
    '**************************************************************************************

    'Änderungsvorgaben:    Dies ist der Name der primären WinForm: Auftrag/Kunde/Artikel 
    '                                                              frmAuftraege, frmKunden, frmartikel
    'Mit diesem Namen wird auch das lesende und schreibende Speichern der Settings realisiert!
    Public Sub subLesenSettings()

        ' Restores size, location, splitter positions and grid column order and widths written by
        ' subSchreibenSettings; the saved size being empty is taken as "nothing saved yet", and
        ' then none of the other values is applied.
        Dim arrColumns() As String
        Dim strSpalte As String
        Dim arrPosWdth() As String

        Dim strStrCaption As String
        Dim strMessage() As String

        Try
            ' Mono lays the form out only on Show, where the grid gains the hidden panKopf's height: now, so a saved distance stays
            PerformLayout()

            'Gespeicherte Settings anwenden

            'Form-Size-Koordinaten lesen und schreiben

            If Not fctReadSize("frmSkontos_Size", "A"c, Nothing).IsEmpty Then

                '2. Zeile:
                Me.Size = fctReadSize("frmSkontos_Size", "A"c, Nothing)

                ' 3.Zeile:
                Me.Location = fctReadPoint("frmSkontos_Location", "A"c, Nothing)
                ' A saved distance of 0 keeps the current splitter position instead of collapsing
                ' the panel.
                scDGV__Daten.SplitterDistance = If(fctReadInt32("frmSkontos_scDGV__Daten", "A"c, Nothing) = 0, _
                                                    scDGV__Daten.SplitterDistance, _
                                                    fctReadInt32("frmSkontos_scDGV__Daten", "A"c, Nothing))

                scDaten__Steuerung.SplitterDistance = If(fctReadInt32("frmSkontos_scDaten__Steuerung", "A"c, Nothing) = 0, _
                                                           scDaten__Steuerung.SplitterDistance, _
                                                           fctReadInt32("frmSkontos_scDaten__Steuerung", "A"c, Nothing))

                ' 6.Zeile:

                arrColumns = fctReadString("frmSkontos_dgvDatenAnzeige_SI", "A"c, Nothing).Split(";"c)
                ' Each entry has the form Name:DisplayIndex:Width, entries separated by ";".
                ' Example: "SRF:3:60" puts the SRF column at position 3 with width 60. An entry
                ' whose name has no column raises an exception, and the Catch leaves the remaining
                ' entries unapplied.
                For Each strSpalte In arrColumns
                    arrPosWdth = strSpalte.Split(":"c)
                    With dgvDatenAnzeige.Columns(arrPosWdth(0))
                        .DisplayIndex = arrPosWdth(1)
                        ' The SkontoBezeichnung column fills the free space, so a saved width is
                        ' only applied to columns that do not size themselves.
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet _
                        OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                            .Width = arrPosWdth(2)
                        End If
                    End With
                Next

            Else
                ' Mono's scaling of the form leaves the fixed Panel2 a few pixels high: the designer's distance again
                scDGV__Daten.SplitterDistance = 111
            End If

        Catch ex As Exception
            strMessage = {Me.Name, "subLesenSettings", _
                          Err.Number, Err.Description, _
                          "Fehler beim Lesen der Einstellungen"}

            strStrCaption = "Lesen Einstellungen"
            fctShowMessageError(strMessage, strStrCaption, _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Error, _
                                MessageBoxDefaultButton.Button1)

        End Try

    End Sub

    ''' <summary>
    ''' Writes the layout read back by subLesenSettings under the same keys; it is called from
    ''' FormClosing only when the close goes ahead.
    ''' </summary>
    Public Sub subSchreibenSettings()
        Dim i As Integer

        Dim arrColumns As StringBuilder

        Dim colSetting As DataGridViewColumn

        Dim strMessage() As String
        Dim strStrCaption As String

        Try
            'Settings, also das Layout speichern

            'Form-Size-Koordinaten lesen und schreiben

            subWriteSize("frmSkontos_Size", Me.Size, "A"c, Nothing)
            subWritePoint("frmSkontos_Location", Me.Location, "A"c, Nothing)
            'Abspeichern der Konstellation der Auf-Splitcontainer
            subWriteInt32("frmSkontos_scDGV__Daten", scDGV__Daten.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmSkontos_scDaten__Steuerung", scDaten__Steuerung.SplitterDistance, "A"c, Nothing)

            arrColumns = New StringBuilder(2000)
            i = 0
            For Each colSetting In dgvDatenAnzeige.Columns
                ' The counter only decides whether a separator is needed: the first entry gets
                ' none, each later one is preceded by ";". Three columns give
                ' "A:0:100;B:1:50;C:2:80".
                i = i + 1
                If i <> 1 Then
                    arrColumns.Append(";")
                End If
                ' Hidden columns are written as well, so the restored string covers every column
                ' the grid has.
                arrColumns.Append("" & colSetting.Name.ToString & ":" & colSetting.DisplayIndex.ToString & ":" & colSetting.Width.ToString & "")
            Next

            subWriteString("frmSkontos_dgvDatenAnzeige_SI", arrColumns.ToString, "A"c, Nothing)

        Catch ex As Exception
            strMessage = {Me.Name, "subSchreibenSettings", _
                          Err.Number, Err.Description, _
                          "Fehler beim Schreiben der Einstellungen"}

            strStrCaption = "Schreiben Einstellungen"
            fctShowMessageError(strMessage, strStrCaption, _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Error, _
                                MessageBoxDefaultButton.Button1)
        End Try

    End Sub
#End Region

#Region "Form-Close-Geschichte"
    ' Mono validates every child when the form closes (.NET the active control only), which refuses
    ' the close for an empty number box and writes 0 for it into the row; the forms check their data.
    Public Overrides Function ValidateChildren() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Decides whether the form really closes. During an insert every branch cancels the close
    ''' after the row is saved or dropped and returns to edit mode. Otherwise pending changes are
    ''' confirmed, validated and written, and any failure cancels the close. Only a close that goes
    ''' ahead saves the layout and sets DialogResult.
    ''' </summary>
    Private Sub frmSkontos_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim strMessage() As String
        Try

            ' A close with no reason is refused outright, such as the one a button with a
            ' DialogResult raises when the form is shown modally; btnInsert carries
            ' DialogResult.Cancel. Mono raises that close before the button's Click, as
            ' UserClosing with the DialogResult set.
            If e.CloseReason = CloseReason.None Or DialogResult <> DialogResult.None Then
                e.Cancel = True
                ClosingFehlgeleitet = False
                Exit Sub
            End If

            ' Close box and OK are handled the same; Abbrechen has its own branch, where the
            ' meaning of the answer to the discard question is reversed.
            Select Case strCloseWoher
                Case "KREUZ", "OK"

                    If strAktion = "NEW" Then
                        ' Yes continues the insert: the row is validated and written, No drops the
                        ' new row.
                        If fctCrossIncludeMonitoring("Einfügen fortsetzen?") = Windows.Forms.DialogResult.Yes Then

                            If fctValidierung() Then
                                e.Cancel = True
                                Exit Sub
                            End If

                            Try
                                ' subNewRecord shows its own message and rethrows; catching it
                                ' here keeps the form open and in insert mode, so the user can
                                ' correct and retry.
                                subNewRecord()
                            Catch
                                e.Cancel = True : Exit Sub
                            End Try
                            bs.EndEdit()
                            'auch mit Dataset das AccpetChanges durchführen
                            ds.AcceptChanges()

                            bolChanges = True

                            dgvDatenAnzeige.Enabled = True
                            btnAbbrechen.Text = "Abbrechen"
                            btnOK.Text = "OK"
                            strAktion = "EDIT"
                            Me.Text = arrFormText(0)

                            ' A finished insert never closes the form; a second close request is
                            ' needed to leave.
                            e.Cancel = True

                            ' Restores the access limits that btnInsert lifted when it enabled
                            ' both groups.
                            subZR()
                            Exit Sub

                        Else

                            ' RejectChanges removes the added row together with every other
                            ' pending change in the dataset.
                            bs.EndEdit()
                            ds.RejectChanges()

                            dgvDatenAnzeige.Enabled = True

                            btnAbbrechen.Text = "Abbrechen"
                            btnOK.Text = "OK"

                            strAktion = "EDIT"
                            Me.Text = arrFormText(0)

                            e.Cancel = True

                            ' Reselects the row that becomes current after the new row is gone, so
                            ' the grid shows a selection again.
                            If dgvDatenAnzeige.CurrentRow IsNot Nothing Then
                                dgvDatenAnzeige.CurrentRow.Selected = True
                            End If

                            '---> 24.09.2015Start
                            'setzt ja was voraus 
                            subZR()
                            '<--- Ende
                            Exit Sub
                        End If
                    Else

                        ' Commits the current edit so HasChanges covers text still sitting in a
                        ' bound control.
                        bs.EndEdit()

                        If ds.HasChanges Then

                            ' Here Yes means save: the row is validated and written, and a failed
                            ' validation or write keeps the form open.
                            If fctCrossCloseMonitoring() = Windows.Forms.DialogResult.Yes Then

                                If fctValidierung() Then
                                    e.Cancel = True
                                    Exit Sub
                                End If

                                bs.EndEdit()

                                ' fctUpdate returns False after an error or a reload, so the form
                                ' stays open with the current data on screen.
                                If Not fctUpdate() Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            Else
                                ' No discards every pending change and the close continues.
                                ds.RejectChanges()
                            End If
                        End If

                        '---> 24.09.2015Start
                        'setzt ja was voraus 
                        subZR()
                        '<--- Ende
                    End If

                Case "ABBRECHEN"
                    If strAktion = "NEW" Then

                        ' Here Yes means drop the new row; No saves it exactly as the OK branch
                        ' would.
                        If fctCrossIncludeMonitoring("Abbrechen fortsetzen?") = Windows.Forms.DialogResult.Yes Then

                            ' CancelEdit removes the row added by AddNew before RejectChanges
                            ' clears the rest.
                            bs.CancelEdit()

                            ds.RejectChanges()
                            dgvDatenAnzeige.Enabled = True

                            btnAbbrechen.Text = "Abbrechen"
                            btnOK.Text = "OK"

                            strAktion = "EDIT"
                            Me.Text = arrFormText(0)

                            e.Cancel = True

                            If dgvDatenAnzeige.CurrentRow IsNot Nothing Then
                                dgvDatenAnzeige.CurrentRow.Selected = True
                            End If
                            '---> 24.09.2015Start
                            'setzt ja was voraus 
                            subZR()
                            '<--- Ende
                            Exit Sub
                        Else
                            ' Declining the cancel keeps the insert: the row is validated and
                            ' written like a confirmed OK, and the form stays open.
                            If fctValidierung() Then
                                e.Cancel = True
                                Exit Sub
                            End If

                            Try
                                subNewRecord()
                            Catch
                                e.Cancel = True : Exit Sub
                            End Try
                            bs.EndEdit()
                            'auch mit Dataset das AccpetChanges durchführen
                            ds.AcceptChanges()
                            bolChanges = True

                            'sowohl bei changes, newrecord als auch bei changes ID state auf edit !!!!

                            dgvDatenAnzeige.Enabled = True
                            btnAbbrechen.Text = "Abbrechen"
                            btnOK.Text = "OK"
                            strAktion = "EDIT"
                            Me.Text = arrFormText(0)

                            e.Cancel = True
                            '---> 24.09.2015Start
                            'setzt ja was voraus 
                            subZR()
                            '<--- Ende
                            Exit Sub

                        End If

                    Else

                        bs.EndEdit()

                        If ds.HasChanges Then

                            ' Unlike the OK branch, Yes here discards the changes and the close
                            ' continues; No validates and writes them.
                            If fctCrossCancelMonitoring() = Windows.Forms.DialogResult.Yes Then
                                ds.RejectChanges()

                            Else

                                If fctValidierung() Then
                                    e.Cancel = True
                                    Exit Sub
                                End If

                                'Nachfrage Update

                                bs.EndEdit()

                                ' A failed write cancels the close, as in the OK branch.
                                If Not fctUpdate() Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            End If
                        End If
                        '---> 24.09.2015Start
                        'setzt ja was voraus 
                        subZR()
                        '<--- Ende
                    End If

            End Select

            'Settings, also das Layout speichern
            subSchreibenSettings()

            'Schließen der Form: the show must go on

            If bolChanges Then
                ' Tells the opener whether anything was written while the form was open, including
                ' earlier writes from row changes and inserts.
                Me.DialogResult = Windows.Forms.DialogResult.Yes
            Else
                Me.DialogResult = Windows.Forms.DialogResult.No
            End If

        Catch ex As Exception
            strMessage = {Me.Name, "Form_Closing", _
                          Err.Number, Err.Description, _
                          "Probleme beim Schließen der Form"}

            fctShowMessageError(strMessage, "Form Schließen", _
                                   MessageBoxButtons.OK, _
                                   MessageBoxIcon.Warning, _
                                   MessageBoxDefaultButton.Button1)


        End Try

    End Sub
#End Region

End Class
