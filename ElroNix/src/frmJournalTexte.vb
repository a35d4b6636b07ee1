' Maintains the JournalTexte table in a grid with bound detail controls. Form_Load fills a DataSet
' through a stored procedure, hides rows whose DelFlag is set through the BindingSource filter,
' and binds the grid and the controls to the same BindingSource; Shown then applies the ZR access
' rights. Edits are committed row by row in RowValidating through fctAktion, which validates, asks
' the user and writes through the command-builder adapter in fctUpdate. A new row goes through
' btnInsert_Click into insert mode and is saved by a second stored procedure in subNewRecord, but
' only from FormClosing, which the OK and cancel buttons trigger and which then keeps the form
' open. strAktion (EDIT, NEW, DEL) and strCloseWoher are the shared state that choose each path,
' and Option Compare Text makes the = and Select Case string comparisons here case-insensitive.
Option Compare Text

Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Text

Public Class frmJournalTexte

#Region "globale Variablen..."

    ''' <summary>Datenbank Variablen....
    ''' </summary>
    Private da As SqlDataAdapter
    ''' <summary>
    ''' Holds the single table named by strTabelle; the grid, the bound controls and the duplicate
    ''' check in fctValidierung all read this table.
    ''' </summary>
    Private ds As DataSet
    Private cmd As SqlCommand
    Private con As SqlConnection
    ''' <summary>
    ''' Shared by the grid and the detail controls, so bs.Current is always the row selected in the
    ''' grid; subNewRecord and the LostFocus handlers write to it directly.
    ''' </summary>
    Private bs As BindingSource
    ''' <summary>
    ''' Kept as a field so the insert, update and delete commands it generates stay attached to da
    ''' for every later da.Update.
    ''' </summary>
    Private cb As SqlCommandBuilder

    ' Form Variable
    Private bolStart As Boolean = False
    ''' <summary>
    ''' One of "EDIT", "NEW" or "DEL"; fctAktion, fctValidierung, fctUpdate and FormClosing each
    ''' branch on it, and every completed insert or delete sets it back to "EDIT".
    ''' </summary>
    Private strAktion = "EDIT"
    Private bolAktionOK As Boolean = False
    ''' <summary>
    ''' Set while the grid does not have focus; RowValidating then skips fctAktion, so typing in the
    ''' detail fields does not trigger a save prompt.
    ''' </summary>
    Private bolLostDGV As Boolean = False
    ''' <summary>
    ''' Becomes True after any successful write and decides whether the form closes with
    ''' DialogResult.Yes or No.
    ''' </summary>
    Private bolChanges As Boolean = False
    Private strWertvergleich As String
    Private intAktuellePosition As Integer

    ' Tabelle - Variable
    Private intAktion As Integer = 0
    ''' <summary>
    ''' Name of the DataTable within ds, used by Fill, Update, the BindingSource's DataMember and
    ''' the DataView.
    ''' </summary>
    Private strTabelle = "JournalTexte"
    ''' <summary>
    ''' Index 0 is the normal caption, 1 the caption in insert mode and 2 the caption while a delete
    ''' is pending.
    ''' </summary>
    Private arrFormText As String() = New String() {"Journal-Texte", _
    "Journal-Texte einfügen", _
    "Journal-Texte löschen"}
    ''' <summary>
    ''' Set by the buttons just before Close so FormClosing knows which button started the close;
    ''' any other close keeps "KREUZ".
    ''' </summary>
    Private strCloseWoher As String = "KREUZ" ' KREUZ / ABBRECHEN / OK
    Private ClosingFehlgeleitet As Boolean = False

    ' Messagebox 
    Private strMessageboxText As String
    Private strMessageboxTitel As String
    Private drResult As DialogResult

    ''' <summary>
    ''' Für die Außensteuerung
    ''' Wenn "True" dann ist es eine Form zur Eingabe
    ''' und kommt vom Einfügen-Dialog 
    ''' </summary>
    ''' <remarks></remarks>
    Private _Aussensteuerung As Boolean
    Public Property Aussensteuerung() As Boolean
        Get
            Return _Aussensteuerung
        End Get
        Set(ByVal value As Boolean)
            _Aussensteuerung = value
        End Set
    End Property

    ''' <summary>
    ''' 0 = ANSEHEN, 1 = EDIT, 2 = NEW, 3 = DEL
    ''' </summary>
    ''' <remarks></remarks>
    Private _ZR() As Boolean
    ''' <summary>
    ''' subZR reads indices 1 to 3 only, so the caller must set an array of at least four elements
    ''' before Shown; with a shorter array or none, subZR fails after its first step and leaves
    ''' every control disabled.
    ''' </summary>
    Public Property ZR() As Boolean()
        Get
            Return _ZR
        End Get
        Set(ByVal value() As Boolean)
            _ZR = value
        End Set
    End Property

    ''' <summary>
    ''' Set when reading the settings fails; subSchreibenSettings then writes nothing, so the zero
    ''' size stored as a reset survives the close and the next open falls back to the layout
    ''' defaults.
    ''' </summary>
    Private bolSizeReset As Boolean = False

#End Region

#Region "Allgemeine Subs + Funktions"

#Region "Form + Control Handling"

    ''' <summary>
    ''' Runs after Form_Load, so the rights are applied to controls whose data is already bound.
    ''' </summary>
    Private Sub Form_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        subZR()
    End Sub

    ''' <summary>
    ''' Disables everything first and then enables only what ZR grants, so FormClosing can call it
    ''' again after insert mode to restore the buttons. Example: ZR = {True, True, False, False}
    ''' enables the data and control groups but leaves insert and delete off.
    ''' </summary>
    Sub subZR()
        Try

            Me.btnInsert.Enabled = False
            Me.btnDelete.Enabled = False
            Me.gbDaten.Enabled = False
            Me.gbSteuerung.Enabled = False

            If ZR(1) Then
                Me.gbDaten.Enabled = True
                Me.gbSteuerung.Enabled = True
            End If

            If ZR(2) Then
                Me.btnInsert.Enabled = True
            End If

            If ZR(3) Then
                Me.btnDelete.Enabled = True
            End If

        Catch ex As Exception
            Dim strNeueMeldung() As String = New String() {Me.Name, "subZR", Err.Number, Err.Description, "Fehler beim Setzen der Zugriffsrechte"}
            fctShowMessageError(strNeueMeldung, "Zugriffs-Rechte", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Handles Form Load...
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Form_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load

        ' Make Datenpool
        MakeDatenPool(False)

        ' Datenbindung 
        subDBZugriff()

        ' Datenbindung
        subDatenBindung()

        ' Settings lesen
        subLesenSettings()

        ' Form überschriften Anfangswerte
        Me.Text = arrFormText(0)

        ' Style Controls 
        subControlStyle(Me, False, False)

        ' Tooltip aktiv / inaktiv 
        ttGruppe.Active = subReadBoolean("SysQuickInfo", "A"c, Nothing)

        ' Focus setzen und DGV Anzeigen
        dgvDatenAnzeige.Focus()
        ' An empty table leaves no row to select; selecting row 0 here happens while bolStart is
        ' still False, so RowValidating does not react.
        If dgvDatenAnzeige.Rows.Count > 0 Then
            dgvDatenAnzeige.Rows(0).Selected = True
        End If

        ' Only from here on do row changes in the grid trigger fctAktion.
        bolStart = True
    End Sub

    ''' <summary>
    ''' Must run before subDatenBindung, which binds to the bs created here.
    ''' </summary>
    Sub subDBZugriff()

        ' Refreshes strConnectionString before it is copied into the connection.
        subAktuelleDatenbank()
        Dim strConnect As String = strConnectionString
        Dim iAnzahl As Integer = 0

        Try
            ' Connection festlegen 
            Me.con = New SqlConnection
            Me.con.ConnectionString = strConnect
            '' Dataset festlegen 
            ds = New DataSet
            '' Sqlcommando einstellen 
            cmd = New SqlCommand
            cmd.Connection = Me.con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectJournalTexteKomplex"

            da = New SqlDataAdapter(cmd)
            ' AddWithKey brings the primary key into the table schema, which the command builder
            ' needs to generate update and delete commands.
            da.MissingSchemaAction = MissingSchemaAction.AddWithKey

            ' Make DataBinding von Tabelle in DataSet
            ds.EnforceConstraints = False
            ' Constraints are off during the fill and turned back on afterwards; iAnzahl receives
            ' the number of rows loaded and is not used further here.
            iAnzahl = da.Fill(ds, strTabelle)
            ' strTabelle ist die Custumer Tabelle 
            ds.EnforceConstraints = True

            ' Generates the insert, update and delete commands that da.Update uses, based on the
            ' schema of the select command's result.
            cb = New SqlCommandBuilder(da)

            ' make BindingSource
            bs = New BindingSource()
            ' strTabelle ist die Custumer Tabelle ( Tabellenname)
            bs.DataSource = ds
            bs.DataMember = strTabelle
            ' Soft-deleted rows are only hidden from the grid and the bound controls; they stay in
            ' the table, so the DataView in fctValidierung still compares against them.
            Dim bsFilter As String = ("DelFlag = 0")
            bs.Filter = bsFilter

            ' Schreibrechte für einzelne Spalten freigeben
            For Each spalte As DataColumn In ds.Tables(strTabelle).Columns
                ' AddWithKey can mark the key column read-only; it is opened so btnInsert_Click
                ' and subNewRecord can assign the placeholder 0 and the new identity.
                If spalte.ColumnName = "JNBuchungstextIdent" Then
                    spalte.ReadOnly = False
                End If
            Next

        Catch ex As Exception
            Dim strNeueMeldung() As String = New String() {Me.Name, "subDBZugriff", Err.Number, Err.Description, "Fehler bei Datenbankzugriff"}
            fctShowMessageError(strNeueMeldung, "Datenbankzugriff", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' The grid columns are built by hand; their Name values are the keys that subLesenSettings
    ''' looks up from the saved column string, so renaming one invalidates the saved layouts.
    ''' </summary>
    Sub subDatenBindung()
        Try

            ' DataGridView...

            Dim dgvColumnJNBuchungstextIdent As New DataGridViewTextBoxColumn()
            ' DelFlag and the identity column are added but hidden, which keeps them in the grid
            ' without showing them.
            Dim dgvColumnDelFlag As New DataGridViewCheckBoxColumn()
            Dim dgvColumnJNBuchungsText As New DataGridViewTextBoxColumn()
            Dim dgvColumnJNBuchungsEingangsText As New DataGridViewCheckBoxColumn()
            Dim dgvColumnSRF As New DataGridViewTextBoxColumn()
            Dim dgvColumnSperre As New DataGridViewCheckBoxColumn()

            With dgvColumnJNBuchungstextIdent
                .DataPropertyName = "JNBuchungstextIdent"
                .HeaderText = "JNBuchungstextIdent"
                .Name = "JNBuchungstextIdent"
                .Visible = False
            End With

            With dgvColumnDelFlag
                .DataPropertyName = "DelFlag"
                .HeaderText = "DelFlag"
                .Name = "DelFlag"
                .Visible = False
            End With

            With dgvColumnJNBuchungsText
                .DataPropertyName = "JNBuchungsText"
                .HeaderText = "Buchungs-Text"
                .Name = "JNBuchungsText"
                .Visible = True
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With

            With dgvColumnJNBuchungsEingangsText
                .DataPropertyName = "JNBuchungsEingangsText"
                .HeaderText = "Text für Buch.-Eingang"
                .Name = "JNBuchungsEingangsText"
                .SortMode = DataGridViewColumnSortMode.Automatic
                .Visible = True
            End With

            Dim column4CellStyle As New DataGridViewCellStyle()
            ' A DBNull SRF, which subNewRecord and nudSRF_LostFocus use for zero, is shown as
            ' "..." instead of an empty cell.
            column4CellStyle.NullValue = "..."
            column4CellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            With dgvColumnSRF
                .DefaultCellStyle = column4CellStyle
                .DataPropertyName = "SRF"
                .HeaderText = "SRF"
                .Name = "SRF"
                .Visible = True
            End With

            With dgvColumnSperre
                .DataPropertyName = "Sperre"
                .HeaderText = "Sperre"
                .Name = "Sperre"
                .SortMode = DataGridViewColumnSortMode.Automatic
                .Visible = True
            End With

            With dgvDatenAnzeige
                .Columns.Add(dgvColumnJNBuchungstextIdent)
                .Columns.Add(dgvColumnDelFlag)
                .Columns.Add(dgvColumnJNBuchungsText)
                .Columns.Add(dgvColumnJNBuchungsEingangsText)
                .Columns.Add(dgvColumnSRF)
                .Columns.Add(dgvColumnSperre)
            End With

            dgvDatenAnzeige.Columns("JNBuchungsEingangsText").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvDatenAnzeige.Columns("JNBuchungsEingangsText").SortMode = DataGridViewColumnSortMode.NotSortable
            dgvDatenAnzeige.Columns("SRF").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvDatenAnzeige.Columns("SRF").SortMode = DataGridViewColumnSortMode.NotSortable
            dgvDatenAnzeige.Columns("Sperre").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvDatenAnzeige.Columns("Sperre").SortMode = DataGridViewColumnSortMode.NotSortable

            ' The grid is bound only after all columns exist, so their DataPropertyName values map
            ' to the table's columns.
            With Me.dgvDatenAnzeige
                .DataSource = bs
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            End With
            ' Binding the TextBoxes to the BindingSource.
            ' englische Bezeichnung = deutsche Bezeichnung 
            Me.txbJournalText.DataBindings.Add("Text", bs, "JNBuchungsText")
            ' The checkboxes are bound with formatting enabled so that the bit values, including
            ' the 0 and 1 written in btnInsert_Click, convert to Checked.
            Me.chbJNBuchungsEingangsText.DataBindings.Add("Checked", bs, "JNBuchungsEingangsText", True)
            ' nudSRF is bound through Text rather than Value, so a DBNull SRF can appear as an
            ' empty box; nudSRF_LostFocus handles the zero case.
            Me.nudSRF.DataBindings.Add("Text", bs, "SRF")
            Me.chbSperre.DataBindings.Add("Checked", bs, "Sperre", True)

        Catch ex As Exception
            Dim strNeueMeldung() As String = New String() {Me.Name, "subDatenBindung", Err.Number, Err.Description, "Fehler bei Datenbindung"}
            fctShowMessageError(strNeueMeldung, "Datenbindung", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

#End Region

#Region "Daten Insert + Delete + Update"

    ''' <summary>
    ''' Inserts the current new row through a stored procedure rather than through da.Update, and
    ''' writes the returned identity back into that row. Any failure is shown and then rethrown, so
    ''' the FormClosing branches that call this can cancel the close and keep insert mode.
    ''' </summary>
    Sub subNewRecord()
        Try
            Dim cmd_Neu As SqlCommand

            Try
                ' Connection festlegen 
                con.ConnectionString = strConnectionString
                ' Sqlcommando einstellen
                cmd_Neu = New SqlCommand
                cmd_Neu.Connection = Me.con
                cmd_Neu.CommandType = CommandType.StoredProcedure
                ' Reuses the form's connection object with a command of its own; the Finally block
                ' closes it again whether or not the insert succeeded.
                cmd_Neu.CommandText = "usp_IdentityNewJournalTexte"

                With cmd_Neu.Parameters
                    .Add("@DelFlag", SqlDbType.Bit).Value = bs.Current("DelFlag")
                    .Add("@JNBuchungsText", SqlDbType.VarChar, 50).Value = bs.Current("JNBuchungsText")
                    .Add("@JNBuchungsEingangsText", SqlDbType.Bit).Value = bs.Current("JNBuchungsEingangsText")
                    ' A missing or zero SRF is sent as NULL. Example: SRF 0 or DBNull gives
                    ' DBNull.Value, while SRF 7 sends 7; OrElse keeps the zero test from running
                    ' on a DBNull value.
                    .Add("@SRF", SqlDbType.TinyInt).Value = IIf(IsDBNull(bs.Current("SRF")) = True OrElse bs.Current("SRF") = 0, DBNull.Value, bs.Current("SRF"))
                    .Add("@Sperre", SqlDbType.Bit).Value = bs.Current("Sperre")
                    ' The identity is declared as SmallInt; the output value is read only after
                    ' ExecuteNonQuery.
                    .Add("@identity", SqlDbType.SmallInt).Direction = ParameterDirection.Output
                End With

                If con.State = System.Data.ConnectionState.Closed Then
                    con.Open()
                End If

                cmd_Neu.ExecuteNonQuery()

                bs.Current("JNBuchungstextIdent") = cmd_Neu.Parameters("@identity").Value

                ' The row was inserted by the stored procedure, not by da.Update. Accepting it
                ' here marks it unchanged, so a later da.Update does not send it as an insert a
                ' second time.
                ' Mono drops a pending AddNew row on AcceptChanges, so the new row is ended first.
                bs.EndEdit()
                ds.AcceptChanges()

            Catch ex As Exception
                Dim strNeueMeldung() As String = New String() {Me.Name, "subNewRecord", Err.Number, Err.Description, "Anlegen eines Datensatzes nicht möglich"}
                fctShowMessageError(strNeueMeldung, "Neuer Ort", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                ' Rethrows after the message so that FormClosing's Try around the call sets
                ' e.Cancel.
                Throw
            End Try

        Finally
            con.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Puts the form into insert mode. The new row is saved or discarded only through FormClosing,
    ''' which the relabelled OK ("Sichern") and cancel ("Verwerfen") buttons reach; the grid stays
    ''' disabled until then.
    ''' </summary>
    Private Sub btnInsert_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnInsert.Click
        Try
            ' A pending edit of the row being left is saved or discarded first, as on a row change;
            ' the AcceptChanges or RejectChanges that ends the insert would drop it unwritten.
            If fctAktion() Then Exit Sub
            gbDaten.Enabled = True
            gbSteuerung.Enabled = True
            ' Cleared during setup so the row change caused by AddNew does not run RowValidating's
            ' save logic.
            bolStart = False
            dgvDatenAnzeige.Enabled = False

            ' Mono leaves the position on the old row after AddNew.
            bs.Position = bs.IndexOf(bs.AddNew())
            Me.Text = arrFormText(1)
            ' Add default values
            bs.Current("JNBuchungstextIdent") = 0
            bs.Current("DelFlag") = False
            chbSperre.Checked = False
            bs.Current("Sperre") = 0
            bs.Current("JNBuchungsText") = ""
            ' New texts default to having the incoming-booking option checked.
            bs.Current("JNBuchungsEingangsText") = 1

            btnInsert.Enabled = False
            btnDelete.Enabled = False
            dgvDatenAnzeige.Enabled = False
            btnAbbrechen.Text = "Verwerfen"
            btnOK.Text = "Sichern"
            ' From here RowValidating ignores row changes and FormClosing takes its insert
            ' branches.
            strAktion = "NEW"
            Me.Text = arrFormText(1)

            bolStart = True
            ClosingFehlgeleitet = True
        Catch ex As Exception
            Dim strNeueMeldung() As String = New String() {Me.Name, "btnInsert_Click", Err.Number, Err.Description, "Probleme beim Anlegen eines neuen Records"}
            fctShowMessageError(strNeueMeldung, "Neuer Datensatz", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Deletion is soft: setting DelFlag marks the row as changed, and fctAktion then asks for
    ''' confirmation and writes the flag; after that the BindingSource filter hides the row.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        Try
            bs.Current("DelFlag") = True
            strAktion = "DEL"
            Me.Text = arrFormText(2)
            ' fctValidierung skips all checks when strAktion is "DEL", so this always reaches the
            ' confirmation; declining it rejects the change and restores DelFlag.
            fctAktion()
        Catch ex As Exception
            Dim strNeueMeldung() As String = New String() {Me.Name, "btnDelete_Click", Err.Number, Err.Description, "Probleme beim Löschen des Datensatzes"}
            fctShowMessageError(strNeueMeldung, "Löschen Datensatz", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Hier wird entschieden, ob Inser / Delete / Update erfolgreich war........
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function fctAktion() As Boolean

        ' Ends the pending edit of the bound controls so HasChanges sees it. Returns True only
        ' when validation failed, which makes callers stay on the row; in every other case the
        ' function ends without a Return and yields False.
        bs.EndEdit()
        If ds.HasChanges() Then
            If fctValidierung() = True Then
                Return True
            Else
                ' Only EDIT and DEL are handled here; in insert mode the new row is saved from
                ' FormClosing instead.
                Select Case strAktion
                    Case "EDIT"
                        If fctCrossChangeMonitoring() = DialogResult.Yes Then
                            fctUpdate()
                        Else
                            ds.RejectChanges()
                        End If
                    Case "DEL"
                        If fctCrossDeleteMonitoring() = DialogResult.Yes Then
                            fctUpdate()
                            strAktion = "EDIT"
                        Else
                            ds.RejectChanges()
                            strAktion = "EDIT"
                        End If
                        Me.Text = arrFormText(0)
                End Select
            End If
        End If

    End Function

    ''' <summary>
    ''' Writes all pending changes of the table through the command-builder commands and returns
    ''' True on success, which FormClosing requires before it lets the form close.
    ''' </summary>
    Function fctUpdate() As Boolean
        Try
            da.Update(ds, strTabelle)
            bolChanges = True
            Return True
        Catch ex As DBConcurrencyException
            ' On a concurrency conflict, Yes reloads the table and returns False so FormClosing
            ' stays open with current data, while No discards the local changes and returns True.
            ' For "NEW", and for any other exception, the function returns False by default.
            Select Case strAktion
                Case "NEW"
                Case "EDIT", "DEL"
                    If fctCrossUpdateMonitoring() = DialogResult.Yes Then
                        subDatasetFill()
                        Return False
                    Else
                        ds.RejectChanges()
                        Return True
                    End If
            End Select
        Catch ex As Exception
            Dim strNeueMeldung() As String = New String() {Me.Name, "fctUpdate", Err.Number, Err.Description, "Fehler aufgetreten. Bitte verständigen Sie den Systemadministrator!"}
            fctShowMessageError(strNeueMeldung, "Parallelitätsverletzung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Function

    ''' <summary>
    ''' Clears and reloads the table in place; bs stays bound to the same DataTable, so the grid and
    ''' controls show the fresh rows without rebinding.
    ''' </summary>
    Sub subDatasetFill()

        Try
            ds.Clear()
            ' Loading Data in DataSet 
            ds.EnforceConstraints = False
            da.Fill(ds, strTabelle)
            ds.EnforceConstraints = True
        Catch ex As Exception
            Dim strNeueMeldung() As String = New String() {Me.Name, "subDatasetFill", Err.Number, Err.Description, "Probleme beim Laden"}
            fctShowMessageError(strNeueMeldung, "Parallelitätsverletzung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try


    End Sub

#End Region

#End Region

#Region "Datenvalidierung + Aktion"

    ''' Handles DataGridValidating........
    Private Sub dgvDatenAnzeige_GotFocus(ByVal sender As System.Object, _
        ByVal e As EventArgs) _
        Handles dgvDatenAnzeige.GotFocus

        ' Grid focus re-enables saving on row changes in RowValidating.
        bolLostDGV = False
    End Sub

    Private Sub dgvDatenAnzeige_LostFocus(ByVal sender As System.Object, _
    ByVal e As EventArgs) _
    Handles dgvDatenAnzeige.LostFocus

        bolLostDGV = True
    End Sub

    ''' <summary>
    ''' Saves or discards the row being left when the user moves to another row in the grid.
    ''' </summary>
    Private Sub dgvDatenAnzeige_RowValidating( _
        ByVal sender As Object, _
        ByVal e As DataGridViewCellCancelEventArgs) _
        Handles dgvDatenAnzeige.RowValidating

        ' Runs fctAktion only after loading has finished, while the grid has focus and outside
        ' insert mode.
        If Not (bolStart = False Or bolLostDGV = True Or strAktion = "NEW") Then

            Dim bolNext As Boolean = fctAktion() ' Rückgabewert, ob Abbrechen gedrückt 

            If bolNext Then
                ' Cancelling keeps the selection on the row that failed validation, so the user
                ' can correct it.
                e.Cancel = True
                bolNext = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the data is invalid, after showing why, so callers cancel. It checks for
    ''' an empty text and for a text that another row already has; for "DEL" no check runs and the
    ''' function ends with False.
    ''' </summary>
    Function fctValidierung() As Boolean

        If strAktion <> "DEL" Then
            ' Textfeld Journal-Text
            If txbJournalText.Text.Trim.Length = 0 Then
                MessageBox.Show("Das Feld Journal-Text ist leer" & vbNewLine & vbNewLine & _
                                " Bitte die Daten anpassen", "Validierung")
                txbJournalText.Focus()
                Return True
            End If

            '' Duplikat Journal-Texte kontrollieren
            Dim intID As Integer = 0
            Dim intDupID As Integer = bs.Current("JNBuchungstextIdent")
            Dim strJournalText As String
            Dim strDupJournalText As String = Nothing
            Dim bolDupActiv As Boolean = False
            Dim bolDupIsActiv As Boolean = False

            strJournalText = bs.Current("JNBuchungsText")
            Dim bolExistenzDelFlag As Boolean = False
            Dim bolExistenz As Boolean = False
            Dim bolExistenzIsActiv As Boolean = False
            Dim bolDuplikatExistenz As Boolean = False

            ' The DataView covers the whole table, not the filtered BindingSource, so soft-deleted
            ' rows also count as duplicates.
            Dim dv As DataView = New DataView(ds.Tables(strTabelle))
            ' Excludes the current row by identity. Example: while editing row 12 the filter is
            ' "JNBuchungstextIdent <> 12"; a new row carries 0 here.
            dv.RowFilter = "JNBuchungstextIdent <> " & bs.Current("JNBuchungstextIdent")

            For Each datarowView As DataRowView In dv
                intID = datarowView.Item("JNBuchungstextIdent")
                strDupJournalText = datarowView.Item("JNBuchungsText")
                bolExistenzDelFlag = datarowView.Item("DelFlag")
                ' Both sides are trimmed and, under Option Compare Text, compared
                ' case-insensitively, so " Miete" and "miete" count as the same text. The loop
                ' stops at the first match.
                If strJournalText.Trim = strDupJournalText.Trim Then
                    bolExistenz = True
                    If bolExistenzIsActiv = False Then
                        Exit For
                    End If
                    bolDuplikatExistenz = True
                    Exit For
                End If
            Next

            If bolExistenz = True Then
                If bolDuplikatExistenz = True Then
                    MessageBox.Show("Der Journal-Text ist schon vorhanden!" & vbNewLine & _
                                   "Duplikat ist gesperrt!" & vbNewLine & vbNewLine & _
                                   "Bitte die Daten anpassen", "Validierung")
                Else
                    MessageBox.Show("Der Journal-Text ist schon vorhanden!" & vbNewLine & vbNewLine & _
                                   "Bitte die Daten anpassen", "Validierung")
                End If
                ' Any match rejects the entry.
                Return True
            End If

            If bolDupIsActiv = True Then
                MessageBox.Show("Der Journal-Text kommt mehrfach vor!" & vbNewLine & _
                                 "Duplikat ist gesperrt!" & vbNewLine & vbNewLine & _
                                 "Bitte die Daten anpassen", "Validierung")
                Return True
            End If
            Return False
        End If
    End Function

#End Region

#Region "Form Unload........."

    ''' <summary>
    ''' The flag tells FormClosing that cancel started the close; it is reset afterwards because in
    ''' insert or edit mode the close is often cancelled and the form stays open, so a later click
    ''' on the window's X must count as "KREUZ" again.
    ''' </summary>
    Private Sub btnAbbrechen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAbbrechen.Click
        Try
            strCloseWoher = "ABBRECHEN"
            Me.Close()
            strCloseWoher = "KREUZ"
        Catch ex As Exception
            Dim strNeueMeldung() As String = New String() {Me.Name, "btnAbbrechen_Click", Err.Number, Err.Description, "Probleme beim Abbrechen (Änderungsrücksetzung oder Verlassen der Form)"}
            fctShowMessageError(strNeueMeldung, "Abbrechen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try
            ' Not reset after Close; "OK" and "KREUZ" share one branch in FormClosing, so a later
            ' X close behaves the same either way.
            strCloseWoher = "OK"
            Me.Close()
        Catch ex As Exception
            Dim strNeueMeldung() As String = New String() {Me.Name, "btnAbbrechen_Click", Err.Number, Err.Description, "Probleme beim Abbrechen (Änderungsrücksetzung oder Verlassen der Form)"}
            fctShowMessageError(strNeueMeldung, "Parallelitätsverletzung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

#Region "Settings speichern und lesen"

    ''' <summary>
    ''' Restores size, location, splitter positions and the grid column layout saved by
    ''' subSchreibenSettings. An empty stored size means nothing was saved yet or a reset was
    ''' written, and the designer layout is used instead.
    ''' </summary>
    Sub subLesenSettings()
        Try
            ' Mono lays the form out only on Show, where the grid gains the hidden panKopf's height: now, so a saved distance stays
            Me.PerformLayout()
            Dim strSpalten() As String
            Dim strSpalteneinstellung() As String
            Dim strSpalte As String

            '' Form Size........
            Dim ssize = fctReadSize("frmJournalTexte_Size", "A"c, Nothing)

            If Not ssize.IsEmpty Then
                Me.Size = fctReadSize("frmJournalTexte_Size", "A"c, Nothing)
                Me.Location = fctReadPoint("frmJournalTexte_Location", "A"c, Nothing)

                ' A stored 0 keeps the current splitter distance instead of collapsing the panel.
                Me.scDGV__Daten.SplitterDistance = If(fctReadInt32("frmJournalTexte_scDGV__Daten", "A"c, Nothing) = 0, Me.scDGV__Daten.SplitterDistance, fctReadInt32("frmJournalTexte_scDGV__Daten", "A"c, Nothing))
                Me.scDaten__Steuerung.SplitterDistance = If(fctReadInt32("frmJournalTexte_scDaten__Steuerung", "A"c, Nothing) = 0, Me.scDaten__Steuerung.SplitterDistance, fctReadInt32("frmJournalTexte_scDaten__Steuerung", "A"c, Nothing))

                '' Column Size and Columns display index........
                strSpalten = fctReadString("frmJournalTexte_dgvDatenAnzeige_SI", "A"c, Nothing).Split(";"c)
                For Each strSpalte In strSpalten
                    strSpalteneinstellung = strSpalte.Split(":"c)
                    With Me.dgvDatenAnzeige.Columns(strSpalteneinstellung(0))
                        .DisplayIndex = CInt(strSpalteneinstellung(1))
                        ' Widths apply only to columns without an explicit auto-size mode, so the
                        ' Fill column JNBuchungsText keeps sizing itself.
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet Or .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                            .Width = CInt(strSpalteneinstellung(2))
                        End If
                    End With
                Next
            Else
                ' Mono's scaling of the form leaves the fixed Panel2 a few pixels high: the designer's distance again
                Me.scDGV__Daten.SplitterDistance = 219
            End If

        Catch ex As Exception
            Dim strSTitel As String = "Lesen Einstellungen"
            Dim strNeueMeldung() As String = New String() {Me.Name, "subLesenSettings", Err.Number, Err.Description, "Fehler beim Lesen der Einstellungen"}
            fctShowMessageError(strNeueMeldung, strSTitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            ' On any error the stored size is reset to zero so the next open takes the default
            ' branch, and bolSizeReset stops the close from overwriting that reset.
            subWriteSize("frmJournalTexte_Size", New Size(0, 0), "A"c, Nothing)
            bolSizeReset = True
        End Try
    End Sub

    ''' <summary>
    ''' Called from FormClosing just before the form actually closes; it writes the same keys and
    ''' column format that subLesenSettings reads.
    ''' </summary>
    Sub subSchreibenSettings()
        Try

            '' Form Frame Size and Location.....
            If bolSizeReset = True Then
                Exit Sub
            End If
            subWriteSize("frmJournalTexte_Size", Me.Size, "A"c, Nothing)
            subWritePoint("frmJournalTexte_Location", Me.Location, "A"c, Nothing)
            subWriteInt32("frmJournalTexte_scDGV__Daten", Me.scDGV__Daten.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmJournalTexte_scDaten__Steuerung", Me.scDaten__Steuerung.SplitterDistance, "A"c, Nothing)


            ' Spalten und Spaltenanordnung.....
            Dim strbSettings As New System.Text.StringBuilder(2000)
            Dim iCount As Integer = 0
            For Each diespalte As DataGridViewColumn In dgvDatenAnzeige.Columns
                iCount += 1
                ' Separators go before every entry but the first, giving for example
                ' "JNBuchungstextIdent:0:100;DelFlag:1:100;..." with no leading or trailing
                ' semicolon.
                If iCount <> 1 Then
                    strbSettings.Append(";")
                End If
                strbSettings.Append(diespalte.Name.ToString & ":" & diespalte.DisplayIndex.ToString & ":" & diespalte.Width.ToString)
            Next
            subWriteString("frmJournalTexte_dgvDatenAnzeige_SI", strbSettings.ToString, "A"c, Nothing)

        Catch ex As Exception
            Dim strSTitel As String = "Schreiben Einstellungen"
            Dim strNeueMeldung() As String = New String() {Me.Name, "subSchreibenSettings", Err.Number, Err.Description, "Fehler beim Schreiben der Einstellungen"}
            fctShowMessageError(strNeueMeldung, strSTitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

#End Region

    ' Mono validates every child when the form closes (.NET the active control only), which refuses
    ' the close for an empty number box and writes 0 for it into the row; the forms check their data.
    Public Overrides Function ValidateChildren() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Validierung bei Form Closing....
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmJournalTexte_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' This handler is the commit point for insert mode and for unsaved edits. In insert mode
        ' every branch ends with e.Cancel = True, so the form stays open and returns to edit mode;
        ' only the edit branches fall through to saving the settings and closing.
        Try
            '' Closing Reason user clicked the X or alt+F4 killed the form - Form Termination wird abgebrochen
            ' Mono raises the close of a button's DialogResult before its Click, as UserClosing with the DialogResult set
            If (e.CloseReason = CloseReason.None) Or DialogResult <> DialogResult.None Then
                e.Cancel = True
                Me.ClosingFehlgeleitet = False
                Exit Sub
            End If

            Select Case strCloseWoher

                ' X, Alt+F4 and the OK button all arrive here; in insert mode a Yes to the
                ' question saves the new row, a No discards it.
                Case "KREUZ", "OK"

                    '' Neueingabe.........
                    If strAktion = "NEW" Then
                        ' Abfrage Weiter Bestätigt oder Verwerfen ?
                        If fctCrossIncludeMonitoring("Einfügen fortsetzen?") = vbYes Then
                            ' Validierung

                            If fctValidierung() Then
                                e.Cancel = True
                                Exit Sub
                            End If

                            Try
                                ' subNewRecord rethrows after its own message, and the close is
                                ' cancelled so the user stays in insert mode and can correct the
                                ' row.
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
                            ' Restores the insert and delete buttons from the rights, which
                            ' btnInsert_Click had switched off.
                            subZR()
                            Exit Sub
                        Else
                            ' Aktion verwerfen, DGV freigeben und Changes löschen
                            bs.EndEdit()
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
                            subZR()
                            Exit Sub
                        End If

                        '' Daten sichern nach Änderungen

                    Else

                        bs.EndEdit()

                        ' Asks to save only when there are pending changes; Yes validates and
                        ' writes, No rejects them, and in both cases the form then closes.
                        If ds.HasChanges() Then
                            If fctCrossCloseMonitoring() = vbYes Then
                                If fctValidierung() Then
                                    e.Cancel = True
                                    Exit Sub
                                End If

                                bs.EndEdit()
                                ' A False result (a reload after a concurrency conflict, or a
                                ' failed write) keeps the form open.
                                If Not fctUpdate() Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            Else
                                ds.RejectChanges()
                            End If
                        End If
                        subZR()
                    End If


                ' The same questions as above with the opposite meaning: in insert mode Yes
                ' discards the new row, and in edit mode Yes discards the changes while No saves
                ' them.
                Case "ABBRECHEN"

                    If strAktion = "NEW" Then
                        '' Abfrage Weiter oder Verwerfen des Inserts.....
                        If fctCrossIncludeMonitoring("Abbrechen fortsetzen?") = vbYes Then
                            ' DGV freigeben und Changes löschen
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
                            subZR()
                            Exit Sub
                        Else
                            ' "NEIN" Validierung und Aktion setzen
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
                            ds.AcceptChanges()
                            bolChanges = True

                            dgvDatenAnzeige.Enabled = True

                            btnAbbrechen.Text = "Abbrechen"
                            btnOK.Text = "OK"
                            strAktion = "EDIT"

                            Me.Text = arrFormText(0)
                            e.Cancel = True
                            subZR()
                            Exit Sub
                        End If

                        ''- Daten sichern nach Änderungen
                    Else
                        bs.EndEdit()

                        If ds.HasChanges() Then
                            If fctCrossCancelMonitoring() = vbYes Then
                                ds.RejectChanges()
                            Else
                                If fctValidierung() Then
                                    e.Cancel = True
                                    Exit Sub
                                End If

                                bs.EndEdit()
                                If Not fctUpdate() Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            End If
                        End If
                        subZR()
                    End If
            End Select

            ''- Fenster Schließen................
            ' Einstellungen sichern

            subSchreibenSettings()

            ' Reports to the caller whether anything was written while the form was open,
            ' including saves made before this close.
            If bolChanges = True Then
                Me.DialogResult = Windows.Forms.DialogResult.Yes
            Else
                Me.DialogResult = Windows.Forms.DialogResult.No
            End If
        Catch ex As Exception
            Dim strNeueMeldung() As String = New String() {Me.Name, "Form_Closing", Err.Number, Err.Description, "Probleme beim Schließen der Form"}
            fctShowMessageError(strNeueMeldung, "Form Schließen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' A zero SRF is stored as DBNull and the box is cleared, matching subNewRecord. Example: "0"
    ''' gives DBNull and an empty box, "12" keeps 12; text that cannot be compared with 0 raises an
    ''' exception that the empty Catch swallows, leaving the row unchanged.
    ''' </summary>
    Private Sub nudSRF_LostFocus(sender As Object, e As EventArgs) Handles nudSRF.LostFocus
        Try
            bs.Current("SRF") = IIf(nudSRF.Text = 0, DBNull.Value, nudSRF.Text)
            nudSRF.Text = IIf(nudSRF.Text = 0, "", nudSRF.Text)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Writes the trimmed text into the row and back into the box, so the stored value matches the
    ''' trimmed form that fctValidierung checks.
    ''' </summary>
    Private Sub txbJournalText_LostFocus(sender As Object, e As EventArgs) Handles txbJournalText.LostFocus
        Try
            bs.Current("JNBuchungsText") = Me.txbJournalText.Text.Trim
            txbJournalText.Text = Me.txbJournalText.Text.Trim
        Catch ex As Exception
        End Try
    End Sub

End Class
