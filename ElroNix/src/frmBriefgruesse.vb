' Maintains the Briefgruesse table: a stored procedure fills a DataSet, and a BindingSource
' filtered to DelFlag = 0 feeds the grid and the detail controls. Edits are saved on a grid row
' change or on closing, through fctAktion, fctValidierung and fctUpdate, using commands from a
' SqlCommandBuilder; deleting only sets DelFlag. A new row is written by its own stored procedure
' in subNewRecord once an insert is ended through OK, Abbrechen or the close box, and FormClosing
' then cancels the close. The handlers share the mode in strAktion and several flags, and Option
' Compare Text makes string comparisons case-insensitive.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Text

Public Class frmBriefgruesse
    ''' <summary>
    ''' The data objects are created together in subDBZugriff and live as long as the form;
    ''' subNewRecord reuses con, and fctUpdate and subDatasetFill reuse da and ds.
    ''' </summary>
    Private da As SqlDataAdapter
    Private ds As DataSet
    Private cmd As SqlCommand
    Private con As SqlConnection
    Private bs As BindingSource
    ''' <summary>
    ''' Holding the builder keeps it attached to da, so da.Update gets insert, update and delete
    ''' commands derived from the select's key schema.
    ''' </summary>
    Private cb As SqlCommandBuilder

    ''' <summary>
    ''' False while Load runs and while btnInsert adds its row; dgvDatenAnzeige_RowValidating does
    ''' nothing then, so the row changes caused by binding, the first selection and AddNew trigger
    ''' no save.
    ''' </summary>
    Dim bolStart As Boolean = False
    ''' <summary>
    ''' Mode of the form: "EDIT" normally, "NEW" during an insert, "DEL" while a deletion is
    ''' confirmed. fctAktion, fctUpdate, fctValidierung and FormClosing each branch on it, and every
    ''' path that ends an insert or deletion sets it back to "EDIT".
    ''' </summary>
    Dim strAktion As Object = "EDIT"
    Dim bolAktionOK As Boolean = False
    ''' <summary>
    ''' True while the grid lacks focus; a row change then happens without the user working in the
    ''' grid, and RowValidating skips the save.
    ''' </summary>
    Dim bolLostDGV As Boolean = False
    ''' <summary>
    ''' Set once a save or insert has reached the database; decides at the end of FormClosing
    ''' whether the form's DialogResult becomes Yes or No.
    ''' </summary>
    Dim bolChanges As Boolean = False

    Dim strWertvergleich As String
    Dim intAktuellePosition As Integer

    Dim intAktion As Integer = 0
    ''' <summary>
    ''' Name of the DataTable in ds and DataMember of bs; every table lookup in this form goes
    ''' through it.
    ''' </summary>
    Dim strTabelle As Object = "Briefgruesse"
    ''' <summary>
    ''' Captions: index 0 in normal mode, 1 while inserting, 2 while a deletion is confirmed.
    ''' </summary>
    Dim arrFormText() As String = {"Briefgrüße", "Briefgruß einfügen", "Briefgruß löschen"}
    ''' <summary>
    ''' Says which control started the close: "KREUZ" for the window's close box, "OK" and
    ''' "ABBRECHEN" set by the buttons just before Me.Close. FormClosing selects its branch on it.
    ''' </summary>
    Dim strCloseWoher As String = "KREUZ"
    Dim ClosingFehlgeleitet As Boolean = False
    Dim strMessageboxText As String
    Dim strMessageboxTitel As String
    Dim drResult As DialogResult
    ''' <summary>
    ''' Set when reading the settings failed; subSchreibenSettings then writes nothing, so the zero
    ''' size stored as a reset is not overwritten on closing.
    ''' </summary>
    Dim bolSizeReset As Boolean = False

    ''' <summary>
    '''       Vereinbarung zur Berechtigung
    ''' </summary>
    ''' <remarks></remarks>
    '''     1. Fremdsteuerung wenn   Aussensteuerung = 1
    '''     2. Prüfung der Berechtigung(en) aus der Tabelle All_Rolle:
    ''' 
    '''     ZR(0)   für Read  
    '''     ZR(1)   für Write 
    '''     ZR(2)   für Insert
    '''     ZR(3)   für Delete
    '''     ZR(4)   für Execute   (auch Drucken)
    ''' 
    Public Property Aussensteuerung As Boolean

    ''' <summary>
    ''' Must be assigned before the form is shown, with at least four entries, since subZR reads
    ''' indexes 1 to 3. A Nothing or shorter array throws inside subZR, whose catch leaves every
    ''' guarded control disabled.
    ''' </summary>
    Public Property ZR As Boolean()

    ''' <summary>
    ''' Shown comes after Load, so these rights are applied to a form that is already bound and
    ''' filled.
    ''' </summary>
    Private Sub Form_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        subZR()
    End Sub
    ''' <summary>
    '''     Prüfung der Berechtigung(en)
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub subZR()

        Try
            btnInsert.Enabled = False
            btnDelete.Enabled = False
            gbDaten.Enabled = False
            gbSteuerung.Enabled = False

            If ZR(1) Then   'S2 Ändern
                gbDaten.Enabled = True
                gbSteuerung.Enabled = True
            End If

            If ZR(2) Then   'S3 Einfügen
                btnInsert.Enabled = True
            End If

            If ZR(3) Then   'S4 Löschen
                btnDelete.Enabled = True
            End If

        Catch ex As Exception
            ' The message array always has this order: form name, procedure, error number, error
            ' text, user text.
            Dim arrMeldung() As String = {Me.Name, "subZR", CStr(Err.Number), Err.Description, "Fehler beim Setzen der Zugriffsrechte"} 'muss für jede Prozedur geändert werden
            modDialoge.fctShowMessageError(arrMeldung, "Zugriffs-Rechte", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub


    ''' <summary>
    ''' The order matters: subDBZugriff creates bs before subDatenBindung binds to it, and
    ''' subLesenSettings looks up grid columns by the names subDatenBindung gives them. bolStart
    ''' becomes True last, so the initial selection triggers no save.
    ''' </summary>
    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MakeDatenPool(False)
        subDBZugriff() 'Verbindung zur DB und liefern des Datasets
        subDatenBindung()
        subLesenSettings()

        Me.Text = arrFormText(0)    'stetig das Formular beschriften
        subControlStyle(Me, False, False)
        dgvDatenAnzeige.Focus()
        If dgvDatenAnzeige.Rows.Count > 0 Then
            dgvDatenAnzeige.Rows(0).Selected = True
        End If

        ' The tooltips follow a stored Boolean setting.
        ttBG.Active = subReadBoolean("SysQuickInfo", "A"c, Nothing)

        bolStart = True
    End Sub

#Region "DB-Bezogen"

    ''' <summary>
    ''' Lesen in das DataSet
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub subDBZugriff()
        subAktuelleDatenbank()
        Dim strConnectionString As String = modDB.strConnectionString
        Dim intAnzahl As Integer
        Try
            con = New SqlConnection        'Verbindungsobjekt instanzieren

            'Stammdaten - Datenbank
            con.ConnectionString = strConnectionString    'Connection-Objekt die Verbindungszeichenfolge übergeben

            ds = New DataSet               'DataSet instanzieren

            cmd = New SqlCommand
            cmd.Connection = con

            ' The select takes no parameters. The connection is not opened here; Fill opens a
            ' closed connection and closes it again itself.
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectBriefgruesseKomplex"

            da = New SqlDataAdapter()
            da.SelectCommand = cmd

            ' AddWithKey also loads the primary key into the table schema, which the command
            ' builder needs to build the WHERE clauses of update and delete.
            da.MissingSchemaAction = MissingSchemaAction.AddWithKey

            ' Constraints are off while rows arrive and on again afterwards; switching them on
            ' rechecks the loaded rows and throws into the catch below if any violate them.
            ds.EnforceConstraints = False
            intAnzahl = da.Fill(ds, strTabelle)                       '1. Aufruf der Fill-Methode erzeugt Schema des Datasets

            ds.EnforceConstraints = True

            ' The builder must be created after da.SelectCommand is set, because it derives its
            ' commands from that select.
            cb = New SqlCommandBuilder(da)


            bs = New BindingSource          'BindingSource instanzieren

            bs.DataSource = ds       'Zuordnung Quelle BindingSource
            bs.DataMember = strTabelle


            ' Soft-deleted rows are hidden from grid and detail controls only; they stay in ds, so
            ' fctValidierung's duplicate scan still sees them.
            Dim strNichtGeloeschteZeilen As String = "DelFlag = 0"
            bs.Filter = strNichtGeloeschteZeilen


            ' The key schema marks the identity column read-only; clearing that lets btnInsert
            ' write its placeholder 0 and subNewRecord write the identity returned by the server.
            For Each dcColumn As DataColumn In ds.Tables(strTabelle).Columns
                If dcColumn.ColumnName = "BriefgrussIdent" Then
                    dcColumn.ReadOnly = False
                End If

            Next

        Catch ex As Exception
            Dim arrMeldung() As String = {Me.Name, "subDBZugriff", CStr(Err.Number), Err.Description, "Fehler bei Datenbankzugriff"}
            fctShowMessageError(arrMeldung, "Datenbankzugriff", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' Bindugen setzen
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub subDatenBindung()

        Dim clmColID As New DataGridViewTextBoxColumn
        'Daten
        Dim clmDelFlag As New DataGridViewCheckBoxColumn
        Dim clmBriefgKBZ As New DataGridViewTextBoxColumn
        Dim clmBriefg As New DataGridViewTextBoxColumn

        Dim clmSRF As New DataGridViewTextBoxColumn
        Dim clmSperre As New DataGridViewCheckBoxColumn
        Dim clmSperreAPP As New DataGridViewCheckBoxColumn

        ' The key and DelFlag columns are bound but hidden; the key column still takes part in the
        ' saved column layout.
        With clmColID
            .DataPropertyName = "BriefgrussIdent"
            .HeaderText = "BriefgrussIdent"
            .Name = "BriefgrussIdent"
            .Visible = False
        End With


        With clmDelFlag
            .DataPropertyName = "DelFlag"
            .HeaderText = "DelFlag"
            .Name = "DelFlag"
            .Visible = False
        End With


        With clmBriefgKBZ
            .DataPropertyName = "BriefgrussKurzbezeichnung"
            .HeaderText = "Kurzzeichen"
            ' Name differs from DataPropertyName; the saved layout and subLesenSettings look
            ' columns up by Name, so renaming a column makes a stored layout fail to load.
            .Name = "BriefgrussKBZ"
            .Visible = True
        End With

        With clmBriefg
            .DataPropertyName = "Briefgruss"
            .HeaderText = "Briefgruß"
            .Name = "Briefgruss"
            .Visible = True
            ' As a Fill column its width follows the grid; subLesenSettings therefore restores
            ' only its display order.
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End With


        Dim clmSRF_Stil As New DataGridViewCellStyle
        ' DBNull in SRF, stored for the value 0 by subNewRecord and nudSRF_LostFocus, is shown as
        ' "...".
        clmSRF_Stil.NullValue = "..."
        clmSRF_Stil.Alignment = DataGridViewContentAlignment.MiddleCenter

        With clmSRF
            .DefaultCellStyle = clmSRF_Stil
            .DataPropertyName = "SRF"
            .HeaderText = "SRF"
            .Name = "SRF"
            .Visible = True
        End With


        With clmSperre
            .DataPropertyName = "Sperre"
            .HeaderText = "Sperre"
            .Name = "Sperre"
            .SortMode = DataGridViewColumnSortMode.Automatic
            .Visible = True
        End With

        With clmSperreAPP
            .DataPropertyName = "SperreApp"
            .HeaderText = "Sperre AP"
            .Name = "SperreAPP"
            .SortMode = DataGridViewColumnSortMode.Automatic
            .Visible = True
        End With


        With dgvDatenAnzeige
            .Columns.Add(clmColID)
            .Columns.Add(clmDelFlag)
            .Columns.Add(clmBriefgKBZ)
            .Columns.Add(clmBriefg)
            .Columns.Add(clmSRF)
            .Columns.Add(clmSperre)
            .Columns.Add(clmSperreAPP)
        End With


        'Sortierung
        dgvDatenAnzeige.Columns("SRF").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' These lookups by Name work only after the columns were added above.
        dgvDatenAnzeige.Columns("SRF").SortMode = DataGridViewColumnSortMode.NotSortable

        dgvDatenAnzeige.Columns("Sperre").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvDatenAnzeige.Columns("Sperre").SortMode = DataGridViewColumnSortMode.NotSortable

        dgvDatenAnzeige.Columns("SperreAPP").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvDatenAnzeige.Columns("SperreAPP").SortMode = DataGridViewColumnSortMode.NotSortable
        'bindet die Single-Eigenschaft an eine Eigenschaft des Datenquelle-Objekts
        'Die DataSource-Eigenschaft des BindingSource-Objekts gibt die Datenquelle an, deren Daten zurückgegeben werden. Die Member-Eigenschaft gibt die Informationen an, die aus der Datenquelle abgefragt werden.
        With dgvDatenAnzeige
            ' DataSource is set after the columns exist, so the grid binds them through their
            ' DataPropertyName.
            .DataSource = bs
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With

        'Textfeldern werden bei der Detailanzeige benötigt
        txbBriefgrussKBZ.DataBindings.Add("Text", bs, "BriefgrussKurzbezeichnung")
        txbBriefgruss.DataBindings.Add("Text", bs, "Briefgruss")
        ' The number box is bound through Text, so an empty text can occur; nudSRF_LostFocus turns
        ' 0 into DBNull.
        nudSRF.DataBindings.Add("Text", bs, "SRF")
        chbSperre.DataBindings.Add("Checked", bs, "Sperre", True)
        chbSperreAPP.DataBindings.Add("Checked", bs, "SperreAPP", True)

    End Sub

    ''' <summary>
    ''' Anlegen eines neuen Rezords mit Refresh des BecordSet's bzw. der DGV
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub subNewRecord()
        Try
            con.ConnectionString = strConnectionString   'Connection-Objekt die Verbindungszeichenfolge übergeben

            Dim cmd As SqlCommand = New SqlCommand

            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_IdentityNewBriefgruesse"

            With cmd.Parameters
                .Add("@DelFlag", SqlDbType.Bit).Value = bs.Current("DelFlag")
                .Add("@BriefgrussKurzbezeichnung", SqlDbType.Char, 3).Value = bs.Current("BriefgrussKurzbezeichnung")
                .Add("@Briefgruss", SqlDbType.VarChar, 60).Value = bs.Current("Briefgruss")

                ' SRF values of 0 and DBNull are both sent as NULL, e.g. 0 gives NULL and 5 gives
                ' 5; OrElse keeps the comparison with 0 away from a DBNull value.
                .Add("@SRF", SqlDbType.TinyInt).Value = IIf(IsDBNull(bs.Current("SRF")) OrElse bs.Current("SRF") = 0, DBNull.Value, bs.Current("SRF"))

                .Add("@Sperre", SqlDbType.Bit).Value = bs.Current("Sperre")
                .Add("@SperreAPP", SqlDbType.Bit).Value = bs.Current("SperreAPP")
                .Add("@identity", SqlDbType.TinyInt).Direction = ParameterDirection.Output
            End With

            ' Opened only when closed, since an already open connection would throw on Open.
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            cmd.ExecuteNonQuery()

            ' Writing the key needs the ReadOnly flag cleared in subDBZugriff.
            bs.Current("BriefgrussIdent") = cmd.Parameters("@identity").Value 'Zuordnung der echten ID
            ' This marks the inserted row Unchanged so a later da.Update does not insert it a
            ' second time. It also accepts every other pending change in ds.
            ' Mono drops a pending AddNew row on AcceptChanges, so the new row is ended first.
            bs.EndEdit()
            ds.AcceptChanges()

        Catch ex As Exception
            Dim arrMeldung() As String = {Me.Name, "subNewRecord", CStr(Err.Number), Err.Description, "Anlegen eines Datensatzes nicht möglich"} 'muss für jede Prozedur geändert werden
            fctShowMessageError(arrMeldung, "Neuer Ort", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Throw
        Finally
            con.Close()
        End Try
    End Sub

#End Region

#Region "Controlroom-Systeminterne Ereignisse"


    ''' <summary>
    ''' Starts an insert: adds a row with defaults, switches to mode "NEW" and locks the grid and
    ''' the insert and delete buttons. The insert is finished or dropped only in FormClosing,
    ''' reached through OK, Abbrechen or the close box.
    ''' </summary>
    Private Sub btnInsert_Click(sender As Object, e As EventArgs) Handles btnInsert.Click
        Try
            ' A pending edit of the row being left is saved or discarded first, as on a row change;
            ' the AcceptChanges or RejectChanges that ends the insert would drop it unwritten.
            If fctAktion() Then Exit Sub
            gbDaten.Enabled = True
            gbSteuerung.Enabled = True
            ' AddNew moves the position; with bolStart False, RowValidating does not save the row
            ' being left a second time. Once bolStart is True again, the mode "NEW" keeps
            ' RowValidating idle until the insert ends.
            bolStart = False
            dgvDatenAnzeige.Enabled = False

            ' Mono leaves the position on the old row after AddNew.
            bs.Position = bs.IndexOf(bs.AddNew())
            Me.Text = arrFormText(1)
            ' Placeholder key 0 makes fctValidierung's filter "BriefgrussIdent <> 0" leave the new
            ' row out of its own duplicate scan.
            bs.Current("BriefgrussIdent") = 0
            bs.Current("DelFlag") = False

            ' Both the check boxes and the row fields are set, so the controls show the defaults
            ' right away.
            chbSperre.Checked = False
            bs.Current("Sperre") = 0
            chbSperreAPP.Checked = False
            bs.Current("SperreAPP") = 0

            bs.Current("BriefgrussKurzbezeichnung") = ""
            bs.Current("Briefgruss") = ""

            btnInsert.Enabled = False
            btnDelete.Enabled = False
            dgvDatenAnzeige.Enabled = False

            ' FormClosing puts back "Abbrechen" and "OK" on every path that ends the insert.
            btnAbbrechen.Text = "Verwerfen"
            btnOK.Text = "Sichern"

            strAktion = "NEW"
            Me.Text = arrFormText(1)

            bolStart = True
            ClosingFehlgeleitet = True

        Catch ex As Exception
            Dim arrMeldung() As String = {Me.Name, "btnInsert_Click", Err.Number, Err.Description, "Probleme beim Anlegen eines neuen Records"}
            fctShowMessageError(arrMeldung, "Neuer Datensatz", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Soft delete: only DelFlag is set, then fctAktion asks for confirmation and either saves the
    ''' flag, after which the filter hides the row, or rejects the change. Without a current row the
    ''' assignment throws and the catch shows the message.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Try

            bs.Current("DelFlag") = True  'Abschluss

            strAktion = "DEL"
            Me.Text = arrFormText(2)
            fctAktion()

        Catch ex As Exception
            Dim arrMeldung() As String = {Me.Name, "btnDelete_Click", Err.Number, Err.Description, "Probleme beim Löschen des Datensatzes"}
            fctShowMessageError(arrMeldung, "Löschen Datensatz", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when validation fails, which callers read as "stay on this row".
    ''' Otherwise, including when nothing changed or in mode "NEW", it reaches the end and returns
    ''' the default False. EndEdit first moves pending control edits into the row so that HasChanges
    ''' sees them. A refused save rejects all pending changes in ds.
    ''' </summary>
    Public Function fctAktion() As Boolean
        bs.EndEdit()

        If ds.HasChanges Then

            If fctValidierung() Then    'Validierung
                Return True
            Else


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
    ''' Writes every Added, Modified and Deleted row through the builder's commands. Returns True on
    ''' success. On a concurrency conflict in "EDIT" or "DEL", a Yes reloads the data and returns
    ''' False, so the closing callers cancel and show the fresh rows; any other answer discards the
    ''' changes and returns True. Other errors and a conflict in "NEW" return False.
    ''' </summary>
    Public Function fctUpdate() As Boolean
        Try
            da.Update(ds, strTabelle)
            bolChanges = True
            Return True

        Catch ex As DBConcurrencyException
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
            Dim arrMeldung() As String = {Me.Name, "subUpdate", CStr(Err.Number), Err.Description, "Fehler aufgetreten. Bitte verständigen Sie den Systemadministrator!"} 'muss für jede Prozedur geändert werden
            fctShowMessageError(arrMeldung, "Parallelitätsverletzung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Function


    ''' <summary>
    ''' Replaces all rows with a fresh copy from the database; pending local changes are lost, and
    ''' bs passes the new rows on to the grid.
    ''' </summary>
    Public Sub subDatasetFill()
        Try
            ds.Clear()
            ds.EnforceConstraints = False       'Problem Schreiben in rekursiven Spalten
            da.Fill(ds, strTabelle)             'Notwendig wegen Parallelitätsverletzung
            ds.EnforceConstraints = True
        Catch ex As Exception
            Dim arrMeldung() As String = {Me.Name, "subDatasetFill", CStr(Err.Number), Err.Description, "Probleme beim Laden"}
            fctShowMessageError(arrMeldung, "Parallelitätsverletzung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub


    ''' <summary>
    ''' The two focus handlers keep bolLostDGV in step with the grid's focus for RowValidating.
    ''' </summary>
    Private Sub dgvDatenAnzeige_GotFocus(sender As Object, e As EventArgs) Handles dgvDatenAnzeige.GotFocus
        bolLostDGV = False
    End Sub
    Private Sub dgvDatenAnzeige_LostFocus(sender As Object, e As EventArgs) Handles dgvDatenAnzeige.LostFocus
        bolLostDGV = True
    End Sub

    ''' <summary>
    ''' The condition reduces to bolStart And Not bolLostDGV And strAktion &lt;&gt; "NEW": save only
    ''' after startup, while the grid has focus, and never during an insert. When fctAktion reports
    ''' invalid data, e.Cancel keeps the selection on the row being left.
    ''' </summary>
    Private Sub dgvDatenAnzeige_RowValidating(sender As Object, e As DataGridViewCellCancelEventArgs) Handles dgvDatenAnzeige.RowValidating
        Dim bolDGV_Save As Boolean
        If Not (Not bolStart Or bolLostDGV) And Not strAktion = "NEW" Then

            bolDGV_Save = fctAktion()

            If bolDGV_Save Then     'bei false wird kein Wechsel der Ansicht durchgeführt
                e.Cancel = True
                bolDGV_Save = False
            End If
        End If
    End Sub

#End Region

#Region "FormBtn"


    ''' <summary>
    ''' Returns True for invalid data and False for valid. Deletions skip all checks. Both fields
    ''' must be non-blank, and no other row of the table, soft-deleted ones included, may share the
    ''' trimmed text or short label. With Option Compare Text the comparison ignores case, so "MfG "
    ''' matches an existing "mfg". The scan stops at the first match; a match on a deleted row gets
    ''' its own message.
    ''' </summary>
    Public Function fctValidierung() As Boolean

        If Not strAktion = "DEL" Then   'im Falle einer Löschung entfällt die Prüfung

            ' The text boxes are checked rather than the row, so blank input is caught even before
            ' the LostFocus handlers trimmed it into the row.
            If txbBriefgrussKBZ.Text.Trim.Length = 0 Then
                MessageBox.Show("Das Feld KBZ Briefgrüsse ist leer" & vbNewLine & vbNewLine & " Bitte die Daten anpassen", "Validierung")
                txbBriefgrussKBZ.Focus()
                Return True
            End If

            If txbBriefgruss.Text.Trim.Length = 0 Then
                MessageBox.Show("Das Feld Briefgrüsse ist leer" & vbNewLine & vbNewLine & "Bitte die Daten anpassen", "Validierung")
                txbBriefgruss.Focus()
                Return True
            End If


            Dim iAktuell As Integer
            Dim iDB As Integer = 0
            Dim strBriefgrussAktuell As String
            Dim strBriefgruss As String = Nothing

            Dim strKurzbezeichnungAktuell As String
            Dim strKurzbezeichnung As String = Nothing

            Dim bolDelFlag As Boolean = False

            iAktuell = bs.Current("BriefgrussIdent")
            strKurzbezeichnungAktuell = bs.Current("BriefgrussKurzbezeichnung")
            strBriefgrussAktuell = bs.Current("Briefgruss")

            Dim bolBriefgrussDublette As Boolean = False
            Dim bolDubletteGesperrt As Boolean = False
            Dim bolDoppelDublette As Boolean = False
            Dim bolKurzbezeichnungDublette As Boolean = False

            Dim dv_tmpAnrede As DataView = New DataView(ds.Tables(strTabelle))
            ' The filter is built from the current key, e.g. "BriefgrussIdent <> 17", or "<> 0"
            ' for a row being inserted, so the current row is not compared with itself.
            dv_tmpAnrede.RowFilter = "BriefgrussIdent <> " & bs.Current("BriefgrussIdent")

            For Each drv_temp As DataRowView In dv_tmpAnrede
                iDB = drv_temp("BriefgrussIdent") 'die Zuordnung wird nur relevant, wenn Doppeldublette existiert!
                strBriefgruss = drv_temp("Briefgruss")
                strKurzbezeichnung = drv_temp("BriefgrussKurzbezeichnung")
                ' A match on a row with DelFlag set marks the duplicate as blocked and selects the
                ' second message.
                bolDelFlag = drv_temp("DelFlag")

                If strBriefgrussAktuell.Trim = strBriefgruss.Trim Or strKurzbezeichnungAktuell.Trim = strKurzbezeichnung.Trim Then

                    bolBriefgrussDublette = True

                    If bolDelFlag Then
                        bolDubletteGesperrt = True
                    End If
                    Exit For
                End If

            Next

            If bolBriefgrussDublette Then
                If bolDubletteGesperrt Then
                    MessageBox.Show("Der Briefgruß ist schon vorhanden!" & vbNewLine & "Duplikat ist gesperrt!" & vbNewLine &
                                    vbNewLine & "Bitte die Daten anpassen", "Validierung")
                Else
                    MessageBox.Show("Der ie Briefgruß ist schon vorhanden!" & vbNewLine &
                                    vbNewLine & "Bitte die Daten anpassen", "Validierung")
                End If
                Return True
            End If
            If bolDoppelDublette Then
                MessageBox.Show("Der Briefgruß kommt mehrfach vor!" & vbNewLine & "Duplikat ist gesperrt!" & vbNewLine &
                                vbNewLine & "Bitte die Daten anpassen", "Validierung")
                Return True
            End If


            If bolKurzbezeichnungDublette Then
                MessageBox.Show("Die Kurzbezeichnung für den Briefgruß kommt mehrfach vor!" & vbNewLine & "Duplikat ist gesperrt!" & vbNewLine &
                                vbNewLine & "Bitte die Daten anpassen", "Validierung")
                Return True
            End If
            Return False
        End If
        Return False
    End Function
    ''' <summary>
    ''' The marker is set before Close so FormClosing takes the cancel branch. It is reset
    ''' afterwards because FormClosing often cancels and the form stays open, and a later close by
    ''' the close box must take the default branch.
    ''' </summary>
    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        Try
            strCloseWoher = "ABBRECHEN"
            Me.Close()
            strCloseWoher = "KREUZ"
        Catch ex As Exception
            Dim arrMeldung() As String = {Me.Name, "btnAbbrechen_Click", Err.Number, Err.Description, "Probleme beim Abbrechen (Änderungsrücksetzung oder Verlassen der Form)"}

            fctShowMessageError(arrMeldung, "Abbrechen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)

        End Try
    End Sub

    ''' <summary>
    ''' "OK" is handled by FormClosing in the same branch as the close box.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try
            strCloseWoher = "OK"
            Me.Close()
        Catch ex As Exception
            Dim arrMeldung() As String = {Me.Name, "btnAbbrechen_Click", Err.Number, Err.Description, "Probleme beim Abbrechen (Änderungsrücksetzung oder Verlassen der Form)"}
            fctShowMessageError(arrMeldung, "Parallelitätsverletzung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

#End Region

#Region "Formular"


    ''' <summary>
    ''' Settings lesen
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub subLesenSettings()
        Try
            ' Mono lays the form out only on Show, where the grid gains the hidden panKopf's height: now, so a saved distance stays
            PerformLayout()
            Dim siSize As Size = fctReadSize("frmBriefgruesse_Size", "A"c, Nothing)
            If Not siSize.IsEmpty Then

                Dim arrDGVColumns() As String
                Dim strDGVColumn As String
                Dim arrDGVColumn() As String

                Size = fctReadSize("frmBriefgruesse_Size", "A"c, Nothing)
                Location = fctReadPoint("frmBriefgruesse_Location", "A"c, Nothing)
                scDGV__Daten.SplitterDistance = If(fctReadInt32("frmBriefgruesse_scDGV__Daten", "A"c, Nothing) = 0, scDGV__Daten.SplitterDistance, fctReadInt32("frmBriefgruesse_scDGV__Daten", "A"c, Nothing))
                scDaten__Steuerung.SplitterDistance = If(fctReadInt32("frmBriefgruesse_scDaten__Steuerung", "A"c, Nothing) = 0, scDaten__Steuerung.SplitterDistance, fctReadInt32("frmBriefgruesse_scDaten__Steuerung", "A"c, Nothing))

                ' The layout string has one "Name:DisplayIndex:Width" entry per column, separated
                ' by ";", e.g. "Briefgruss:3:250". A column name not found in the grid throws into
                ' the catch.
                arrDGVColumns = fctReadString("frmBriefgruesse_dgvDatenAnzeige_SI", "A"c, Nothing).Split(";"c)
                For Each strDGVColumn In arrDGVColumns
                    arrDGVColumn = strDGVColumn.Split(":"c)

                    'Reihenfolge und Breite setzen
                    With dgvDatenAnzeige.Columns(arrDGVColumn(0))
                        .DisplayIndex = arrDGVColumn(1)
                        ' Only columns without their own auto-size mode get the stored width, so
                        ' the Fill column keeps filling.
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse
                            .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                            .Width = arrDGVColumn(2)
                        End If
                    End With
                Next
            Else
                ' Mono's scaling of the form leaves the fixed Panel2 a few pixels high: the designer's distance again
                scDGV__Daten.SplitterDistance = 219
            End If

        Catch ex As Exception
            Dim strTitel As String = "Lesen Einstellungen"
            Dim arrMeldung() As String = {Me.Name, "subLesenSettings", CStr(Err.Number), Err.Description, "Fehler beim Lesen der Einstellungen"}
            fctShowMessageError(arrMeldung, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
            subWriteSize("frmBriefgruesse_Size", New Size(0, 0), "A"c, Nothing)
            bolSizeReset = True
        End Try
    End Sub

    ''' <summary>
    ''' Settings schreiben - Positionen etc.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub subSchreibenSettings()
        Dim x As Integer 'Zähler zur Nummerierung der Spaltenreihenfolge
        Dim sb As StringBuilder
        Try
            If bolSizeReset Then

            Else

                subWriteSize("frmBriefgruesse_Size", Size, "A"c, Nothing)
                subWritePoint("frmBriefgruesse_Location", Location, "A"c, Nothing)

                subWriteInt32("frmBriefgruesse_scDGV__Daten", scDGV__Daten.SplitterDistance, "A"c, Nothing)
                subWriteInt32("frmBriefgruesse_scDaten__Steuerung", scDaten__Steuerung.SplitterDistance, "A"c, Nothing)


                sb = New StringBuilder(2000)
                x = 0

                ' x counts the columns so that ";" goes only between entries: the first column
                ' writes "BriefgrussIdent:0:100", each later one is appended as ";DelFlag:1:100"
                ' and so on.
                For Each clmColumn As DataGridViewColumn In dgvDatenAnzeige.Columns
                    x += 1
                    If Not (x = 1) Then
                        sb.Append(";")
                    End If

                    sb.Append(clmColumn.Name.ToString & ":" & clmColumn.DisplayIndex.ToString & ":" & clmColumn.Width.ToString)
                Next
                subWriteString("frmBriefgruesse_dgvDatenAnzeige_SI", sb.ToString, "A"c, Nothing)

            End If

        Catch ex As Exception
            Dim strTitel As String = "Schreiben Einstellungen"
            Dim arrMeldung() As String = {Me.Name, "subSchreibenSettings", CStr(Err.Number), Err.Description, "Fehler beim Schreiben der Einstellungen"}
            fctShowMessageError(arrMeldung, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ' Mono validates every child when the form closes (.NET the active control only), which refuses
    ' the close for an empty number box and writes 0 for it into the row; the forms check their data.
    Public Overrides Function ValidateChildren() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Die Ereignisprozedur zum vorgang des Schließens.
    ''' Closing-Settings geschrieben,
    ''' wenn Änderungen festgestellt wurden,
    ''' dann wird DialogResult.Yes gebraucht, 
    ''' ansonsten DialogResult.No
    ''' </summary>
    ''' <param name="sender">unter anderem Objekt Me</param>
    ''' <param name="e">Ereignisdaten des Schließvorgangs</param>
    ''' <remarks></remarks>
    Private Sub frmBriefgruesse_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' A close raised by a button's DialogResult arrives with CloseReason.None and is
            ' cancelled here; btnInsert carries DialogResult Cancel. Mono raises it before the
            ' button's Click, as UserClosing with the DialogResult set.
            If e.CloseReason = CloseReason.None Or DialogResult <> DialogResult.None Then
                e.Cancel = True
                ClosingFehlgeleitet = False
                Exit Sub
            End If

            Select Case strCloseWoher

                ' Close box and OK: in mode "NEW" a Yes validates and inserts the row, anything
                ' else drops it; in every case the form stays open in mode "EDIT". Otherwise
                ' pending edits are saved after a Yes or discarded, and the form closes.
                Case "KREUZ", "OK"
                    'NEUANGELEGTER DATENSATZ
                    If strAktion = "NEW" Then
                        If fctCrossIncludeMonitoring("Einfügen fortsetzen?") = DialogResult.Yes Then
                            If fctValidierung() Then
                                e.Cancel = True
                                Exit Sub
                            Else
                                Try
                                    ' subNewRecord rethrows after its own message; cancelling here
                                    ' keeps the new row for correction.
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

                                ' Even after a successful insert the close is cancelled, so OK or
                                ' the close box first finishes the insert and only a second close
                                ' closes the form.
                                e.Cancel = True
                                subZR()

                                Exit Sub
                            End If
                        Else    'Abbrechen des Neuanlagedurchführung

                            bs.EndEdit()
                            ' RejectChanges removes the added row, since it never reached the
                            ' database.
                            ds.RejectChanges()

                            dgvDatenAnzeige.Enabled = True
                            btnAbbrechen.Text = "Abbrechen"
                            btnOK.Text = "OK"

                            strAktion = "EDIT"
                            Me.Text = arrFormText(0)

                            e.Cancel = True

                            If dgvDatenAnzeige.CurrentRow IsNot Nothing Then
                                dgvDatenAnzeige.CurrentRow.Selected = True  'wegen dem Controleinsprung
                            End If

                            subZR()

                            Exit Sub

                        End If

                        'VERÄNDERTER DATENSATZ
                    Else
                        ' Validation or a failed save cancels the close; a refused save discards
                        ' the changes and lets the form close.
                        bs.EndEdit()
                        If ds.HasChanges Then
                            If fctCrossCloseMonitoring() = DialogResult.Yes Then

                                If fctValidierung() Then  'Validierung
                                    e.Cancel = True
                                    Exit Sub
                                End If
                                bs.EndEdit()
                                If Not fctUpdate() Then
                                    e.Cancel = True
                                    Exit Sub
                                End If

                            Else
                                ds.RejectChanges() 'keine Speicherung unnötig
                            End If
                        End If

                        subZR()

                    End If


                Case "ABBRECHEN"

                    'NEUANGELEGTER DATENSATZ
                    If strAktion = "NEW" Then

                        ' The question is about cancelling: Yes drops the new row, No saves it
                        ' like the OK branch; either way the form stays open.
                        If fctCrossIncludeMonitoring("Abbrechen fortsetzen?") = DialogResult.Yes Then

                            ' CancelEdit ends the pending AddNew and removes the row from bs;
                            ' RejectChanges then drops any other pending change.
                            bs.CancelEdit()
                            ds.RejectChanges()

                            dgvDatenAnzeige.Enabled = True
                            btnAbbrechen.Text = "Abbrechen"
                            btnOK.Text = "OK"

                            strAktion = "EDIT"
                            Me.Text = arrFormText(0)

                            e.Cancel = True

                            If dgvDatenAnzeige.CurrentRow IsNot Nothing Then
                                dgvDatenAnzeige.CurrentRow.Selected = True  'wegen dem Controleinsprung
                            End If

                            subZR()

                            Exit Sub


                        Else    'Abbrechen des Neuanlagedurchführung (Zurückkehren)

                            If fctValidierung() Then    'Validierung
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
                                subZR()
                                Exit Sub
                            End If
                        End If

                    Else

                        ' Here the question is about discarding: Yes rejects the changes,
                        ' otherwise they are validated and saved, and any failure cancels the
                        ' close.
                        bs.EndEdit()


                        If ds.HasChanges Then
                            If fctCrossCancelMonitoring() = DialogResult.Yes Then
                                ds.RejectChanges() 'keine Speicherung unnötig
                            Else
                                If fctValidierung() Then    'Validierung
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

                        subZR()

                    End If

            End Select

            ' Reached only when no branch cancelled the close.
            subSchreibenSettings()

            ' Yes tells the caller that at least one save or insert reached the database during
            ' this session.
            If bolChanges Then                          'wenn Änderungen festgestellt wurden,
                Me.DialogResult = DialogResult.Yes      'DialogResult.Yes wird gebraucht
            Else                                        '
                Me.DialogResult = DialogResult.No       'ansonsten DialogResult.No
            End If                                      '
        Catch ex As Exception
            Dim arrMeldung() As String = {Me.Name, "Form_Closing", Err.Number, Err.Description, "Probleme beim Schließen der Form"}

            fctShowMessageError(arrMeldung, "Form Schließen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

#End Region

#Region "LostFocus"

    ''' <summary>
    ''' A value of 0 becomes DBNull in the row and an empty box, shown as "..." in the grid; "3"
    ''' stays 3. Empty or non-numeric text makes CDbl throw, and the empty catch leaves the row
    ''' unchanged.
    ''' </summary>
    Private Sub nudSRF_LostFocus(sender As Object, e As EventArgs) Handles nudSRF.LostFocus

        Try
            bs.Current("SRF") = IIf(CDbl(nudSRF.Text) = 0, DBNull.Value, nudSRF.Text)
            nudSRF.Text = IIf(CDbl(nudSRF.Text) = 0, "", nudSRF.Text)

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The trimmed text goes into the row and back into the box, so validation, the duplicate scan
    ''' and the saved row all see the same value.
    ''' </summary>
    Private Sub txbBriefanredeKBZ_LostFocus(sender As Object, e As EventArgs) Handles txbBriefgrussKBZ.LostFocus
        Try
            bs.Current("BriefgrussKurzbezeichnung") = txbBriefgrussKBZ.Text.Trim
            txbBriefgrussKBZ.Text = txbBriefgrussKBZ.Text.Trim
        Catch ex As Exception
        End Try

    End Sub

    Private Sub txbBriefanrede_LostFocus(sender As Object, e As EventArgs) Handles txbBriefgruss.LostFocus
        Try
            bs.Current("Briefgruss") = txbBriefgruss.Text.Trim
            txbBriefgruss.Text = txbBriefgruss.Text.Trim
        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class
