' Edits the table of quantity units that the stored procedure usp_SelectMeKomplex loads. A grid
' and a set of detail controls share one BindingSource over a DataSet, so selecting a grid row
' shows its fields in the detail controls, and editing either one writes the same DataRow.
' Form_Load builds the data objects, then the grid columns and bindings, then restores the saved
' layout; Form_Shown applies the access flags held in ZR. Edits are saved when the user leaves a
' grid row (RowValidating calls fctAktion) or closes the form, while a new row goes to the
' database through its own stored procedure in subNewRecord. The string strAktion ("EDIT", "NEW",
' "DEL") is the mode that fctAktion, fctUpdate and FormClosing switch on, and Option Compare Text
' makes every string "=" here ignore case, which affects the group tests and the duplicate search.
Option Compare Text
Imports System.Data.SqlClient
Public Class frmMe
    ' datenobjekte und variablen

    Private da As SqlDataAdapter
    Private ds As DataSet
    Private cmd As SqlCommand
    Private con As SqlConnection
    ''' <summary>
    ''' The one BindingSource shared by the grid and every detail control. Its Filter hides rows
    ''' whose DelFlag is set, and bs.Current is the DataRowView that all handlers read and write.
    ''' </summary>
    Private bs As BindingSource
    Private cb As SqlCommandBuilder

    ''' <summary>
    ''' Gate for dgvDatenAnzeige_RowValidating. It is False until Form_Load has finished and again
    ''' while btnInsert_Click prepares a new row, so row changes made by the code itself trigger no
    ''' save.
    ''' </summary>
    Dim bolStart As Boolean = False
    ''' <summary>
    ''' Mode of the form. It is "EDIT" normally, "NEW" from btnInsert_Click until FormClosing ends
    ''' the insert, and "DEL" from btnDelete_Click until fctAktion has handled the flagged row.
    ''' </summary>
    Dim strAktion = "EDIT"
    Dim bolAktionOK As Boolean = False
    ''' <summary>
    ''' True while the grid lacks focus. RowValidating then skips saving, so moving focus into the
    ''' detail controls does not save the row being edited.
    ''' </summary>
    Dim bolLostDGV As Boolean = False
    ''' <summary>
    ''' Set once an insert or update has reached the database; FormClosing turns it into
    ''' DialogResult Yes, otherwise No.
    ''' </summary>
    Dim bolChanges As Boolean = False
    Dim bolSort As Boolean = False
    Dim strSortGruppe As String = Nothing
    Dim strWertvergleich As String
    ''' <summary>
    ''' Written by dgvDatenAnzeige_RowEnter and assigned back to bs.Position by subSortieren after
    ''' the sort order is set.
    ''' </summary>
    Dim intAktuellePosition As Integer
    Dim intAktion As Integer = 0
    Dim strTabelle = "ME"
    ''' <summary>
    ''' Form titles by index: 0 for normal editing, 1 while a row is inserted, 2 while a deletion is
    ''' being confirmed.
    ''' </summary>
    Dim arrFormText() As String = {"Mengen-Einheiten", "Mengen-Einheiten einfügen", "Mengen-Einheiten löschen"}
    ''' <summary>
    ''' Records which control started the close. "KREUZ" is the default, covering the close box and
    ''' any other close; the two buttons set "OK" and "ABBRECHEN". FormClosing handles "KREUZ" and
    ''' "OK" in the same branch.
    ''' </summary>
    Dim strCloseWoher As String = "KREUZ"
    Dim ClosingFehlgeleitet As Boolean = False
    Dim strMessageboxText As String
    Dim strMessageboxTitel As String
    Dim drResult As DialogResult
    ''' <summary>
    ''' Set when reading the layout failed. subSchreibenSettings then writes nothing, so the zero
    ''' size stored by the Catch in subLesenSettings survives this session.
    ''' </summary>
    Dim bolSizeReset As Boolean = False
#Region "Setzen der Zugriffsrechte"
    Private _Aussensteuerung As Boolean
    Public Property Aussensteuerung As Boolean
        Get
            Return _Aussensteuerung
        End Get
        Set(ByVal value As Boolean)
            _Aussensteuerung = value
        End Set
    End Property
    ''' <summary>
    ''' Flags read by subZR at indexes 1 to 3; the caller must assign the array before the form is
    ''' shown.
    ''' </summary>
    Private _ZR As Boolean()
    Public Property ZR As Boolean()
        Get
            Return _ZR
        End Get
        Set(ByVal value As Boolean())
            _ZR = value
        End Set
    End Property
    ''' <summary>
    ''' Access flags are applied on Shown, after Form_Load has created the bindings, so the controls
    ''' subZR switches already hold their data.
    ''' </summary>
    Private Sub Form_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Call subZR()
    End Sub
    ''' <summary>
    ''' Enables controls from the ZR flags: index 1 unlocks both group boxes, index 2 the insert
    ''' button, index 3 the delete button; index 0 is not read. All four are disabled first, so
    ''' calling this again resets whatever insert mode changed. If ZR is Nothing or has fewer than
    ''' four entries, the exception is reported and every control not yet enabled stays disabled.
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
        Catch myErr As Exception
            Dim strMessage() As String = {Me.Name, "subZR", Err.Number, Err.Description, "Fehler beim Setzen der Zugriffsrechte"}
            fctShowMessageError(strMessage, "Zugriffs-Rechte", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
#End Region
#Region "Vorbereiten des Forms - Load etc."
    '
    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' hol die Connection zur DB
        Call MakeDatenPool(False)
        'aktuelle DB suchen und zuweisen
        Call subDBZugriff()

        'belegen des Bindingsource mit der Datatable für das Grid und die Details
        Call subDatenBindung()

        'lesen von Settings für form und dgv
        Call subLesenSettings()


        'Anzeige auf Kopfdaten
        Me.Text = arrFormText(0)


        'Setzen der einheitlichen Schriftart auf allen Controls (Änderung über das Modul möglich)
        Call subControlStyle(Me, False, False)
        ttGruppe.Active = subReadBoolean("SysQuickInfo", CChar("A"))
        'Selektieren der ersten Zeile im dgv
        Call dgvDatenAnzeige.Focus()
        ' Selects the first grid row. This step expects the filtered table to yield at least one
        ' row, since Rows(0) throws on an empty grid.
        dgvDatenAnzeige.Rows(0).Selected = True

        ' Set last, so the row changes caused by binding and selecting above do not run the save
        ' logic in RowValidating.
        bolStart = True

    End Sub
    '
    Sub subDBZugriff()
        'Zunächst aktuelle DB suchen und zuweisen
        subAktuelleDatenbank()

        'Initialisierungen..
        Dim intResult As Integer
        ' The connection string is the shared strConnectionString, read after subAktuelleDatenbank
        ' has run. The same SqlConnection object is later reused by subNewRecord and by the update
        ' command.
        Dim strCon As String = strConnectionString
        intResult = Nothing
        Try
            con = New SqlConnection
            con.ConnectionString = strCon
            ds = New DataSet
            cmd = New SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            ' SQL Prozedur für Bindingsource mit allen Mengeneinheiten
            cmd.CommandText = "usp_SelectMeKomplex"
            ' Dataadapter definieren und Verbindung zum Command herstellen
            da = New SqlDataAdapter(cmd)
            ' AddWithKey loads the primary key and column details along with the data; the command
            ' builder's generated commands rely on them. It also leaves MeIdent read-only, which
            ' the loop below lifts.
            da.MissingSchemaAction = MissingSchemaAction.AddWithKey

            ' Daten holen via Dataadapter und den Commands und abspeichern in DataSet
            ds.EnforceConstraints = False
            ' Constraints are checked only once, when EnforceConstraints is switched back on. Rows
            ' that break them then raise an exception, which the Catch reports.
            intResult = da.Fill(ds, strTabelle)
            ds.EnforceConstraints = True
            ' Commandbuilder für inserts, updates, deletes
            cb = New SqlCommandBuilder(da)

            'bindingsource mit ds füllen
            bs = New BindingSource()
            bs.DataSource = ds
            bs.DataMember = strTabelle
            ' Soft-deleted rows stay in the DataTable but never reach the grid or the detail
            ' controls.
            bs.Filter = "DelFlag = 0"

            ' MeIdent must be writable because btnInsert_Click sets it to 0 and subNewRecord
            ' writes the identity returned by the database into it.
            For Each dc As DataColumn In ds.Tables.Item(strTabelle).Columns
                'Read Only für MeIdent per default aufheben
                If dc.ColumnName = "MeIdent" Then dc.ReadOnly = False
            Next
        Catch myErr As Exception
            Dim strMessage() As String = {Me.Name, "subDBZugriff", Err.Number, Err.Description, "Fehler bei Datenbankzugriff"}
            fctShowMessageError(strMessage, "Datenbankzugriff", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub
    ''' <summary>
    ''' Builds the twelve grid columns in code, adds them to the grid, then binds the grid and the
    ''' detail controls to bs. The column Name values are the keys subLesenSettings and
    ''' subSchreibenSettings use for the saved layout. A saved name that no longer exists makes
    ''' subLesenSettings fail and reset the stored size.
    ''' </summary>
    Public Sub subDatenBindung()
        Try
            ' Spaltenübersicht für die Daten im DGV dgvAnzeige (Übersicht Zuordnung DB-Tabellenfeld zu gewünschten Spaltenmerkmalen im DGV)
            '        | Name | Header Text | Data Binding | Anzeige | Sicht | Autoanpassung | Index |
            '        | MeIdent | Me Id | 
            '        | DelFlag | DelFlag | 
            '        | MeBezKurz | Me Kurzbez | 
            '        | MeBez | Me Bezeichnung | 
            '        | MeGruppe | Me Gruppe | 
            '        | SRFGruppe | SRF Gruppe | 
            '        | BasisMe | Basis-Me | 
            '        | BasisfaktorWert | BasisfaktorWert | 
            '        | BasisfaktorPot | BasisfaktorPot | 
            '        | BasisMeIdent | BasisMeIdent | 
            '        | SRF | SRF Me-Bez | 
            '        | Sperre | Sperre | 


            ' Erstellen eines neuen ColumnBuilders für das gewünschte Spaltenformat
            Dim dgvColumnMeIdent As New DataGridViewTextBoxColumn
            Dim dgvColumnDelFlag As New DataGridViewCheckBoxColumn
            Dim dgvColumnMeKurzbez As New DataGridViewTextBoxColumn
            Dim dgvColumnMeBez As New DataGridViewTextBoxColumn
            Dim dgvColumnMeGruppe As New DataGridViewTextBoxColumn
            Dim dgvColumnSRFGruppe As New DataGridViewTextBoxColumn
            Dim dgvColumnBasisMe As New DataGridViewCheckBoxColumn
            Dim dgvColumnBasisfaktorWert As New DataGridViewTextBoxColumn
            Dim dgvColumnBasisfaktorPot As New DataGridViewTextBoxColumn
            Dim dgvColumnBasisMeIdent As New DataGridViewTextBoxColumn
            Dim dgvColumnSRF As New DataGridViewTextBoxColumn
            Dim dgvColumnSperre As New DataGridViewCheckBoxColumn

            ' Programmlogik
            Dim dgvStyleSRF As DataGridViewCellStyle
            ' Eintragen der Datenbank Werte bzw. Eigenschaften des Feldes (Read Only, autoincrement usw.)
            ' Spalten Ident 
            With dgvColumnMeIdent
                .DataPropertyName = "MeIdent"
                .HeaderText = "MeIdent"
                .Name = "MeIdent"
                .Visible = False
            End With
            ' Spalten DelFlag
            With dgvColumnDelFlag
                .DataPropertyName = "DelFlag"
                .HeaderText = "DelFlag"
                .Name = "DelFlag"
                .Visible = False
            End With
            ' Spate MeBezeichnung Kurz
            With dgvColumnMeKurzbez
                .DataPropertyName = "MeBezeichnungKurz"
                .HeaderText = "Me Kurzbez."
                .Name = "MeBezeichnungKurz"
                .Visible = True
            End With
            ' Spate MeBezeichnung
            With dgvColumnMeBez
                .DataPropertyName = "MeBezeichnung"
                .HeaderText = "Me Bezeichnung"
                .Name = "MeBezeichnung"
                .Visible = True
                ' Fill makes this column take the remaining width, so subLesenSettings restores
                ' only its display position, not a width.
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With
            ' Spate MeGruppe
            With dgvColumnMeGruppe
                .DataPropertyName = "MeGruppe"
                .HeaderText = "Me Gruppe"
                .Name = "MeGruppe"
                .Visible = True
            End With
            ' Spalte SRFGruppe
            dgvStyleSRF = New DataGridViewCellStyle()
            ' Cells whose field is DBNull, as SRFGruppe is when the database holds NULL, show
            ' "..." centred instead of an empty cell.
            dgvStyleSRF.NullValue = "..."
            dgvStyleSRF.Alignment = DataGridViewContentAlignment.MiddleCenter
            With dgvColumnSRFGruppe
                .DefaultCellStyle = dgvStyleSRF
                .DataPropertyName = "SRFGruppe"
                .HeaderText = "SRF Gruppe"
                .Name = "SRFGruppe"
                .Visible = True
            End With
            ' Spalte BasisMe
            With dgvColumnBasisMe
                .DataPropertyName = "BasisMe"
                .HeaderText = "Basis"
                .Name = "BasisMe"
                .Visible = False
            End With
            ' Spalte BasisfaktorWert
            With dgvColumnBasisfaktorWert
                .DataPropertyName = "BasisfaktorWert"
                .HeaderText = "BasisfaktorWert"
                .Name = "BasisfaktorWert"
                .Visible = False
            End With
            ' Spalte BasisfaktorPotenz
            With dgvColumnBasisfaktorPot
                .DataPropertyName = "BasisfaktorPotenz"
                .HeaderText = "BasisfaktorPotenz"
                .Name = "BasisfaktorPotenz"
                .Visible = False
            End With
            ' Spalte BasisMeIdent
            With dgvColumnBasisMeIdent
                .DataPropertyName = "BasisMeIdent"
                .HeaderText = "BasisMeIdent"
                .Name = "BasisMeIdent"
                .Visible = False
            End With
            ' Spalte SRF
            dgvStyleSRF = New DataGridViewCellStyle()
            dgvStyleSRF.NullValue = "..."
            dgvStyleSRF.Alignment = DataGridViewContentAlignment.MiddleCenter
            With dgvColumnSRF
                .DefaultCellStyle = dgvStyleSRF
                .DataPropertyName = "SRF"
                .HeaderText = "SRF Me-Bez."
                .Name = "SRF"
                .SortMode = DataGridViewColumnSortMode.Automatic
                .Visible = True
            End With
            ' Spalte Sperre
            With dgvColumnSperre
                .DataPropertyName = "Sperre"
                .HeaderText = "Sperre"
                .Name = "Sperre"
                .SortMode = DataGridViewColumnSortMode.Automatic
                .Visible = True
            End With

            ' Hinzufügen aller Spalten zum dgv
            With dgvDatenAnzeige
                ' The order of Add gives each column's starting DisplayIndex, which a saved layout
                ' then overrides.
                .Columns.Add(dgvColumnMeIdent)
                .Columns.Add(dgvColumnDelFlag)
                .Columns.Add(dgvColumnMeKurzbez)
                .Columns.Add(dgvColumnMeBez)
                .Columns.Add(dgvColumnMeGruppe)
                .Columns.Add(dgvColumnSRFGruppe)
                .Columns.Add(dgvColumnBasisMe)
                .Columns.Add(dgvColumnBasisfaktorWert)
                .Columns.Add(dgvColumnBasisfaktorPot)
                .Columns.Add(dgvColumnBasisMeIdent)
                .Columns.Add(dgvColumnSRF)
                .Columns.Add(dgvColumnSperre)
            End With

            ' Einstellung der Ausrichtung für die Titel der Kategorie-Spalten
            dgvDatenAnzeige.Columns.Item("SRFGruppe").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' These lines replace the Automatic sort mode set on SRF and Sperre above. None of the
            ' three columns sorts on a header click; bs.Sort in subSortieren decides the order.
            dgvDatenAnzeige.Columns.Item("SRFGruppe").SortMode = DataGridViewColumnSortMode.NotSortable
            dgvDatenAnzeige.Columns.Item("SRF").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvDatenAnzeige.Columns.Item("SRF").SortMode = DataGridViewColumnSortMode.NotSortable
            dgvDatenAnzeige.Columns.Item("Sperre").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvDatenAnzeige.Columns.Item("Sperre").SortMode = DataGridViewColumnSortMode.NotSortable

            With dgvDatenAnzeige
                ' Die Datenquelle für dgv und den Controls
                .DataSource = bs
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            End With

            ' Specials
            ' Zuweisung der Daten aus dem Original-Dataset für alle Controls welche direkt gebunden werden sollen
            txbMeKB.DataBindings.Add("Text", bs, "MeBezeichnungKurz")
            txbMeBez.DataBindings.Add("Text", bs, "MeBezeichnung")
            cbMeGruppe.DataBindings.Add("Text", bs, "MeGruppe")
            ' The number box is bound through its Text property, so the bigint value travels as
            ' text in both directions.
            nbBasisfaktorWert.DataBindings.Add("Text", bs, "BasisfaktorWert") 'Datentyp bigint von Datenbank ist sehr groß
            nupBasisfaktorPotenz.DataBindings.Add("Text", bs, "BasisfaktorPotenz")
            chbMe.DataBindings.Add("Checked", bs, "BasisMe", True)
            nupSRF_Gruppe.DataBindings.Add("Text", bs, "SRFGruppe")
            nupSRF_Bezeichnung.DataBindings.Add("Text", bs, "SRF")
            ' The base-unit choices come from the table "MeAnzahlPro" of dsCrossRefArtikel, not
            ' from ds. A unit inserted here is therefore not in this list unless that other
            ' DataSet holds it.
            Dim DV As DataView = New DataView(dsCrossRefArtikel.Tables("MeAnzahlPro"))
            With cbBasisMeIdent
                .BeginUpdate()

                .DisplayMember = "MeBezeichnungKurz"
                .ValueMember = "MeIdent"
                .DataSource = DV

                .EndUpdate()
                ' SelectedValue is bound only after DataSource is set, so the stored BasisMeIdent
                ' is matched against the MeIdent values already loaded into the list.
                .DataBindings.Add("SelectedValue", bs, "BasisMeIdent")
            End With
            chbSperre.DataBindings.Add("Checked", bs, "Sperre", True)
        Catch myErr As Exception
            Dim strMessage() As String = {Me.Name, "subDatenBindung", Err.Number, Err.Description, "Fehler bei Datenbindung"}
            fctShowMessageError(strMessage, "Datenbindung", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    '
#End Region
#Region "Aktionen"

    ' Wird gestartet, wenn ein Datensatz eingefügt werden soll
    Public Sub subNewRecord()
        Try
            ' ConnectionString can be assigned only while the connection is closed; the Finally
            ' below closes it after every call.
            con.ConnectionString = strConnectionString
            ' Vorbereiten der command's (Speicherprozeduren)
            Dim cmdInsert As New SqlCommand
            cmdInsert.Connection = con
            cmdInsert.CommandType = CommandType.StoredProcedure
            ' The row is inserted through usp_IdentityNewMe rather than the adapter, so the new
            ' key comes back through the output parameter @identity.
            cmdInsert.CommandText = "usp_IdentityNewMe"
            With cmdInsert.Parameters
                .Add("@DelFlag", SqlDbType.Bit).Value = bs.Current("DelFlag")
                .Add("@MeBezeichnungKurz", SqlDbType.VarChar, 10).Value = bs.Current("MeBezeichnungKurz")
                .Add("@MeBezeichnung", SqlDbType.VarChar, 30).Value = bs.Current("MeBezeichnung")
                .Add("@MeGruppe", SqlDbType.VarChar, 15).Value = bs.Current("MeGruppe")
                ' Zero and DBNull are both sent as NULL, here and for SRF below: SRFGruppe 0
                ' reaches the database as NULL, SRFGruppe 2 as 2. AndAlso keeps the comparison
                ' with 0 from running on a DBNull value.
                .Add("@SRFGruppe", SqlDbType.TinyInt).Value = If(IsDBNull(bs.Current("SRFGruppe")) = False AndAlso bs.Current("SRFGruppe") <> 0, bs.Current("SRFGruppe"), DBNull.Value)
                .Add("@BasisMe", SqlDbType.Bit).Value = bs.Current("BasisMe")
                .Add("@BasisfaktorWert", SqlDbType.BigInt).Value = bs.Current("BasisfaktorWert")
                .Add("@BasisfaktorPotenz", SqlDbType.SmallInt).Value = bs.Current("BasisfaktorPotenz")
                .Add("@BasisMeIdent", SqlDbType.SmallInt).Value = bs.Current("BasisMeIdent")
                .Add("@SRF", SqlDbType.TinyInt).Value = If(IsDBNull(bs.Current("SRF")) = False AndAlso bs.Current("SRF") <> 0, bs.Current("SRF"), DBNull.Value)
                .Add("@Sperre", SqlDbType.Bit).Value = bs.Current("Sperre")
                ' The value read after ExecuteNonQuery becomes the row's MeIdent, the key the
                ' WHERE clause of fctCreateUpdateCommand later looks up.
                .Add("@identity", SqlDbType.SmallInt).Direction = ParameterDirection.Output ' Key Field wichtig für Master-Details
            End With

            ' Verbindung zur DB aufbauen
            If con.State = ConnectionState.Closed Then con.Open()

            ' Stored Procedure ausführen
            cmdInsert.ExecuteNonQuery()

            ' Auslesen des MeIdent vom Sql-Server um ihn im Datenset zu speichern
            bs.Current("MeIdent") = cmdInsert.Parameters("@identity").Value
            ' Marks the inserted row as Unchanged, so a later da.Update does not insert it a
            ' second time. This accepts every pending change in the DataSet, not only this row.
            ' Mono drops a pending AddNew row on AcceptChanges, so the new row is ended first.
            bs.EndEdit()
            ds.AcceptChanges()
            ' Ausführen des Sort-Abgleichs
            Call subSortieren()
        Catch myErr As Exception
            Dim strMessage() As String = {Me.Name, "subNewRecord", Err.Number, Err.Description, "Anlegen eines Datensatzes nicht möglich"}
            fctShowMessageError(strMessage, "Neuer Ort", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            ' Rethrown after the message so that FormClosing, which wraps this call in its own
            ' Try, cancels the close and stays in NEW mode.
            Throw
        Finally
            con.Close()
        End Try

    End Sub
    '
    Private Sub btnInsert_Click(sender As Object, e As EventArgs) Handles btnInsert.Click
        ' Notwendige zeitweise Initialisierungen
        Try
            ' A pending edit of the row being left is saved or discarded first, as on a row change;
            ' the AcceptChanges or RejectChanges that ends the insert would drop it unwritten.
            If fctAktion() Then Exit Sub

            gbDaten.Enabled = True
            gbSteuerung.Enabled = True

            ' With bolStart False, RowValidating stays silent while AddNew moves the position and
            ' the defaults below are written.
            bolStart = False
            dgvDatenAnzeige.Enabled = False
            ' The grid stays disabled while the new row is edited. Leaving NEW mode happens only
            ' through FormClosing.
            ' Mono leaves the position on the old row after AddNew.
            bs.Position = bs.IndexOf(bs.AddNew())
            Me.Text = arrFormText(1)


            ' Zuweisung der nicht datengebundenen Formularfelder (bei Bedarf)
            bs.Current("MeIdent") = 0
            bs.Current("DelFlag") = False
            chbMe.Checked = False
            bs.Current("BasisMe") = False
            chbSperre.Checked = False
            bs.Current("Sperre") = 0
            bs.Current("BasisfaktorWert") = 0
            nbBasisfaktorWert.Text = 0
            bs.Current("BasisfaktorPotenz") = 0
            nupBasisfaktorPotenz.Text = 0
            bs.Current("BasisMeIdent") = 0
            cbBasisMeIdent.SelectedValue = 0

            ' With empty names, fctValidierung refuses the row until the user has typed both names
            ' and chosen a group.
            bs.Current("MeBezeichnungKurz") = ""
            bs.Current("MeBezeichnung") = ""
            bs.Current("MeGruppe") = ""

            'UI beeinflussen
            btnInsert.Enabled = False
            btnDelete.Enabled = False
            dgvDatenAnzeige.Enabled = False
            btnAbbrechen.Text = "Verwerfen"
            btnOK.Text = "Sichern"
            _01lblErgebnisWert.Text = "Kein Ergebnis"
            'Aktion
            strAktion = "NEW"
            Me.Text = arrFormText(1)

            bolStart = True
            ClosingFehlgeleitet = True
        Catch myErr As Exception
            Dim strMessage() As String = {Me.Name, "btnInsert_Click", Err.Number, Err.Description, "Probleme beim Anlegen eines neuen Records"}
            fctShowMessageError(strMessage, "Neuer Datensatz", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ' Löschabsicht-Flag für DB-Messaging setzen!
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Try
            'ein Flag auf True setzen - Datensatz wird beim Speichern dann zum Löschflag - NICHT GELÖSCHT/ENTFERNT!!
            bs.Current("DelFlag") = True
            strAktion = "DEL"
            Me.Text = arrFormText(2)
            ' The result is not needed here: in "DEL" mode fctValidierung skips every check and
            ' returns False.
            Call fctAktion()
        Catch myErr As Exception
            Dim strMessage() As String = {Me.Name, "btnDelete_Click", Err.Number, Err.Description, "Probleme beim Löschen des Datensatzes"}
            fctShowMessageError(strMessage, "Löschen Datensatz", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try

    End Sub


    ' BindingsourceEND
    Public Function fctAktion() As Boolean
        ' Commits the pending edit first, so a value just typed into a bound control counts in
        ' HasChanges. With changes present, it validates and then saves or discards them according
        ' to strAktion. It returns True only when fctValidierung reported a problem, which callers
        ' use to keep the user on the row. Every other path, including errors, ends without Return
        ' and yields False; in "NEW" mode no Case matches, so only the validation runs.
        Try
            bs.EndEdit()

            If ds.HasChanges() Then

                If fctValidierung() Then
                    Return True
                Else
                    Select Case strAktion
                        Case "EDIT"
                            ' Any answer other than Yes discards every pending change in ds, not
                            ' only those of the current row.
                            If fctCrossChangeMonitoring() = DialogResult.Yes Then

                                Call fctUpdate()
                            Else
                                Call bs.EndEdit()

                                Call ds.RejectChanges()
                            End If

                        Case "DEL"
                            If fctCrossDeleteMonitoring() = DialogResult.Yes Then
                                Call fctUpdate()

                                ' Back to "EDIT" either way. Once EndEdit commits the flag, the
                                ' DelFlag filter hides the row; RejectChanges in the other branch
                                ' brings it back.
                                strAktion = "EDIT"

                            Else
                                Call ds.RejectChanges()
                                strAktion = "EDIT"
                            End If
                            Me.Text = arrFormText(0)
                    End Select
                End If
            End If
        Catch myErr As Exception
            Dim strMessage() As String = {Me.Name, "fctAktion()", Err.Number, Err.Description, "Fehler aufgetreten. Bitte verständigen Sie den Systemadministrator!"}
            fctShowMessageError(strMessage, "Speichern", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Function
    '
    ' UPDATE
    Public Function fctUpdate() As Boolean
        ' Saves edits and soft deletes. The hand-built UPDATE replaces the adapter's UpdateCommand
        ' each time, da.Update writes the changed rows of the table, and the view is re-sorted.
        ' True means saved or deliberately discarded; False tells FormClosing to keep the form
        ' open.
        Try
            da.UpdateCommand = fctCreateUpdateCommand(con)
            ' Added or deleted rows, if any are pending, go through the commands the builder
            ' generates; modified rows use the UPDATE set above.
            da.Update(ds, strTabelle)
            bolChanges = True
            Call subSortieren()
            Return True
        Catch ex As DBConcurrencyException
            ' DBConcurrencyException arises when the UPDATE affects no row. With this WHERE
            ' clause, that means no row with the original MeIdent exists in the table any more.
            Select Case strAktion
                Case "NEW"

                    ' In "NEW" and any other mode the Select ends here and the function returns
                    ' False.
                    Exit Select
                Case "EDIT", "DEL"
                    If fctCrossUpdateMonitoring() = DialogResult.Yes Then
                        ' Reloads from the database and returns False, so the caller keeps the
                        ' form open showing the fresh data.
                        Call subDatasetFill()
                        Return False
                    Else
                        ' Declining the reload drops the local changes and reports success, so a
                        ' close may go on.
                        ds.RejectChanges()
                        Return True
                    End If

                Case Else
                    Exit Select
            End Select
        Catch myErr As Exception
            ' Any other error is shown and the function returns False.
            Dim strMessage() As String = {Me.Name, "subUpdate", Err.Number, Err.Description, "Fehler aufgetreten. Bitte verständigen Sie den Systemadministrator!"}
            fctShowMessageError(strMessage, "Parallelitätsverletzung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Function

    ' Erneutes Laden der Daten bei Parallelitätsverletzung
    Public Sub subDatasetFill()
        ' Clearing first means rows removed in the database do not linger. The adapter's
        ' SelectCommand, still usp_SelectMeKomplex, supplies all rows, and bs, bound to ds,
        ' refreshes the grid.
        Try
            ' Falls schon Daten im DS sind, erst löschen.
            Call ds.Clear()
            ' Einlesen aller Daten mittels Dataadapter - keine Verknüpfungen verhindern.
            ds.EnforceConstraints = False
            Call da.Fill(ds, strTabelle)
            ds.EnforceConstraints = True

        Catch myErr As Exception
            Dim strMessage() As String = {Me.Name, "subDatasetFill", Err.Number, Err.Description, "Probleme beim Laden"}
            fctShowMessageError(strMessage, "Parallelitätsverletzung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Each parameter takes its value from the DataRow column named as its SourceColumn when
    ''' da.Update processes a row; the current version of the row is used unless stated otherwise.
    ''' </summary>
    Function fctCreateUpdateCommand(con As SqlConnection) As SqlCommand
        'SQL Update inklusive deklarierter Parameter
        Dim updateCmd As New SqlCommand
        ' Table tblMe
        updateCmd.CommandText = "UPDATE tblMe SET DelFlag = @DelFlag, MeBezeichnungKurz = @MeBezeichnungKurz, MeBezeichnung = @MeBezeichnung, MeGruppe = @MeGruppe, SRFGruppe = @SRFGruppe, BasisMe = @BasisMe, BasisfaktorWert = @BasisFaktorWert, BasisfaktorPotenz = @BasisfaktorPotenz, BasisMeIdent = @BasisMeIdent, SRF = @SRF, Sperre = @Sperre WHERE MeIdent = @MeIdent"
        updateCmd.Connection = con
        With updateCmd.Parameters
            ' @DelFlag
            .Add(New SqlParameter("@DelFlag", SqlDbType.Bit, 1, "DelFlag"))
            ' @MeBezeichnungKurz
            .Add(New SqlParameter("@MeBezeichnungKurz", SqlDbType.VarChar, 10, "MeBezeichnungKurz"))
            ' @MeBezeichnung
            .Add(New SqlParameter("@MeBezeichnung", SqlDbType.VarChar, 30, "MeBezeichnung"))
            ' @MeGruppe
            .Add(New SqlParameter("@MeGruppe", SqlDbType.VarChar, 15, "MeGruppe"))
            ' @SRFGruppe
            .Add(New SqlParameter("@SRFGruppe", SqlDbType.TinyInt, 1, "SRFGruppe"))
            ' @BasisMe
            .Add(New SqlParameter("@BasisMe", SqlDbType.Bit, 1, "BasisMe"))
            ' @BasisfaktorWert
            .Add(New SqlParameter("@BasisfaktorWert", SqlDbType.BigInt, 8, "BasisfaktorWert"))
            ' @BasisfaktorPotenz
            .Add(New SqlParameter("@BasisfaktorPotenz", SqlDbType.SmallInt, 2, "BasisfaktorPotenz"))
            ' @BasisMeIdent
            .Add(New SqlParameter("@BasisMeIdent", SqlDbType.SmallInt, 2, "BasisMeIdent"))
            ' @SRF
            .Add(New SqlParameter("@SRF", SqlDbType.TinyInt, 1, "SRF"))
            ' @Sperre
            .Add(New SqlParameter("@Sperre", SqlDbType.Bit, 1, "Sperre"))
            ' @MeIdent
            Dim MeIdent As New SqlParameter("@MeIdent", SqlDbType.SmallInt, 2, "MeIdent")
            .Add(MeIdent)
            ' Using the original version makes the WHERE clause find the row under the key it was
            ' loaded with, even if MeIdent, writable in this DataSet, has changed in memory.
            MeIdent.SourceVersion = DataRowVersion.Original

        End With
        Return updateCmd
    End Function

    ''' <summary>
    ''' Handling the event at all suppresses the grid's default error dialog for values it cannot
    ''' display or commit.
    ''' </summary>
    Private Sub dgvDatenAnzeige_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgvDatenAnzeige.DataError

    End Sub

    Private Sub dgvDatenAnzeige_GotFocus(sender As Object, e As EventArgs) Handles dgvDatenAnzeige.GotFocus
        bolLostDGV = False
    End Sub

    Private Sub dgvDatenAnzeige_LostFocus(sender As Object, e As EventArgs) Handles dgvDatenAnzeige.LostFocus
        bolLostDGV = True
    End Sub

    ''' <summary>
    ''' The condition equals bolStart And Not bolLostDGV And strAktion &lt;&gt; "NEW": the save runs
    ''' only after loading, while the grid has focus and outside insert mode. subBerechnen refreshes
    ''' the conversion label, then fctAktion saves; when it returns True, Cancel keeps the selection
    ''' on the row so it can be corrected.
    ''' </summary>
    Private Sub dgvDatenAnzeige_RowValidating(sender As Object, e As DataGridViewCellCancelEventArgs) Handles dgvDatenAnzeige.RowValidating
        ' Überprüfen ob Weichen für eigene funktion gestellt sind.
        If Not (Not bolStart Or bolLostDGV Or strAktion = "NEW") Then
            Call subBerechnen()

            Dim aktionYes As Boolean = fctAktion()
            If aktionYes = True Then
                ' Abbruch der Record-Aktion - notwendig um die Eingabmöglichkeit zu schaffen
                e.Cancel = True
                aktionYes = Nothing
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns True when the current row must not be saved, after showing the reason and focusing
    ''' the control concerned. On success, and always in "DEL" mode, it reaches the end without
    ''' Return and yields False. The checks run in order: both names, the group, a base unit for
    ''' certain groups, then uniqueness of the names.
    ''' </summary>
    Function fctValidierung() As Boolean
        Dim bolDuplicate As Boolean
        Dim bolDuplicate_Sperre As Boolean

        If strAktion <> "DEL" Then
            If txbMeKB.Text.Trim.Length = 0 Then
                MessageBox.Show("Das Feld Me-Kurzbezeichnung ist leer" & vbNewLine & vbNewLine & " Bitte die Daten anpassen", "Validierung")
                txbMeKB.Focus()
                Return True
            Else

            End If
            If txbMeBez.Text.Trim.Length = 0 Then
                MessageBox.Show("Das Feld Me-Bezeichnung ist leer" & vbNewLine & vbNewLine & " Bitte die Daten anpassen", "Validierung")
                txbMeBez.Focus()
                Return True
            Else

            End If
            If cbMeGruppe.Text.Trim.Length = 0 Then
                MessageBox.Show("Das Feld Me-Gruppe ist leer" & vbNewLine & vbNewLine & "Bitte die Daten anpassen", "Validierung")
                cbMeGruppe.Focus()
                Return True
            Else
                ' Only the groups Anzahl, Fläche, Volumen, Gewicht and Zeit require a base unit,
                ' and the comparison ignores case because of Option Compare Text. The list in
                ' subBerechnen also holds Länge.
                If bs.Current("MeGruppe") = "Anzahl" Or bs.Current("MeGruppe") = "Fläche" Or bs.Current("MeGruppe") = "Volumen" Or bs.Current("MeGruppe") = "Gewicht" Or bs.Current("MeGruppe") = "Zeit" Then
                    ' 0 is the value btnInsert_Click writes, so a new row in these groups passes
                    ' only once a base unit has been chosen.
                    If cbBasisMeIdent.SelectedValue = 0 Then
                        MessageBox.Show("Das Feld Me (Basis-Me) ist leer" & vbNewLine & vbNewLine & "Bitte die Daten anpassen", "Validierung")
                        cbBasisMeIdent.Focus()
                        Return True
                    End If
                End If
            End If

            Dim intID As Integer
            Dim strMeKB As String = Nothing
            Dim strMeBez As String = Nothing
            Dim bolSperre As Boolean = False
            Dim bolDelFlag As Boolean = False

            intID = bs.Current("MeIdent")
            Dim strKBSuche As String = bs.Current("MeBezeichnungKurz")
            Dim strBezSuche As String = bs.Current("MeBezeichnung")
            bolDuplicate_Sperre = False
            bolDuplicate = False

            ' The view is built on the table itself, not on bs, so rows hidden by the DelFlag
            ' filter are compared too. The row filter leaves out the row under edit by its
            ' MeIdent; for a new row that filter is "MeIdent <> 0".
            Dim DV As DataView = New DataView(ds.Tables.Item(strTabelle))
            DV.RowFilter = "MeIdent <> " & bs.Current("MeIdent")
            For Each dvr As DataRowView In DV

                intID = dvr("MeIdent")
                strMeKB = dvr("MeBezeichnungKurz")
                strMeBez = dvr("MeBezeichnung")
                bolSperre = dvr("Sperre")
                bolDelFlag = dvr("DelFlag")

                ' A match on either the short or the long name counts, trimmed and ignoring case,
                ' so "kg" collides with an existing "KG " even when the long names differ. The
                ' loop stops at the first match, and that row's Sperre value picks the message
                ' shown.
                If strKBSuche.Trim = strMeKB.Trim Or strBezSuche.Trim = strMeBez.Trim Then
                    bolDuplicate = True
                    If bolSperre Then
                        bolDuplicate_Sperre = True
                        Exit For
                    End If
                    Exit For
                End If
            Next
            If bolDuplicate Then
                If bolDuplicate_Sperre Then
                    MessageBox.Show("Die Mengeneinheit ist schon vorhanden!" & vbNewLine & "Duplikat ist gesperrt!" & vbNewLine & vbNewLine & "Bitte die Daten anpassen", "Validierung")
                    Return True
                Else
                    MessageBox.Show("Die Mengeneinheit ist schon vorhanden!" & vbNewLine & vbNewLine & "Bitte die Daten anpassen", "Validierung")
                    Return True
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Close raises FormClosing right away, and FormClosing reads strCloseWoher. Resetting it
    ''' afterwards makes a later close-box click count as "KREUZ" again when this close was
    ''' cancelled.
    ''' </summary>
    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        Try
            strCloseWoher = "ABBRECHEN"
            Me.Close()
            strCloseWoher = "KREUZ"
        Catch myErr As Exception
            Dim strMessage() As String = {Me.Name, "btnAbbrechen_Click", Err.Number, Err.Description, "Probleme beim Abbrechen (Änderungsrücksetzung oder Verlassen der Form)"}
            fctShowMessageError(strMessage, "Abbrechen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' "OK" is not reset, but FormClosing treats "OK" exactly like "KREUZ", so a later close
    ''' behaves the same.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try
            strCloseWoher = "OK"
            Me.Close()
        Catch myErr As Exception
            Dim strMessage() As String = {Me.Name, "btnAbbrechen_Click", Err.Number, Err.Description, "Probleme beim Abbrechen (Änderungsrücksetzung oder Verlassen der Form)"}
            fctShowMessageError(strMessage, "Parallelitätsverletzung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Restores size, location, four splitter distances and the grid layout stored under the
    ''' "frmMe_..." keys. An empty stored size means no usable entry, including the 0,0 written
    ''' after a failed read; then only the main splitter gets its default. A stored splitter
    ''' distance of 0 keeps the current value.
    ''' </summary>
    Public Sub subLesenSettings()
        Try
            ' Mono lays the form out only on Show, where the grid gains the hidden panKopf's height: now, so a saved distance stays
            Me.PerformLayout()
            ' Prüfen ob bereits ein Eintrag vorhanden ist, Get
            ' Wenn ein Eintag existiert wird das eingelesen
            Dim sizSettings As Drawing.Size
            sizSettings = fctReadSize("frmMe_Size", CChar("A")) ' Größe lesen
            If Not (sizSettings.IsEmpty) Then
                Me.Size = fctReadSize("frmMe_Size", CChar("A")) 'Größe setzen
                Me.Location = fctReadPoint("frmMe_Location", CChar("A")) ' Location setzen
                Me.scDGV__Daten.SplitterDistance = If(fctReadInt32("frmMe_scDGV__Daten", CChar("A")) = 0, Me.scDGV__Daten.SplitterDistance, fctReadInt32("frmMe_scDGV__Daten", CChar("A"))) 'Trennungsebenen Main setzen
                Me.scDaten__Steuerung.SplitterDistance = If(fctReadInt32("frmMe_scDaten__Steuerung", CChar("A")) = 0, Me.scDaten__Steuerung.SplitterDistance, fctReadInt32("frmMe_scDaten__Steuerung", CChar("A"))) 'Trennungsebenen Main setzen
                Me.scWert__Potenz.SplitterDistance = If(fctReadInt32("frmMe_scWert__Potenz", CChar("A")) = 0, Me.scWert__Potenz.SplitterDistance, fctReadInt32("frmMe_scWert__Potenz", CChar("A"))) 'Trennungsebenen Main setzen
                Me.scPotenz__Me.SplitterDistance = If(fctReadInt32("frmMe_scPotenz__Me", CChar("A")) = 0, Me.scPotenz__Me.SplitterDistance, fctReadInt32("frmMe_scPotenz__Me", CChar("A"))) 'Trennungsebenen Main setzen
                ' The string has the form Name:DisplayIndex:Width, joined by ";", as
                ' subSchreibenSettings writes it. "MeBezeichnungKurz:2:80" puts that column at
                ' position 2 and makes it 80 wide. An unknown name or a missing part throws and
                ' ends in the Catch.
                Dim strSI() As String = fctReadString("frmMe_dgvDatenAnzeige_SI", CChar("A")).Split(CChar(";"))
                Dim strSplitSI() As String
                For Each strX As String In strSI
                    strSplitSI = strX.Split(CChar(":"))
                    With Me.dgvDatenAnzeige.Columns(strSplitSI(0))
                        .DisplayIndex = strSplitSI(1)
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                            .Width = strSplitSI(2)
                        End If
                    End With
                Next
            Else
                ' Mono's scaling of the form leaves the fixed Panel2 a few pixels high: the designer's distance again
                Me.scDGV__Daten.SplitterDistance = 219
            End If

        Catch myErr As Exception
            Dim strMessage() As String = {Me.Name, "subLesenSettings", Err.Number, Err.Description, "Fehler beim Lesen der Einstellungen"}
            fctShowMessageError(strMessage, "Lesen Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            ' Writing size 0,0 makes the next load take the default branch, and bolSizeReset keeps
            ' subSchreibenSettings from overwriting that value when this form closes.
            subWriteSize("frmMe_Size", New Size(0, 0), CChar("A"))
            bolSizeReset = True
        End Try

    End Sub

    ''' <summary>
    ''' Counterpart of subLesenSettings and uses the same keys; it is called from FormClosing only
    ''' when the form really closes.
    ''' </summary>
    Public Sub subSchreibenSettings()
        Try
            If bolSizeReset Then Exit Sub
            subWriteSize("frmMe_Size", Me.Size, CChar("A"))
            subWritePoint("frmMe_Location", Me.Location, CChar("A"))
            subWriteInt32("frmMe_scDGV__Daten", Me.scDGV__Daten.SplitterDistance, CChar("A"))
            subWriteInt32("frmMe_scDaten__Steuerung", Me.scDaten__Steuerung.SplitterDistance, CChar("A"))
            subWriteInt32("frmMe_scWert__Potenz", Me.scWert__Potenz.SplitterDistance, CChar("A"))
            subWriteInt32("frmMe_scPotenz__Me", Me.scPotenz__Me.SplitterDistance, CChar("A"))

            ' ColumnIndex für den dgv speichern (Sortierung und Größe)
            Dim SB As New Text.StringBuilder(2000)
            ' Kennungscounter für das Trennzeichen
            Dim intCount As Integer = 0
            For Each col As DataGridViewColumn In dgvDatenAnzeige.Columns
                intCount += 1
                ' The separator goes before every entry but the first, giving for example
                ' "MeIdent:0:100;DelFlag:1:100" with no trailing ";".
                If Not (intCount = 1) Then SB.Append(";")
                SB.Append(col.Name.ToString & ":" & col.DisplayIndex.ToString & ":" & col.Width.ToString)

            Next
            'Aufruf DB
            subWriteString("frmMe_dgvDatenAnzeige_SI", SB.ToString, CChar("A"))
        Catch myErr As Exception
            Dim strMessage() As String = {Me.Name, "subSchreibenSettings", Err.Number, Err.Description, "Fehler beim Schreiben der Einstellungen"}
            fctShowMessageError(strMessage, "Schreiben Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ' Mono validates every child when the form closes (.NET the active control only), which refuses
    ' the close for an empty number box and writes 0 for it into the row; the forms check their data.
    Public Overrides Function ValidateChildren() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Main exit of the form and the only place that ends NEW mode. For "KREUZ" or "OK" in NEW
    ''' mode, Yes to "Einfügen fortsetzen?" validates and inserts, and any other answer discards;
    ''' for "ABBRECHEN", Yes means discard. In both cases the close is cancelled and the form
    ''' returns to EDIT mode. In EDIT mode, pending changes are saved or discarded after a question,
    ''' and the form closes unless validation or fctUpdate objects.
    ''' </summary>
    Private Sub frmMe_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Closes with CloseReason.None are always cancelled, and the one a button's DialogResult
            ' raises under Mono (before the Click, as UserClosing with the DialogResult set).
            If e.CloseReason = CloseReason.None Or DialogResult <> DialogResult.None Then
                e.Cancel = True
                ClosingFehlgeleitet = False
                Exit Sub
            End If


            ' Prüfen woher der Close-Aufruf kam
            Select Case strCloseWoher
                Case = "KREUZ", "OK"
                    If strAktion = "NEW" Then
                        If fctCrossIncludeMonitoring("Einfügen fortsetzen?") = DialogResult.Yes Then
                            If fctValidierung() Then
                                e.Cancel = True
                                Exit Sub
                            End If

                            Try
                                ' subNewRecord rethrows its errors; cancelling here keeps the new
                                ' row and NEW mode so the user can correct the data.
                                subNewRecord()
                            Catch
                                e.Cancel = True : Exit Sub
                            End Try
                            bs.EndEdit()
                            ds.AcceptChanges()
                            bolChanges = True
                            'Anzeige vorbereiten 
                            dgvDatenAnzeige.Enabled = True
                            btnAbbrechen.Text = "Abbrechen"
                            btnOK.Text = "OK"
                            strAktion = "EDIT"
                            Me.Text = arrFormText(0)
                            ' The close is cancelled after a successful insert as well: the form
                            ' stays open in EDIT mode and subZR restores the buttons.
                            e.Cancel = True
                            Call subZR()
                            Exit Sub
                        Else
                            bs.EndEdit()
                            ds.RejectChanges()
                            ' Anzeige vorbereiten
                            dgvDatenAnzeige.Enabled = True
                            btnAbbrechen.Text = "Abbrechen"
                            btnOK.Text = "OK"
                            strAktion = "EDIT"
                            Me.Text = arrFormText(0)
                            e.Cancel = True
                            ' After RejectChanges removes the added row, the grid may have no
                            ' current row, hence the check before selecting.
                            If Not (dgvDatenAnzeige.CurrentRow Is Nothing) Then
                                dgvDatenAnzeige.CurrentRow.Selected = True
                            End If
                            Call subZR()
                            Exit Sub
                        End If
                    Else
                        bs.EndEdit()
                        If ds.HasChanges() Then
                            ' Yes here means save; in the ABBRECHEN branch below, Yes to the
                            ' cancel question means discard.
                            If fctCrossCloseMonitoring() = DialogResult.Yes Then
                                If fctValidierung() Then
                                    e.Cancel = True
                                    Exit Sub
                                Else
                                    bs.EndEdit()
                                    ' False from fctUpdate, after a reload or another error, keeps
                                    ' the form open.
                                    If fctUpdate() = False Then
                                        e.Cancel = True
                                        Exit Sub
                                    End If
                                End If
                            Else
                                ds.RejectChanges()
                            End If
                        End If
                        Call subZR()
                    End If
                Case = "ABBRECHEN"
                    If strAktion = "NEW" Then
                        ' Yes abandons the new row: CancelEdit ends the pending AddNew, and
                        ' RejectChanges clears any remaining changes.
                        If fctCrossIncludeMonitoring("Abbrechen fortsetzen?") = DialogResult.Yes Then
                            bs.CancelEdit()
                            ds.RejectChanges()
                            dgvDatenAnzeige.Enabled = True
                            btnAbbrechen.Text = "Abbrechen"
                            btnOK.Text = "OK"
                            strAktion = "EDIT"
                            Me.Text = arrFormText(0)
                            e.Cancel = True
                            If Not (dgvDatenAnzeige.CurrentRow Is Nothing) Then
                                dgvDatenAnzeige.CurrentRow.Selected = True
                            End If
                            Call subZR()
                            Exit Sub
                        Else
                            ' Declining to cancel saves the new row the same way the OK branch
                            ' does.
                            If fctValidierung() Then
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
                                'Anzeige vorbereiten 
                                dgvDatenAnzeige.Enabled = True
                                btnAbbrechen.Text = "Abbrechen"
                                btnOK.Text = "OK"
                                strAktion = "EDIT"
                                Me.Text = arrFormText(0)
                                e.Cancel = True
                                Call subZR()
                                Exit Sub
                            End If
                        End If
                    Else
                        bs.EndEdit()
                        If ds.HasChanges() Then
                            If fctCrossCancelMonitoring() = DialogResult.Yes Then
                                ds.RejectChanges()
                            Else
                                If fctValidierung() Then
                                    e.Cancel = True
                                    Exit Sub
                                Else
                                    bs.EndEdit()
                                    If fctUpdate() = False Then
                                        e.Cancel = True
                                        Exit Sub
                                    End If
                                End If
                            End If
                        End If
                        Call subZR()
                    End If
            End Select
            ' Reached only when the form really closes, since every cancelling path above exits
            ' earlier.
            Call subSchreibenSettings()
            If bolChanges = True Then
                ' The caller sees Yes when at least one insert or update reached the database
                ' while the form was open.
                Me.DialogResult = Windows.Forms.DialogResult.Yes
            Else
                Me.DialogResult = Windows.Forms.DialogResult.No
            End If

        Catch myErr As Exception
            Dim strMessage() As String = {Me.Name, "Form_Closing", Err.Number, Err.Description, "Probleme beim Schließen der Form"}
            fctShowMessageError(strMessage, "Form Schließen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Trims the long name into both the row and the box when focus leaves, so validation and the
    ''' duplicate search work on trimmed text. Errors, for example with no current row, show a
    ''' general message.
    ''' </summary>
    Private Sub txbMeBez_LostFocus(sender As Object, e As EventArgs) Handles txbMeBez.LostFocus
        Try
            bs.Current("MeBezeichnung") = txbMeBez.Text.Trim
            txbMeBez.Text = txbMeBez.Text.Trim
        Catch

            MessageBox.Show("Es ist ein Fehler aufgetreten!")

        End Try

    End Sub

    ''' <summary>
    ''' Same trimming for the short name, which the duplicate search compares as well.
    ''' </summary>
    Private Sub txbMeKB_LostFocus(sender As Object, e As EventArgs) Handles txbMeKB.LostFocus
        Try
            bs.Current("MeBezeichnungKurz") = txbMeKB.Text.Trim
            txbMeKB.Text = txbMeKB.Text.Trim
        Catch
            MessageBox.Show("Es ist ein Fehler aufgetreten!")

        End Try
    End Sub

    ' Sortieren der Datenquelle
    Public Sub subSortieren()
        ' Sorts ascending by SRFGruppe, then SRF, then MeBezeichnung. It runs after each update
        ' and insert, so saved rows move to their place in the order.
        bs.Sort = "SRFGruppe ASC, SRF, MeBezeichnung"
        ' Durch Rücksetzen der Position wird die Sortierung aktiviert
        bs.Position = intAktuellePosition
    End Sub

    Private Sub dgvDatenAnzeige_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDatenAnzeige.RowEnter
        ' aktuelle Position abspeichern für Sortierung
        intAktuellePosition = bs.Position + 1
    End Sub

#End Region


    ''' <summary>
    ''' One handler for the value box, the exponent box and the base-unit box keeps the conversion
    ''' label current while any of them changes.
    ''' </summary>
    Private Sub nbBasisfaktorWert_TextChanged(sender As Object, e As EventArgs) Handles nbBasisfaktorWert.TextChanged, nupBasisfaktorPotenz.TextChanged, cbBasisMeIdent.TextChanged
        Call subBerechnen()
    End Sub
    ''' <summary>
    ''' For groups that have a base unit, shows how much of the base unit one of this unit equals:
    ''' 10 to the power of the exponent, times the value. Exponent 3 with value 1 gives 1000;
    ''' exponent -2 with value 5 gives 0.05, because ^ yields a Double.
    ''' </summary>
    Public Sub subBerechnen()
        Try

            If bs.Current("MeGruppe") = "Anzahl" Or bs.Current("MeGruppe") = "Fläche" Or bs.Current("MeGruppe") = "Volumen" Or bs.Current("MeGruppe") = "Gewicht" Or bs.Current("MeGruppe") = "Länge" Or bs.Current("MeGruppe") = "Zeit" Then
                ' All three inputs must be filled and a base unit chosen (SelectedValue above 0);
                ' otherwise the label keeps its previous text.
                If nupBasisfaktorPotenz.Text.Trim.Length > 0 And nbBasisfaktorWert.Text.Trim.Length > 0 And cbBasisMeIdent.SelectedValue > 0 Then
                    Dim intPotenz As Integer = CInt(nupBasisfaktorPotenz.Text)
                    ' CInt throws on text that is not numeric or lies outside the Integer range;
                    ' the empty Catch then leaves the label unchanged, as it does when there is no
                    ' current row.
                    Dim intWerWert As Integer = CInt(nbBasisfaktorWert.Text)
                    _01lblErgebnisWert.Text = "1 " & bs.Current("MeBezeichnung") & " (" & bs.Current("MeBezeichnungKurz") & ") entspr. " & (10 ^ intPotenz * intWerWert).ToString & " " & cbBasisMeIdent.Text & " (Basis-Me)"
                Else

                End If
            Else
                ' Groups outside the list have no base unit to convert to.
                _01lblErgebnisWert.Text = "Keine Berechnung notwendig!"
            End If
        Catch

        End Try
    End Sub
End Class
