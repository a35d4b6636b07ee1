Option Compare Text

''' <summary>
''' Wartungsfenster zur Pflege der Umsatzsteuer-Daten
''' </summary>
''' <remarks></remarks>
Public Class frmUmsatzsteuer

#Region "Variablen"

    ''' <summary>
    ''' Daten-Übertragungskomponente
    ''' </summary>
    ''' <remarks></remarks>
    Private da As SqlClient.SqlDataAdapter

    ''' <summary>
    ''' Daten-Komponente
    ''' </summary>
    ''' <remarks></remarks>
    Private ds As DataSet

    ''' <summary>
    ''' SQL-Ausführungskomponente
    ''' </summary>
    ''' <remarks></remarks>
    Private cmd As SqlClient.SqlCommand

    ''' <summary>
    ''' DB-Verbindungs-Komponente
    ''' </summary>
    ''' <remarks></remarks>
    Private con As SqlClient.SqlConnection

    ''' <summary>
    ''' Daten-Bindungs-Komponente
    ''' </summary>
    ''' <remarks></remarks>
    Private bs As BindingSource

    ''' <summary>
    ''' Daten-Änderungs-Komponente
    ''' </summary>
    ''' <remarks></remarks>
    Private cb As SqlClient.SqlCommandBuilder

    ''' <summary>
    ''' Startzustand der Form
    ''' </summary>
    ''' <remarks></remarks>
    Private bolStart As Boolean = False

    ''' <summary>
    ''' Enthält die aktuelle Aktion bei der Bearbeitung des Datensatzes
    ''' </summary>
    ''' <remarks></remarks>
    Private strAktion As Object = "EDIT"

    ''' <summary>
    ''' Enthält die Info, ob die Aktion OK war!
    ''' </summary>
    ''' <remarks></remarks>
    Private bolAktionOK As Boolean = False

    ''' <summary>
    ''' Tabelle enthält den Focus oder nicht...!
    ''' </summary>
    ''' <remarks></remarks>
    Private bolLostDGV As Boolean = False

    ''' <summary>
    ''' Enthält die Info, ob Änderungen getätigt wurden
    ''' </summary>
    ''' <remarks></remarks>
    Private bolChanges As Boolean = False

    ''' <summary>
    ''' Wertvergleich vor und nach Änderung des Feldinhaltes
    ''' </summary>
    ''' <remarks></remarks>
    Private strWertvergleich As String

    ''' <summary>
    ''' Aktuelle Position im Grid
    ''' </summary>
    ''' <remarks></remarks>
    Private intAktuellePosition As Integer

    ''' <summary>
    ''' Aktuelle Aktion kann durch einzelne Funktionen gesteuert werden
    ''' </summary>
    ''' <remarks></remarks>
    Private intAktion As Integer = 0

    ''' <summary>
    ''' Aktuelle Tabelle
    ''' </summary>
    ''' <remarks></remarks>
    Private strTabelle As Object = "Umsatzsteuer"

    ''' <summary>
    ''' Fenster-Überschriften-Array
    ''' </summary>
    ''' <remarks></remarks>
    Private arrFormText() As String = {"Umsatzsteuer", "Umsatzsteuer einfügen", "Umsatzsteuer löschen"}

    ''' <summary>
    ''' von wo wird der Closing-Prozess außgelöst
    ''' </summary>
    ''' <remarks></remarks>
    Private strCloseWoher As String = "KREUZ"

    ''' <summary>
    ''' enthält die Info, ob Closing richtig ausgelöst wurde
    ''' </summary>
    ''' <remarks></remarks>
    Private ClosingFehlgeleitet As Boolean = False

    ''' <summary>
    ''' Text der Message-Box
    ''' </summary>
    ''' <remarks></remarks>
    Private strMessageboxText As String

    ''' <summary>
    ''' Titel der Message-Box
    ''' </summary>
    ''' <remarks></remarks>
    Private strMessageboxTitel As String

    ''' <summary>
    ''' Operations-Resultat einer Message-Box
    ''' </summary>
    ''' <remarks></remarks>
    Private drResult As DialogResult

#End Region

#Region "Eigenschaften"

    ''' <summary>
    ''' When True, and an insert has set ClosingFehlgeleitet, FormClosing cancels one close attempt.
    ''' The form then stays open and the caller keeps control of when it closes.
    ''' </summary>
    Private _Aussensteuerung As Boolean

    ''' <summary>
    ''' Welche Form hat die Kontrollfunktion über die Schließung der Form?
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Aussensteuerung() As Boolean
        Get
            Return _Aussensteuerung
        End Get
        Set(ByVal value As Boolean)
            _Aussensteuerung = value
        End Set
    End Property

    ''' <summary>
    ''' Einstellungen wurden wegen eines Lesefehlers zurückgesetzt
    ''' </summary>
    ''' <remarks></remarks>
    Private bolSizeReset As Boolean = False

    ''' <summary>
    ''' Array der Zugriffsmöglichkeiten
    ''' </summary>
    ''' <remarks></remarks>
    Private _ZR() As Boolean

    ''' <summary>
    ''' Setzen oder Lesen der ZugriffsMöglichkeiten
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ZR() As Boolean()
        Get
            Return _ZR
        End Get
        Set(ByVal value As Boolean())
            _ZR = value
        End Set
    End Property

#End Region

#Region "Zugriffsrechte"

    'Setzen Zugriffsrechte
    Private Sub Frm_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        subZR()
    End Sub

    ''' <summary>
    ''' Rights are applied by first disabling every edit button and both group boxes, then enabling
    ''' only what the flags allow. That is why calling this again after an insert resets the button
    ''' states. ZR(1) gates editing, ZR(2) inserting and ZR(3) deleting; index 0 is not read here.
    ''' ZR needs at least four elements. If it is shorter or Nothing, the exception is reported and
    ''' everything stays disabled.
    ''' </summary>
    Public Sub subZR()

        Try

            Me.btnInsert.Enabled = False
            Me.btnDelete.Enabled = False
            Me.btnBearbeiten.Enabled = False

            Me.gbDaten.Enabled = False
            Me.gbSteuerung.Enabled = False

            'Bearbeiten
            If Me.ZR(1) = True Then
                Me.gbDaten.Enabled = True
                Me.gbSteuerung.Enabled = True
                Me.btnBearbeiten.Enabled = True
            End If

            'Einfügen
            If Me.ZR(2) = True Then
                Me.btnInsert.Enabled = True
            End If

            'Löschen
            If Me.ZR(3) = True Then
                Me.btnDelete.Enabled = True
            End If

        Catch ey As Exception
            Dim strMessage() As String = {Me.Name, "subZR", Err.Number, Err.Description, "Fehler beim Setzen der Zugriffsrechte"}
            fctShowMessageError(strMessage, "Zugriffs-Rechte", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

#End Region

#Region "Formfunktionen"

    'Allgemeine Lade-Routinen...!
    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'DB-Pool zur Laufzeit in Abhängigkeit von EXE-Datei-Branch...
        Call MakeDatenPool(False)

        'Datenbank-Verbindung vorhanden???
        Call subDBZugriff()

        'Datenbindung herstellen
        Call subDatenBindung()

        'Lesen Form-Einstellungen???
        Call subLesenSettings()

        ' This runs after subDBZugriff, subDatenBindung and subLesenSettings. The settings step
        ' looks grid columns up by name, so it must come after the columns have been added.
        ' bolStart is set to True only at the end of Load, so RowValidating ignores the row
        ' changes that happen while binding.
        Me.Text = arrFormText(0)
        Call subControlStyle(Me, False, False)

        'Tooltips aktiv???
        Me.ttGruppe.Active = subReadBoolean("SysQuickInfo", "A"c, Nothing)

        'Nur wenn Form "geladen" wurde, bolStart auf True...
        bolStart = True

    End Sub

    ''' <summary>
    ''' Focus verteilung nach Shown!
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Form_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        'Focus auf erstes Objekt setzen
        Me.nbUStSatz.Enabled = True
        ' The rate box is enabled only briefly. A disabled control cannot take focus, and the
        ' decimal count is set while it is active. It is disabled again straight afterwards, so
        ' editing still needs "Bearbeiten".
        Me.nbUStSatz.Focus()

        ' This uses the same setting as the grid column format, so the box and the grid show the
        ' same number of decimals.
        Me.nbUStSatz.Decimale = fctReadByte("DefAnzDezMwst", "S"c, Nothing)
        Me.nbUStSatz.Enabled = False

        'Focus an DGV übergeben...
        Me.dgvDatenAnzeige.Focus()
        If Me.dgvDatenAnzeige.Rows.Count > 0 Then Me.dgvDatenAnzeige.Rows(0).Selected = True

    End Sub

#End Region

#Region "Datenbankzugriff"

    ''' <summary>
    ''' Datenbank-Zugriff initieren
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub subDBZugriff()

        ' strConnectionString is read after subAktuelleDatenbank and used as it is then.
        Call subAktuelleDatenbank()

        Dim intRecords As Integer
        Dim strConString As String = strConnectionString
        intRecords = 0

        Try

            con = New SqlClient.SqlConnection
            con.ConnectionString = strConString

            ds = New DataSet

            cmd = New SqlClient.SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure

            '<---Hier die Prozedur einfügen--->
            cmd.CommandText = "usp_SelectUmsatzsteuerKomplex"

            da = New SqlClient.SqlDataAdapter(cmd)
            ' AddWithKey loads the primary key into the schema. SqlCommandBuilder needs that key
            ' to generate the UPDATE and DELETE commands that fctUpdate relies on.
            da.MissingSchemaAction = MissingSchemaAction.AddWithKey

            'Dataset-Enforce ausschalten...
            ds.EnforceConstraints = False
            ' Constraints are off while loading. Switching them back on in the next line checks
            ' all loaded rows at once, and throws into the Catch if any key or constraint is
            ' violated.
            intRecords = da.Fill(ds, strTabelle)
            ds.EnforceConstraints = True

            ' The builder derives its commands from the select procedure's result schema. If the
            ' procedure's columns change, the generated commands change with them.
            cb = New SqlClient.SqlCommandBuilder(da)

            bs = New BindingSource
            bs.DataSource = ds
            bs.DataMember = strTabelle

            Dim strRowFilter As String

            strRowFilter = "DelFlag = 0"
            ' Rows are deleted only by setting DelFlag, so this filter hides them. A row marked by
            ' btnDelete drops out of the grid once its DelFlag is set to True.
            bs.Filter = strRowFilter

            'Primärschlüssel entsperren...
            For Each column As DataColumn In ds.Tables(strTabelle).Columns
                ' With AddWithKey the key column arrives read-only. It has to be writable so that
                ' btnInsert can store the placeholder 0 and subNewRecord can store the identity
                ' returned by the server.
                If column.ColumnName = "UmsatzsteuerIdent" Then
                    column.ReadOnly = False
                End If
            Next

        Catch eSQL As Exception
            Dim strMessage() As String = {Me.Name, "subDBZugriff", Err.Number, Err.Description, "Fehler bei Datenbankzugriff"}
            fctShowMessageError(strMessage, "Datenbankzugriff", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' Datenbank-Abruf initieren
    ''' </summary>
    ''' <remarks></remarks>
    Sub subDatenBindung()

        Try

            Dim cInt_UmsatzsteuerIdent As New DataGridViewTextBoxColumn
            Dim cBln_DelFlag As New DataGridViewCheckBoxColumn
            Dim cStr_UmsatzsteuerNummer As New DataGridViewTextBoxColumn
            Dim cStr_UmsatzsteuerSatz As New DataGridViewTextBoxColumn
            Dim cStr_SatzArt As New DataGridViewTextBoxColumn
            Dim cDat_UmsatzsteuerVon As New DataGridViewTextBoxColumn
            Dim cDat_UmsatzsteuerBis As New DataGridViewTextBoxColumn
            Dim cInt_SRF As New DataGridViewTextBoxColumn
            Dim cBln_Sperre As New DataGridViewCheckBoxColumn

            With cInt_UmsatzsteuerIdent
                .DataPropertyName = "UmsatzsteuerIdent"
                .HeaderText = "UmsatzsteuerIdent"
                .Name = "UmsatzsteuerIdent"
                .Visible = False
            End With

            With cBln_DelFlag
                .DataPropertyName = "DelFlag"
                .HeaderText = "DelFlag"
                .Name = "DelFlag"
                .Visible = False
            End With

            'UmsatzsteuerNummer
            With cStr_UmsatzsteuerNummer
                .DataPropertyName = "UmsatzsteuerNummer"
                .HeaderText = "USt.-Nr"
                .Name = "UmsatzsteuerNummer"
                .Visible = True
            End With

            With cStr_UmsatzsteuerSatz
                .DataPropertyName = "UmsatzsteuerSatz"
                .HeaderText = "USt.-Satz in %"
                .Name = "UmsatzsteuerSatz"
                .Visible = True
                ' The format is built from the decimal setting. For example, a setting of 2 gives
                ' "N2", so 19 is shown as 19.00 with the culture's separators.
                .DefaultCellStyle.Format = "N" & fctReadByte("DefAnzDezMwst", "S"c, Nothing)
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With

            With cStr_SatzArt
                .DataPropertyName = "SatzArt"
                .HeaderText = "USt.-Art"
                .Name = "SatzArt"
                .Visible = True
            End With

            With cDat_UmsatzsteuerVon
                .DataPropertyName = "UmsatzsteuerVon"
                .HeaderText = "UmsatzsteuerVon"
                .Name = "UmsatzsteuerVon"
                .Visible = False
            End With

            With cDat_UmsatzsteuerBis
                .DataPropertyName = "UmsatzsteuerBis"
                .HeaderText = "UmsatzsteuerBis"
                .Name = "UmsatzsteuerBis"
                .Visible = False
            End With

            'Manuell eingefügt
            Dim ZellenStyle As New System.Windows.Forms.DataGridViewCellStyle

            ' A NULL SRF is shown as "..." in the grid. nudSRF_LostFocus stores 0 as NULL, so rows
            ' without a sort order show "..." rather than 0.
            ZellenStyle.NullValue = "..."
            ZellenStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            With cInt_SRF
                .DefaultCellStyle = ZellenStyle
                .DataPropertyName = "SRF"
                .HeaderText = "SRF"
                .Name = "SRF"
                .Visible = True
            End With

            'Sperre
            With cBln_Sperre
                .DataPropertyName = "Sperre"
                .HeaderText = "Sperre"
                .Name = "Sperre"
                .SortMode = DataGridViewColumnSortMode.Automatic
                .Visible = True
            End With

            With Me.dgvDatenAnzeige
                .Columns.Add(cInt_UmsatzsteuerIdent)
                .Columns.Add(cBln_DelFlag)
                .Columns.Add(cStr_UmsatzsteuerNummer)
                .Columns.Add(cStr_UmsatzsteuerSatz)
                .Columns.Add(cStr_SatzArt)
                .Columns.Add(cDat_UmsatzsteuerVon)
                .Columns.Add(cDat_UmsatzsteuerBis)
                .Columns.Add(cInt_SRF)
                .Columns.Add(cBln_Sperre)
            End With

            'Ausrichtung
            Me.dgvDatenAnzeige.Columns("SRF").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' SRF and Sperre are explicitly not sortable, overriding the Automatic mode set on
            ' Sperre above.
            Me.dgvDatenAnzeige.Columns("SRF").SortMode = DataGridViewColumnSortMode.NotSortable

            Me.dgvDatenAnzeige.Columns("Sperre").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            Me.dgvDatenAnzeige.Columns("Sperre").SortMode = DataGridViewColumnSortMode.NotSortable

            With Me.dgvDatenAnzeige
                ' The grid and the detail controls below share the same BindingSource. Moving the
                ' grid selection therefore moves every bound field to the same row.
                .DataSource = bs
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            End With

            With Me
                'Umsatzsteuer-Nummer
                .txbUStNr.DataBindings.Add("Text", bs, "UmsatzsteuerNummer")

                'Umsatzsteuer-Satz
                .nbUStSatz.DataBindings.Add("Text", bs, "UmsatzsteuerSatz")

                'Umsatzsteuer-Art
                .txbUstArt.DataBindings.Add("Text", bs, "SatzArt")

                '"gültig ab"
                .dtxbUstVon.DataBindings.Add("DBValue", bs, "UmsatzsteuerVon")

                '"gültig bis"
                .dtxbUstBis.DataBindings.Add("DBValue", bs, "UmsatzsteuerBis")

                'SRF
                .nudSRF.DataBindings.Add("Text", bs, "SRF")

                'Sperre
                .chbSperre.DataBindings.Add("Checked", bs, "Sperre", True)

            End With

        Catch eSQL As Exception
            Dim strMessage() As String = {Me.Name, "subDatenBindung", Err.Number, Err.Description, "Fehler bei Datenbindung"}
            fctShowMessageError(strMessage, "Datenbindung", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' Neuer Datensatz-Hinzufügung
    ''' </summary>
    ''' <remarks></remarks>
    Sub subNewRecord()

        Try

            con.ConnectionString = strConnectionString

            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure

            cmd.CommandText = "usp_IdentityNewUmsatzsteuer"

            With cmd.Parameters
                ' Column types follow the parameters. UmsatzsteuerNummer and SRF must fit TinyInt
                ' (0 to 255), which matches the nudSRF maximum of 255. The rate uses Decimal(4,2),
                ' so at most 99.99; for example, 19 is sent as 19.00.
                .Add("@DelFlag", SqlDbType.Bit).Value = bs.Current("DelFlag")
                .Add("@UmsatzsteuerNummer", SqlDbType.TinyInt).Value = bs.Current("UmsatzsteuerNummer")
                .Add("@UmsatzsteuerSatz", SqlDbType.Decimal, 4, 2).Value = bs.Current("Umsatzsteuersatz")
                .Add("@SatzArt", SqlDbType.Char, 3).Value = bs.Current("SatzArt")
                .Add("@UmsatzsteuerVon", SqlDbType.Date).Value = bs.Current("UmsatzsteuerVon")
                .Add("@UmsatzsteuerBis", SqlDbType.Date).Value = bs.Current("UmsatzsteuerBis")
                ' An SRF that is NULL or 0 is sent as NULL, so "no sort order" is always stored as
                ' NULL and never as 0.
                .Add("@SRF", SqlDbType.TinyInt).Value = IIf(IsDBNull(bs.Current("SRF")) OrElse bs.Current("SRF") = 0, DBNull.Value, bs.Current("SRF"))
                .Add("@Sperre", SqlDbType.Bit).Value = bs.Current("Sperre")
                'New Record...
                .Add("@identity", SqlDbType.TinyInt).Direction = ParameterDirection.Output
            End With

            If con.State = ConnectionState.Closed Then
                con.Open()
            End If

            ' After execution, the @identity output holds the key the server assigned. It replaces
            ' the placeholder 0 written in btnInsert.
            cmd.ExecuteNonQuery()

            'New Record...
            bs.Current("UmsatzsteuerIdent") = cmd.Parameters("@identity").Value
            ' AcceptChanges marks the new row as unchanged. Without it, a later da.Update would
            ' insert the row a second time through the builder's INSERT.
            ' Mono drops a pending AddNew row on AcceptChanges, so the new row is ended first.
            bs.EndEdit()
            ds.AcceptChanges()

        Catch e As Exception
            Dim strMessage() As String = {Me.Name, "subNewRecord", Err.Number, Err.Description, "Anlegen eines Datensatzes nicht möglich"}
            fctShowMessageError(strMessage, "Neuer Ort", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Throw
        Finally
            ' The connection is closed here even when the insert fails, because the shared
            ' connection is opened only for this call.
            con.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Einfügen eines neuen Datensatzes
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnInsert_Click(sender As Object, e As EventArgs) Handles btnInsert.Click

        Try
            ' A pending edit of the row being left is saved or discarded first, as on a row change;
            ' the AcceptChanges or RejectChanges that ends the insert would drop it unwritten.
            If fctAktion() Then Exit Sub

            Me.gbDaten.Enabled = True
            Me.gbSteuerung.Enabled = True

            ' bolStart stays False while AddNew moves the position. This keeps RowValidating from
            ' running fctAktion on the row being left.
            bolStart = False
            Call subFelderEnabled(True)

            Me.dgvDatenAnzeige.Enabled = False
            ' AddNew moves the current row to the new record, so every bs.Current access below
            ' writes to the new row.
            ' Mono leaves the position on the old row after AddNew.
            Me.bs.Position = Me.bs.IndexOf(Me.bs.AddNew())

            ' The key is set to the placeholder 0 so that the duplicate check in fctValidierung
            ' ("UmsatzsteuerIdent <> 0") skips this row and compares it only against the stored
            ' rates.
            Me.Text = arrFormText(1)

            'Fakeeinträge in die DS hinzufügen...
            Me.bs.Current("UmsatzsteuerIdent") = 0
            Me.bs.Current("DelFlag") = False

            Me.chbSperre.Checked = False
            Me.bs.Current("Sperre") = 0
            Me.bs.Current("SatzArt") = ""
            Me.bs.Current("UmsatzsteuerSatz") = 0

            'Hier auch nur lokale Variable ändern...!
            Me.nbUStSatz.Text = "0.0"

            Me.btnBearbeiten.Enabled = False
            Me.btnInsert.Enabled = False
            Me.btnDelete.Enabled = False

            Me.dgvDatenAnzeige.Enabled = False

            Me.btnAbbrechen.Text = "Verwerfen"
            Me.btnOK.Text = "Sichern"

            Me.strAktion = "NEW"
            Me.Text = arrFormText(1)

            bolStart = True

            ' The "Neu" button carries DialogResult.Cancel, so clicking it can also start a close.
            ' This flag lets FormClosing cancel exactly that one close when Aussensteuerung is
            ' set.
            ClosingFehlgeleitet = True

        Catch eJet As Exception
            Dim strMessage() As String = {Me.Name, "btnInsert_Click", Err.Number, Err.Description, "Probleme beim Anlegen eines neuen Records"}
            fctShowMessageError(strMessage, "Neuer Datensatz", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' Löschen einzelner Datensätze
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click

        Try

            ' Deletion only sets DelFlag. fctUpdate then sends the row as an UPDATE, not a DELETE,
            ' and the row stays in the table.
            Me.bs.Current("DelFlag") = True
            Me.strAktion = "DEL"

            Me.Text = arrFormText(2)

            Call fctAktion()

        Catch eJet As Exception
            Dim strMessage() As String = {Me.Name, "btnDelete_Click", Err.Number, Err.Description, "Probleme beim Löschen des Datensatzes"}
            fctShowMessageError(strMessage, "Löschen Datensatz", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' Returns True only when validation failed, so that RowValidating can keep the selection on
    ''' the faulty row. In every other case, including "nothing changed", the function ends without
    ''' a Return and yields False.
    ''' </summary>
    Public Function fctAktion() As Boolean

        'Bestimmte Buttons Visible und Enabled schalten...
        Call subFelderEnabled(False)

        'Beenden des aktuellen Edits...
        Me.bs.EndEdit()

        ' The edit is committed first. Otherwise, values still pending in the bound controls would
        ' not count as changes.
        If fctHatGeaendert(Me.ds, strTabelle, strAktion, "") = True Then
            'Validerierung DS-Inhalt...
            If fctValidierung() = True Then
                Return True
            Else
                Select Case strAktion

                    Case "EDIT"
                        'jetzt befragen, ob wirklich geändert???
                        If fctCrossChangeMonitoring() = Windows.Forms.DialogResult.Yes Then
                            ' Declining the question discards all pending changes in the DataSet,
                            ' not only those of the current row.
                            Call fctUpdate()
                        Else
                            Me.ds.RejectChanges()
                        End If

                        'DEL durchführen
                    Case "DEL"
                        'jetzt befragen, ob wirklich geändert???
                        If fctCrossDeleteMonitoring() = Windows.Forms.DialogResult.Yes Then
                            ' After a delete, whether confirmed or declined, the action falls back
                            ' to "EDIT" so that the next row change is treated as a normal edit.
                            Call fctUpdate()
                            strAktion = "EDIT"
                        Else
                            Me.ds.RejectChanges()
                            strAktion = "EDIT"
                        End If

                        Me.Text = arrFormText(0)

                End Select
            End If
        End If

    End Function

    ''' <summary>
    ''' Updata-Anweisung bei UPDATE, INSERT, DELETE...
    ''' </summary>
    ''' <remarks></remarks>
    Public Function fctUpdate() As Boolean

        Try

            ' The builder's commands compare the original values. If another user changed the row
            ' in the meantime, no row is affected and DBConcurrencyException is raised.
            da.Update(ds, strTabelle)
            bolChanges = True

            Return True

        Catch eDB As DBConcurrencyException

            ' For "NEW", and for any other exception, the function returns the default False, so
            ' callers in FormClosing keep the form open.
            Select Case strAktion

                Case "NEW"

                Case "EDIT", "DEL"
                    ' Yes reloads the server state and returns False, so the form stays open with
                    ' fresh data. No drops the local changes and returns True.
                    If fctCrossUpdateMonitoring() = DialogResult.Yes Then
                        Call subDatasetFill()
                        Return False
                    Else
                        ds.RejectChanges()
                        Return True
                    End If

            End Select

        Catch ex As Exception
            Dim strMessage() As String = {Me.Name, "fctUpdate", Err.Number, Err.Description, "Fehler aufgetreten. Bitte verständigen Sie den Systemadministrator!"}
            fctShowMessageError(strMessage, "Parallelitätsverletzung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try

    End Function

    ''' <summary>
    ''' Alle Daten einlesen und Dataset-übergabe...
    ''' </summary>
    ''' <remarks></remarks>
    Sub subDatasetFill()

        Try

            ' Clear discards every local change before the refill. The grid then shows only what
            ' the server holds.
            ds.Clear()

            ds.EnforceConstraints = False
            da.Fill(ds, strTabelle)
            ds.EnforceConstraints = True

        Catch e As Exception
            Dim strMessage() As String = {Me.Name, "subDatasetFill", Err.Number, Err.Description, "Probleme beim Laden"}
            fctShowMessageError(strMessage, "Parallelitätsverletzung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' DGV mit Focus!
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dgvDatenAnzeige_GotFocus(sender As Object, e As EventArgs) Handles dgvDatenAnzeige.GotFocus
        bolLostDGV = False
    End Sub

    ''' <summary>
    ''' DGV ohne Focus!
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dgvDatenAnzeige_LostFocus(sender As Object, e As EventArgs) Handles dgvDatenAnzeige.LostFocus
        bolLostDGV = True
    End Sub

    ''' <summary>
    ''' DGV-Zeilenwechsel möglich???
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dgvDatenAnzeige_RowValidating(sender As Object, e As DataGridViewCellCancelEventArgs) Handles dgvDatenAnzeige.RowValidating

        ' fctAktion runs on a row change only when loading is finished, the grid has focus, and no
        ' insert is in progress.
        If Not (Not bolStart Or bolLostDGV Or strAktion = "NEW") Then

            'Aktion ausführen, ob gespeichert oder oder oder!
            Dim bolResult As Boolean = fctAktion()

            'Neue Datensatzposition auf alter Position bei Fehler!
            If bolResult = True Then
                ' Cancelling the row change keeps the selection on the row that failed validation.
                e.Cancel = True
                bolResult = False
            End If

        End If

    End Sub

    ''' <summary>
    ''' Validerierung des Textinhaltes
    ''' </summary>
    ''' <remarks></remarks>
    Public Function fctValidierung() As Boolean

        ' This returns True when validation fails, the reverse of the usual meaning. Callers
        ' cancel or stay on the row when they get True. A delete skips all checks.
        If strAktion <> "DEL" Then

            ' The checks read the bound controls' text, not the DataSet, so the edit must already
            ' have been committed to the same values.
            If Me.txbUStNr.Text.Trim.Length = 0 Then
                MessageBox.Show("Das Feld Ust.-Nr. ist leer" & vbCrLf & vbCrLf & " Bitte die Daten anpassen", "Validierung")
                Me.txbUStNr.Focus()

                Return True
            End If

            If Me.nbUStSatz.Text.Trim.Length = 0 Then
                MessageBox.Show("Das Feld Umsatzsteuer-Satz ist leer" & vbCrLf & vbCrLf & "Bitte die Daten anpassen", "Validierung")
                Me.nbUStSatz.Focus()

                Return True
            End If

            Dim intSatztarif As Integer = Nothing
            Dim bolDeleted1 As Boolean
            Dim bolDeleted2 As Boolean
            Dim bolDeleted3 As Boolean
            Dim bolDuplikat As Boolean
            Dim isDeleted As Boolean
            Dim saz As Double
            Dim dblSatzVorhanden As Double = 0.0
            Dim bol As Boolean = False
            Dim bolDeleted As Boolean = False

            'Tarifnummer und Tarifsatz zur aktuellen Bearbeitung...
            intSatztarif = Me.bs.Current("UmsatzsteuerIdent")
            ' The current rate is taken from the row, so bs.EndEdit must have run before this
            ' point.
            saz = Me.bs.Current("UmsatzsteuerSatz")

            bolDeleted1 = False
            bolDeleted2 = False
            bolDeleted3 = False
            bolDuplikat = False
            isDeleted = False

            'prüfen, ob Datensatz mehrfach vorhanden....
            Dim dvStandard As DataView = New DataView(ds.Tables(strTabelle))
            ' This filter excludes the current row by its key. For a new row, the key is the
            ' placeholder 0.
            dvStandard.RowFilter = "UmsatzsteuerIdent <> " & Me.bs.Current("UmsatzsteuerIdent")

            Dim drv As DataRowView
            ' Only the rate value is compared. Type, validity dates, Sperre and DelFlag are not
            ' considered, so an existing 19.00 rejects a new 19 even if the existing row is locked
            ' or marked deleted.
            For Each drv In dvStandard
                intSatztarif = drv("UmsatzsteuerIdent")
                dblSatzVorhanden = drv("UmsatzsteuerSatz")
                bolDeleted = drv("DelFlag")

                'Testen, ob Satz schon vorhanden...
                If saz = dblSatzVorhanden Then
                    bolDuplikat = True
                    Exit For
                End If

            Next

            If bolDuplikat = True Then
                MessageBox.Show("Der Umsatzsteuer-Satz kommt mehrfach vor!" & vbCrLf & "Duplikat ist gesperrt!" & vbCrLf & vbCrLf & "Bitte die Daten anpassen", "Validierung")
                Return True
            End If

        End If

        ' False means the row passed, or the action is a delete.
        Return False

End Function

    ''' <summary>
    ''' Beenden der Form ohne Änderung
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click

        Try

            Me.strCloseWoher = "ABBRECHEN"
            Me.Close()
            Me.strCloseWoher = "KREUZ"

        Catch eJet As Exception
            Dim strMessage() As String = {Me.Name, "btnAbbrechen_Click", Err.Number, Err.Description, "Probleme beim Abbrechen (Änderungsrücksetzung oder Verlassen der Form)"}
            fctShowMessageError(strMessage, "Abbrechen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' Beenden der Form mit Sicherung der Daten
    ''' </summary>
    ''' <param name="sender"></param>
    '''<param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        Try

            Me.strCloseWoher = "OK"
            Me.Close()

        Catch eJet As Exception
            Dim strMessage() As String = {Me.Name, "btnAbbrechen_Click", Err.Number, Err.Description, "Probleme beim Abbrechen (Änderungsrücksetzung oder Verlassen der Form)"}
            fctShowMessageError(strMessage, "Parallelitätsverletzung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' Lesen der Form-Einstellungen vor dem Start
    ''' </summary>
    ''' <remarks></remarks>
    Sub subLesenSettings()

        ' The saved column layout has the form "Name:DisplayIndex:Width;...", for example
        ' "UmsatzsteuerNummer:2:100;SatzArt:4:80". It is written by subSchreibenSettings.
        Try
            ' Mono lays the form out only on Show, where the grid gains the hidden panKopf's height: now, so a saved distance stays
            Me.PerformLayout()

            'Einstellungen der Forms-Elemente lesen...
            Dim WindowsSize As Size = fctReadSize("frmUmsatzsteuer_Size", "A"c, Nothing)

            'Falls keine Werte dann diese Elemente nicht ändern...
            If WindowsSize.IsEmpty Then
                ' Mono's scaling of the form leaves the fixed Panel2 a few pixels high: the designer's distance again
                Me.scDGV__Daten.SplitterDistance = 219
            Else

                'Einstellungen der Forms-Elemente lesen...
                Me.Size = fctReadSize("frmUmsatzsteuer_Size", "A"c, Nothing)
                ' An empty stored size means no settings exist, or they were reset after a read
                ' error. In that case the whole block is skipped and the designer layout is kept.
                Me.Location = fctReadPoint("frmUmsatzsteuer_Location", "A"c, Nothing)

                ' A stored splitter distance of 0 counts as "not saved", and the designer value is
                ' kept.
                Me.scDGV__Daten.SplitterDistance = If(fctReadInt32("frmUmsatzsteuer_scDGV__Daten", "A"c, Nothing) = 0, Me.scDGV__Daten.SplitterDistance, fctReadInt32("frmUmsatzsteuer_scDGV__Daten", "A"c, Nothing))

                Me.scDaten__Steuerung.SplitterDistance = If(fctReadInt32("frmUmsatzsteuer_scDaten__Steuerung", "A"c, Nothing) = 0, Me.scDaten__Steuerung.SplitterDistance, fctReadInt32("frmUmsatzsteuer_scDaten__Steuerung", "A"c, Nothing))

                Me.scDatum__VonBis.SplitterDistance = If(fctReadInt32("frmUmsatzsteuer_scDatum__VonBis", "A"c, Nothing) = 0, Me.scDatum__VonBis.SplitterDistance, fctReadInt32("frmUmsatzsteuer_scDatum__VonBis", "A"c, Nothing))

                ' An unknown column name or a non-numeric entry throws. The Catch then resets the
                ' stored size, so the next start uses the defaults.
                Dim arr_SI() As String = fctReadString("frmUmsatzsteuer_dgvDatenAnzeige_SI", "A"c, Nothing).Split(";"c)
                Dim arr_Item() As String

                For Each I As String In arr_SI
                    arr_Item = I.Split(":"c)
                    With Me.dgvDatenAnzeige.Columns(arr_Item(0))
                        .DisplayIndex = arr_Item(1)

                        'Korrektur-Width manuelle Spalten...
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                            ' Only fixed-width columns get their saved width back. Fill columns
                            ' such as UmsatzsteuerSatz take their width from the layout.
                            .Width = arr_Item(2)
                        End If

                    End With
                Next
            End If

        Catch e As Exception
            Dim strMessage() As String = {Me.Name, "subLesenSettings", Err.Number, Err.Description, "Fehler beim Lesen der Einstellungen"}
            fctShowMessageError(strMessage, "Lesen Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)

            ' The stored size is set to 0,0 so the next start skips the settings. bolSizeReset
            ' keeps this session from writing the faulty layout back.
            subWriteSize("frmUmsatzsteuer_Size", New Size(0, 0), "A"c, Nothing)
            bolSizeReset = True
        End Try

    End Sub

    ''' <summary>
    ''' Schreiben der Form-Einstellungen vor dem Beenden
    ''' </summary>
    ''' <remarks></remarks>
    Sub subSchreibenSettings()

        Try

            'Beim fehlerhaften Settings-Reset auch keine Schreiberlaubnis...
            If bolSizeReset Then
                ' Nothing is written when the settings were reset during loading, so the reset
                ' survives until the next start.
                Exit Sub
            End If

            'Einstellungen der Forms-Elemente schreiben...
            Call subWriteSize("frmUmsatzsteuer_Size", Me.Size, "A"c, Nothing)
            Call subWritePoint("frmUmsatzsteuer_Location", Me.Location, "A"c, Nothing)

            Call subWriteInt32("frmUmsatzsteuer_scDGV__Daten", Me.scDGV__Daten.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmUmsatzsteuer_scDaten__Steuerung", Me.scDaten__Steuerung.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmUmsatzsteuer_scDatum__VonBis", Me.scDatum__VonBis.SplitterDistance, "A"c, Nothing)

            Dim SaveSI As New System.Text.StringBuilder(2000)
            Dim SIFirst As Integer = 0

            ' Columns are written in collection order with their current DisplayIndex. The counter
            ' only prevents a leading ";".
            For Each col As DataGridViewColumn In dgvDatenAnzeige.Columns
                SIFirst += 1
                If SIFirst <> 1 Then
                    SaveSI.Append(";")
                End If
                SaveSI.Append(col.Name.ToString & ":" & col.DisplayIndex.ToString & ":" & col.Width.ToString)
            Next

            subWriteString("frmUmsatzsteuer_dgvDatenAnzeige_SI", SaveSI.ToString, "A"c, Nothing)
        Catch e As Exception
            Dim strMessage() As String = {Me.Name, "subSchreibenSettings", Err.Number, Err.Description, "Fehler beim Schreiben der Einstellungen"}
            fctShowMessageError(strMessage, "Schreiben Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ' Mono validates every child when the form closes (.NET the active control only), which refuses
    ' the close for an empty number box and writes 0 for it into the row; the forms check their data.
    Public Overrides Function ValidateChildren() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Closing-Funktion...
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmUmsatzsteuer_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        Try

            ' CloseReason.None is reported when a modal dialog is closed through a button's
            ' DialogResult. Closes of that kind are cancelled; Mono raises them before the button's
            ' Click, as UserClosing with the DialogResult set.
            If e.CloseReason = CloseReason.None Or DialogResult <> DialogResult.None Then
                e.Cancel = True
                ClosingFehlgeleitet = False

                Exit Sub
            End If

            ' strCloseWoher starts as "KREUZ" for the title-bar close. It is changed only by the
            ' OK and Abbrechen buttons.
            Select Case Me.strCloseWoher

                Case "KREUZ", "OK"
                    ' During an insert, OK or the title-bar close never closes the form. Yes
                    ' validates and saves the new row; No discards it. In both cases the form
                    ' stays open in edit mode.
                    If strAktion = "NEW" Then
                        If fctCrossIncludeMonitoring("Einfügen fortsetzen?") = Windows.Forms.DialogResult.Yes Then

                            'Bevor gespeichert wird, die Validerierung ansetzen...
                            If fctValidierung() = True Then
                                e.Cancel = True
                                Exit Sub
                            End If

                            Try
                                Call subNewRecord()
                            Catch
                                e.Cancel = True : Exit Sub
                            End Try

                            Me.bs.EndEdit()
                            ' subNewRecord has already written the row through its own procedure.
                            ' AcceptChanges here keeps da.Update from sending it again.
                            Me.ds.AcceptChanges()
                            bolChanges = True

                            Me.dgvDatenAnzeige.Enabled = True

                            Me.btnAbbrechen.Text = "Abbrechen"
                            Me.btnOK.Text = "OK"

                            Me.strAktion = "EDIT"
                            Me.Text = arrFormText(0)

                            e.Cancel = True
                            Call subZR()
                            Exit Sub
                        Else

                            ' bei NEIN an den Aktions-Start!
                            Me.bs.EndEdit()
                            ' EndEdit before RejectChanges turns the pending new row into an added
                            ' DataRow. RejectChanges then removes it entirely.
                            Me.ds.RejectChanges()

                            Me.dgvDatenAnzeige.Enabled = True

                            Me.btnAbbrechen.Text = "Abbrechen"
                            Me.btnOK.Text = "OK"

                            Me.strAktion = "EDIT"
                            Me.Text = arrFormText(0)

                            e.Cancel = True

                            'Current-Record...
                            If dgvDatenAnzeige.CurrentRow IsNot Nothing Then
                                dgvDatenAnzeige.CurrentRow.Selected = True
                            End If

                            Call subZR()
                            Exit Sub
                        End If
                    Else

                        Me.bs.EndEdit()

                        'Hier prüfen, ob überhaupt was geändert wurde!
                        If fctHatGeaendert(Me.ds, strTabelle, strAktion, "") = True Then
                            If fctCrossCloseMonitoring() = DialogResult.Yes Then

                                'Bevor gespeichert wird, die Validerierung ansetzen...
                                If fctValidierung() = True Then
                                    e.Cancel = True
                                    Exit Sub
                                End If

                                Me.bs.EndEdit()

                                ' Wenn false = Rücksprung
                                If fctUpdate() = False Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            Else
                                Me.ds.RejectChanges()
                            End If
                        End If

                        Call subZR()
                    End If

                Case "ABBRECHEN"
                    If strAktion = "NEW" Then

                        ' The meaning is inverted here: Yes to "Abbrechen fortsetzen?" discards
                        ' the new row, while No saves it after validation.
                        If fctCrossIncludeMonitoring("Abbrechen fortsetzen?") = Windows.Forms.DialogResult.Yes Then

                            Me.bs.CancelEdit()
                            Me.ds.RejectChanges()

                            Me.dgvDatenAnzeige.Enabled = True

                            Me.btnAbbrechen.Text = "Abbrechen"
                            Me.btnOK.Text = "OK"

                            Me.strAktion = "EDIT"
                            Me.Text = arrFormText(0)

                            e.Cancel = True

                            'Current-Record...
                            If dgvDatenAnzeige.CurrentRow IsNot Nothing Then
                                dgvDatenAnzeige.CurrentRow.Selected = True
                            End If

                            Call subZR()
                            Exit Sub

                        Else

                            'Bevor gespeichert wird, die Validerierung ansetzen...
                            If fctValidierung() = True Then
                                e.Cancel = True
                                Exit Sub
                            End If

                            Try
                                Call subNewRecord()
                            Catch
                                e.Cancel = True : Exit Sub
                            End Try

                            Me.bs.EndEdit()
                            Me.ds.AcceptChanges()
                            bolChanges = True

                            Me.dgvDatenAnzeige.Enabled = True

                            Me.btnAbbrechen.Text = "Abbrechen"
                            Me.btnOK.Text = "OK"

                            Me.strAktion = "EDIT"
                            Me.Text = arrFormText(0)

                            e.Cancel = True
                            Call subZR()
                            Exit Sub
                        End If
                    Else

                        Me.bs.EndEdit()

                        'Hier prüfen, ob überhaupt was geändert wurde!
                        If fctHatGeaendert(Me.ds, strTabelle, strAktion, "") = True Then

                            ' For Abbrechen in edit mode, Yes discards the changes and No saves
                            ' them. This is the opposite of the question asked on OK.
                            If fctCrossCancelMonitoring() = DialogResult.Yes Then
                                Me.ds.RejectChanges()
                            Else

                                'Bevor gespeichert wird, die Validerierung ansetzen...
                                If fctValidierung() = True Then
                                    e.Cancel = True
                                    Exit Sub
                                End If

                                Me.bs.EndEdit()

                                ' Wenn false = Rücksprung
                                If fctUpdate() = False Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            End If
                        End If

                        Call subZR()
                    End If

                Case Else
            End Select

            ' Settings are saved only when the close actually goes ahead. Every path above that
            ' cancels the close leaves through Exit Sub first.
            Call subSchreibenSettings()

            ' Yes tells the caller that something was saved during this session, whether on close
            ' or earlier through inserts or row changes.
            If bolChanges Then
                Me.DialogResult = Windows.Forms.DialogResult.Yes
            Else
                Me.DialogResult = Windows.Forms.DialogResult.No
            End If

        Catch eje As Exception
            Dim strMessage() As String = {Me.Name, "Form_Closing", Err.Number, Err.Description, "Probleme beim Schließen der Form"}
            fctShowMessageError(strMessage, "Form Schließen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    Private Sub nudSRF_LostFocus(sender As Object, e As EventArgs) Handles nudSRF.LostFocus
        Try
            'SRF
            Me.bs.Current("SRF") = IIf(nudSRF.Text = 0, DBNull.Value, nudSRF.Text)
            ' A 0 is shown as empty text so that it matches the NULL stored in the row.
            nudSRF.Text = IIf(nudSRF.Text = 0, "", nudSRF.Text)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnBearbeiten_Click(sender As Object, e As EventArgs) Handles btnBearbeiten.Click
        Call subFelderEnabled(True)
    End Sub

    ''' <summary>
    ''' Only the input fields are switched. The group boxes and buttons are controlled by subZR.
    ''' </summary>
    Public Sub subFelderEnabled(EnabledOption As Boolean)
        Me.txbUStNr.Enabled = EnabledOption
        Me.nbUStSatz.Enabled = EnabledOption
        Me.txbUstArt.Enabled = EnabledOption
        Me.dtxbUstVon.Enabled = EnabledOption
        Me.dtxbUstBis.Enabled = EnabledOption
        nudSRF.Enabled = EnabledOption
        chbSperre.Enabled = EnabledOption
    End Sub

#End Region

End Class
