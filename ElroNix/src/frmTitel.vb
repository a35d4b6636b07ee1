' Edits the Titel table. Rows are loaded through the stored procedure usp_SelectTitelKomplex into
' a DataSet, and rows whose DelFlag is 0 appear both in a grid and in edit controls bound to the
' same BindingSource. Edits and soft deletes go back through a SqlDataAdapter whose commands a
' SqlCommandBuilder generates. New rows go through usp_IdentityNewTitel, whose output identity is
' written into the row before the DataSet accepts its changes. The mode string strAktion (EDIT,
' NEW or DEL) steers fctAktion, fctUpdate and FormClosing, and the OK and Abbrechen buttons both
' go through Close, so FormClosing does the save or discard. Load must create the data objects
' before binding and binding before restoring the column layout; Option Compare Text makes every
' string comparison here, including the duplicate check, case-insensitive.
Option Compare Text

Imports System.Data.SqlClient

Public Class frmTitel

#Region "Deklarationen"
    Private da As SqlDataAdapter
    Private ds As DataSet
    Private cmd As SqlCommand
    Private con As SqlConnection
    Private bs As BindingSource
    Private cb As SqlCommandBuilder
    ''' <summary>
    ''' False while the form loads and while btnInsert sets up a new row, so RowValidating does not
    ''' save anything during those row moves.
    ''' </summary>
    Private bolStart As Boolean = False
    ''' <summary>
    ''' Current mode: EDIT by default, NEW between btnInsert and the end of the insert in
    ''' FormClosing, DEL during a delete inside btnDelete_Click.
    ''' </summary>
    Private strAktion = "EDIT"
    Private bolAktionOK As Boolean = False
    ''' <summary>
    ''' True while the grid lacks focus; RowValidating then leaves pending edits alone, so leaving a
    ''' row by clicking into the edit controls does not save it.
    ''' </summary>
    Private bolLostDGV As Boolean = False
    ''' <summary>
    ''' Set once anything has been written to the database; FormClosing turns it into DialogResult
    ''' Yes or No for the caller.
    ''' </summary>
    Private bolChanges As Boolean = False
    Private strWertvergleich As String
    Private intAktuellePosition As Integer
    Private intAktion As Integer = 0
    Private strTabelle = "Titel"
    ''' <summary>
    ''' Form captions by index: 0 normal, 1 while inserting, 2 while deleting.
    ''' </summary>
    Private arrFormText() As String = {"Titel", "Titel einfügen", "Titel löschen"}
    ''' <summary>
    ''' Tells FormClosing which way the close was started: KREUZ (window close), OK or ABBRECHEN;
    ''' only ABBRECHEN reverses the meaning of the insert question.
    ''' </summary>
    Private strCloseWoher As String = "KREUZ"
    Private ClosingFehlgeleitet As Boolean = False
    Private strMessageboxText As String
    Private strMessageboxTitel As String
    Private drResult As DialogResult
    ''' <summary>
    ''' Set when reading the saved layout failed, so that closing does not overwrite the zero size
    ''' just written as a reset.
    ''' </summary>
    Private bolSizeReset As Boolean = False

#End Region

#Region "Berechtigungszugriff"
    Private _Aussensteuerung As Boolean
    ''' <summary>
    ''' Rights flags read by subZR at index 1 (edit), 2 (new) and 3 (delete); index 0 is not read
    ''' here.
    ''' </summary>
    Private _ZR() As Boolean


    Public Property Aussensteuerung As Boolean
        Get
            Return _Aussensteuerung
        End Get
        Set(ByVal value As Boolean)
            _Aussensteuerung = value
        End Set
    End Property

    Public Property ZR As Boolean()
        Get
            Return _ZR
        End Get
        Set(ByVal value As Boolean())
            _ZR = value
        End Set
    End Property

    ''' <summary>
    ''' Rights are applied on Shown, after Load has built the bindings, so ZR must be set by the
    ''' caller before the form is shown.
    ''' </summary>
    Private Sub Form_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        subZR()
    End Sub

    ''' <summary>
    ''' Disables everything first and then enables each part only when its flag is set; if ZR is
    ''' Nothing or too short, the exception leaves all four parts disabled and only the error box
    ''' appears. It is called again after each insert ends, to restore the buttons btnInsert turned
    ''' off.
    ''' </summary>
    Public Sub subZR()
        Try
            btnInsert.Enabled = False
            btnDelete.Enabled = False
            gbDaten.Enabled = False
            gbSteuerung.Enabled = False

            ' Bearbeiten
            If ZR(1) Then
                gbDaten.Enabled = True
                gbSteuerung.Enabled = True
            End If
            ' Neu
            If ZR(2) Then
                btnInsert.Enabled = True
            End If
            ' Löschen
            If ZR(3) Then
                btnDelete.Enabled = True
            End If
        Catch ex As Exception
            ' Error info slots: form name, method name, Err.Number, Err.Description and a message,
            ' handed to fctShowMessageError; every handler in this form uses the same layout.
            Dim strErrorText(4) As String
            strErrorText(0) = Me.Name
            strErrorText(1) = "subZR"
            strErrorText(2) = Err.Number
            strErrorText(3) = Err.Description
            strErrorText(4) = "Fehler beim Setzen der Zugriffsrechte"

            Call fctShowMessageError(strErrorText, "Zugriffs-Rechte", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
#End Region

#Region "Form Load"
    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Order matters: subDBZugriff creates ds and bs, subDatenBindung adds the grid columns and
        ' binds them to bs, and subLesenSettings looks up those columns by name.
        Call MakeDatenPool(False)
        Call subDBZugriff()
        Call subDatenBindung()
        Call subLesenSettings()

        Me.Text = arrFormText(0)
        Call subControlStyle(Me, False, False)

        ' Quick-info tooltips follow the stored SysQuickInfo setting.
        ttGruppe.Active = subReadBoolean("SysQuickInfo", "A"c, Nothing)

        dgvDatenAnzeige.Focus()
        ' With an empty table nothing is selected.
        If dgvDatenAnzeige.Rows.Count > 0 Then
            dgvDatenAnzeige.Rows(0).Selected = True
        End If
        ' Set only now, so RowValidating events raised by the binding during load do not reach
        ' fctAktion.
        bolStart = True
    End Sub
#End Region

#Region "Datenbank Zugriff"

    Sub subDBZugriff()

        ' initialisiert die Datenbank
        Call subAktuelleDatenbank()
        ' Read after subAktuelleDatenbank, which is called just before it.
        Dim strDatenbankverbindung As String = strConnectionString
        Dim intRecordsAffected As Integer = 0

        Try
            ' Die Verbindung wird ausgehend von der connectionString-String definiert
            con = New SqlConnection
            con.ConnectionString = strDatenbankverbindung

            ' Dataset instanzieren
            ds = New DataSet

            ' Command-Objekt instanzieren
            cmd = New SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectTitelKomplex"


            ' DataAdapter-Objekt instanzieren
            da = New SqlDataAdapter(cmd)

            ' AddWithKey loads the primary key into the schema; SqlCommandBuilder needs key
            ' columns to build the UPDATE and DELETE commands.
            da.MissingSchemaAction = MissingSchemaAction.AddWithKey

            ' Das Dataset mit Daten füllen
            ds.EnforceConstraints = False
            ' Constraints are off during the fill so that the key and schema checks run once, when
            ' they are switched back on; a violation then throws into the Catch.
            intRecordsAffected = da.Fill(ds, strTabelle)
            ds.EnforceConstraints = True

            ' CommandBuilder liest die Namen der Tabellen und Spalten aus der Datenbank und setzt daraus 
            ' die Befehle InsertCommand, UpdateCommand und DeleteCommand zusammen
            cb = New SqlCommandBuilder(da)


            ' BindingSource-Objekt instanzieren
            bs = New BindingSource()
            bs.DataSource = ds
            bs.DataMember = strTabelle

            ' Hides soft-deleted rows; once a delete sets DelFlag and ends the edit, the row
            ' leaves the grid.
            bs.Filter = "DelFlag = 0"

            ' Prüfung auf nicht aktualisierbare Spalten
            For Each dc As DataColumn In ds.Tables(strTabelle).Columns
                ' The key column can come back read-only from the schema, but btnInsert writes 0
                ' into it and subNewRecord writes the new identity, so it is made writable.
                If dc.ColumnName = "TitelIdent" Then
                    dc.ReadOnly = False
                End If
            Next
        Catch ex As Exception
            Dim strErrorText(4) As String
            strErrorText(0) = Me.Name
            strErrorText(1) = "subDBZugriff"
            strErrorText(2) = Err.Number
            strErrorText(3) = Err.Description
            strErrorText(4) = "Fehler bei Datenbankzugriff"

            Call fctShowMessageError(strErrorText, "Datenbankzugriff", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try


    End Sub

#End Region

#Region "Datenbindung"

    ''' <summary>
    ''' Builds the grid columns explicitly, each with a DataPropertyName matching a table column,
    ''' then binds the grid and the edit controls to the shared bs so that moving through the grid
    ''' moves the edit controls too.
    ''' </summary>
    Sub subDatenBindung()
        ' Definieren von Datenbindung und einfügen in DGV-Control
        Dim dgvcTitelIdent As New DataGridViewTextBoxColumn()
        Dim dgvcDelFlag As New DataGridViewCheckBoxColumn()
        Dim dgvcTitel As New DataGridViewTextBoxColumn()

        Dim dgvcSRF As New DataGridViewTextBoxColumn()
        Dim dgvcSperre As New DataGridViewCheckBoxColumn()
        Dim dgvcSperreAPP As New DataGridViewCheckBoxColumn()

        Try

            With dgvcTitelIdent
                .DataPropertyName = "TitelIdent"
                .HeaderText = "TitelIdent"
                .Name = "TitelIdent"
                .Visible = False
            End With

            With dgvcDelFlag
                .DataPropertyName = "DelFlag"
                .HeaderText = "DelFlag"
                .Name = "DelFlag"
                .Visible = False
            End With

            With dgvcTitel
                .DataPropertyName = "Titel"
                .HeaderText = "Titel"
                .Name = "Titel"
                .Visible = True

                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With

            ' SRF stores "none" as DBNull (see nudSRF_LostFocus and subNewRecord), and this style
            ' shows such cells as a centered "...".
            Dim nullStyle As DataGridViewCellStyle = New DataGridViewCellStyle()
            nullStyle.NullValue = "..."
            nullStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            With dgvcSRF
                .DefaultCellStyle = nullStyle
                .DataPropertyName = "SRF"
                .HeaderText = "SRF"
                .Name = "SRF"
                .Visible = True

            End With

            With dgvcSperre
                .DataPropertyName = "Sperre"
                .HeaderText = "Sperre"
                .Name = "Sperre"
                .SortMode = DataGridViewColumnSortMode.Automatic
                .Visible = True
            End With

            With dgvcSperreAPP
                .DataPropertyName = "SperreAPP"
                .HeaderText = "Sperre ASP"
                .Name = "SperreAPP"
                .SortMode = DataGridViewColumnSortMode.Automatic
                .Visible = True
            End With

            ' Ermittelte Spalten in Grid einbinden
            With dgvDatenAnzeige
                .Columns.Add(dgvcTitelIdent)
                .Columns.Add(dgvcDelFlag)
                .Columns.Add(dgvcTitel)

                .Columns.Add(dgvcSRF)
                .Columns.Add(dgvcSperre)
                .Columns.Add(dgvcSperreAPP)

            End With

            ' Makes the three narrow columns unsortable and centers their headers; this overrides
            ' the Automatic sort mode set on Sperre and SperreAPP above.
            dgvDatenAnzeige.Columns("SRF").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvDatenAnzeige.Columns("SRF").SortMode = DataGridViewColumnSortMode.NotSortable
            dgvDatenAnzeige.Columns("Sperre").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvDatenAnzeige.Columns("Sperre").SortMode = DataGridViewColumnSortMode.NotSortable
            dgvDatenAnzeige.Columns("SperreAPP").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvDatenAnzeige.Columns("SperreAPP").SortMode = DataGridViewColumnSortMode.NotSortable

            With dgvDatenAnzeige
                .DataSource = bs
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            End With

            ' Verknüpfung von 'Button-Eigenschaften' und DGV-Data
            txbTitel.DataBindings.Add("Text", bs, "Titel")
            ' Bound through Text rather than Value, so that an empty box can stand for a null SRF.
            nudSRF.DataBindings.Add("Text", bs, "SRF")
            ' Formatting is enabled so DBNull and bit values can convert to the checkbox state.
            chbSperre.DataBindings.Add("Checked", bs, "Sperre", True)
            chbSperreAPP.DataBindings.Add("Checked", bs, "SperreAPP", True)

        Catch ex As Exception
            Dim strErrorText(4) As String
            strErrorText(0) = Me.Name
            strErrorText(1) = "subDatenBindung"
            strErrorText(2) = Err.Number
            strErrorText(3) = Err.Description
            strErrorText(4) = "Fehler bei Datenbindung"

            Call fctShowMessageError(strErrorText, "Datenbindung", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
#End Region

#Region "Neu-Anlage"
    ' Prozedur läuft nach Validierung
    Sub subNewRecord()
        Try
            ' Inserts the pending new row (bs.Current) through usp_IdentityNewTitel on the form's
            ' shared connection and writes the returned identity back into the row. It is called
            ' only from FormClosing, after fctValidierung has passed.
            Dim cmdNew As SqlCommand

            Try
                ' Allowed because the Finally below closes the connection after every call, and a
                ' connection string can only be changed on a closed connection.
                con.ConnectionString = strConnectionString
                cmdNew = New SqlCommand
                cmdNew.Connection = con
                cmdNew.CommandType = CommandType.StoredProcedure
                cmdNew.CommandText = "usp_IdentityNewTitel"

                With cmdNew.Parameters
                    .Add("@DelFlag", SqlDbType.Bit).Value = bs.Current("DelFlag")
                    .Add("@Titel", SqlDbType.VarChar, 30).Value = bs.Current("Titel")

                    ' SRF 0 and null are both sent as NULL: SRF 0 gives NULL, SRF 5 gives 5.
                    .Add("@SRF", SqlDbType.TinyInt).Value = IIf((IsDBNull(bs.Current("SRF")) OrElse bs.Current("SRF") = 0), DBNull.Value, bs.Current("SRF"))
                    .Add("@Sperre", SqlDbType.Bit).Value = bs.Current("Sperre")
                    .Add("@SperreAPP", SqlDbType.Bit).Value = bs.Current("SperreAPP")

                    ' Output-Parameter setzen
                    .Add("@identity", SqlDbType.TinyInt).Direction = ParameterDirection.Output
                End With

                If con.State = ConnectionState.Closed Then
                    con.Open()
                End If
                cmdNew.ExecuteNonQuery()

                ' The row still holds the placeholder 0 from btnInsert; without the real identity,
                ' later adapter updates of this row would target key 0.
                bs.Current("TitelIdent") = cmdNew.Parameters("@identity").Value

                ' Mono drops a pending AddNew row on AcceptChanges, so the new row is ended first.
                bs.EndEdit()
                ' Marks the inserted row Unchanged, so a later da.Update does not insert it a
                ' second time through the generated INSERT.
                ds.AcceptChanges()

            Catch ex As Exception
                Dim strErrorText(4) As String
                strErrorText(0) = Me.Name
                strErrorText(1) = "subNewRecord"
                strErrorText(2) = Err.Number
                strErrorText(3) = Err.Description
                strErrorText(4) = "Anlegen eines Datensatzes nicht möglich"

                Call fctShowMessageError(strErrorText, "Neuer Ort", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                ' Rethrown so FormClosing can cancel the close and keep the insert open.
                Throw
            End Try

        Finally
            ' The outer Try exists for this Finally: the connection is closed after both success
            ' and failure.
            con.Close()
        End Try
    End Sub

    Private Sub btnInsert_Click(sender As Object, e As EventArgs) Handles btnInsert.Click
        Try
            ' A pending edit of the row being left is saved or discarded first, as on a row change;
            ' the AcceptChanges or RejectChanges that ends the insert would drop it unwritten.
            If fctAktion() Then Exit Sub
            ' bolStart is cleared while AddNew moves the position, so RowValidating cannot save in
            ' between; the grid is disabled so the user cannot leave the new row until FormClosing
            ' ends the insert.
            gbDaten.Enabled = True
            gbSteuerung.Enabled = True
            bolStart = False
            dgvDatenAnzeige.Enabled = False

            ' Add new
            ' Mono leaves the position on the old row after AddNew.
            bs.Position = bs.IndexOf(bs.AddNew())

            Me.Text = arrFormText(1)

            ' DS-Id
            bs.Current("TitelIdent") = 0

            ' Delflag=falsch setzen, da sonst der Titel nicht in der Datenbank gespeichert wird
            bs.Current("DelFlag") = False

            ' Sperre = "falsch" und Checkstatus setzen
            chbSperre.Checked = False
            ' A numeric 0 is stored in the bit column, matching the unchecked box set just above.
            bs.Current("Sperre") = 0

            ' SperreAPP = "falsch" und Checkstatus setzen
            chbSperreAPP.Checked = False
            bs.Current("SperreAPP") = 0

            ' Titel muss initialisiert werden
            bs.Current("Titel") = ""

            ' From here OK ("Sichern") saves the new row and Abbrechen ("Verwerfen") discards it;
            ' both routes run through FormClosing because strAktion is NEW.
            btnInsert.Enabled = False
            btnDelete.Enabled = False
            dgvDatenAnzeige.Enabled = False
            btnAbbrechen.Text = "Verwerfen"
            btnOK.Text = "Sichern"
            strAktion = "NEW"
            ' Kopfzeile der Form anpassen
            Me.Text = arrFormText(1)

            ' Re-enabled only after the new row is fully set up and strAktion is NEW, and
            ' RowValidating skips NEW rows anyway.
            bolStart = True
            ClosingFehlgeleitet = True
        Catch ex As Exception
            Dim strErrorText(4) As String
            strErrorText(0) = Me.Name
            strErrorText(1) = "btnInsert_Click"
            strErrorText(2) = Err.Number
            strErrorText(3) = Err.Description
            strErrorText(4) = "Probleme beim Anlegen eines neuen Records"

            Call fctShowMessageError(strErrorText, "Neuer Datensatz", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
#End Region

#Region "Delete"
    ' Löschen als 'Deaktivieren'
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Try
            ' The soft delete is only a field change; fctAktion ends the edit, asks for
            ' confirmation, and then either writes it with da.Update or reverts it.
            bs.Current("DelFlag") = True
            strAktion = "DEL"
            Me.Text = arrFormText(2)

            Call fctAktion()

        Catch ex As Exception
            Dim strErrorText(4) As String
            strErrorText(0) = Me.Name
            strErrorText(1) = "btnDelete_Click"
            strErrorText(2) = Err.Number
            strErrorText(3) = Err.Description
            strErrorText(4) = "Probleme beim Löschen des Datensatzes"

            Call fctShowMessageError(strErrorText, "Löschen Datensatz", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Ends the current edit and, when the DataSet has changes, validates and then saves or reverts
    ''' according to strAktion. It returns True only when fctValidierung rejected the data, which
    ''' tells RowValidating to keep the row; otherwise it returns False, since bln keeps its
    ''' default. NEW has no case here, so pending insert data is left untouched.
    ''' </summary>
    Public Function fctAktion() As Boolean
        ' Datensatz aktualisieren
        bs.EndEdit()
        Dim bln As Boolean

        ' Feststellen ob Datasets geändert wurden
        If ds.HasChanges Then
            ' fctValidierung returns True on invalid data, so True means stop.
            If fctValidierung() Then
                Return True
            End If

            Select Case strAktion
                Case "EDIT"
                    If fctCrossChangeMonitoring() = Windows.Forms.DialogResult.Yes Then
                        Call fctUpdate()
                    Else
                        ' RejectChanges reverts every pending change in the DataSet, not only the
                        ' current row.
                        ds.RejectChanges()
                    End If
                Case "DEL"
                    If fctCrossDeleteMonitoring() = Windows.Forms.DialogResult.Yes Then
                        Call fctUpdate()
                        ' In both outcomes the mode goes back to EDIT and the normal caption
                        ' returns, so a canceled delete does not leave the form in DEL mode.
                        strAktion = "EDIT"
                    Else
                        ds.RejectChanges()
                        strAktion = "EDIT"
                    End If
                    Me.Text = arrFormText(0)
            End Select
        End If

        Return bln
    End Function

    ' Überprüfung des Dataset auf zu synchronisierende Daten und
    ' sofern Datensätze überprüft werden , erfolgt jetzt das Update der Datenbank
    Function fctUpdate() As Boolean
        Try
            da.Update(ds, strTabelle)
            bolChanges = True
            fctUpdate = True
        Catch ex As DBConcurrencyException
            Select Case strAktion
                ' NEW has no action here, so the function returns False.
                Case "NEW"

                Case "EDIT", "DEL"
                    If fctCrossUpdateMonitoring() = Windows.Forms.DialogResult.Yes Then
                        ' Yes reloads from the database and drops the local edits; returning False
                        ' keeps the form open so the user sees the current data.
                        subDatasetFill()
                        fctUpdate = False
                    Else
                        ds.RejectChanges()
                        fctUpdate = True
                    End If

            End Select
        Catch ex As Exception
            Dim strErrorText(4) As String
            strErrorText(0) = Me.Name
            strErrorText(1) = "subUpdate"
            strErrorText(2) = Err.Number
            strErrorText(3) = Err.Description
            strErrorText(4) = "Fehler aufgetreten. Bitte verständigen Sie den Systemadministrator!"

            Call fctShowMessageError(strErrorText, "Parallelitätsverletzung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Function

    ''' <summary>
    ''' Empties and refills the same DataTable, so bs and the grid stay bound to it; constraints are
    ''' off during the fill, as in subDBZugriff.
    ''' </summary>
    Sub subDatasetFill()
        Try
            ds.Clear()
            ds.EnforceConstraints = False
            da.Fill(ds, strTabelle)
            ds.EnforceConstraints = True
        Catch ex As Exception
            Dim strErrorText(4) As String
            strErrorText(0) = Me.Name
            strErrorText(1) = "subDatasetFill"
            strErrorText(2) = Err.Number
            strErrorText(3) = Err.Description
            strErrorText(4) = "Probleme beim Laden"

            Call fctShowMessageError(strErrorText, "Parallelitätsverletzung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

#Region "DGV Fokussteuerung"
    Private Sub dgvDatenAnzeige_GotFocus(sender As Object, e As EventArgs) Handles dgvDatenAnzeige.GotFocus
        bolLostDGV = False
    End Sub
    Private Sub dgvDatenAnzeige_LostFocus(sender As Object, e As EventArgs) Handles dgvDatenAnzeige.LostFocus
        bolLostDGV = True
    End Sub

#End Region

#Region "DGV Validierung"
    Private Sub dgvDatenAnzeige_RowValidating(sender As Object, e As DataGridViewCellCancelEventArgs) Handles dgvDatenAnzeige.RowValidating
        ' Saves only when loading has finished, the grid has focus and no insert is pending. For
        ' example, moving to another row with the arrow keys after editing runs fctAktion, and if
        ' validation fails the row change is canceled.
        If Not (Not bolStart Or bolLostDGV Or strAktion = "NEW") Then
            Dim bln As Boolean = fctAktion()
            If bln Then
                e.Cancel = True
                bln = False
            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Returns True when the data is invalid, after showing a message. In DEL mode it skips the
    ''' checks and returns False, the function's default value.
    ''' </summary>
    Public Function fctValidierung() As Boolean
        If strAktion <> "DEL" Then
            ' Validiert Titelfeld auf Mindestfüllung (= nichts)
            If txbTitel.Text.Trim.Length = 0 Then
                MessageBox.Show("Das Feld Titel ist leer" & vbCrLf & vbCrLf & " Bitte die Daten anpassen", "Validierung")
                txbTitel.Focus()
                Return True
            End If

            ' Validiert Doublette
            Dim iTitelIdent As Integer = 0
            Dim strTitel As String
            Dim sTitel As String = Nothing
            Dim Sperre As Boolean = False
            Dim SperreAPP As Boolean = False
            Dim DelFlag As Boolean = False
            iTitelIdent = bs.Current("TitelIdent")
            strTitel = bs.Current("Titel")
            Dim booOK, booDP, booSO, booNO As Boolean
            Dim booSG As Boolean = False
            booNO = False
            booOK = False
            booDP = False
            booSO = False

            Dim dv As DataView
            Dim drv As DataRowView

            dv = New DataView(ds.Tables(strTabelle))
            ' The view is built on the table, not on bs, so soft-deleted rows (DelFlag 1) also
            ' count as duplicates; it leaves out only the current row by its key. A new row still
            ' has key 0, so it is compared with all stored rows.
            dv.RowFilter = "TitelIdent <> " & bs.Current("TitelIdent")

            For Each drv In dv
                iTitelIdent = drv("TitelIdent")
                sTitel = drv("Titel")
                Sperre = drv("Sperre")
                SperreAPP = drv("SperreAPP")
                DelFlag = drv("DelFlag")

                ' Case-insensitive under Option Compare Text, and both sides are trimmed: "Dr."
                ' matches "dr. ".
                If strTitel.Trim = sTitel.Trim Then
                    booDP = True
                    ' The loop stops at the first match either way; booSG records whether that
                    ' matching row is gesperrt, which only changes the message text.
                    If Not Sperre Then
                        Exit For
                    End If
                    booSG = True
                    GoTo weiter
                End If
            Next

weiter:
            If booDP Then
                If booSG Then
                    MessageBox.Show("Der Titel ist schon vorhanden!" & vbCrLf & "Duplikat ist gesperrt!" & vbCrLf & vbCrLf & "Bitte die Daten anpassen", "Validierung")
                    Return True
                End If
                MessageBox.Show("Der Titel ist schon vorhanden!" & vbCrLf & vbCrLf & "Bitte die Daten anpassen", "Validierung")
                Return True
            End If
            Return False

        End If
    End Function

#Region "OK, Abbrechen, Sichern"
    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        Try
            ' FormClosing cancels the close in most branches, so Close returns here; the route is
            ' then reset so that a later window close is not treated as Abbrechen.
            strCloseWoher = "ABBRECHEN"
            Me.Close()
            strCloseWoher = "KREUZ"
        Catch ex As Exception
            Dim strErrorText(4) As String
            strErrorText(0) = Me.Name
            strErrorText(1) = "btnAbbrechen_Click"
            strErrorText(2) = Err.Number
            strErrorText(3) = Err.Description
            strErrorText(4) = "Probleme beim Abbrechen (Änderungsrücksetzung oder Verlassen der Form)"

            Call fctShowMessageError(strErrorText, "Parallelitätsverletzung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        subBtnOK()
    End Sub

    ''' <summary>
    ''' Unlike Abbrechen the route stays "OK" afterwards, which FormClosing treats the same as
    ''' KREUZ.
    ''' </summary>
    Sub subBtnOK()
        Try
            strCloseWoher = "OK"
            Me.Close()
        Catch ex As Exception
            Dim strErrorText(4) As String
            strErrorText(0) = Me.Name
            strErrorText(1) = "btnAbbrechen_Click"
            strErrorText(2) = Err.Number
            strErrorText(3) = Err.Description
            strErrorText(4) = "Probleme beim Abbrechen (Änderungsrücksetzung oder Verlassen der Form)"

            Call fctShowMessageError(strErrorText, "Parallelitätsverletzung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
#End Region

#Region "Form_Settings lesen, schreiben"
    Public Sub subLesenSettings()
        Dim arrAusgabe() As String
        Dim str As String
        Dim arrSpalten() As String
        Dim _SizeWork As Size

        Try
            ' Mono lays the form out only on Show, where the grid gains the hidden panKopf's height: now, so a saved distance stays
            Me.PerformLayout()
            ' An empty Size means nothing has been saved yet, or the previous load failed and
            ' reset the size to 0,0.
            _SizeWork = fctReadSize("frmTitel_Size", "A"c, Nothing)

            If Not (_SizeWork.IsEmpty) Then
                Me.Size = fctReadSize("frmTitel_Size", "A"c, Nothing)
                Me.Location = fctReadPoint("frmTitel_Location", "A"c, Nothing)

                ' A stored distance of 0 keeps the designer distance.
                Me.scDGV__Daten.SplitterDistance = If(fctReadInt32("frmTitel_scDGV__Daten", "A"c, Nothing) = 0, scDGV__Daten.SplitterDistance, fctReadInt32("frmTitel_scDGV__Daten", "A"c, Nothing))
                Me.scDaten__Steuerung.SplitterDistance = If(fctReadInt32("frmTitel_scDaten__Steuerung", "A"c, Nothing) = 0, scDaten__Steuerung.SplitterDistance, fctReadInt32("frmTitel_scDaten__Steuerung", "A"c, Nothing))

                ' Format as written by subSchreibenSettings, for example
                ' "Titel:2:150;Sperre:3:60": each entry sets DisplayIndex and, for columns without
                ' an auto-size mode, the width; Titel uses Fill, so its 150 is ignored. An unknown
                ' column name or a short entry raises into the Catch.
                arrAusgabe = fctReadString("frmTitel_dgvDatenAnzeige_SI", "A"c, Nothing).Split(";")
                For Each str In arrAusgabe
                    arrSpalten = str.Split(":")
                    With Me.dgvDatenAnzeige.Columns(arrSpalten(0))
                        .DisplayIndex = arrSpalten(1)
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse _
                        .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                            .Width = arrSpalten(2)
                        End If
                    End With
                Next
            Else
                ' Mono's scaling of the form leaves the fixed Panel2 a few pixels high: the designer's distance again
                Me.scDGV__Daten.SplitterDistance = 219
            End If
        Catch ex As Exception
            Dim strErrorText(4) As String
            strErrorText(0) = Me.Name
            strErrorText(1) = "subLesenSettings"
            strErrorText(2) = Err.Number
            strErrorText(3) = Err.Description
            strErrorText(4) = "Fehler beim Lesen der Einstellungen"

            Call fctShowMessageError(strErrorText, "Lesen Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            ' Writing size 0,0 makes the next load skip the saved layout; bolSizeReset stops this
            ' session's close from saving again.
            subWriteSize("frmTitel_Size", New Size(0, 0), "A"c, Nothing)
            bolSizeReset = True
        End Try
    End Sub

    ''' <summary>
    ''' Saves size, location, both splitter distances and each column's name, display index and
    ''' width in the format subLesenSettings reads. It is skipped after a failed read so the reset
    ''' stays in effect.
    ''' </summary>
    Public Sub subSchreibenSettings()
        Dim i As Integer
        Dim strSpalten As System.Text.StringBuilder
        Dim cl As DataGridViewColumn
        Try
            If bolSizeReset Then Exit Sub

            subWriteSize("frmTitel_Size", Me.Size, "A"c, Nothing)
            subWritePoint("frmTitel_Location", Me.Location, "A"c, Nothing)

            subWriteInt32("frmTitel_scDGV__Daten", scDGV__Daten.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmTitel_scDaten__Steuerung", scDaten__Steuerung.SplitterDistance, "A"c, Nothing)

            strSpalten = New Text.StringBuilder(2000)
            i = 0
            For Each cl In dgvDatenAnzeige.Columns
                i += 1
                ' A semicolon goes before every entry but the first: three columns give
                ' "A:0:100;B:1:50;C:2:80".
                If i <> 1 Then strSpalten.Append(";")
                strSpalten.Append(cl.Name.ToString & ":" & cl.DisplayIndex.ToString & ":" & cl.Width.ToString)
            Next

            subWriteString("frmTitel_dgvDatenAnzeige_SI", strSpalten.ToString, "A"c, Nothing)
        Catch ex As Exception
            Dim strErrorText(4) As String
            strErrorText(0) = Me.Name
            strErrorText(1) = "subSchreibenSettings"
            strErrorText(2) = Err.Number
            strErrorText(3) = Err.Description
            strErrorText(4) = "Fehler beim Schreiben der Einstellungen"

            Call fctShowMessageError(strErrorText, "Schreiben Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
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
    ''' Finishes the pending work on every close attempt. For an insert it saves or discards the new
    ''' row and always cancels the close, so the form stays open in EDIT mode. For an edit it saves
    ''' or discards and then lets the close go on. Settings and the DialogResult are written only
    ''' when the close is not canceled.
    ''' </summary>
    Private Sub frmTitel_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        '-----------------------------------------------
        ' Sicherheitsabfrage 
        ' Moeglichkeit zur Verweigerung des Schliessens
        ' Focusuebergabe Button-OK oder Button-Abbrechen
        '-----------------------------------------------
        ' Intention für utilities -> nichts anstellen bei Schliessversuch, nur STAY IN
        ' ansonsten Thema: X-drücken beim Einfügen und "NEIN" zu "Soll Eintrag fortgesetzt?"
        ' Hinweis Close -> "OK" an dieser Stelle per Status="OK" umsetzen
        Try
            ' A close with no reason is always refused. In a modal dialog that is what a button
            ' carrying a DialogResult raises, and btnInsert carries Cancel. Mono raises it before
            ' the button's Click, as UserClosing with the DialogResult already set.
            If (e.CloseReason = CloseReason.None Or DialogResult <> DialogResult.None) Then
                ' The flag set by btnInsert is cleared whenever a close is refused this way.
                e.Cancel = True
                ClosingFehlgeleitet = False
                Exit Sub

            End If

            Select Case strCloseWoher
                Case "KREUZ", "OK"
                    '-----------------------------------------------------------
                    ' KEIN NEUER DATENSATZ, LÖSCHEN, AKTUALISIEREN, RÜCKSETZEN
                    '-----------------------------------------------------------

                    If strAktion = "NEW" Then
                        ' Through OK or the window close, Yes to "continue inserting" saves the
                        ' new row; No discards it.
                        If fctCrossIncludeMonitoring("Einfügen fortsetzen?") = DialogResult.Yes Then
                            If fctValidierung() Then
                                e.Cancel = True
                                Exit Sub
                            End If
                            ' Sicherung
                            Try
                                Call subNewRecord()
                            Catch
                                ' subNewRecord has already shown the error; the form stays in
                                ' insert mode with the data kept.
                                e.Cancel = True : Exit Sub
                            End Try

                            ' subNewRecord already did EndEdit and AcceptChanges; running them
                            ' again leaves the row Unchanged.
                            bs.EndEdit()
                            ds.AcceptChanges()
                            bolChanges = True
                            dgvDatenAnzeige.Enabled = True
                            btnAbbrechen.Text = "Abbrechen"
                            btnOK.Text = "OK"
                            strAktion = "EDIT"
                            ' Kopfzeile der Form anpassen
                            Me.Text = arrFormText(0)
                            ' The form stays open after the insert, now back in edit mode.
                            e.Cancel = True

                            ' Restores the buttons btnInsert disabled, according to the rights.
                            Call subZR()
                            Exit Sub
                        Else
                            bs.EndEdit()
                            ' RejectChanges removes a row in the Added state from the table
                            ' entirely.
                            ds.RejectChanges()
                            dgvDatenAnzeige.Enabled = True
                            btnAbbrechen.Text = "Abbrechen"
                            btnOK.Text = "OK"
                            strAktion = "EDIT"
                            ' Kopfzeile der Form anpassen
                            Me.Text = arrFormText(0)
                            ' Verhindern, dass die Form geschlossen wird.
                            e.Cancel = True

                            ' The removed row moves the position, so the row now current is
                            ' selected again.
                            If dgvDatenAnzeige.CurrentRow IsNot Nothing Then
                                dgvDatenAnzeige.CurrentRow.Selected = True
                            End If
                            Call subZR()
                            Exit Sub
                        End If
                    Else
                        ' Datensatz aktualisieren
                        bs.EndEdit()
                        If ds.HasChanges Then
                            ' Yes saves after validation; a failed validation or an fctUpdate
                            ' result of False (reload or error) keeps the form open. No reverts
                            ' all changes and the close goes on.
                            If fctCrossCloseMonitoring() = Windows.Forms.DialogResult.Yes Then
                                ' Sicherung
                                If fctValidierung() Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                                bs.EndEdit()
                                If Not fctUpdate() Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            Else
                                ds.RejectChanges()
                            End If
                        End If

                        Call subZR()

                    End If
                Case "ABBRECHEN"
                    '-----------------------------------------------------------
                    ' Löschen || Neuanlage || AKTUALISIEREN, RÜCKSETZEN
                    ' UPDATE, ROLLBACK
                    ' LOSCHEN, ROLLBACK
                    ' NEU / EINGABE / EINGABE => VERWERFEN, LEER
                    ' KEINE BEARBEITUNG => RÜCKSETZEN
                    '-----------------------------------------------------------
                    If strAktion = "NEW" Then
                        If fctCrossIncludeMonitoring("Abbrechen fortsetzen?") = DialogResult.Yes Then
                            ' CancelEdit drops the AddNew row still being edited; RejectChanges
                            ' reverts anything already committed.
                            bs.CancelEdit()
                            ds.RejectChanges()
                            dgvDatenAnzeige.Enabled = True
                            btnAbbrechen.Text = "Abbrechen"
                            btnOK.Text = "OK"
                            strAktion = "EDIT"
                            ' Kopfzeile der Form anpassen
                            Me.Text = arrFormText(0)
                            ' Verhindern, dass die Form geschlossen wird.
                            e.Cancel = True

                            If dgvDatenAnzeige.CurrentRow IsNot Nothing Then
                                dgvDatenAnzeige.CurrentRow.Selected = True
                            End If
                            Call subZR()
                            Exit Sub
                        Else
                            ' Sicherung
                            If fctValidierung() Then
                                e.Cancel = True
                                Exit Sub
                            End If
                            Try
                                Call subNewRecord()
                            Catch
                                e.Cancel = True : Exit Sub
                            End Try

                            ' Datensatz aktualisieren
                            bs.EndEdit()
                            ds.AcceptChanges()
                            bolChanges = True
                            dgvDatenAnzeige.Enabled = True
                            btnAbbrechen.Text = "Abbrechen"
                            btnOK.Text = "OK"
                            strAktion = "EDIT"
                            ' Kopfzeile der Form anpassen
                            Me.Text = arrFormText(0)
                            ' Verhindern, dass die Form geschlossen wird.
                            e.Cancel = True

                            Call subZR()
                            Exit Sub
                        End If
                    Else
                        ' Datensatz aktualisieren
                        bs.EndEdit()
                        If ds.HasChanges Then
                            ' Yes to continue canceling restores the loaded state; No saves, with
                            ' the same validation and update checks as the OK route.
                            If fctCrossCancelMonitoring() = DialogResult.Yes Then
                                ' Wiederherstellung Ursprungszustand
                                ds.RejectChanges()
                            Else
                                ' Sicherung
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

                        Call subZR()
                    End If
            End Select

            ' Reached only when the close goes on, since every branch that cancels exits earlier.
            Call subSchreibenSettings()

            ' Yes also results when data was saved earlier, for example through a row change, even
            ' if nothing is pending at close.
            If bolChanges Then
                Me.DialogResult = DialogResult.Yes
            Else
                Me.DialogResult = DialogResult.No
            End If


        Catch ex As Exception
            Dim strErrorText(4) As String
            strErrorText(0) = Me.Name
            strErrorText(1) = "Form_Closing"
            strErrorText(2) = Err.Number
            strErrorText(3) = Err.Description
            strErrorText(4) = "Probleme beim Schließen der Form"

            Call fctShowMessageError(strErrorText, "Form Schließen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try

    End Sub
#End Region

    Private Sub nudSRF_LostFocus(sender As Object, e As EventArgs) Handles nudSRF.LostFocus
        Try
            ' SRF 0 is stored as DBNull and the box is cleared, so the grid shows "..."; 7 is
            ' stored as 7. An empty box makes the comparison with 0 throw, and the empty Catch
            ' swallows it, leaving the row unchanged.
            bs.Current("SRF") = IIf(nudSRF.Text = 0, DBNull.Value, nudSRF.Text)
            nudSRF.Text = IIf(nudSRF.Text = 0, "", nudSRF.Text)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txbTitel_LostFocus(sender As Object, e As EventArgs) Handles txbTitel.LostFocus
        Try
            ' The stored title is trimmed, so "  Dr. " is saved and compared as "Dr.".
            bs.Current("Titel") = txbTitel.Text.Trim
            txbTitel.Text = txbTitel.Text.Trim
        Catch ex As Exception

        End Try
    End Sub
End Class
