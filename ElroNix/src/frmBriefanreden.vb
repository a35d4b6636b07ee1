' Maintains the Briefanreden table in a grid bound to a detail panel. Records are loaded once
' through a stored procedure into a DataSet and shown through a BindingSource filtered to DelFlag
' = 0. Rows are edited in place, added through a separate identity stored procedure and removed
' only by setting DelFlag. The field strAktion acts as a small state machine with the values EDIT,
' NEW and DEL: grid row changes, the insert and delete buttons and the closing handler all branch
' on it before validating with fctValidierung and writing with fctUpdate or subNewRecord. OK and
' Abbrechen never close the form directly; they go through FormClosing, which asks the user, saves
' or discards, and cancels the close while an insert is pending. Under Option Compare Text every
' string = here ignores case, so the duplicate check treats "Herr" and "HERR" as equal.
Option Compare Text

Public Class frmBriefanreden
    Dim da As SqlClient.SqlDataAdapter
    Dim ds As DataSet
    Dim cmd As SqlClient.SqlCommand
    Dim con As SqlClient.SqlConnection
    Dim bs As BindingSource
    Dim cb As SqlClient.SqlCommandBuilder
    ''' <summary>
    ''' Gate read by RowValidating. btnInsert_Click also clears it while the new row is added, so
    ''' the position change this causes does not trigger a save.
    ''' </summary>
    Dim bolStart As Boolean = False                                                             'Beim öffnen der Form soll keine Validierung stattfinden
    ''' <summary>
    ''' Holds one of EDIT, NEW or DEL. btnInsert_Click sets NEW and btnDelete_Click sets DEL, and
    ''' every path that finishes those actions sets it back to EDIT.
    ''' </summary>
    Dim strAktion = "EDIT"                                                                      'Um sicher nicht in die Geschäftslogik zu kommen
    Dim bolAktionOK As Boolean = False                                                          'Prüfung, ob Aktion durchgeführt werden konnte
    ''' <summary>
    ''' True while the grid lacks focus. RowValidating then skips saving, so focus moving from the
    ''' grid to a button is not treated as a row change that saves.
    ''' </summary>
    Dim bolLostDGV As Boolean = False
    ''' <summary>
    ''' Set once any write reaches the database; FormClosing turns it into DialogResult Yes or No
    ''' for the caller.
    ''' </summary>
    Dim bolChanges As Boolean = False
    Dim strWertvergleich As String                                                              'Beim Ändern eines Datensatzes die "alten" Werte
    Dim intAktuellePosition As Integer
    Dim intAktion As Integer = 0                                                                'Auswahl der DG_Zeile über F-Tasten z.B.
    ''' <summary>
    ''' DataTable name shared by Fill, Update, the BindingSource member and the duplicate-check
    ''' DataView; all of them must agree.
    ''' </summary>
    Dim strTabelle = "Briefanreden"
    ''' <summary>
    ''' Window titles, indexed 0 while browsing, 1 while inserting and 2 while deleting.
    ''' </summary>
    Dim arrFormText() As String = {"Briefanreden", "Briefanrede einfügen", "Briefanrede löschen"}
    ''' <summary>
    ''' Tells FormClosing which control started the close: KREUZ for the window's own close, OK or
    ''' ABBRECHEN for the buttons. btnAbbrechen_Click resets it to KREUZ after Close returns,
    ''' because FormClosing often cancels and the form stays open.
    ''' </summary>
    Dim strCloseWoher As String = "KREUZ"
    Dim ClosingFehlgeleitet As Boolean = False

    Dim strMessageboxText As String
    Dim strMessageboxTitel As String
    Dim drResult As DialogResult
    ''' <summary>
    ''' Once a failed settings read sets this, subSchreibenSettings writes nothing, so the zeroed
    ''' size stays stored.
    ''' </summary>
    Dim bolSizeReset As Boolean = False                                                          'Prüfung, ob gesamte Form größer als Bildschirm (eigentl. kaum möglich)

#Region "Declarations"
    Private _Aussensteuerung As Boolean                        'Form kann im MDI-Container oder als Einzelform aufgerufen werden
    ''' <summary>
    ''' Access rights that subZR reads at indexes 1 to 3. The caller must assign an array of at
    ''' least four elements before the form is shown.
    ''' </summary>
    Private _ZR As Boolean()
#End Region


#Region "Properties"
    Public Property Aussensteuerung As Boolean
        Set(value As Boolean)
            _Aussensteuerung = value
        End Set
        Get
            Return _Aussensteuerung
        End Get
    End Property
    Public Property ZR As Boolean()
        Set(value As Boolean())
            _ZR = value
        End Set
        Get
            Return _ZR
        End Get
    End Property
#End Region


    ''' <summary>
    ''' Runs after Load has bound the data, so every group and button starts disabled until the
    ''' rights enable it.
    ''' </summary>
    Private Sub Form_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Call subZR()                                                                                'Prüfung Zugriffsrechte

    End Sub
    ''' <summary>
    ''' Everything is disabled first and then enabled per right, so the result depends only on ZR
    ''' and not on earlier state. FormClosing calls this again after an insert ends, to undo
    ''' btnInsert_Click's disabling of both buttons. If ZR is missing, the index throws inside the
    ''' Try, the error dialog appears and every control stays disabled.
    ''' </summary>
    Public Sub subZR()
        Try
            btnInsert.Enabled = False
            btnDelete.Enabled = False
            gbDaten.Enabled = False
            gbSteuerung.Enabled = False

            If ZR(1) = True Then                                                                                  'Leserechte vorhanden .. darf die Form überhaupt sehen!
                gbDaten.Enabled = True
                gbSteuerung.Enabled = True
            End If

            If ZR(2) = True Then                                                                                  'Schreibrechte vorhanden .. darf den Insert-Button sehen!
                btnInsert.Enabled = True
            End If

            If ZR(3) = True Then                                                                                  'Löschrechte vorhanden .. darf den Delete-Button sehen!
                btnDelete.Enabled = True
            End If


        Catch ex As Exception
            Dim Fehler(4) As String
            Dim Fehlertitel As String
            Fehlertitel = "Zugriffs-Rechte"
            Fehler(0) = Me.Name
            Fehler(1) = "subZR"
            Fehler(2) = Err.Number
            Fehler(3) = Err.Description
            Fehler(4) = "Fehler beim Setzen der Zugriffsrechte"

            modDialoge.fctShowMessageError(Fehler, Fehlertitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' The order matters: subDBZugriff creates bs, subDatenBindung needs bs, and subLesenSettings
    ''' looks up the grid columns that subDatenBindung adds, by name.
    ''' </summary>
    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call modDB.MakeDatenPool(False)

        'Mit Datensatz füllen
        Call subDBZugriff()
        Call subDatenBindung()

        'Benutzereinstellungen für die Form lesen und setzen
        Call subLesenSettings()

        Me.Text = arrFormText(0)                                                                'Formularname ist "Briefanreden" auch wenn 2x in Menü aufgerufen .. macht sonst Sinn mit "max. 2x"?
        Call modStyleAndEvents.subControlStyle(Me, False, False)                                'Einheitliche Form- und Ausrichtung der Controls 
        ttGruppe.Active = modSettings.subReadBoolean("SysQuickInfo", "A"c, Nothing)             'Soll der Quickinfo angezeigt werden?
        dgvDatenAnzeige.Focus()                                                                 'Focus aufs DGV setzen
        ' Row 0 is selected only if the filtered grid has rows; an empty table leaves nothing
        ' selected.
        If dgvDatenAnzeige.Rows.Count > 0 Then
            dgvDatenAnzeige.Rows(0).Selected = True
        End If
        bolStart = True                                                                         'Ab nun ist Validierung erlaubt.
    End Sub

    Public Sub subDBZugriff()
        Dim intRowCount As Integer = 0                                                          'Darf nicht öfter vorkommen als in der Variablen eingelesen!

        ' Runs before strConnectionString is read; subNewRecord reads the same variable again
        ' later.
        Call modDB.subAktuelleDatenbank()
        Dim strConnection As String = strConnectionString
        Dim strFiltertext As String

        Try
            con = New SqlClient.SqlConnection
            con.ConnectionString = strConnection
            ds = New DataSet
            cmd = New SqlClient.SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectBriefanredenKomplex"

            da = New SqlClient.SqlDataAdapter(cmd)
            ' AddWithKey loads the primary key, which the SqlCommandBuilder needs to generate
            ' UPDATE and DELETE statements that find a row by its key.
            da.MissingSchemaAction = MissingSchemaAction.AddWithKey

            ' Constraints are off while rows stream in, and are checked against the complete table
            ' when they are switched back on.
            ds.EnforceConstraints = False
            intRowCount = da.Fill(ds, strTabelle)
            ds.EnforceConstraints = True

            ' The builder attaches itself to da; da.Update later runs the commands it derives from
            ' the adapter's select.
            cb = New SqlClient.SqlCommandBuilder(da)

            bs = New BindingSource
            bs.DataSource = ds
            bs.DataMember = strTabelle

            ' Rows with DelFlag set stay in the DataTable but vanish from the grid and the fields.
            ' Once btnDelete's flag change is saved, this filter is what removes the row from
            ' view.
            strFiltertext = "DelFlag = 0"
            bs.Filter = strFiltertext

            ' AddWithKey marks an identity key as read-only. The flag is cleared so
            ' btnInsert_Click and subNewRecord can write the key into the row.
            For Each c As DataColumn In ds.Tables(strTabelle).Columns
                If c.ColumnName = "BriefanredeIdent" Then
                    c.ReadOnly = False
                End If
            Next
        Catch ex As Exception
            Dim Fehler(4) As String
            Dim Fehlertitel As String
            Fehlertitel = "Datenbankzugriff"
            Fehler(0) = Me.Name
            Fehler(1) = "subDBZugriff"
            Fehler(2) = Err.Number
            Fehler(3) = Err.Description
            Fehler(4) = "Fehler bei Datenbankzugriff"

            modDialoge.fctShowMessageError(Fehler, Fehlertitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub


    ''' <summary>
    ''' Columns are built by hand and added before DataSource is set, so the grid does not generate
    ''' its own. Their Name values are the keys that subSchreibenSettings stores and
    ''' subLesenSettings looks up, so renaming a column orphans its saved layout.
    ''' </summary>
    Public Sub subDatenBindung()

        Try
            Dim colBriefanredeIdent As New DataGridViewTextBoxColumn()
            Dim colDelFlag As New DataGridViewCheckBoxColumn()
            Dim colKBZ As New DataGridViewTextBoxColumn()
            Dim colName As New DataGridViewTextBoxColumn()
            Dim colsrf As New DataGridViewTextBoxColumn()
            Dim colSperre As New DataGridViewCheckBoxColumn()
            Dim colSperreApp As New DataGridViewCheckBoxColumn()


            'Daten aus Tabelle
            With colBriefanredeIdent
                .DataPropertyName = "BriefanredeIdent"
                .HeaderText = "BriefanredeIdent"
                .Name = "BriefanredeIdent"
                .Visible = False
            End With

            'DelFlag 
            With colDelFlag
                .DataPropertyName = "DelFlag"
                .HeaderText = "DelFlag"
                .Name = "DelFlag"
                .Visible = False
            End With

            'KBZ (sollte so wie viele andere DGV-Spalten in SpaltenBreite und ZelleBreite gleich sein!)
            With colKBZ
                .DataPropertyName = "BriefanredeKurzbezeichnung"
                .HeaderText = "Kurzzeichen"
                .Name = "BriefanredeKBZ"
                .Visible = True
            End With

            'BriefanredeName
            With colName
                .DataPropertyName = "Briefanrede"
                .HeaderText = "Briefanrede"
                .Name = "Briefanrede"
                .Visible = True
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With

            'srf 
            Dim cellStyle As New DataGridViewCellStyle()
            ' A null SRF shows as three dots. nudSRF_LostFocus and subNewRecord store 0 as null,
            ' so an entered 0 also ends up shown as dots.
            cellStyle.NullValue = "..."
            cellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            With colsrf
                .DefaultCellStyle = cellStyle
                .DataPropertyName = "SRF"
                .HeaderText = "SRF"
                .Name = "SRF"
                .Visible = True
            End With

            'Sperre 
            With colSperre
                .DataPropertyName = "Sperre"
                .HeaderText = "Sperre"
                .Name = "Sperre"
                .SortMode = DataGridViewColumnSortMode.Automatic
                .Visible = True
            End With

            'Sperre APP
            With colSperreApp
                .DataPropertyName = "SperreApp"
                .HeaderText = "Sperre AP"
                .Name = "SperreAPP"
                .SortMode = DataGridViewColumnSortMode.Automatic
                .Visible = True
            End With


            'Spaltenzuweisungen
            With dgvDatenAnzeige
                .Columns.Add(colBriefanredeIdent)
                .Columns.Add(colDelFlag)
                .Columns.Add(colKBZ)
                .Columns.Add(colName)
                .Columns.Add(colsrf)
                .Columns.Add(colSperre)
                .Columns.Add(colSperreApp)

            End With

            ' Set after Add, so NotSortable overrides the Automatic sort mode given to Sperre and
            ' SperreAPP above.
            dgvDatenAnzeige.Columns("SRF").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvDatenAnzeige.Columns("SRF").SortMode = DataGridViewColumnSortMode.NotSortable

            dgvDatenAnzeige.Columns("Sperre").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvDatenAnzeige.Columns("Sperre").SortMode = DataGridViewColumnSortMode.NotSortable

            dgvDatenAnzeige.Columns("SperreAPP").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvDatenAnzeige.Columns("SperreAPP").SortMode = DataGridViewColumnSortMode.NotSortable

            'Aufteilung der Daten an die entspr. Controls
            With dgvDatenAnzeige
                ' The grid and the detail controls share bs, so selecting a grid row moves every
                ' bound control to the same record.
                .DataSource = bs
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            End With

            ' Control values reach the row as a pending edit that bs.EndEdit commits. fctAktion
            ' and FormClosing therefore call EndEdit before testing HasChanges.
            txbBriefanredeKBZ.DataBindings.Add("Text", bs, "BriefanredeKurzbezeichnung")                  '"1." = TextBox-Feld "2." = Datenbankfeld. Reihenfolge beachten!
            txbBriefanrede.DataBindings.Add("Text", bs, "Briefanrede")                  '"1." = TextBox-Feld "2." = Datenbankfeld. Reihenfolge beachten!
            nudSRF.DataBindings.Add("Text", bs, "SRF")                  '"1." = TextBox-Feld "2." = Datenbankfeld. Reihenfolge beachten!
            chbSperre.DataBindings.Add("Checked", bs, "Sperre", True)          'Werte als Boolean statt -1 und 0 
            chbSperreAPP.DataBindings.Add("Checked", bs, "SperreAPP", True)          'Werte als Boolean statt -1 und 0 

        Catch ex As Exception
            Dim Fehler(4) As String
            Dim Fehlertitel As String
            Fehlertitel = "Datenbindung"
            Fehler(0) = Me.Name
            Fehler(1) = "subDatenBindung"
            Fehler(2) = Err.Number
            Fehler(3) = Err.Description
            Fehler(4) = "Fehler bei Datenbindung"

            modDialoge.fctShowMessageError(Fehler, Fehlertitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Inserts the current row through a stored procedure instead of da.Update, copies the server's
    ''' identity into the row and then accepts it. On error it shows a message and rethrows, so
    ''' FormClosing can cancel the close. The shared connection is closed in Finally on every path.
    ''' </summary>
    Public Sub subNewRecord()
        Try
            Dim cmd As SqlClient.SqlCommand

            Try
                ' Reuses the con field created in subDBZugriff; only its connection string is
                ' reassigned.
                con.ConnectionString = strConnectionString                      'Connectionsstring wurde schon eingelesen (subDBZugriff)

                cmd = New SqlClient.SqlCommand
                cmd.Connection = con
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandText = "usp_IdentityNewBriefanreden"

                With cmd.Parameters
                    'Input:
                    .Add("@DelFlag", SqlDbType.Bit).Value = bs.Current("DelFlag")
                    .Add("@BriefanredeKurzbezeichnung", SqlDbType.Char, 3).Value = bs.Current("BriefanredeKurzbezeichnung")
                    .Add("@Briefanrede", SqlDbType.VarChar, 60).Value = bs.Current("Briefanrede")
                    ' A null or 0 SRF is sent as NULL: SRF 0 becomes NULL and SRF 4 stays 4.
                    ' OrElse stops before the = 0 test when the value is DBNull, which could not
                    ' be compared with 0.
                    .Add("@SRF", SqlDbType.TinyInt).Value = IIf(IsDBNull(bs.Current("SRF")) = True OrElse bs.Current("SRF") = 0, DBNull.Value, bs.Current("SRF"))
                    .Add("@Sperre", SqlDbType.Bit).Value = bs.Current("Sperre")
                    .Add("@SperreAPP", SqlDbType.Bit).Value = bs.Current("SperreAPP")

                    'Output:
                    .Add("@identity", SqlDbType.TinyInt).Direction = ParameterDirection.Output
                End With
                If con.State = ConnectionState.Closed Then                              'Eingeführer Fix: Wird auch selbständig geöffnet.
                    con.Open()
                End If
                cmd.ExecuteNonQuery()
                '''Neuer Datensatz bekommt vom SQL-Server oberste eindeutige Nr. zugewiesen. Diese "eintragen" (Datensatz, Spalte, Wert)
                bs.Current("BriefanredeIdent") = cmd.Parameters("@identity").Value     'identity
                ' Marks the inserted row as unchanged, so a later da.Update does not send it a
                ' second time.
                ' Mono drops a pending AddNew row on AcceptChanges, so the new row is ended first.
                bs.EndEdit()
                ds.AcceptChanges()
            Catch ex As Exception

                Dim Fehler(4) As String
                Fehler(0) = Me.Name
                Fehler(1) = "subNewRecord"
                Fehler(2) = Err.Number
                Fehler(3) = Err.Description
                Fehler(4) = "Anlegen eines Datensatzes nicht möglich"

                modDialoge.fctShowMessageError(Fehler, "Neuer Ort", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                ' The rethrow reaches the Try around the call in FormClosing, which cancels the
                ' close and keeps the unsaved row in the form.
                Throw
            End Try
        Finally
            con.Close()

        End Try
    End Sub


    ''' <summary>
    ''' Starts an insert. The grid is locked, a row is added with defaults, and strAktion is set to
    ''' NEW, so the next OK, Abbrechen or window close finishes the insert instead of closing the
    ''' form.
    ''' </summary>
    Private Sub btnInsert_Click(sender As Object, e As EventArgs) Handles btnInsert.Click
        Try
            ' A pending edit of the row being left is saved or discarded first, as on a row change;
            ' the AcceptChanges or RejectChanges that ends the insert would drop it unwritten.
            If fctAktion() Then Exit Sub
            gbDaten.Enabled = True
            gbSteuerung.Enabled = True
            ' bolStart stays False while the row is added, so RowValidating ignores the position
            ' change; it is set True again at the end.
            bolStart = False
            dgvDatenAnzeige.Enabled = False
            ' Mono leaves the position on the old row after AddNew.
            bs.Position = bs.IndexOf(bs.AddNew())
            Me.Text = arrFormText(1)                                                                                   'Titel "braucht Daten"
            ' Ident 0 stays in the row until subNewRecord writes the server's identity over it.
            ' fctValidierung's duplicate filter uses this value to leave the row out.
            bs.Current("BriefanredeIdent") = 0
            bs.Current("DelFlag") = False
            chbSperre.Checked = False
            bs.Current("Sperre") = 0
            chbSperreAPP.Checked = False
            bs.Current("SperreAPP") = 0
            ' Empty strings rather than DBNull, so fctValidierung can read both fields as String
            ' and report them as empty.
            bs.Current("BriefanredeKurzbezeichnung") = ""
            bs.Current("Briefanrede") = ""
            btnInsert.Enabled = False
            btnDelete.Enabled = False
            dgvDatenAnzeige.Enabled = False
            btnAbbrechen.Text = "Verwerfen"                                                                       'Weil Rejectchanges kein einzelner Datensatz sondern die ganze Tabelle zurückgesetzt wird!
            btnOK.Text = "Sichern"
            ' From here on, RowValidating skips validation, and FormClosing treats every close
            ' attempt as a choice between saving and discarding this row.
            strAktion = "NEW"                                                                                     'Neuen Datensatz anlegen .. Rücksprung aus Validierung?
            Me.Text = arrFormText(1)                                                                             'Titel "braucht Daten"
            bolStart = True
            ClosingFehlgeleitet = True
        Catch ex As Exception
            Dim Fehler(4) As String
            Fehler(0) = Me.Name
            Fehler(1) = "btnInsert_Click"
            Fehler(2) = Err.Number
            Fehler(3) = Err.Description
            Fehler(4) = "Probleme beim Anlegen eines neuen Records"

            modDialoge.fctShowMessageError(Fehler, "Neuer Datensatz", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Deletion is only a DelFlag change. fctAktion skips field validation for DEL and asks for
    ''' confirmation. It then either writes the flag with da.Update, after which the filter hides
    ''' the row, or rejects all pending changes.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Try
            bs.Current("DelFlag") = True
            strAktion = "DEL"
            Me.Text = arrFormText(2)                                                                  'Titel "Briefanrede löschen"
            fctAktion()
        Catch ex As Exception
            Dim Fehler(4) As String
            Fehler(0) = Me.Name
            Fehler(1) = "btnDelete_Click"
            Fehler(2) = Err.Number
            Fehler(3) = Err.Description
            Fehler(4) = "Probleme beim Löschen des Datensatzes"

            modDialoge.fctShowMessageError(Fehler, "Löschen Datensatz", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when fctValidierung refused the data. Every other path, including no
    ''' changes and a declined save, returns the default False, which callers read as permission to
    ''' go on.
    ''' </summary>
    Function fctAktion() As Boolean
        ' Commits the bound controls' pending values to the row; without it HasChanges can still
        ' be False after typing.
        bs.EndEdit()
        If ds.HasChanges() Then
            '*** TOP: HasChanges ist False wenn man einen Datensatz einfügt und ABBRECHEN/REJECTCHANGES klickt
            If fctValidierung() = True Then Return True                                'Validierung not OK -> STOP!!!

            If strAktion = "EDIT" Then
                If (fctCrossChangeMonitoring() = DialogResult.Yes) Then
                    fctUpdate()
                Else
                    ' RejectChanges works on the whole DataSet, so every unsaved edit is
                    ' discarded, not only the one on the current row.
                    ds.RejectChanges()
                End If
            ElseIf strAktion = "DEL" Then                                              'Wurde nicht als wirklich gelöscht markiert um die 
                If (fctCrossDeleteMonitoring() = DialogResult.Yes) Then                 'Briefanreden zz. zu schützen!
                    fctUpdate()
                    strAktion = "EDIT"
                Else
                    ds.RejectChanges()
                    strAktion = "EDIT"
                End If
                Me.Text = arrFormText(0)                                                     'Titel zurücksetzen
            End If
        End If

    End Function

    ''' <summary>
    ''' Writes all pending rows of the table and returns True on success. After a concurrency
    ''' conflict in EDIT or DEL, it either reloads and returns False, so a closing form stays open
    ''' showing server data, or discards local changes and returns True. Any other exception is
    ''' shown and ends in the default False.
    ''' </summary>
    Function fctUpdate() As Boolean
        Try
            da.Update(ds, strTabelle)
            ' Remembered for FormClosing, which reports it through DialogResult.
            bolChanges = True
            fctUpdate = True
        Catch ex As DBConcurrencyException                              'Parallelitätsverletzung = Datensatz vorhanden, andere StatusFlag

            Select Case strAktion
                Case "NEW"

                Case "EDIT", "DEL"
                    Select Case fctCrossUpdateMonitoring()
                        Case DialogResult.Yes
                            Call subDatasetFill()
                            Return False
                        Case Else
                            ds.RejectChanges()
                            Return True
                    End Select
                Case Else

            End Select


        Catch ex As Exception                                           'alle GeneralExceptions
            Dim Fehler(4) As String
            Fehler(0) = Me.Name
            Fehler(1) = "subUpdate"
            Fehler(2) = Err.Number
            Fehler(3) = Err.Description
            Fehler(4) = "Fehler aufgetreten. Bitte verständigen Sie den Systemadministrator!"

            modDialoge.fctShowMessageError(Fehler, "Parallelitätsverletzung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Function

    ''' <summary>
    ''' Clear drops every row, including unsaved changes, before refilling, so bs and the grid
    ''' afterwards show only what the server holds.
    ''' </summary>
    Public Sub subDatasetFill()                                         'Leeren und Füllen des Datasets ab Parallelitätsverletzung oder MenüReload
        Try
            ds.Clear()
            ds.EnforceConstraints = False
            da.Fill(ds, strTabelle)
            ds.EnforceConstraints = True
        Catch ex As Exception
            Dim Fehler(4) As String
            Fehler(0) = Me.Name
            Fehler(1) = "subDatasetFill"
            Fehler(2) = Err.Number
            Fehler(3) = Err.Description
            Fehler(4) = "Probleme beim Laden"

            modDialoge.fctShowMessageError(Fehler, "Parallelitätsverletzung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    Private Sub dgvDatenAnzeige_GotFocus(sender As Object, e As EventArgs) Handles dgvDatenAnzeige.GotFocus
        bolLostDGV = False
    End Sub
    Private Sub dgvDatenAnzeige_LostFocus(sender As Object, e As EventArgs) Handles dgvDatenAnzeige.LostFocus
        bolLostDGV = True
    End Sub

    ''' <summary>
    ''' Runs when the grid is about to leave a row. Saving happens only with bolStart set, the grid
    ''' focused and no insert pending. If fctAktion reports refused data, e.Cancel keeps the user on
    ''' the row.
    ''' </summary>
    Private Sub dgvDatenAnzeige_RowValidating(sender As Object, e As DataGridViewCellCancelEventArgs) Handles dgvDatenAnzeige.RowValidating
        Dim bolValidierung As Boolean

        If Not ((Not bolStart = True) Or (bolLostDGV = True) Or strAktion = "NEW") Then     'Leerer Datensatz: Keine Validierung!
            '''Validierung der Eingabedaten
            bolValidierung = fctAktion()

            If bolValidierung = True Then                      'Wenn Validierung nicht OK -> Mit Ausnahme "OK" (OK = False) interpretieren!
                e.Cancel = True                                'und genau deshalb ist die Bedingung LOST_FOCUS notwendig. Sonst wäre ABBRECHEN = OK möglich!
                bolValidierung = False
            End If

        End If
    End Sub

    ''' <summary>
    ''' Returns True when the data is refused, after showing a message and focusing the field; False
    ''' means acceptable. For DEL no check runs and the default False is returned, and an exception
    ''' in the checks also ends in the default False.
    ''' </summary>
    Function fctValidierung() As Boolean
        Try

            If Not (strAktion = "DEL") Then                                                                                             'Bei Löschung keine weiteren Prüfungen!

                ' Tests the textboxes rather than the row, so text that is typed but not yet
                ' committed is checked as well.
                If txbBriefanredeKBZ.Text.Trim().Length = 0 Then                                                        'Leer?
                    MessageBox.Show("Das Feld KBZ Briefanrede ist leer" & vbCrLf & vbCrLf & " Bitte die Daten anpassen", "Validierung")
                    txbBriefanredeKBZ.Focus()
                    Return True
                End If

                If txbBriefanrede.Text.Trim().Length = 0 Then                                                        'Leer?
                    MessageBox.Show("Das Feld Briefanrede ist leer" & vbCrLf & vbCrLf & "Bitte die Daten anpassen", "Validierung")
                    txbBriefanrede.Focus()
                    Return True
                End If

                '*** Wert-Überprüfung anderer Datensätze
                Dim intWert As Integer = 0
                Dim strWertK As String = Nothing
                Dim strWertT As String = Nothing
                Dim bolNun_gesperrt = False
                Dim bolDelflag = False
                ' These reads expect non-null values; btnInsert_Click fills both texts with empty
                ' strings for a new row.
                Dim intAktuelleIdent As Integer = bs.Current("BriefanredeIdent")
                Dim strKBZ As String = bs.Current("BriefanredeKurzbezeichnung")
                Dim strBriefanrede As String = bs.Current("Briefanrede")

                Dim bolSame_KBZ = False
                Dim bolSame_Briefanrede = False
                Dim bolSameDupletteBlock = False
                Dim bolSameTextoverall = False
                Dim bolSameTextoverallBlock = False

                ' The DataView spans the whole table, not the DelFlag-filtered bs, so rows that
                ' are flagged as deleted still count as duplicates.
                Dim dvDatensatzErfassung As New DataView(ds.Tables(strTabelle))
                With dvDatensatzErfassung
                    'Die aktuelle Ident ist natürlich gleich und wird darum NICHT überprüft
                    .RowFilter = "BriefanredeIdent <> " & bs.Current("BriefanredeIdent")
                    For Each drvDatensatzErfassung As DataRowView In dvDatensatzErfassung

                        intWert = drvDatensatzErfassung("BriefanredeIdent")                                         'Vorhandener Datensatz
                        strWertT = drvDatensatzErfassung("Briefanrede")
                        strWertK = drvDatensatzErfassung("BriefanredeKurzbezeichnung")
                        bolDelflag = drvDatensatzErfassung("DelFlag")
                        ' A row clashes when either the trimmed text or the trimmed short code
                        ' equals this row's, compared without case under Option Compare Text. For
                        ' example, KBZ "hr " clashes with an existing "HR". The first clash ends
                        ' the loop.
                        If strBriefanrede.Trim() = strWertT.Trim() Or strKBZ.Trim() = strWertK.Trim() Then

                            bolSame_Briefanrede = True
                            If bolNun_gesperrt = True Then
                                bolSameDupletteBlock = True
                            End If
                            Exit For
                        End If
                    Next
                End With
                If bolSame_Briefanrede = True Then
                    If bolSameDupletteBlock = True Then
                        MessageBox.Show("Die Briefanrede ist schon vorhanden!" & vbCrLf & "Duplikat ist gesperrt!" & vbCrLf & vbCrLf & "Bitte die Daten anpassen", "Validierung")
                        Return True
                    Else
                        MessageBox.Show("Die Briefanrede ist schon vorhanden!" & vbCrLf & vbCrLf & "Bitte die Daten anpassen", "Validierung")
                        Return True
                    End If

                End If

                If bolSameTextoverall = True Then
                    MessageBox.Show("Die Briefanrede kommt mehrfach vor!" & vbCrLf & "Duplikat ist gesperrt!" & vbCrLf & vbCrLf & "Bitte die Daten anpassen", "Validierung")
                    Return True
                End If

                If bolSameTextoverallBlock = True Then
                    MessageBox.Show("Die Kurzbezeichnung für die Briefanrede kommt mehrfach vor!" & vbCrLf & "Duplikat ist gesperrt!" & vbCrLf & vbCrLf & "Bitte die Daten anpassen", "Validierung")
                    Return True
                End If

                Return False                                                                                            'Alle Prüfungen OK
            End If
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Only marks the close source and calls Close; FormClosing decides what is discarded or saved,
    ''' and whether the form actually closes.
    ''' </summary>
    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        Try
            strCloseWoher = "ABBRECHEN"
            Me.Close()
            strCloseWoher = "KREUZ"
        Catch ex As Exception
            Dim Fehler(4) As String
            Fehler(0) = Me.Name
            Fehler(1) = "btnAbbrechen_Click"
            Fehler(2) = Err.Number
            Fehler(3) = Err.Description
            Fehler(4) = "Probleme beim Abbrechen (Änderungsrücksetzung oder Verlassen der Form)"

            modDialoge.fctShowMessageError(Fehler, "Abbrechen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Leaves strCloseWoher at OK; FormClosing handles OK and KREUZ alike, so no reset is needed.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try
            strCloseWoher = "OK"
            Me.Close()
        Catch ex As Exception
            Dim Fehler(4) As String
            Fehler(0) = Me.Name
            Fehler(1) = "btnAbbrechen_Click"
            Fehler(2) = Err.Number
            Fehler(3) = Err.Description
            Fehler(4) = "Probleme beim Abbrechen (Änderungsrücksetzung oder Verlassen der Form)"

            modDialoge.fctShowMessageError(Fehler, "Parallelitätsverletzung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
#Region "Lese- Schreibe-Settings"
    ''' <summary>
    ''' Restores window size, position, splitter distances and the grid column layout from the
    ''' stored settings. Any failure zeroes the stored size, so the next start ignores the settings.
    ''' </summary>
    Public Sub subLesenSettings()                                                                      'Benutzereinstellungen abrufen
        Try
            ' Mono lays the form out only on Show, where the grid gains the hidden panKopf's height: now, so a saved distance stays
            PerformLayout()
            Dim arrColumnInfos() As String
            Dim strColumnInfo As String
            Dim arrColumnDetails() As String
            ' An empty size marks a first run or a reset; then none of the stored layout is
            ' applied.
            Dim sizResult As Size = modSettings.fctReadSize("frmBriefanreden_Size", "A"c, Nothing)
            If Not sizResult.IsEmpty Then                                                               'Beim ersten Lauf ist Size leer
                'Größe und Position
                Me.Size = modSettings.fctReadSize("frmBriefanreden_Size", "A"c, Nothing)
                Me.Location = modSettings.fctReadPoint("frmBriefanreden_Location", "A"c, Nothing)
                '''Settings Splitter:
                scDGV__Daten.SplitterDistance = If(modSettings.fctReadInt32("frmBriefanreden_scDGV__Daten", "A"c, Nothing) = 0, scDGV__Daten.SplitterDistance, modSettings.fctReadInt32("frmBriefanreden_scDGV__Daten", "A"c, Nothing))
                scDaten__Steuerung.SplitterDistance = If(modSettings.fctReadInt32("frmBriefanreden_scDaten__Steuerung", "A"c, Nothing) = 0, scDaten__Steuerung.SplitterDistance, modSettings.fctReadInt32("frmBriefanreden_scDaten__Steuerung", "A"c, Nothing))

                '''Settings diverse:
                'Spaltenversatz, -größe in DGV:
                arrColumnInfos = modSettings.fctReadString("frmBriefanreden_dgvDatenAnzeige_SI", "A"c, Nothing).Split(";")
                For Each strColumnInfo In arrColumnInfos
                    arrColumnDetails = strColumnInfo.Split(":")
                    With dgvDatenAnzeige.Columns(arrColumnDetails(0))                               'Spaltenname
                        .DisplayIndex = CInt(arrColumnDetails(1))                                   'Versatzgröße
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse
                           .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then                 'Wenn keine Proportionalität vorliegt
                            .Width = CInt(arrColumnDetails(2))                                      'Spaltenbreite
                        End If
                    End With
                Next


            Else
                ' Mono's scaling of the form leaves the fixed Panel2 a few pixels high: the designer's distance again
                scDGV__Daten.SplitterDistance = 219
            End If

        Catch ex As Exception

            Dim Fehler(4) As String
            Dim Fehlertitel As String
            Fehlertitel = "Lesen Einstellungen"
            Fehler(0) = Me.Name
            Fehler(1) = "subLesenSettings"
            Fehler(2) = Err.Number
            Fehler(3) = Err.Description
            Fehler(4) = "Fehler beim Lesen der Einstellungen"

            modDialoge.fctShowMessageError(Fehler, Fehlertitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            ' Zeroing the size makes the next start take the first-run branch and skip the stored
            ' values that just failed.
            modSettings.subWriteSize("frmBriefanreden_Size", New Size(0, 0), "A"c, Nothing) 'Bewusst Size(0,0) setzen

            bolSizeReset = True '(0 / 0) bewusst gesetzt. Sonst kann Settingsdatei den Start gefährden!

        End Try
    End Sub

    ''' <summary>
    ''' Called from FormClosing only when the close actually goes ahead.
    ''' </summary>
    Public Sub subSchreibenSettings()
        Try
            If bolSizeReset Then Exit Sub                                                                   'Settingsdatei soll nicht zerstört werden
            'Größe und Position sowie Anordnung der Splitter speichern
            modSettings.subWriteSize("frmBriefanreden_Size", Me.Size, "A"c, Nothing)
            modSettings.subWritePoint("frmBriefanreden_Location", Me.Location, "A"c, Nothing)
            modSettings.subWriteInt32("frmBriefanreden_scDGV__Daten", scDGV__Daten.SplitterDistance, "A"c, Nothing)
            modSettings.subWriteInt32("frmBriefanreden_scDaten__Steuerung", scDaten__Steuerung.SplitterDistance, "A"c, Nothing)

            Dim intI As Integer
            Dim sbColumnInfos As New System.Text.StringBuilder(2000)
            intI = 0
            ' intI keeps the separator off the first entry: seven columns give seven entries and
            ' six semicolons.
            For Each dgvc As DataGridViewColumn In dgvDatenAnzeige.Columns                                      'Orientierung der Spalten und Breite
                intI += 1
                If Not intI = 1 Then sbColumnInfos.Append(";")
                sbColumnInfos.Append(dgvc.Name.ToString & ":" & dgvc.DisplayIndex.ToString & ":" & dgvc.Width.ToString)
            Next
            modSettings.subWriteString("frmBriefanreden_dgvDatenAnzeige_SI", sbColumnInfos.ToString, "A"c, Nothing)
        Catch ex As Exception

            Dim Fehler(4) As String
            Dim Fehlertitel As String
            Fehlertitel = "Schreiben Einstellungen"
            Fehler(0) = Me.Name
            Fehler(1) = "subSchreibenSettings"
            Fehler(2) = Err.Number
            Fehler(3) = Err.Description
            Fehler(4) = "Fehler beim Schreiben der Einstellungen"

            modDialoge.fctShowMessageError(Fehler, Fehlertitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
#End Region

    ' Mono validates every child when the form closes (.NET the active control only), which refuses
    ' the close for an empty number box and writes 0 for it into the row; the forms check their data.
    Public Overrides Function ValidateChildren() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Every close goes through here. With an insert pending, each branch finishes the insert,
    ''' either saving it through subNewRecord or discarding it, and then cancels the close, so the
    ''' form stays open in EDIT mode. Only in EDIT mode does the form really close, after asking
    ''' about unsaved changes. The prompts are read differently per source: after KREUZ or OK, Yes
    ''' saves; after ABBRECHEN, Yes discards.
    ''' </summary>
    Private Sub frmBriefanreden_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim Fehler(4) As String
        Try
            '''Bei Fehlleitung nicht schließen (Mono raises the close of a button's DialogResult before its Click, as UserClosing with the DialogResult set)
            If e.CloseReason = CloseReason.None Or DialogResult <> DialogResult.None Then
                e.Cancel = True                                                                          'NICHT schließen!
                ClosingFehlgeleitet = False                                                              'für nächsten Durchlauf vorbereiten
                Exit Sub
            End If

            Select Case strCloseWoher
                Case "KREUZ", "OK"
                    Select Case strAktion
                        Case "NEW"
                            If fctCrossIncludeMonitoring("Einfügen fortsetzen?") = DialogResult.Yes Then
                                ' Validation comes before the insert, so a refused row stays in
                                ' the form for correction.
                                If fctValidierung() = True Then e.Cancel = True : Exit Sub  'Validierung not OK -> STOP!!!
                                Try
                                    Call subNewRecord()
                                Catch
                                    e.Cancel = True : Exit Sub
                                End Try
                                ' subNewRecord has already accepted the row; repeating EndEdit and
                                ' AcceptChanges here leaves it unchanged.
                                bs.EndEdit()
                                ds.AcceptChanges()
                                bolChanges = True
                                dgvDatenAnzeige.Enabled = True
                                btnAbbrechen.Text = "Abbrechen"
                                btnOK.Text = "OK"
                                strAktion = "EDIT"                                                              'Kehrt zurück nach der Validierung!
                                Me.Text = arrFormText(0)
                                ' The close is cancelled on purpose: finishing an insert returns
                                ' to browsing instead of closing the form.
                                e.Cancel = True
                                Call subZR()
                                Exit Sub
                            Else
                                bs.EndEdit()
                                ds.RejectChanges()                                                               'Evtl. vorhandene Änderungen (auch in eingefügtem Datensatz) löschen!
                                dgvDatenAnzeige.Enabled = True                                                  'aktivieren
                                btnAbbrechen.Text = "Abbrechen"                                                   'Rücksetzung aus RejectChange
                                btnOK.Text = "OK"
                                strAktion = "EDIT"
                                Me.Text = arrFormText(0)                                                                    'Anzeige: Briefanreden
                                e.Cancel = True
                                If dgvDatenAnzeige.CurrentRow Is Nothing = False Then
                                    dgvDatenAnzeige.CurrentRow.Selected = True
                                End If
                                Call subZR()
                                Exit Sub
                            End If

                        Case Else
                            ' EndEdit first, so edits still held in the bound controls count
                            ' toward HasChanges.
                            bs.EndEdit()                                                                                'Validierung siehe unten
                            If ds.HasChanges = True Then
                                If fctCrossCloseMonitoring() = DialogResult.Yes Then
                                    If fctValidierung() = True Then e.Cancel = True : Exit Sub  'Validierung not OK -> STOP!!!
                                    bs.EndEdit()

                                    If Not fctUpdate() Then                                                 'Falls LiveUpdate die Parallelitätsverletzung eliminierte
                                        e.Cancel = True
                                        Exit Sub
                                    End If

                                Else
                                    ds.RejectChanges()
                                End If
                            End If
                            Call subZR()
                    End Select
                Case "ABBRECHEN"
                    Select Case strAktion

                            'Nur wenn Datenveränderung vorhanden
                        Case "NEW"
                            If fctCrossIncludeMonitoring("Abbrechen fortsetzen?") = DialogResult.Yes Then
                                ' CancelEdit drops the uncommitted AddNew row before RejectChanges
                                ' resets the rest of the DataSet.
                                bs.CancelEdit()                                                                                     'Rücksetzung, da Durchlauf durch NEW nach Datenänderung!
                                ds.RejectChanges()                                                                                  'Evtl. vorhandene Änderungen (auch in eingefügtem Datensatz) löschen!
                                dgvDatenAnzeige.Enabled = True                                                                      'aktivieren
                                btnAbbrechen.Text = "Abbrechen"                                                                       'Rücksetzung aus RejectChange
                                btnOK.Text = "OK"
                                strAktion = "EDIT"
                                Me.Text = arrFormText(0)                                                                                     'Anzeige: Briefanreden
                                e.Cancel = True
                                If dgvDatenAnzeige.CurrentRow Is Nothing = False Then
                                    dgvDatenAnzeige.CurrentRow.Selected = True
                                End If
                                Call subZR()
                                Exit Sub
                            Else
                                ' Answering No to the cancel prompt saves the new row instead, by
                                ' the same steps as the OK path.
                                If fctValidierung() = True Then e.Cancel = True : Exit Sub
                                Try
                                    Call subNewRecord()
                                Catch
                                    e.Cancel = True : Exit Sub
                                End Try
                                bs.EndEdit()
                                ds.AcceptChanges()
                                bolChanges = True
                                dgvDatenAnzeige.Enabled = True
                                btnAbbrechen.Text = "Abbrechen"
                                btnOK.Text = "OK"
                                strAktion = "EDIT"                                      'Kehrt zurück nach der Validierung!
                                Me.Text = arrFormText(0)
                                e.Cancel = True
                                Call subZR()
                                Exit Sub
                            End If

                        Case Else
                            bs.EndEdit()
                            If ds.HasChanges = True Then
                                ' Here Yes confirms discarding and No saves after validation, the
                                ' reverse of the OK path.
                                If fctCrossCancelMonitoring() = DialogResult.Yes Then
                                    ds.RejectChanges()
                                Else
                                    If fctValidierung() = True Then e.Cancel = True : Exit Sub  'Validierung not OK -> STOP!!!
                                    bs.EndEdit()

                                    If Not fctUpdate() Then                                 'Falls LiveUpdate die Parallelitätsverletzung eliminierte
                                        e.Cancel = True
                                        Exit Sub
                                    End If
                                End If
                            End If
                            Call subZR()
                    End Select
            End Select
            ' Reached only when the close is not cancelled. The layout is stored, and DialogResult
            ' tells the caller whether anything was written during the session.
            Call subSchreibenSettings()
            If bolChanges Then
                Me.DialogResult = Windows.Forms.DialogResult.Yes
            Else
                Me.DialogResult = Windows.Forms.DialogResult.No
            End If
        Catch ex As Exception
            Fehler(0) = Me.Name
            Fehler(1) = "Form_Closing"
            Fehler(2) = Err.Number
            Fehler(3) = Err.Description
            Fehler(4) = "Probleme beim Schließen der Form"

            modDialoge.fctShowMessageError(Fehler, "Form Schließen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try

    End Sub


    ''' <summary>
    ''' The entry 0 is stored as DBNull and the box is emptied; any other value is stored as
    ''' entered. If the comparison or the assignment throws, the exception is caught and nothing
    ''' further happens.
    ''' </summary>
    Private Sub nudSRF_LostFocus(sender As Object, e As EventArgs) Handles nudSRF.LostFocus
        Try
            bs.Current("SRF") = IIf(nudSRF.Text = 0, DBNull.Value, nudSRF.Text)
            nudSRF.Text = IIf(nudSRF.Text = 0, "", nudSRF.Text)                                                                 'DBNull funktioniert nicht, wenn es einen Text gibt (also auch 0 bzw. Leer)
            'Übernimmt Wert NULL und nicht "0"
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Trimmed text goes into both the row and the box, so the stored and shown values match. With
    ''' no current row, the assignment throws and the exception is ignored.
    ''' </summary>
    Private Sub txbBriefanredeKBZ_LostFocus(sender As Object, e As EventArgs) Handles txbBriefanredeKBZ.LostFocus                                     'Textboxen von Whitespaces läutern
        Try
            bs.Current("BriefanredeKurzbezeichnung") = txbBriefanredeKBZ.Text.Trim
            txbBriefanredeKBZ.Text = txbBriefanredeKBZ.Text.Trim
        Catch ex As Exception


        End Try

    End Sub
    Private Sub txbBriefanrede_LostFocus(sender As Object, e As EventArgs) Handles txbBriefanrede.LostFocus                                     'Textboxen von Whitespaces läutern
        Try
            bs.Current("Briefanrede") = txbBriefanrede.Text.Trim
            txbBriefanrede.Text = txbBriefanrede.Text.Trim
        Catch ex As Exception


        End Try
    End Sub

End Class
