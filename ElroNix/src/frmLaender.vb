' Maintains the country table "Laender" in a grid with bound edit fields. A stored procedure loads
' the rows into a DataSet, a BindingSource filtered on DelFlag = 0 feeds the grid and the text
' boxes, and a SqlCommandBuilder writes edits back. Edits are saved or discarded in fctAktion when
' the grid leaves a row and again on closing; a delete only sets DelFlag and goes out as an
' update. A new row stays in NEW mode, with the grid disabled, until the OK or cancel button
' routes through FormClosing, which inserts it through a second stored procedure and then cancels
' the close. strAktion and strCloseWoher carry the mode and the origin of a close between these
' methods, and Option Compare Text makes every string comparison case-insensitive, including the
' duplicate check in fctValidierung.
Option Compare Text

Imports System.Data.SqlClient

Public Class frmLaender

    ''' <summary>
    ''' Built once in subDBZugriff and reused by all later methods; con also carries the insert in
    ''' subNewRecord.
    ''' </summary>
    Private da As SqlDataAdapter
    Private ds As DataSet
    Private cmd As SqlCommand
    Private con As SqlConnection
    Private bs As BindingSource
    Private cb As SqlCommandBuilder

    ''' <summary>
    ''' False until Form_Load has finished and again while btnInsert_Click sets up the new row;
    ''' while it is False, dgvDatenAnzeige_RowValidating does not call fctAktion.
    ''' </summary>
    Private bolStart As Boolean = False
    ''' <summary>
    ''' Mode of the form: "EDIT" by default, "NEW" from btnInsert_Click until FormClosing saves or
    ''' drops the new row, and "DEL" only during btnDelete_Click's call of fctAktion.
    ''' </summary>
    Private strAktion = "EDIT"
    Private bolAktionOK As Boolean = False
    ''' <summary>
    ''' True while the grid has no focus, so row validation raised by moving into the edit fields
    ''' does not start a save.
    ''' </summary>
    Private bolLostDGV As Boolean = False
    ''' <summary>
    ''' Set after each successful write; FormClosing turns it into DialogResult Yes, otherwise into
    ''' No.
    ''' </summary>
    Private bolChanges As Boolean = False
    Private strWertvergleich As String
    Private intAktuellePosition As Integer
    Private intAktion As Integer = 0

    Private strTabelle = "Laender"
    ''' <summary>
    ''' Window titles by index: 0 in normal mode, 1 while inserting, 2 while deleting.
    ''' </summary>
    Private arrFormText() As String = {"Länder", "Länder einfügen", "Länder löschen"}
    ''' <summary>
    ''' Origin of the close that FormClosing handles: the two buttons set "OK" and "ABBRECHEN", and
    ''' "KREUZ" stands for any other close, which is handled like "OK".
    ''' </summary>
    Private strCloseWoher As String = "KREUZ"
    Private ClosingFehlgeleitet As Boolean = False

    Private strMessageboxText As String
    Private strMessageboxTitel As String
    Private drResult As DialogResult

    Private _Aussensteuerung As Boolean
    ''' <summary>
    ''' Set when reading the saved settings failed; it stops subSchreibenSettings so that the reset
    ''' size written in that catch survives the close.
    ''' </summary>
    Private bolSizeReset As Boolean = False

    ''' <summary>
    ''' Access rights passed in through ZR; subZR reads elements 1 to 3.
    ''' </summary>
    Private _ZR() As Boolean
#Region "Events"
    ''' <summary>
    ''' Rights are applied when the form is shown, after Form_Load, so ZR must be set before Show.
    ''' </summary>
    Private Sub Form_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        subZR()
    End Sub

    ''' <summary>
    ''' Disables both buttons and both group boxes first, then enables them per right: ZR(1) the
    ''' edit and control groups, ZR(2) insert, ZR(3) delete. It runs again after every insert ends
    ''' and after edits are settled in FormClosing, which undoes the enabling done by
    ''' btnInsert_Click. If ZR is Nothing or has fewer than four elements, the indexing throws and
    ''' everything stays disabled after the message.
    ''' </summary>
    Sub subZR()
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

        Catch exc As Exception
            ' Form name, method, error number, error text and a message for the user go to
            ' fctShowMessageError; each handler of the form repeats this pattern.
            Dim strErrorField(4) As String
            Dim strErrorTitle As String = "Zugriffs-Rechte"
            strErrorField(0) = Me.Name
            strErrorField(1) = "subZR"
            strErrorField(2) = Err.Number
            strErrorField(3) = Err.Description
            strErrorField(4) = "Fehler beim Setzen der Zugriffsrechte"
            fctShowMessageError(strErrorField, strErrorTitle, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    ''' <summary>
    ''' The order matters. subDatenBindung needs the BindingSource from subDBZugriff.
    ''' subLesenSettings looks up grid columns by name, so it must come after the binding. bolStart
    ''' is set last so that row validation during loading does not run fctAktion.
    ''' </summary>
    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Datenbankverbindung
        MakeDatenPool(False)
        ' Datenbankzugriff und Bindung
        subDBZugriff()
        subDatenBindung()
        ' Einstellungen aus der Application Config
        subLesenSettings()
        ' Überschriften
        Me.Text = arrFormText(0)
        subControlStyle(Me, False, False)
        ' ToolTips ein- bzw. ausschalten
        ttGruppe.Active = subReadBoolean("SysQuickInfo", "A"c, Nothing)
        ' Focusierung Grid
        dgvDatenAnzeige.Focus()
        ' Selects the first row only when the filtered view has rows.
        If dgvDatenAnzeige.Rows.Count > 0 Then dgvDatenAnzeige.Rows(0).Selected = True
        bolStart = True
    End Sub

#End Region
#Region "Prozeduren"
    Sub subDBZugriff()
        subAktuelleDatenbank()
        Dim strConnect = strConnectionString
        Dim intFill = 0
        Try
            con = New SqlConnection
            con.ConnectionString = strConnect
            ds = New DataSet
            cmd = New SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectLaenderKomplex"
            ' Fill uses AddWithKey, so the table gets its primary key, and the SqlCommandBuilder
            ' created afterwards needs that key to derive the UPDATE command that fctUpdate relies
            ' on. If the loaded rows break a constraint, turning EnforceConstraints back on throws
            ' and the catch shows the message.
            da = New SqlDataAdapter(cmd)
            ' Fehler zu verhindern, dass 
            ' "UNIQUE and PRIMARY KEY constraints" ausgeschaltet wurden
            da.MissingSchemaAction = MissingSchemaAction.AddWithKey
            ' Verknüpfung deaktivieren
            ds.EnforceConstraints = False
            ' Befüllen der Tabelle(n)
            intFill = da.Fill(ds, strTabelle)
            ' Wieder einrichtung der Verknüpfung
            ds.EnforceConstraints = True
            ' allfälliger Änderungen durchführen
            cb = New SqlCommandBuilder(da)
            bs = New BindingSource()
            bs.DataSource = ds
            bs.DataMember = strTabelle
            ' Soft-deleted rows (DelFlag = 1) are hidden from the grid and the fields but stay in
            ' the table, where fctValidierung still compares against them.
            bs.Filter = "DelFlag = 0"
            ' Clears ReadOnly on LandIdent so that the writes of 0 in btnInsert_Click and of the
            ' new identity in subNewRecord are not refused.
            Const strNoUpdate As String = "LandIdent"
            For Each dc As DataColumn In ds.Tables(strTabelle).Columns
                If dc.ColumnName = strNoUpdate Then dc.ReadOnly = False
            Next
        Catch exc As Exception
            Dim strErrorField(4) As String
            Dim strErrorTitle As String = "Datenbankzugriff"
            strErrorField(0) = Me.Name
            strErrorField(1) = "subDBZugriff"
            strErrorField(2) = Err.Number
            strErrorField(3) = Err.Description
            strErrorField(4) = "Fehler bei Datenbankzugriff"
            fctShowMessageError(strErrorField, strErrorTitle, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub
    ''' <summary>
    ''' Columns are added by hand with Name equal to the data field; the lookups by name in
    ''' subLesenSettings and the saved "Name:DisplayIndex:Width" string depend on these names.
    ''' </summary>
    Sub subDatenBindung()
        Try
            ' Spalten instanzieren und mit Eigenschaften füllen
            Dim dgvtextboxcolumnLandIdent As New DataGridViewTextBoxColumn
            With dgvtextboxcolumnLandIdent
                .DataPropertyName = "LandIdent"
                .HeaderText = "LandIdentIdent"
                .Name = "LandIdent"
                .Visible = False
            End With
            Dim dgvCheckboxColumnDelFlag As New DataGridViewCheckBoxColumn
            With dgvCheckboxColumnDelFlag
                .DataPropertyName = "DelFlag"
                .HeaderText = "DelFlag"
                .Name = "DelFlag"
                .Visible = False
            End With
            Dim dgvTextboxcolumnLandKurzbezeichnung As New DataGridViewTextBoxColumn
            With dgvTextboxcolumnLandKurzbezeichnung
                .DataPropertyName = "LandKurzBezeichnung"
                .HeaderText = "Land KB"
                .Name = "LandKurzBezeichnung"
                .Visible = True
            End With

            Dim dgvtextboxcolumnLand As New DataGridViewTextBoxColumn
            With dgvtextboxcolumnLand
                .DataPropertyName = "Land"
                .HeaderText = "Land"
                .Name = "Land"
                .Visible = True
                ' Land takes the remaining width, which is why subLesenSettings does not restore a
                ' saved width for it.
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With

            ' An empty SRF (DBNull) shows as "..." and is centred.
            Dim dgvCellStyleNumericBoxSRF As New DataGridViewCellStyle()
            dgvCellStyleNumericBoxSRF.NullValue = "..."
            dgvCellStyleNumericBoxSRF.Alignment = DataGridViewContentAlignment.MiddleCenter
            Dim dgvtextboxcolumnSRF As New DataGridViewTextBoxColumn
            With dgvtextboxcolumnSRF
                .DefaultCellStyle = dgvCellStyleNumericBoxSRF
                .DataPropertyName = "SRF"
                .HeaderText = "SRF"
                .Name = "SRF"
                .Visible = True
            End With

            Dim dgvCheckboxColumnSperre As New DataGridViewCheckBoxColumn
            With dgvCheckboxColumnSperre
                .DataPropertyName = "Sperre"
                .HeaderText = "Sperre"
                .Name = "Sperre"
                .SortMode = DataGridViewColumnSortMode.Automatic
                .Visible = True
            End With

            With dgvDatenAnzeige
                ' Spalten ins Grid hinzufügen
                .Columns.Add(dgvtextboxcolumnLandIdent)
                .Columns.Add(dgvCheckboxColumnDelFlag)
                .Columns.Add(dgvTextboxcolumnLandKurzbezeichnung)
                .Columns.Add(dgvtextboxcolumnLand)
                .Columns.Add(dgvtextboxcolumnSRF)
                .Columns.Add(dgvCheckboxColumnSperre)

                dgvDatenAnzeige.Columns.Item("SRF").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                dgvDatenAnzeige.Columns.Item("SRF").SortMode = DataGridViewColumnSortMode.NotSortable
                dgvDatenAnzeige.Columns.Item("Sperre").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                dgvDatenAnzeige.Columns.Item("Sperre").SortMode = DataGridViewColumnSortMode.NotSortable
                ' Bindung DataGridView und BindingSource
                .DataSource = bs
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect

            End With

            ' Bindung Datenfelder und BindingSource
            txbLandKB.DataBindings.Add("Text", bs, "LandKurzBezeichnung")
            ' The text boxes, the number box and the check box follow bs.Current, so edits there
            ' change the row the grid shows; the True argument on the check box binding turns on
            ' formatting, so the Sperre value is converted to Checked.
            txbLand.DataBindings.Add("Text", bs, "Land")
            nudSRF.DataBindings.Add("Text", bs, "SRF")
            chbSperre.DataBindings.Add("Checked", bs, "Sperre", True)

        Catch exc As Exception
            Dim strErrorField(4) As String
            Dim strErrorTitle As String = "Datenbindung"
            strErrorField(0) = Me.Name
            strErrorField(1) = "subDatenBindung"
            strErrorField(2) = Err.Number
            strErrorField(3) = Err.Description
            strErrorField(4) = "Fehler bei Datenbindung"
            fctShowMessageError(strErrorField, strErrorTitle, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    ''' <summary>
    ''' Inserts the current new row through usp_IdentityNewLaender and writes the generated key back
    ''' into it. AcceptChanges then marks the row unchanged, so da.Update never sends it again.
    ''' </summary>
    Sub subNewRecord()
        Try
            ' Initialisierung
            Dim cmdNewRecord As SqlCommand
            con.ConnectionString = strConnectionString
            cmdNewRecord = New SqlCommand
            cmdNewRecord.Connection = con
            cmdNewRecord.CommandType = CommandType.StoredProcedure
            cmdNewRecord.CommandText = "usp_IdentityNewLaender"
            ' SQL Paramenter + Werte beschicken
            With cmdNewRecord.Parameters
                .Add("@DelFlag", SqlDbType.Bit).Value = bs.Current("DelFlag")
                .Add("@LandKurzBezeichnung", SqlDbType.Char, 3).Value = bs.Current("LandKurzBezeichnung")
                .Add("@Land", SqlDbType.VarChar, 30).Value = bs.Current("Land")
                ' SRF 0 or empty goes to the database as NULL; for example 5 is sent as 5 and 0 as
                ' NULL.
                .Add("@SRF", SqlDbType.TinyInt).Value = IIf(IsDBNull(bs.Current("SRF")) OrElse bs.Current("SRF") = 0, DBNull.Value, bs.Current("SRF"))
                .Add("@Sperre", SqlDbType.Bit).Value = bs.Current("Sperre")
                ' This output value replaces the placeholder 0 that btnInsert_Click put into
                ' LandIdent.
                .Add("@identity", SqlDbType.SmallInt).Direction = ParameterDirection.Output
            End With

            ' Öffnen Connection
            If con.State = ConnectionState.Closed Then con.Open()
            ' Anlegen Datensatz
            cmdNewRecord.ExecuteNonQuery()
            ' Datenübertragung
            bs.Current("LandIdent") = cmdNewRecord.Parameters("@identity").Value
            ' Grid aktualisieren
            ' Mono drops a pending AddNew row on AcceptChanges, so the new row is ended first.
            bs.EndEdit()
            ds.AcceptChanges()

        Catch exc As Exception
            Dim strErrorField(4) As String
            Dim sCaption As String = "Neuer Ort"
            strErrorField(0) = Me.Name
            strErrorField(1) = "subNewRecord"
            strErrorField(2) = Err.Number
            strErrorField(3) = Err.Description
            strErrorField(4) = "Anlegen eines Datensatzes nicht möglich"
            fctShowMessageError(strErrorField, sCaption, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            ' Rethrown after the message so that FormClosing cancels the close and keeps the
            ' unsaved row and NEW mode for another try.
            Throw
        Finally
            ' Runs on success and on failure; the connection was opened above only if it was
            ' closed.
            con.Close()
        End Try
    End Sub

    ''' <summary>
    ''' While the new row is pending, the grid is disabled and NEW mode bypasses row validation, so
    ''' the row can only be saved or dropped through the buttons and FormClosing. bolStart stays
    ''' False during setup so that the position change from AddNew does not trigger fctAktion.
    ''' </summary>
    Private Sub btnInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInsert.Click
        Try
            ' A pending edit of the row being left is saved or discarded first, as on a row change;
            ' the AcceptChanges or RejectChanges that ends the insert would drop it unwritten.
            If fctAktion() Then Exit Sub
            gbDaten.Enabled = True
            gbSteuerung.Enabled = True
            bolStart = False
            dgvDatenAnzeige.Enabled = False

            ' Mono leaves the position on the old row after AddNew.
            bs.Position = bs.IndexOf(bs.AddNew())
            ' Form Text wechseln
            Me.Text = arrFormText(1)
            ' Neuer Datensatz mit Initialwerten
            bs.Current("LandIdent") = 0
            bs.Current("DelFlag") = False
            chbSperre.Checked = False
            bs.Current("Sperre") = 0
            bs.Current("LandKurzBezeichnung") = ""
            bs.Current("Land") = ""
            ' Both buttons still call Me.Close; FormClosing then saves ("Sichern") or discards
            ' ("Verwerfen") the row and cancels the close, so the form stays open.
            btnInsert.Enabled = False
            btnDelete.Enabled = False
            dgvDatenAnzeige.Enabled = False
            btnAbbrechen.Text = "Verwerfen"
            btnOK.Text = "Sichern"
            strAktion = "NEW"
            Me.Text = arrFormText(1)
            bolStart = True
            ClosingFehlgeleitet = True
        Catch exc As Exception
            Dim strErrorField(4) As String
            Dim strErrorTitle As String = "Neuer Datensatz"
            strErrorField(0) = Me.Name
            strErrorField(1) = "btnInsert_Click"
            strErrorField(2) = Err.Number
            strErrorField(3) = Err.Description
            strErrorField(4) = "Probleme beim Anlegen eines neuen Records"
            fctShowMessageError(strErrorField, strErrorTitle, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    ''' <summary>
    ''' Soft delete: DelFlag is set on the current row, and fctAktion asks for confirmation and
    ''' writes it with da.Update, after which the BindingSource filter hides the row. If the user
    ''' answers No, RejectChanges undoes the flag together with every other unsaved change in the
    ''' DataSet.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            ' Eintrag sperren und als gelöscht kennzeichnen
            bs.Current("DelFlag") = True

            strAktion = "DEL"
            Me.Text = arrFormText(2)
            fctAktion()
        Catch exc As Exception
            Dim strErrorField(4) As String
            Dim strErrorTitle As String = "Löschen Datensatz"
            strErrorField(0) = Me.Name
            strErrorField(1) = "btnDelete_Click"
            strErrorField(2) = Err.Number
            strErrorField(3) = Err.Description
            strErrorField(4) = "Probleme beim Löschen des Datensatzes"
            fctShowMessageError(strErrorField, strErrorTitle, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    ' Funktion zur Entscheidungsfindung Update oder nicht
    Function fctAktion() As Boolean
        ' Returns True only when fctValidierung rejects the data, and callers then cancel the row
        ' change or the insert; every other path returns the default False. EndEdit commits the
        ' pending field edits into the row first, so HasChanges sees them.
        bs.EndEdit()
        If ds.HasChanges Then
            ' Validierung auf Herz und Nieren
            If fctValidierung() Then Return True
            ' In EDIT mode the confirmed changes are written; otherwise RejectChanges drops every
            ' unsaved change in the DataSet. fctUpdate's result is not used here. The DEL branch
            ' returns to EDIT mode and the normal title whichever answer is given.
            Select Case strAktion
                Case "EDIT"
                    If fctCrossChangeMonitoring() = DialogResult.Yes Then
                        ' Aktualisierung Updateabfrage und Update
                        fctUpdate()
                    Else
                        ' Alle Änderungen seit dem letzten AcceptChanges Aufruf für die Dataset Werte durchführen
                        ds.RejectChanges()
                    End If
                Case "DEL"
                    If fctCrossDeleteMonitoring() = DialogResult.Yes Then
                        ' Aktualisierung Updateabfrage und Update
                        fctUpdate()
                        strAktion = "EDIT"
                    Else
                        ' Alle Änderungen seit dem letzten AcceptChanges Aufruf für die Dataset Werte durchführen
                        ds.RejectChanges()
                        strAktion = "EDIT"
                    End If
                    Me.Text = arrFormText(0)
            End Select
        End If
    End Function

    ''' <summary>
    ''' Sends each modified row, including a DelFlag set by btnDelete_Click, through the UPDATE the
    ''' command builder generates. Returns True on success and when the user discards after a
    ''' conflict. Returns False after a reload or any other error, and FormClosing then keeps the
    ''' form open.
    ''' </summary>
    Function fctUpdate() As Boolean
        Try
            da.Update(ds, strTabelle)
            bolChanges = True
            Return True

        Catch upExc As DBConcurrencyException
            Select Case strAktion
                Case "NEW"
                Case "EDIT", "DEL"
                    If fctCrossUpdateMonitoring() = DialogResult.Yes Then
                        ' The reload replaces every local row and so drops the user's unsaved
                        ' edits.
                        subDatasetFill()
                        Return False
                    Else
                        ds.RejectChanges()
                        Return True
                    End If
            End Select
        Catch exc As Exception
            Dim strErrorField(4) As String
            Dim strErrorTitle As String = "Parallelitätsverletzung"
            strErrorField(0) = Me.Name
            strErrorField(1) = "fctUpdate"
            strErrorField(2) = Err.Number
            strErrorField(3) = Err.Description
            strErrorField(4) = "Fehler aufgetreten. Bitte verständigen Sie den Systemadministrator!"
            fctShowMessageError(strErrorField, strErrorTitle, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End Try
    End Function

    ' Datenset leeren und neu befüllen
    Sub subDatasetFill()
        ' Clear removes the rows but keeps the columns and the key, so Fill repopulates the same
        ' table and the BindingSource and grid stay bound to it.
        Try
            ' Leeren der Tabelle(n)
            ds.Clear()
            ' Verknüpfung deaktivieren
            ds.EnforceConstraints = False
            ' Befüllen der Tabelle(n)
            da.Fill(ds, strTabelle)
            ' Wieder einrichtung der Verknüpfung
            ds.EnforceConstraints = True
        Catch exc As Exception
            Dim strErrorField(4) As String
            Dim strErrorTitle As String = "Parallelitätsverletzung"
            strErrorField(0) = Me.Name
            strErrorField(1) = "subDatasetFill"
            strErrorField(2) = Err.Number
            strErrorField(3) = Err.Description
            strErrorField(4) = "Probleme beim Laden"
            fctShowMessageError(strErrorField, strErrorTitle, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub dgvDatenAnzeige_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDatenAnzeige.GotFocus
        ' Zurücksetzen 
        bolLostDGV = False
    End Sub
    Private Sub dgvDatenAnzeige_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDatenAnzeige.LostFocus
        ' Focus verloren: Grid wurde verlassen
        bolLostDGV = True
    End Sub
    ''' <summary>
    ''' fctAktion runs only when loading is done, the grid has focus and no insert is pending. When
    ''' it reports rejected data, cancelling keeps the grid on the row being left so the user can
    ''' correct it.
    ''' </summary>
    Private Sub dgvDatenAnzeige_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvDatenAnzeige.RowValidating
        ' Rücksprung wenn Start, fokusieren Grid, bei Neuanlegen
        If Not (Not bolStart Or bolLostDGV Or strAktion = "NEW") Then
            Dim bolHandle As Boolean = fctAktion()
            ' Wenn Aktion fehlgeschlagen abbrechen
            If bolHandle Then
                e.Cancel = True
                bolHandle = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the data is rejected, after a message and, for empty fields, a focus
    ''' change; returns False when the data passes, and a delete always passes. The empty checks
    ''' read the text boxes, and the duplicate check reads the row values.
    ''' </summary>
    Function fctValidierung() As Boolean
        If strAktion = "DEL" Then Return False

        ' Begriffspruefung
        If txbLandKB.Text.Trim.Length = 0 Then
            MessageBox.Show("Das Feld Land-Kurzbezeichnung ist leer" & vbCrLf & _
                vbCrLf & " Bitte die Daten anpassen", "Validierung")
            txbLandKB.Focus()
            Return True
        End If

        If txbLand.Text.Trim.Length = 0 Then
            MessageBox.Show("Das Feld Land ist leer" & vbCrLf & _
                vbCrLf & "Bitte die Daten anpassen", "Validierung")
            txbLand.Focus()
            Return True
        End If

        ' int---------
        Dim intID As Integer
        Dim intDuplikat As Integer = 0
        ' null----------
        Dim bolDulikatGesperrt As Boolean
        Dim bolGesperrt As Boolean
        Dim bolLandVorhanden As Boolean
        Dim bolLandKBVorhanden As Boolean
        Dim bolLandDoppelt As Boolean
        Dim bolLandKBDoppelt As Boolean
        Dim bolCode As Boolean
        ' string--------
        Dim strLandKurzBezeichnung As String
        Dim strLand As String
        Dim strLandKurzBezeichnungDuplikat As String = Nothing
        Dim strLandDuplikat As String = Nothing

        ' null
        bolDulikatGesperrt = False
        bolGesperrt = False

        ' int-----------------
        intID = CInt(bs.Current("LandIdent"))
        ' string--------------
        strLandKurzBezeichnung = bs.Current("LandKurzBezeichnung")
        strLand = bs.Current("Land")

        ' null -------------------
        bolLandVorhanden = False
        bolLandKBVorhanden = False
        bolLandDoppelt = False
        bolLandKBDoppelt = False
        bolCode = False

        ' Compares against every other row of the table, including soft-deleted ones, because this
        ' view has no DelFlag filter; for a current LandIdent of 7 the filter is "LandIdent <> 7".
        Dim dvFiltern As DataView = New DataView(ds.Tables(strTabelle))
        dvFiltern.RowFilter = "LandIdent <> " & bs.Current("LandIdent")
        For Each drvSehen As DataRowView In dvFiltern
            ' Initialisierung
            intDuplikat = CInt(drvSehen("LandIdent"))
            strLandKurzBezeichnungDuplikat = drvSehen("LandKurzBezeichnung")
            strLandDuplikat = drvSehen("Land")
            bolGesperrt = drvSehen("DelFlag")

            ' Grunddaten
            If (strLandKurzBezeichnung.Trim = strLandKurzBezeichnungDuplikat.Trim) Or _
                (strLand.Trim = strLandDuplikat.Trim) Then
                bolLandVorhanden = True
                If bolGesperrt Then
                    bolLandDoppelt = True
                    Exit For
                Else
                    Exit For
                End If
            End If

        Next drvSehen

        If bolLandVorhanden Then
            If bolLandDoppelt Then
                MessageBox.Show("Das Land ist schon vorhanden!" & vbCrLf & _
                    "Duplikat ist gesperrt!" & vbCrLf & _
                    vbCrLf & "Bitte die Daten anpassen", "Validierung")
                Return True
            Else
                MessageBox.Show("Das Land ist schon vorhanden!" & vbCrLf & _
                    vbCrLf & "Bitte die Daten anpassen", "Validierung")
                Return True
            End If

        End If
        ' Nur wenn Land nicht unique wäre
        If bolLandKBVorhanden Then
            MessageBox.Show("Das Land-Kurzzeichen kommt mehrfach vor!" & vbCrLf & _
                "Duplikat ist gesperrt!" & vbCrLf & _
                vbCrLf & "Bitte die Daten anpassen", "Validierung")
            Return True
        End If
        If bolLandKBDoppelt Then
            MessageBox.Show("Das Land kommt mehrfach vor!" & vbCrLf & _
            "Duplikat ist gesperrt!" & vbCrLf & _
            vbCrLf & "Bitte die Daten anpassen", "Validierung")
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Marks the close as coming from this button, then resets the marker to "KREUZ" for the case
    ''' where FormClosing cancelled the close and the form stays open.
    ''' </summary>
    Private Sub btnAbbrechen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        Try
            ' Form Closing verständigen
            strCloseWoher = "ABBRECHEN"
            Me.Close()
            strCloseWoher = "KREUZ"
        Catch exc As Exception
            Dim strErrorField(4) As String
            Dim strErrorTitle As String = "Abbrechen"
            strErrorField(0) = Me.Name
            strErrorField(1) = "btnAbbrechen_Click"
            strErrorField(2) = Err.Number
            strErrorField(3) = Err.Description
            strErrorField(4) = "Probleme beim Abbrechen (Änderungsrücksetzung oder Verlassen der Form)"
            fctShowMessageError(strErrorField, strErrorTitle, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Try
            ' Form Closing verständigen
            strCloseWoher = "OK"
            Me.Close()
        Catch exc As Exception
            Dim strErrorField(4) As String
            Dim strErrorTitle As String = "Parallelitätsverletzung"
            strErrorField(0) = Me.Name
            strErrorField(1) = "btnAbbrechen_Click"
            strErrorField(2) = Err.Number
            strErrorField(3) = Err.Description
            strErrorField(4) = "Probleme beim Abbrechen (Änderungsrücksetzung oder Verlassen der Form)"
            fctShowMessageError(strErrorField, strErrorTitle, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ' Settings lesen 
    Sub subLesenSettings()
        Try
            ' Mono lays the form out only on Show, where the grid gains the hidden panKopf's height: now, so a saved distance stays
            PerformLayout()
            Dim arrSI() As String
            Dim strSIEintrag As String
            Dim arrSITeile() As String
            Const strSettingsPrefix As String = "frmLaender_"

            ' gesplittete und gespeicherte Settingswerte abholen 
            Dim sSize As Size = fctReadSize(strSettingsPrefix + "Size", "A"c, Nothing)

            ' A stored size of 0×0 means nothing was saved yet or it was reset after an error, and
            ' the designer layout is kept.
            If Not sSize.IsEmpty Then
                Size = fctReadSize(strSettingsPrefix + "Size", "A"c, Nothing)
                Location = fctReadPoint(strSettingsPrefix + "Location", "A"c, Nothing)
                ' fctReadInt32 returning 0, which equals Nothing for an Integer, keeps the current
                ' splitter distance.
                scDGV__Daten.SplitterDistance = If(fctReadInt32(strSettingsPrefix + "scDGV__Daten", "A"c, Nothing) = Nothing, scDGV__Daten.SplitterDistance, _
                                                   fctReadInt32(strSettingsPrefix + "scDGV__Daten", "A"c, Nothing))
                scDaten__Steuerung.SplitterDistance = If(fctReadInt32(strSettingsPrefix + "scDaten__Steuerung", "A"c, Nothing) = Nothing, scDaten__Steuerung.SplitterDistance, _
                                                         fctReadInt32(strSettingsPrefix + "scDaten__Steuerung", "A"c, Nothing))

                ' Ausgelesene Einstellungswerte 'kommagetrennt' zerstückeln
                arrSI = fctReadString(strSettingsPrefix + "dgvDatenAnzeige_SI", "A"c, Nothing).Split(CChar(";"))
                ' Each entry has the form "Name:DisplayIndex:Width", joined with ";" as
                ' subSchreibenSettings writes it; for example "SRF:4:60" moves SRF to display
                ' index 4 and sets it 60 wide, while a width saved for Land is skipped because
                ' Land uses Fill.
                For Each strSIEintrag In arrSI
                    arrSITeile = strSIEintrag.Split(CChar(":"))
                    ' An unknown column name or a malformed entry throws here and ends in the
                    ' catch, which resets the saved size.
                    With dgvDatenAnzeige.Columns(arrSITeile(0))
                        .DisplayIndex = CInt(arrSITeile(1))
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                            .Width = CInt(arrSITeile(2))
                        End If
                    End With
                Next
            Else
                ' Mono's scaling of the form leaves the fixed Panel2 a few pixels high: the designer's distance again
                scDGV__Daten.SplitterDistance = 219
            End If
        Catch exc As Exception
            Dim strErrorField(4) As String
            Dim strErrorTitle As String = "Lesen Einstellungen"
            strErrorField(0) = Me.Name
            strErrorField(1) = "subLesenSettings"
            strErrorField(2) = Err.Number
            strErrorField(3) = Err.Description
            strErrorField(4) = "Fehler beim Lesen der Einstellungen"
            fctShowMessageError(strErrorField, strErrorTitle, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

            ' Storing 0×0 makes the next start take the default-layout branch, and bolSizeReset
            ' keeps the close of this session from overwriting that.
            subWriteSize("frmLaender_Size", New Size(0, 0), "A"c, Nothing)
            bolSizeReset = True
        End Try
    End Sub
    ' Settings schreiben 
    Sub subSchreibenSettings()
        ' Skipped after a failed read, so the reset written in subLesenSettings stays.
        If bolSizeReset Then Exit Sub
        Try
            ' Grundlagen schreiben
            subWriteSize("frmLaender_Size", Me.Size, "A"c, Nothing)
            subWritePoint("frmLaender_Location", Me.Location, "A"c, Nothing)
            subWriteInt32("frmLaender_scDGV__Daten", scDGV__Daten.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmLaender_scDaten__Steuerung", scDaten__Steuerung.SplitterDistance, "A"c, Nothing)

            ' String erstellen
            Dim sbSI As New System.Text.StringBuilder(2000)
            Dim intZaehler As Integer = 0

            ' Writes every grid column, hidden ones included, with ";" only between entries, e.g.
            ' "LandIdent:0:50;DelFlag:1:50;…".
            For Each dgvc As DataGridViewColumn In dgvDatenAnzeige.Columns
                intZaehler += 1
                If intZaehler <> 1 Then sbSI.Append(";")
                sbSI.Append(dgvc.Name.ToString + ":" + dgvc.DisplayIndex.ToString + ":" + dgvc.Width.ToString)
            Next
            subWriteString("frmLaender_dgvDatenAnzeige_SI", sbSI.ToString, "A"c, Nothing)
        Catch exc As Exception
            Dim strErrorField(4) As String
            Dim strErrorTitle As String = "Schreiben Einstellungen"
            strErrorField(0) = Me.Name
            strErrorField(1) = "subSchreibenSettings"
            strErrorField(2) = Err.Number
            strErrorField(3) = Err.Description
            strErrorField(4) = "Fehler beim Schreiben der Einstellungen"
            fctShowMessageError(strErrorField, strErrorTitle, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ' Mono validates every child when the form closes (.NET the active control only), which refuses
    ' the close for an empty number box and writes 0 for it into the row; the forms check their data.
    Public Overrides Function ValidateChildren() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Every close passes through here, including those the two buttons start. In NEW mode the
    ''' close is always cancelled once the row is inserted or dropped, so only NEW mode ends. In
    ''' EDIT mode pending changes are saved or dropped, and the form closes unless validation or
    ''' fctUpdate fails.
    ''' </summary>
    Private Sub frmLand_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' ret-wert bei not bolchanges
        Try
            ' Every close with CloseReason.None is cancelled, and the one a button's DialogResult
            ' raises under Mono (before the Click, as UserClosing with the DialogResult set).
            If e.CloseReason = CloseReason.None Or DialogResult <> DialogResult.None Then
                e.Cancel = True
                ClosingFehlgeleitet = False
                Exit Sub
            End If

            ' "KREUZ" and "OK" lean towards saving, so answering Yes keeps the new row;
            ' "ABBRECHEN" asks the opposite question, so Yes discards it.
            Select Case strCloseWoher
                Case "KREUZ", "OK"
                    If strAktion = "NEW" Then
                        If fctCrossIncludeMonitoring("Einfügen fortsetzen?") = DialogResult.Yes Then
                            ' Gewollte Sicherungsabfrage
                            If fctValidierung() Then
                                e.Cancel = True
                                Exit Sub
                            End If
                            Try
                                ' subNewRecord rethrows on failure; the cancelled close keeps the
                                ' unsaved row and NEW mode.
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
                            ' Cancelling here keeps the form open, now in normal mode.
                            e.Cancel = True
                            subZR()
                            Exit Sub
                        Else
                            bs.EndEdit()
                            ds.RejectChanges()
                            dgvDatenAnzeige.Enabled = True
                            btnAbbrechen.Text = "Abbrechen"
                            btnOK.Text = "OK"
                            strAktion = "EDIT"
                            Me.Text = arrFormText(0)
                            e.Cancel = True
                            If dgvDatenAnzeige.CurrentRow IsNot Nothing Then dgvDatenAnzeige.CurrentRow.Selected = True

                            subZR()
                            Exit Sub
                        End If
                    Else
                        ' Commits edits still pending in the fields, so that HasChanges sees them.
                        bs.EndEdit()
                        If ds.HasChanges Then
                            If fctCrossCloseMonitoring() = DialogResult.Yes Then
                                If fctValidierung() Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                                bs.EndEdit()
                                ' UPDATE-Parallelitätsprüfung
                                If Not fctUpdate() Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            Else
                                ' Nix Zuweisung und auch keine Excape Verlassen der Form
                                ds.RejectChanges()
                            End If
                        End If
                        ' No e.Cancel is set on this path, so the form closes after the settings
                        ' are written.
                        subZR()
                    End If

                Case "ABBRECHEN"
                    If strAktion = "NEW" Then
                        If fctCrossIncludeMonitoring("Abbrechen fortsetzen?") = DialogResult.Yes Then
                            ' CancelEdit drops the pending AddNew row, and RejectChanges then
                            ' undoes any other unsaved change.
                            bs.CancelEdit()
                            ds.RejectChanges()
                            dgvDatenAnzeige.Enabled = True
                            btnAbbrechen.Text = "Abbrechen"
                            btnOK.Text = "OK"
                            strAktion = "EDIT"
                            Me.Text = arrFormText(0)
                            e.Cancel = True
                            If dgvDatenAnzeige.CurrentRow IsNot Nothing Then dgvDatenAnzeige.CurrentRow.Selected = True
                            subZR()
                            Exit Sub
                        Else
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
                    Else
                        bs.EndEdit()
                        If ds.HasChanges Then
                            ' Here the question is whether to discard: Yes rejects the changes, No
                            ' validates them and saves them.
                            If fctCrossCancelMonitoring() = DialogResult.Yes Then
                                ds.RejectChanges()
                            Else
                                If fctValidierung() Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                                bs.EndEdit()
                                ' UPDATE-Parallelitätsprüfung
                                If Not fctUpdate() Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            End If
                        End If
                        subZR()
                    End If
            End Select

            ' Settings schreiben
            subSchreibenSettings()

            ' Prüfen ob Datenänderungen vorliegen für Callform Updateanforderung
            If bolChanges Then
                Me.DialogResult = Windows.Forms.DialogResult.Yes
            Else
                Me.DialogResult = Windows.Forms.DialogResult.No
            End If

        Catch exc As Exception
            ' An exception here only shows the message; e.Cancel has not been set on this path, so
            ' the close goes ahead.
            Dim strErrorField(4) As String
            Dim strErrorTitle As String = "Form Schließen"
            strErrorField(0) = Me.Name
            strErrorField(1) = "Form_Closing"
            strErrorField(2) = Err.Number
            strErrorField(3) = Err.Description
            strErrorField(4) = "Probleme beim Schließen der Form"
            fctShowMessageError(strErrorField, strErrorTitle, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    ''' <summary>
    ''' When focus leaves, a 0 becomes DBNull in the row and an empty box, matching the NULL
    ''' handling of SRF in subNewRecord. Empty or non-numeric text makes the numeric comparison
    ''' throw, and the empty Catch then leaves both row and box as they are.
    ''' </summary>
    Private Sub nudSRF_LostFocus(sender As Object, e As EventArgs) Handles nudSRF.LostFocus
        Try
            bs.Current("SRF") = IIf(nudSRF.Text = 0, DBNull.Value, nudSRF.Text)
            nudSRF.Text = IIf(nudSRF.Text = 0, "", nudSRF.Text)
        Catch exc As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Writes the trimmed text to both the row and the box, so the stored value and the value
    ''' fctValidierung compares agree.
    ''' </summary>
    Private Sub txbLandKB_LostFocus(sender As Object, e As EventArgs) Handles txbLandKB.LostFocus
        Try
            bs.Current("LandKurzBezeichnung") = txbLandKB.Text.Trim
            txbLandKB.Text = txbLandKB.Text.Trim
        Catch exc As Exception
        End Try
    End Sub
    Private Sub txbLand_LostFocus(sender As Object, e As EventArgs) Handles txbLand.LostFocus
        Try
            bs.Current("Land") = txbLand.Text.Trim
            txbLand.Text = txbLand.Text.Trim
        Catch exc As Exception
        End Try
    End Sub

#End Region
#Region "Property"
    Public Property Aussensteuerung() As Boolean
        Get
            Return _Aussensteuerung
        End Get
        Set(ByVal value As Boolean)
            _Aussensteuerung = value
        End Set
    End Property

    ''' <summary>
    ''' Set by the calling form before the form is shown; subZR reads elements 1 to 3 on Shown and
    ''' again after each insert or save.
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
End Class
