Option Compare Text

Imports System.Data.SqlClient
Imports System.Text

''' <summary>
''' Maintains the Ort rows shown in the grid. New rows go in through the stored procedure
''' usp_IdentityNewOrte, and changes go out through da with a custom UPDATE. strAktion sets the
''' mode: "EDIT", "NEW" or "DEL".
''' </summary>
Public Class frmOrte
#Region "Members"
    Private da As SqlDataAdapter
    Private ds As DataSet
    Private cmd As SqlCommand
    Private con As SqlConnection
    Private bs As BindingSource
    Private cb As SqlCommandBuilder

    ' Monitoring-Flags
    Dim bolStart As Boolean = False ' verhindert beim Start des forms die Aktivierung der Procedure dgvDatenAnzeige_RowValidating
    Dim strAktion = "EDIT" ' erlaubt, Einfügung, Verwerfung usw. zu erkennen, arbeitet mit den Feldern: "NEW", "EDIT", "DEL"
    Dim bolAktionOK As Boolean = False ' erlaubt als Parameter zwischenspeichern, der die fehlerfreie Durchlauf von Aktionen misst
    Dim bolLostDGV As Boolean = False 'erlaubt zu sperren, dass Daten-Aktionen nicht nötig sind, wenn der Focus nicht auf DGV ist
    Dim bolChanges As Boolean = False
    Dim bolSort As Boolean = False
    Dim strSortGruppe As String = Nothing
    Dim strWertvergleich As String 'enthält einen zu vergleichenden Wert z.B. Artikel-Nummer aus anderner Tabelle
    Dim intAktuellePosition As Integer
    Dim intAktion As Integer = 0
    ' Tabellenname
    Dim strTabelle = "Ort"
    Dim arrFormText As String() = {"Orte", "Ort einfügen", "Ort löschen"}

    'für das Closing-Event
    Dim strCloseWoher As String = "KREUZ"
    Dim ClosingFehlgeleitet As Boolean = False
    Dim strMessageboxText As String
    Dim strMessageboxTitel As String
    Dim drResult As DialogResult

    Dim bolSizeReset As Boolean = False ' wird bei fehlerhaftem Scanning der Settings eingesetzt
#End Region
    ' Konstruktor
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Rights are applied in Shown, after Load, so ZR can be set between construction and display.
    ''' </summary>
    Private Sub Form_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Zugriffsrechte
        subZR()
    End Sub

#Region "Zugriffsrechte"
    Private _Aussensteuerung As Boolean
    Public Property Aussensteuerung() As Boolean
        Get
            Return _Aussensteuerung
        End Get
        Set(ByVal value As Boolean)
            _Aussensteuerung = value
        End Set
    End Property

    ' Berechtigungsschema je Formular
    Private _ZR() As Boolean
    Public Property ZR() As Boolean()
        Get
            Return _ZR
        End Get
        Set(ByVal Value As Boolean())
            _ZR = Value
        End Set
    End Property

    ''' <summary>
    ''' ZR(1) enables editing, ZR(2) the Neu button and ZR(3) the Löschen button; ZR(0) is not read.
    ''' ZR needs at least four elements. If it is Nothing or shorter, the exception leaves every
    ''' control disabled.
    ''' </summary>
    Public Sub subZR()
        ' Voreinstellung der Controls, die den Zugriffsrechten entsprechen
        Try
            ' Voreinstellung + Neuberechnung der Zugrinffsrechte
            btnInsert.Enabled = False
            btnDelete.Enabled = False
            gbDaten.Enabled = False
            gbSteuerung.Enabled = False

            ' Zugriffslevel 1
            If ZR(1) = True Then
                gbDaten.Enabled = True
                gbSteuerung.Enabled = True
            End If

            ' Zugriffslevel 2
            If ZR(2) = True Then
                btnInsert.Enabled = True
            End If

            ' Zugriffslevel 3
            If ZR(3) = True Then
                btnDelete.Enabled = True
            End If
        Catch exc As Exception
            Dim arr As String() = {Me.Name, "subZR", Err.Number, Err.Description, "Fehler beim Setzen der Zugriffsrechte"}
            fctShowMessageError(arr, "Zugriffs-Rechte", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
#End Region

#Region "FormLoad und Zugriffe"
    ' Form-Zugriff
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Erstellen des Verbindungsstrings
        MakeDatenPool(False)
        ' Datenbank-Zugriffe
        Call subDBZugriff()
        ' Datenbindung
        Call subDatenBindung()
        ' Lesen der Einstellungen
        subLesenSettings()
        ' Text
        Text = arrFormText(0)
        ' Formatierung mit Sys-Styles
        subControlStyle(Me, False, False)

        ttGruppe.Active = subReadBoolean("SysQuickInfo", "A"c, Nothing)
        ' bolStart stays False until the end of Load, so focusing and selecting the first row here
        ' cannot start a save through RowValidating.
        dgvDatenAnzeige.Focus()
        If dgvDatenAnzeige.Rows.Count > 0 Then dgvDatenAnzeige.Rows(0).Selected = True

        ' Form Start ist OK
        bolStart = True
    End Sub

    ' Datenbank-Verbindung und Abfüllung der Daten in die Dateset-Felder
    Sub subDBZugriff()
        ' Ermittlung der aktuellen Datei und Erreichbarkeit des Servers
        subAktuelleDatenbank()

        ' Deklarieren der Variablen
        Dim strVerbindungDB As String = strConnectionString
        Dim iAnzahl As Integer = 0

        ' Datenbankabfrage einschließlich Fehlerabfang
        Try
            '  Aufbauen der Verbindung (in Codierung gemäss frmFENBETO_Stammdaten_ArtikelLieferanten)
            con = New SqlConnection
            con.ConnectionString = strVerbindungDB
            ' herstellen der Datenkonnektivität
            ds = New DataSet
            ' Kommando-Struktur einbauen
            cmd = New SqlClient.SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectOrteKomplex"
            ' SQL-Data-Adapter erzeugen und Kommando füllen
            da = New SqlClient.SqlDataAdapter(cmd)
            ' Verhindern, dass ein Schema-Fehler auftritt durch Setzen der Missing-Action
            da.MissingSchemaAction = MissingSchemaAction.AddWithKey
            ' Außerkraftsetzung der Constraints
            ds.EnforceConstraints = False
            ' Ausfüllen der Daten
            iAnzahl = da.Fill(ds, strTabelle)
            ' Wieder setzen der Constraints
            ds.EnforceConstraints = True
            ' Herstellung der Updateable-Eigenschaft
            cb = New SqlClient.SqlCommandBuilder(da)

            ' Herstellung des Datenkonnex über ein Binding-Source
            bs = New BindingSource
            ' Erstellung des Filters und Sortierung
            bs.DataSource = ds
            bs.DataMember = strTabelle
            ' eliminieren der Einträge mit dem Löschfeld (soft-delete-Verfahren)
            ' Soft delete: rows with DelFlag stay in ds but are hidden from the grid and the
            ' detail controls.
            bs.Filter = "DelFlag = 0"

            ' Einzelne Spaltenfelder als lesbar (nur beim Einlesen) = ReadOnly Eigenschaft ausschalten
            For Each DC As DataColumn In ds.Tables(strTabelle).Columns
                ' OrtIdent is written by btnInsert_Click and subNewRecord, and the SORT columns
                ' through bs. These columns must therefore be writable whatever the key schema
                ' set.
                If (DC.ColumnName = "OrtIdent" Or
                        DC.ColumnName = "SORT_Plz" Or
                        DC.ColumnName = "SORT_Ort") Then
                    DC.ReadOnly = False
                End If
            Next

        Catch exc As Exception
            Dim arr As String() = {Me.Name, "subDBZugriff", Err.Number, Err.Description, "Fehler bei Datenbankzugriff"}
            fctShowMessageError(arr, "Datenbankzugriff", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ' Sub zur Datenbindung
    Sub subDatenBindung()
        Try
            ' spezielle Spalten generieren
            Dim col_OrtIdent As New DataGridViewTextBoxColumn
            With col_OrtIdent
                .DataPropertyName = "OrtIdent"
                .HeaderText = "OrtIdent"
                .Name = "OrtIdent"
                .Visible = False
            End With

            Dim col_DelFlag As New DataGridViewCheckBoxColumn
            With col_DelFlag
                .DataPropertyName = "DelFlag"
                .HeaderText = "DelFlag"
                .Name = "DelFlag"
                .Visible = False
            End With

            Dim col_Postleitzahl As New DataGridViewTextBoxColumn
            With col_Postleitzahl
                .DataPropertyName = "Postleitzahl"
                .HeaderText = "Plz"
                .Name = "Postleitzahl"
                .Visible = True
            End With

            Dim col_Ort As New DataGridViewTextBoxColumn
            With col_Ort
                .DataPropertyName = "Ort"
                .HeaderText = "Ort"
                .Name = "Ort"
                .Visible = True
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With

            ' spez. ComboBoxen mit Lookup-Tabellen füllen
            Dim vdtblLaender As New DataView(dsCrossRefAdressen.Tables("Laender"))
            Dim DataGridView1TextBoxStyle As New DataGridViewCellStyle
            DataGridView1TextBoxStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Dim col_LandIdent As New DataGridViewComboBoxColumn
            With col_LandIdent
                .DefaultCellStyle = DataGridView1TextBoxStyle
                .HeaderText = "Land"
                .DataSource = vdtblLaender
                .ValueMember = "LandIdent"
                .DisplayMember = "LandKurzbezeichnung"
                .Name = "LandIdent"
                .DataPropertyName = "LandIdent"
                .DisplayStyleForCurrentCellOnly = True
                .Visible = True
            End With

            ' spez. Style und Sortmode für numerische Felder:
            Dim dgvStylePlz As New DataGridViewCellStyle
            dgvStylePlz.NullValue = "..."
            dgvStylePlz.Alignment = DataGridViewContentAlignment.MiddleCenter
            Dim col_SRF_Plz As New DataGridViewTextBoxColumn
            With col_SRF_Plz
                .DefaultCellStyle = dgvStylePlz
                .DataPropertyName = "SRF_Postleitzahl"
                .HeaderText = "SRF / Plz"
                .Name = "SRF_Postleitzahl"
                .Visible = True
            End With

            Dim dgvStyleSRFOrt As New DataGridViewCellStyle
            dgvStyleSRFOrt.NullValue = "..."
            dgvStyleSRFOrt.Alignment = DataGridViewContentAlignment.MiddleCenter
            Dim col_SRF_Ort As New DataGridViewTextBoxColumn
            With col_SRF_Ort
                .DefaultCellStyle = dgvStyleSRFOrt
                .DataPropertyName = "SRF_Ort"
                .HeaderText = "SRF / Ort"
                .Name = "SRF_Ort"
                .Visible = True
            End With

            Dim col_Postfach As New DataGridViewCheckBoxColumn
            With col_Postfach
                .DataPropertyName = "Postfach"
                .HeaderText = "Postfach"
                .Name = "Postfach"
                .SortMode = DataGridViewColumnSortMode.Automatic
                .Visible = True
            End With

            Dim col_Sperre As New DataGridViewCheckBoxColumn
            With col_Sperre
                .DataPropertyName = "Sperre"
                .HeaderText = "Sperre"
                .Name = "Sperre"
                .SortMode = DataGridViewColumnSortMode.Automatic
                .Visible = True
            End With

            Dim col_SORT_Plz As New DataGridViewTextBoxColumn
            With col_SORT_Plz
                .DataPropertyName = "SORT_Plz"
                .HeaderText = "SORT_Plz"
                .Name = "SORT_Plz"
                .SortMode = DataGridViewColumnSortMode.Automatic
                .Visible = False
            End With

            Dim col_SORT_Ort As New DataGridViewTextBoxColumn
            With col_SORT_Ort
                .DataPropertyName = "SORT_Ort"
                .HeaderText = "SORT_Ort"
                .Name = "SORT_Ort"
                .SortMode = DataGridViewColumnSortMode.Automatic
                .Visible = False
            End With

            With dgvDatenAnzeige
                ' spez. Spaltenfelder:
                .Columns.Add(col_OrtIdent)
                .Columns.Add(col_DelFlag)
                .Columns.Add(col_Postleitzahl)
                .Columns.Add(col_Ort)
                .Columns.Add(col_LandIdent)
                .Columns.Add(col_SRF_Plz)
                .Columns.Add(col_SRF_Ort)
                .Columns.Add(col_Postfach)
                .Columns.Add(col_Sperre)
                .Columns.Add(col_SORT_Plz)
                .Columns.Add(col_SORT_Ort)
            End With

            dgvDatenAnzeige.Columns("SRF_Ort").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvDatenAnzeige.Columns("SRF_Ort").SortMode = DataGridViewColumnSortMode.NotSortable
            dgvDatenAnzeige.Columns("SRF_Postleitzahl").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvDatenAnzeige.Columns("SRF_Postleitzahl").SortMode = DataGridViewColumnSortMode.NotSortable
            dgvDatenAnzeige.Columns("Postfach").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvDatenAnzeige.Columns("Postfach").SortMode = DataGridViewColumnSortMode.NotSortable
            dgvDatenAnzeige.Columns("Sperre").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvDatenAnzeige.Columns("Sperre").SortMode = DataGridViewColumnSortMode.NotSortable

            ' Bindung an das Datagrid und dessen Formatierung
            With dgvDatenAnzeige
                .DataSource = bs
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            End With

            ' Bindung an die restlichen Steuerelemente              
            ' Textboxes
            txbPostleitzahl.DataBindings.Add("Text", bs, "Postleitzahl")
            txbOrt.DataBindings.Add("Text", bs, "Ort")

            ' ComboBoxes
            With cbLand
                .BeginUpdate()
                .DisplayMember = "Land"
                .ValueMember = "LandIdent"
                .DataSource = dsCrossRefAdressen.Tables("Laender")
                .EndUpdate()
                ' Bindung an die ID des Landes
                .DataBindings.Add("SelectedValue", bs, "LandIdent")
            End With

            ' Checkboxes
            chbPostfach.DataBindings.Add("Checked", bs, "Postfach", True)

            ' TextBoxes-Erweitert
            nudSRFPlz.DataBindings.Add("Text", bs, "SRF_Postleitzahl")
            nudSRFOrt.DataBindings.Add("Text", bs, "SRF_Ort")

            chbSperre.DataBindings.Add("Checked", bs, "Sperre", True)

        Catch ex As Exception
            Dim arr As String() = {Me.Name, "subDatenBindung", Err.Number, Err.Description, "Fehler bei Datenbindung"}
            fctShowMessageError(arr, "Datenbindung", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
#End Region

#Region "Neuanlage"
    ' Sub zur Anlage eines neuen Records
    Sub subNewRecord()
        Try
            ' Connect String ermitteln
            con.ConnectionString = strConnectionString

            Dim myCmd As New SqlCommand
            myCmd.Connection = con
            myCmd.CommandType = CommandType.StoredProcedure
            myCmd.CommandText = "usp_IdentityNewOrte"
            With myCmd.Parameters
                .Add("@DelFlag", SqlDbType.Bit).Value = bs.Current("DelFlag")
                .Add("@LandIdent", SqlDbType.SmallInt).Value = bs.Current("LandIdent")
                .Add("@Postleitzahl", SqlDbType.VarChar, 10).Value = bs.Current("Postleitzahl")
                .Add("@Ort", SqlDbType.VarChar, 50).Value = bs.Current("Ort")
                ' A zero or DBNull sort value is sent as NULL: 0 becomes NULL, 12 stays 12. This
                ' matches the LostFocus handlers of the NumericUpDown controls.
                .Add("@SRF_Postleitzahl", SqlDbType.TinyInt).Value = If(Not IsDBNull(bs.Current("SRF_Postleitzahl")), If(bs.Current("SRF_Postleitzahl") = 0, DBNull.Value, bs.Current("SRF_Postleitzahl")), DBNull.Value)
                .Add("@SRF_Ort", SqlDbType.TinyInt).Value = If(Not IsDBNull(bs.Current("SRF_Ort")), If(bs.Current("SRF_Ort") = 0, DBNull.Value, bs.Current("SRF_Ort")), DBNull.Value)

                .Add("@Postfach", SqlDbType.Bit).Value = bs.Current("Postfach")
                .Add("@Sperre", SqlDbType.Bit).Value = bs.Current("Sperre")

                .Add("@identity", SqlDbType.Int).Direction = ParameterDirection.Output
            End With

            ' Opens only when closed; the Finally block closes the connection again, even after an
            ' error.
            If con.State = ConnectionState.Closed Then con.Open()
            myCmd.ExecuteNonQuery()

            ' Identity ID an Stelle des Datafields aufnehmen (Parameter-Rückgabe, also Stelle des Outputs der Stored Procedure)
            bs.Current("OrtIdent") = myCmd.Parameters("@identity").Value
            ' Schreibt in die innere DataTable-Node und hält diese als Kopie zur äusseren Table und zur Datenbank aufrecht
            ' Mono drops a pending AddNew row on AcceptChanges, so the new row is ended first.
            bs.EndEdit()
            ds.AcceptChanges()

            ' Resortierung nach Neueingabe
            subSortieren()
        Catch ex As Exception
            Dim arr As String() = {Me.Name, "subNewRecord", Err.Number, Err.Description, "Anlegen eines Datensatzes nicht möglich"}
            fctShowMessageError(arr, "Neuer Ort", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Throw
        Finally
            con.Close()
        End Try
    End Sub

    ' Event Insert-Button
    Private Sub btnInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInsert.Click
        Try
            ' A pending edit of the row being left is saved or discarded first, as on a row change;
            ' the AcceptChanges or RejectChanges that ends the insert would drop it unwritten.
            If fctAktion() Then Exit Sub
            ' Binded-Panels
            gbDaten.Enabled = True
            gbSteuerung.Enabled = True

            ' Anzeige ändern
            bolStart = False
            ' bolStart is False while AddNew runs, so RowValidating of the old row does not start
            ' a save. The grid stays disabled, so the user cannot leave the new row until it is
            ' saved or discarded.
            dgvDatenAnzeige.Enabled = False
            ' Insert initiieren
            ' Mono leaves the position on the old row after AddNew.
            bs.Position = bs.IndexOf(bs.AddNew())
            ' Form-Text soll Zustand anzeigen
            Text = arrFormText(1)

            ' Neuanlage, Initial wird jeweils auf die 1 = Deutschland gesetzt.
            bs.Current("OrtIdent") = 0
            bs.Current("DelFlag") = False
            chbPostfach.Checked = False
            bs.Current("Postfach") = 0
            chbSperre.Checked = False
            bs.Current("Sperre") = 0
            ' LandIdent 1 is the default Land, and fctValidierung applies the postcode check to
            ' exactly this value. Both the combo box and the row are set so they agree.
            cbLand.SelectedValue = 1
            bs.Current("LandIdent") = 1
            bs.Current("Postleitzahl") = ""
            bs.Current("Ort") = ""

            ' Buttons
            btnInsert.Enabled = False
            btnDelete.Enabled = False
            dgvDatenAnzeige.Enabled = False
            btnAbbrechen.Text = "Verwerfen"
            btnOK.Text = "Sichern"

            ' From here on RowValidating does nothing, and FormClosing saves or discards the new
            ' row instead of closing the form.
            strAktion = "NEW"
            Text = arrFormText(1)
            bolStart = True
            ' FormClosing cancels the next close once when Aussensteuerung is set, then resets
            ' this flag.
            ClosingFehlgeleitet = True
        Catch ex As Exception
            Dim arr As String() = {Me.Name, "btnInsert_Click", Err.Number, Err.Description, "Probleme beim Anlegen eines neuen Records"}
            fctShowMessageError(arr, "Neuer Datensatz", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
#End Region

#Region "Löschen"
    ' Event Delete-Button (Soft-Delete)
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            ' Löschkennzeichen setzen
            bs.Current("DelFlag") = True

            ' String aufbauen
            strAktion = "DEL"
            Text = arrFormText(2)

            ' Löschaktion durchführen
            Call fctAktion()

        Catch ex As Exception
            Dim arr As String() = {Me.Name, "btnDelete_Click", Err.Number, Err.Description, "Probleme beim Löschen des Datensatzes"}
            fctShowMessageError(arr, "Löschen Datensatz", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
#End Region

#Region "Speichern"
    ' Sub zum Sichern eigentlich nur, um den Code im Aufruf übersichtlicher zu gestalten
    Public Function fctAktion() As Boolean
        ' With no pending change nothing is asked or saved. The result is True only after a failed
        ' validation.
        Try
            ' Filter aufheben und speichern
            bs.EndEdit()

            ' Zunächst ist das Ziel, ein Update auszulösen, wenn die "Has-Changes"-Eigenschaft etwas sagt
            If ds.HasChanges Then
                ' Zunächst müssen die Daten auf Gültigkeit (Validierung) überprüft werden:
                If fctValidierung() = True Then
                    Return True
                Else
                    ' sollten mehrere Update-Aktionen möglich sein, kann der Fall, dass durch eine Rückmeldetätigkeit aus Fortführungen Nein > Update abbricht. Das sollte das Programm dann nicht mehr beenden, sondern beim Form offen lassen
                    Select Case strAktion
                        ' On EDIT the user confirms. No discards every pending change in ds, not
                        ' only the current row.
                        Case "EDIT"
                            ' Wenn der Update nicht gewünscht war und der Insert nicht die Pflicht ist :
                            ' Rückabwicklung mit EndEdit und RejectChanges der Stammdaten
                            If fctCrossChangeMonitoring() = Windows.Forms.DialogResult.Yes Then
                                ' möglich, den letzten Eintrag zu sichern
                                fctUpdate()
                            Else
                                ' nicht möglich, den letzten Eintrag zu sichern: RÜckabwicklung
                                bs.EndEdit()
                                ds.RejectChanges()
                            End If
                        ' The delete reaches the database only after confirmation; otherwise the
                        ' DelFlag set by btnDelete_Click is rolled back. Either way the mode
                        ' returns to EDIT.
                        Case "DEL"
                            ' Anfrage nach der Löschung
                            If fctCrossDeleteMonitoring() = Windows.Forms.DialogResult.Yes Then
                                fctUpdate()
                                strAktion = "EDIT"
                            Else
                                ' Rückabwicklung mit EndEdit und RejectChanges der Stammdaten
                                ds.RejectChanges()
                                strAktion = "EDIT"
                            End If
                            Text = arrFormText(0)
                    End Select
                End If
            End If

        Catch ex As Exception
            Dim arr As String() = {Me.Name, "fctAktion()", Err.Number, Err.Description, "Fehler aufgetreten. Bitte verständigen Sie den Systemadministrator!"}
            fctShowMessageError(arr, "Speichern", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Function

    ' Sub zum Durchführen der Update-Routine
    Public Function fctUpdate() As Boolean
        Try
            ' Db-Update
            da.UpdateCommand = fctCreateUpdateCommand(con)
            da.Update(ds, strTabelle)
            ' Update-Monitor
            bolChanges = True
            ' Datenherstellung
            subSortieren()


            ' Paths without a Return yield False: "NEW" on a concurrency conflict and any other
            ' exception. FormClosing treats False as "stay open".
            Return True
        Catch ex As DBConcurrencyException
            ' Exceptionbehandlung von Parallelitätsverletzungen
            Select Case strAktion
                Case "NEW"

                Case "EDIT", "DEL"
                    ' Abfrage, ob Update möglich ist
                    If fctCrossUpdateMonitoring() = Windows.Forms.DialogResult.Yes Then
                        subDatasetFill()
                        Return False
                    Else
                        ds.RejectChanges()
                        Return True
                    End If
            End Select
        Catch exc As Exception
            Dim arr As String() = {Me.Name, "subUpdate", Err.Number, Err.Description, "Fehler aufgetreten. Bitte verständigen Sie den Systemadministrator!"}
            fctShowMessageError(arr, "Parallelitätsverletzung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Function

    ' Datafill der DataSets 
    Sub subDatasetFill()
        Try
            ' Datenaktualisierung durchführen
            ds.Clear()
            ds.EnforceConstraints = False
            da.Fill(ds, strTabelle)
            ds.EnforceConstraints = True

        Catch exc As Exception
            Dim arr As String() = {Me.Name, "subDatasetFill", Err.Number, Err.Description, "Probleme beim Laden"}
            fctShowMessageError(arr, "Parallelitätsverletzung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ' Funktion zur Erstellung des Right-Update-Commands für die DataTable, die Where-Bedingung ist vom Typ Original
    Public Function fctCreateUpdateCommand(ByVal con As SqlConnection) As SqlCommand
        Dim cmd As New SqlCommand

        cmd.CommandText = "UPDATE tblOrte SET DelFlag = @DelFlag, LandIdent = @LandIdent, Postleitzahl = @Postleitzahl, Ort = @Ort, SRF_Postleitzahl = @SRF_Postleitzahl, SRF_Ort = @SRF_Ort, Postfach = @Postfach, Sperre = @Sperre WHERE OrtIdent = @OrtIdent"
        cmd.Connection = con
        With cmd.Parameters
            .Add(New SqlParameter("@DelFlag", SqlDbType.Bit, 1, "DelFlag"))
            .Add(New SqlParameter("@LandIdent", SqlDbType.SmallInt, 2, "LandIdent"))
            .Add(New SqlParameter("@Postleitzahl", SqlDbType.VarChar, 10, "Postleitzahl"))
            .Add(New SqlParameter("@Ort", SqlDbType.VarChar, 50, "Ort"))
            .Add(New SqlParameter("@SRF_Postleitzahl", SqlDbType.TinyInt, 1, "SRF_Postleitzahl"))
            .Add(New SqlParameter("@SRF_Ort", SqlDbType.TinyInt, 1, "SRF_Ort"))
            .Add(New SqlParameter("@Postfach", SqlDbType.Bit, 1, "Postfach"))
            .Add(New SqlParameter("@Sperre", SqlDbType.Bit, 1, "Sperre"))

            ' Where-Parameter mit der Original-Version
            Dim param As New SqlParameter("@OrtIdent", SqlDbType.Int, 4, "OrtIdent")
            .Add(param)
            param.SourceVersion = DataRowVersion.Original
        End With

        Return cmd
    End Function

    ' Event - Got-Focus und Lost-Focus der Grid, um auf Änderungen reagieren zu können (bolLostDGV = True => Änderungen...)
    Private Sub dgvDatenAnzeige_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDatenAnzeige.GotFocus
        bolLostDGV = False ' Wenn DGV wieder im Focus ist, ist die Chance auf Änderungen aktiv 
    End Sub
    
    Private Sub dgvDatenAnzeige_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDatenAnzeige.LostFocus
        ' While the detail controls have focus, this flag keeps RowValidating from saving.
        bolLostDGV = True ' wird ausgelöst, sobald die Titlebox (Änderungsfeld) in Focus ist
    End Sub

    Private Sub dgvDatenAnzeige_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvDatenAnzeige.RowValidating
        ' Runs only when bolStart is True, the grid holds focus (bolLostDGV False) and no insert
        ' is pending. Load, the binding setup and AddNew therefore never trigger a save.
        If Not (Not bolStart Or bolLostDGV Or strAktion = "NEW") Then
            ' fctAktion returns True only when validation fails. Every other path falls through
            ' and returns False, so the row change is blocked only for invalid data.
            Dim ergebnis As Boolean = fctAktion() ' ergebnis = True > Abbruch des Records; false = Änderung garantiert
            If ergebnis = True Then
                ' auflaufender Cancel
                e.Cancel = True
                ' Reset des Ergebnisses für eine neue Monitoring-Runde
                ergebnis = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Inverted result: True means the data failed and a message was shown, False means it may be
    ''' saved. Deletions ("DEL") skip all checks.
    ''' </summary>
    Public Function fctValidierung() As Boolean
        ' Überprüfung, ob Update gelöscht wurde
        If strAktion <> "DEL" Then

            ' Überprüfung auf Mindestlänge der Postleitzahl
            If txbPostleitzahl.Text.Trim().Length = 0 Then
                MessageBox.Show("Das Feld Postleitzahl ist leer" & vbCrLf & vbCrLf & " Bitte die Daten anpassen", "Validierung")
                txbPostleitzahl.Focus()
                Return True
            End If

            ' Überprüfung auf Mindestlänge des Orts
            If txbOrt.Text.Trim().Length = 0 Then
                MessageBox.Show("Das Feld Ort ist leer" & vbCrLf & vbCrLf & "Bitte die Daten anpassen", "Validierung")
                txbOrt.Focus()
                Return True
            End If

            ' spezifische Prüfung für Deutschland: die Postleitzahl muss immer numerisch und 5-stellig sein
            If cbLand.SelectedValue = 1 Then
                ' 5-stellig
                If txbPostleitzahl.Text.Trim().Length <> 5 Then
                    MessageBox.Show("Die Postleitzahl ist nicht 5-stellig" & vbCrLf & vbCrLf & "Bitte die Daten anpassen", "Validierung")
                    Return True
                End If
                ' nur numerisch
                Dim strPostleitzahlTest As String = txbPostleitzahl.Text.Trim()
                Dim bolNichtNumerisch As Boolean = False
                For Each c As Char In strPostleitzahlTest.ToCharArray
                    If (c < "0"c OrElse c > "9"c) Then
                        bolNichtNumerisch = True
                    End If
                Next

                If bolNichtNumerisch = True Then
                    MessageBox.Show("Die Postleitzahl besteht" & vbCrLf & "nicht nur aus Ziffern!" & vbCrLf & vbCrLf & "Bitte die Daten anpassen", "Validierung")
                    Return True
                End If
            End If

            ' Variablen für die Vergleichsdatensätze
            Dim intOrtIdent As Integer = 0
            Dim strOrt As String = Nothing
            Dim strPostleitzahl As String = Nothing
            Dim bolPostfach As Boolean = False
            Dim bolSperre As Boolean = False
            Dim SRF_Quelle As Integer = 0
            Dim bolDelFlag As Boolean = False

            ' aktuellen Datensatz sichern
            Dim intOrtIdentAktuell As Integer = CInt(bs.Current("OrtIdent"))
            Dim strOrtAktuell As String = bs.Current("Ort")
            Dim strPostleitzahlAktuell As String = bs.Current("Postleitzahl")
            Dim bolPostfachAktuell As Boolean = bs.Current("Postfach")
            Dim bolSperreAktuell As Boolean = False
            ' Vorbereiten der Parameter:
            ' Einfügedatensatz behandelt extra
            Dim intLandIdent As Integer = 0
            Dim bolInsert As Boolean = False
            Dim bolFound As Boolean = False
            Dim bolSperreSetting As Boolean = False

            intLandIdent = CInt(bs.Current("LandIdent"))

            ' The view covers the whole table, not the DelFlag filter of bs, so soft-deleted rows
            ' also count as duplicates. A new record has OrtIdent 0, so every stored row is
            ' compared.
            Dim vdtblListe As New DataView(ds.Tables(strTabelle))
            vdtblListe.RowFilter = "OrtIdent <> " & bs.Current("OrtIdent")

            For Each vdrSuche As DataRowView In vdtblListe
                intOrtIdent = CInt(vdrSuche("OrtIdent"))
                strPostleitzahl = vdrSuche("Postleitzahl")
                strOrt = vdrSuche("Ort")
                SRF_Quelle = CInt(vdrSuche("LandIdent"))
                bolPostfach = vdrSuche("Postfach")
                bolSperre = vdrSuche("Sperre")
                bolDelFlag = vdrSuche("DelFlag")

                ' With Option Compare Text this comparison ignores case, so "Köln" and "köln" in
                ' the same Land count as the same Ort. Both sides are trimmed. The first match
                ' ends the loop; Sperre only changes the message.
                If strPostleitzahlAktuell.Trim = strPostleitzahl.Trim And strOrtAktuell.Trim = strOrt.Trim And intLandIdent = SRF_Quelle Then
                    bolFound = True
                    ' Wenn gesperrt, keine wiederholte Prüfung nöig
                    If bolSperre = True Then
                        bolSperreSetting = True
                        Exit For
                    End If
                    Exit For
                End If
            Next

            If bolFound = True Then
                If bolSperreSetting = True Then
                    MessageBox.Show("Der Ort ist schon vorhanden!" & vbCrLf & "Duplikat ist gesperrt!" & vbCrLf & vbCrLf & "Bitte die Daten anpassen", "Validierung")
                    Return True
                Else
                    MessageBox.Show("Der Ort ist schon vorhanden!" & vbCrLf & vbCrLf & "Bitte die Daten anpassen", "Validierung")
                    Return True
                End If

            End If
        End If
        Return False
    End Function
#End Region

#Region "FormClose"
    ' Event Close-Button
    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        Try
            strCloseWoher = "ABBRECHEN"
            Call Me.Close()
            strCloseWoher = "KREUZ"
        Catch ex As Exception
            Dim arr As String() = {Me.Name, "btnAbbrechen_Click", Err.Number, Err.Description, "Probleme beim Abbrechen (Änderungsrücksetzung oder Verlassen der Form)"}
            fctShowMessageError(arr, "Abbrechen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try
            strCloseWoher = "OK"
            Me.Close()
        Catch exc As Exception
            Dim arr As String() = {Me.Name, "btnAbbrechen_Click", Err.Number, Err.Description, "Probleme beim Abbrechen (Änderungsrücksetzung oder Verlassen der Form)"}
            fctShowMessageError(arr, "Parallelitätsverletzung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ' für den Handler fctFormSettings...
    Sub subLesenSettings()
        Try
            ' Mono lays the form out only on Show, where the grid gains the hidden panKopf's height: now, so a saved distance stays
            PerformLayout()
            Dim strLeserArray As String()
            Dim strSpaltenAttribute As String()
            Dim SI As New Size
            Dim diDataGridViewColumn As DataGridViewColumn

            SI = fctReadSize("frmOrte_Size", "A"c, Nothing)

            ' An empty size means nothing was saved or an earlier read failed, and the designer
            ' layout is kept.
            If Not SI.IsEmpty Then
                Size = fctReadSize("frmOrte_Size", "A"c, Nothing)
                Location = fctReadPoint("frmOrte_Location", "A"c, Nothing)

                ' A stored distance of 0 keeps the designer values, 219 and 313.
                scDGV__Daten.SplitterDistance = If(fctReadInt32("frmOrte_scDGV__Daten", "A"c, Nothing) = 0, scDGV__Daten.SplitterDistance, fctReadInt32("frmOrte_scDGV__Daten", "A"c, Nothing))
                scDaten__Steuerung.SplitterDistance = If(fctReadInt32("frmOrte_scDaten__Steuerung", "A"c, Nothing) = 0, scDaten__Steuerung.SplitterDistance, fctReadInt32("frmOrte_scDaten__Steuerung", "A"c, Nothing))

                ' The format is Name:DisplayIndex:Width per column, joined by semicolons, e.g.
                ' "Postleitzahl:2:60;Ort:3:200".
                strLeserArray = fctReadString("frmOrte_dgvDatenAnzeige_SI", "A"c, Nothing).Split(CChar(";")) ' mit ; wird jede Spalte aufgetrennt

                For Each strSpaltenAttributeEntry As String In strLeserArray
                    strSpaltenAttribute = strSpaltenAttributeEntry.Split(CChar(":")) ' jede Spalte wird mit Namen, DisplayIndex und Width übergeben, die Trennung erfolgt mit : 
                    ' An unknown column name or an entry with fewer than three parts ends in the
                    ' catch below.
                    diDataGridViewColumn = dgvDatenAnzeige.Columns(strSpaltenAttribute(0))
                    With diDataGridViewColumn
                        .DisplayIndex = CInt(strSpaltenAttribute(1))
                        ' Die Breite wird nur gesetzt, wenn die Spalte keine automatische Größenanpassung hat (NotSet oder None)
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                            .Width = CInt(strSpaltenAttribute(2))
                        End If
                    End With
                Next
            Else
                ' Mono's scaling of the form leaves the fixed Panel2 a few pixels high: the designer's distance again
                scDGV__Daten.SplitterDistance = 219
            End If
        Catch ex As Exception
            Dim arr As String() = {Me.Name, "subLesenSettings", Err.Number, Err.Description, "Fehler beim Lesen der Einstellungen"}
            fctShowMessageError(arr, "Lesen Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
            ' A stored size of 0,0 makes the next start fall back to the designer layout.
            ' bolSizeReset keeps this session from overwriting it on close.
            subWriteSize("frmOrte_Size", New Size(0, 0), "A"c, Nothing)
            bolSizeReset = True
        End Try
    End Sub

    ' für den Handler fctFormSettings...
    Sub subSchreibenSettings()
        Try
            If bolSizeReset Then
                Exit Sub
            End If
            subWriteSize("frmOrte_Size", Size, "A"c, Nothing)
            subWritePoint("frmOrte_Location", Location, "A"c, Nothing)
            subWriteInt32("frmOrte_scDGV__Daten", scDGV__Daten.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmOrte_scDaten__Steuerung", scDaten__Steuerung.SplitterDistance, "A"c, Nothing)

            Dim strSpaltenAttribute As New StringBuilder(2000)
            Dim intI As Integer = 0

            For Each Spalte As DataGridViewColumn In dgvDatenAnzeige.Columns
                intI = intI + 1
                If intI <> 1 Then
                    strSpaltenAttribute.Append(";")
                End If
                ' Writes the exact format that subLesenSettings reads back.
                strSpaltenAttribute.Append(Spalte.Name.ToString & ":" & Spalte.DisplayIndex.ToString & ":" & (Spalte.Width).ToString)
            Next

            subWriteString("frmOrte_dgvDatenAnzeige_SI", strSpaltenAttribute.ToString, "A"c, Nothing)

        Catch exc As Exception
            Dim arr As String() = {Me.Name, "subSchreibenSettings", Err.Number, Err.Description, "Fehler beim Schreiben der Einstellungen"}
            fctShowMessageError(arr, "Schreiben Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ' Mono validates every child when the form closes (.NET the active control only), which refuses
    ' the close for an empty number box and writes 0 for it into the row; the forms check their data.
    Public Overrides Function ValidateChildren() As Boolean
        Return True
    End Function

    ' Event Closing-Fenster
    Private Sub frmOrte_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' KREUZ           =   die Standardvariable des X beim Nichtfinden eines Namens
            ' ABBRECHEN       =   der Abbrechen-Button
            ' OK              =   der OK-Buton

            ' Standard-Eigenschaft auf den Wert NONE = 0 reagieren oder auf eine fehlgeleitete Schließung
            ' (Mono raises the close of a button's DialogResult before its Click, as UserClosing with the DialogResult set)
            If e.CloseReason = CloseReason.None Or DialogResult <> DialogResult.None Then
                e.Cancel = True
                ClosingFehlgeleitet = False
                Exit Sub
            End If

            ' Für den Rest Routinen hinterlegen
            Select Case strCloseWoher
                ' In "NEW" mode every path sets e.Cancel, so the form only closes from "EDIT"
                ' mode. A new row is saved or discarded and the list shown again.
                Case "KREUZ", "OK"
                    Select Case strAktion
                        Case "NEW"
                            ' Yes saves the new row; any other answer discards it.
                            Select Case fctCrossIncludeMonitoring("Einfügen fortsetzen?")
                                Case System.Windows.Forms.DialogResult.Yes
                                    ' validieren und dann inserieren bzw. updaten
                                    If fctValidierung() = True Then
                                        e.Cancel = True
                                        Exit Sub
                                    Else
                                        ' The following AcceptChanges clears the Added state so
                                        ' da.Update does not insert the row a second time.
                                        Try
                                            subNewRecord()
                                        Catch
                                            e.Cancel = True : Exit Sub
                                        End Try
                                        ' Filter aufheben und speichern
                                        bs.EndEdit()
                                        ds.AcceptChanges()
                                        bolChanges = True

                                        ' alle Buttons wieder aktivieren, da Close-Standard
                                        ' Ausnahme:  die subCrossFilterNeueingabeBT()-Prozedur
                                        btnInsert.Enabled = True
                                        btnDelete.Enabled = True
                                        dgvDatenAnzeige.Enabled = True
                                        btnAbbrechen.Text = "Abbrechen"
                                        btnOK.Text = "OK"

                                        strAktion = "EDIT"
                                        Text = arrFormText(0)

                                        e.Cancel = True
                                        ' Recomputes the buttons from ZR, because the lines above
                                        ' enable Neu and Löschen regardless of rights.
                                        subZR()
                                        Exit Sub
                                    End If
                                Case Else
                                    ' Normale Aktion: Rückabwicklung mit EndEdit und RejectChanges der Stammdaten
                                    bs.EndEdit()
                                    ds.RejectChanges()

                                    ' alle Buttons wieder aktivieren, da Close-Standard
                                    ' Ausnahme: die subCrossFilterNeueingabeBT()-Prozedur
                                    btnInsert.Enabled = True
                                    btnDelete.Enabled = True
                                    dgvDatenAnzeige.Enabled = True
                                    btnAbbrechen.Text = "Abbrechen"
                                    btnOK.Text = "OK"

                                    strAktion = "EDIT"
                                    Text = arrFormText(0)

                                    e.Cancel = True

                                    If dgvDatenAnzeige.CurrentRow IsNot Nothing Then
                                        dgvDatenAnzeige.CurrentRow.Selected = True
                                    End If

                                    subZR()
                                    Exit Sub
                            End Select

                        Case Else
                            ' Ende aller Eingabefelder (er wird false zurückliefern, wenn alles akzeptiert ist)
                            bs.EndEdit()

                            If ds.HasChanges = True Then
                                Select Case fctCrossCloseMonitoring()
                                    Case Windows.Forms.DialogResult.Yes
                                        If fctValidierung() = True Then
                                            e.Cancel = True

                                            ' Validierung liefert TRUE
                                            ' > form und datenbank bleiben offen

                                            Exit Sub
                                        Else
                                            bs.EndEdit()

                                            ' False means the update failed or the user chose to
                                            ' reload after a conflict, so the form stays open.
                                            If fctUpdate() = False Then
                                                e.Cancel = True
                                                Exit Sub
                                            End If
                                        End If
                                    Case Else
                                        ds.RejectChanges()
                                End Select
                            End If

                            subZR()
                    End Select

                Case "ABBRECHEN"
                    Select Case strAktion
                        Case "NEW"
                            ' This is the reverse of the OK path: Yes discards the new row, any
                            ' other answer saves it.
                            Select Case fctCrossIncludeMonitoring("Abbrechen fortsetzen?")
                                Case System.Windows.Forms.DialogResult.Yes
                                    ' Rückabwicklung mit CancelEdit und RejectChanges der Stammdaten
                                    bs.CancelEdit()
                                    ds.RejectChanges()

                                    ' alle Buttons wieder aktivieren, da Close-Standard
                                    ' Ausnahme:  die subCrossFilterNeueingabeBT()-Prozedur
                                    btnInsert.Enabled = True
                                    btnDelete.Enabled = True
                                    dgvDatenAnzeige.Enabled = True
                                    btnAbbrechen.Text = "Abbrechen"
                                    btnOK.Text = "OK"

                                    strAktion = "EDIT"
                                    Text = arrFormText(0)

                                    e.Cancel = True

                                    If dgvDatenAnzeige.CurrentRow IsNot Nothing Then
                                        dgvDatenAnzeige.CurrentRow.Selected = True
                                    End If


                                    subZR()
                                    Exit Sub
                                Case Else
                                    ' validieren und dann inserieren bzw. updaten
                                    If fctValidierung() = True Then
                                        e.Cancel = True
                                        Exit Sub
                                    Else
                                        Try
                                            subNewRecord()
                                        Catch
                                            e.Cancel = True : Exit Sub
                                        End Try
                                        ' Filter aufheben und speichern
                                        bs.EndEdit()
                                        ds.AcceptChanges()
                                        bolChanges = True

                                        ' alle Buttons wieder aktivieren, da Close-Standard
                                        ' Ausnahme:  die subCrossFilterNeueingabeBT()-Prozedur
                                        btnInsert.Enabled = True
                                        btnDelete.Enabled = True
                                        dgvDatenAnzeige.Enabled = True
                                        btnAbbrechen.Text = "Abbrechen"
                                        btnOK.Text = "OK"

                                        strAktion = "EDIT"
                                        Text = arrFormText(0)

                                        e.Cancel = True

                                        subZR()
                                        Exit Sub
                                    End If
                            End Select
                        Case Else
                            ' Ende aller Eingabefelder (er wird false zurückliefern, wenn alles akzeptiert ist)
                            bs.EndEdit()

                            If ds.HasChanges = True Then
                                ' Yes discards the changes; any other answer validates and saves.
                                Select Case fctCrossCancelMonitoring()
                                    Case Windows.Forms.DialogResult.Yes
                                        ds.RejectChanges()
                                    Case Else
                                        If fctValidierung() = True Then
                                            e.Cancel = True
                                            Exit Sub
                                        Else
                                            bs.EndEdit()

                                            If fctUpdate() = False Then
                                                e.Cancel = True
                                                Exit Sub
                                            End If
                                        End If
                                End Select
                            End If

                            subZR()
                    End Select
            End Select

            ' Aufrufen der Sub zum Schreiben der Einstellungen
            subSchreibenSettings()

            ' Form-Rückgabewert festlegen für den variablen Aufruf
            If bolChanges = True Then
                ' Yes tells the caller that something was saved during this session; No that
                ' nothing was written.
                Me.DialogResult = Windows.Forms.DialogResult.Yes
            Else
                Me.DialogResult = Windows.Forms.DialogResult.No
            End If

        Catch ex As Exception
            Dim arr As String() = {Me.Name, "Form_Closing", Err.Number, Err.Description, "Probleme beim Schließen der Form"}
            fctShowMessageError(arr, "Form Schließen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

#End Region

#Region "Fallback-Sicherung in einer Update-Aktion"
    ' Texte löschen am Beginn und Ende
    Private Sub txbOrt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txbOrt.LostFocus
        Try
            ' LostFocus aufrufen für die Übergabe der Textbox an die Eingenschaft des Binding-Managers
            bs.Current("Ort") = txbOrt.Text.Trim
            txbOrt.Text = txbOrt.Text.Trim
        Catch exc As Exception
            MessageBox.Show("Es ist ein Fehler aufgetreten!")
        End Try
    End Sub

    Private Sub txbPostleitzahl_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txbPostleitzahl.LostFocus
        Try
            ' LostFocus aufrufen für die Übergabe der Textbox an die Eingenschaft des Binding-Managers
            bs.Current("Postleitzahl") = txbPostleitzahl.Text.Trim
            txbPostleitzahl.Text = txbPostleitzahl.Text.Trim
        Catch exc As Exception
            MessageBox.Show("Es ist ein Fehler aufgetreten!")
        End Try
    End Sub
#End Region

#Region "Sortierungen"
    Sub subSortieren()
        ' Runs only when bolSort is set and clears it, so one request sorts once. "ORT" sorts by
        ' SORT_Ort, Ort, Postleitzahl; anything else by SORT_Plz, Postleitzahl.
        If bolSort = True Then
            If strSortGruppe = "ORT" Then
                bs.Sort = "SORT_Ort ASC, Ort ASC, Postleitzahl ASC"
            Else
                bs.Sort = "SORT_Plz ASC, Postleitzahl ASC"
            End If

            ' Sort-Flag auf false
            bolSort = False

            ' Ausgabe der aktuellen Position
            bs.Position = intAktuellePosition
        End If
    End Sub

    ' aktuelle BS-ComboBox-Zeile festhalten
    Private Sub dgvDatenAnzeige_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDatenAnzeige.RowEnter
        ' Stores one more than bs.Position, so position 4 is kept as 5. subSortieren writes this
        ' value back unchanged.
        intAktuellePosition = bs.Position + 1 ' Werte werden sonst jeweils verschoben (von 1 bis n-1 statt 1 bis n)
    End Sub
#End Region

#Region "Exception: Löschung der 0-Werte, da diese als Platzhalter verwendet werden, in der DB aber NULL stehen muss"
    Private Sub nudSRFPlz_LostFocus(sender As Object, e As EventArgs) Handles nudSRFPlz.LostFocus
        Try
            ' Zero stands for "no sort value" and is stored as DBNull, and the box then shows
            ' empty text. The designer maximum of 255 matches the TinyInt range of the parameter.
            ' Any exception is ignored.
            bs.Current("SRF_Postleitzahl") = IIf(nudSRFPlz.Text = 0, DBNull.Value, nudSRFPlz.Text)
            nudSRFPlz.Text = IIf(nudSRFPlz.Text = 0, "", nudSRFPlz.Text)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub nudSRFOrt_LostFocus(sender As Object, e As EventArgs) Handles nudSRFOrt.LostFocus
        Try
            bs.Current("SRF_Ort") = IIf(nudSRFOrt.Text = 0, DBNull.Value, nudSRFOrt.Text)
            nudSRFOrt.Text = IIf(nudSRFOrt.Text = 0, "", nudSRFOrt.Text)
        Catch ex As Exception
        End Try
    End Sub
#End Region
End Class
