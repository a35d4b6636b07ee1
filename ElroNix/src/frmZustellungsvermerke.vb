Option Compare Text
Imports ElroNix.modDialoge
Imports ElroNix.modDB
Imports ElroNix.modStyleAndEvents
Imports ElroNix.modSettings
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Text

Public Class frmZustellungsvermerke
    Private da As SqlDataAdapter
    Private ds As DataSet
    Private cmd As SqlCommand
    Private con As SqlConnection
    Private bs As BindingSource
    Private cb As SqlCommandBuilder

    Private bolStart As Boolean = False

    ''' <summary>
    ''' Holds "EDIT", "NEW" or "DEL".
    ''' </summary>
    Private strAktion = "EDIT"
    Private bolAktionOK As Boolean = False
    Private bolLostDGV As Boolean = False
    Private bolChanges As Boolean = False
    Private strWertvergleich As String
    Private intAktuellePosition As Integer
    Private intAktion As Integer = 0

    Private strTabelle = "Zustellungsvermerke"
    Private arrFormText As String() = _
        {"Zustellungsvermerke",
         "Zustellungsvermerke einfügen",
         "Zustellungsvermerke löschen"
        }

    ''' <summary>
    ''' Holds "KREUZ" (the window's close box), "OK" or "ABBRECHEN" and selects the branch in
    ''' FormClosing.
    ''' </summary>
    Private strCloseWoher As String = "KREUZ"
    Private ClosingFehlgeleitet As Boolean = False

    Private strMessageboxText As String
    Private strMessageboxTitel As String
    Private drResult As DialogResult

    ''' <summary>
    ''' Read only in FormClosing, where it enables the one-shot close cancellation.
    ''' </summary>
    Private _Aussensteuerung As Boolean
    Private bolSizeReset As Boolean = False
    Public Property Aussensteuerung() As Boolean
        Get
            Return _Aussensteuerung
        End Get
        Set(ByVal value As Boolean)
            _Aussensteuerung = value
        End Set
    End Property

    Private _ZR As Boolean()
    Public Property ZR() As Boolean()
        Get
            Return _ZR
        End Get
        Set(ByVal value As Boolean())
            _ZR = value
        End Set
    End Property
    Private Sub Form_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Access rights are applied on Shown, after Load, so ZR must be set before the form is
        ' shown.
        subZR()
    End Sub
    ''' <summary>
    ''' Everything is disabled before ZR is read. If ZR is Nothing or has fewer than 4 elements, the
    ''' error leaves the form read-only. ZR(1) allows editing, ZR(2) inserting and ZR(3) deleting;
    ''' ZR(0) is not read here.
    ''' </summary>
    Public Sub subZR()
        Try
            btnInsert.Enabled = False
            btnDelete.Enabled = False
            gbDaten.Enabled = False
            gbSteuerung.Enabled = False

            ''' Startbedingungen
            If ZR(1) Then
                gbDaten.Enabled = True
                gbSteuerung.Enabled = True
            End If
            If ZR(2) Then btnInsert.Enabled = True
            If ZR(3) Then btnDelete.Enabled = True

        Catch ex As Exception
            Dim strErrorText As String() = {Me.Name, "subZR", Err.Number, Err.Description, "Fehler beim Setzen der Zugriffsrechte"}
            fctShowMessageError(strErrorText, "Zugriffs-Rechte", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MakeDatenPool(False)
        subDBZugriff()
        subDatenBindung()
        subLesenSettings()
        Me.Text = arrFormText(0)
        subControlStyle(Me, False, False)

        ttGruppe.Active = subReadBoolean("SysQuickInfo", "A"c, Nothing)

        dgvDatenAnzeige.Focus()
        If dgvDatenAnzeige.Rows.Count > 0 Then dgvDatenAnzeige.Rows(0).Selected = True
        ''' Strt des strAktionmonitoring
        bolStart = True
    End Sub

    Public Sub subDBZugriff()
        subAktuelleDatenbank()
        Dim strConnection As String = strConnectionString
        Dim lngreturn As Integer = 0
        Try
            ''' 1.1 Connectionstring
            con = New SqlConnection()
            con.ConnectionString = strConnection
            ''' 1.2 Dataset erzeugen
            ds = New DataSet
            ''' 1.3 SqlCommand für Datenladen
            cmd = New SqlCommand()
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectZustellungsvermerkeKomplex"

            ''' 1.4 DataAdapter erzeugen
            da = New SqlDataAdapter(cmd)
            ' AddWithKey loads the primary key into the table schema. SqlCommandBuilder needs that
            ' key to generate the update and delete commands that da.Update uses, and the
            ' concurrency checks that raise DBConcurrencyException.
            da.MissingSchemaAction = MissingSchemaAction.AddWithKey

            ''' 1.5 Dateninhalt einlesen
            ds.EnforceConstraints = False
            lngreturn = da.Fill(ds, strTabelle)
            ds.EnforceConstraints = True
            ''' 1.6 CommandBuilder erzeugen
            cb = New SqlCommandBuilder(da)

            ''' 1.7 Auflösung des Dataset in das BindingSource (bs)
            bs = New BindingSource
            bs.DataSource = ds
            bs.DataMember = strTabelle

            ''' 1.7.1 Filter für das Binding - es werden nur die Datensätze ge-bound, welche nicht als gelöscht markiert sind
            ' Soft delete: rows with DelFlag set stay in the DataSet but are hidden from the grid
            ' and the bound fields. A delete therefore reaches the database as an update of
            ' DelFlag.
            bs.Filter = "DelFlag = 0"

            ''' 1.8.1 ReadOnly-Flag des Primärkeywertes setzen
            For Each pcol As DataColumn In ds.Tables(strTabelle).Columns
                If pcol.ColumnName = "ZustellungsIdent" Then
                    pcol.ReadOnly = False
                End If
            Next
            ''' 1.9 Formularfelder an das BindingSourc (bs) hängen
            '''       nach Laden in Form auflösen
            '''       siehe Form_Load...  SubDatenBindung()

            ''' 1.10 Inkrementierung 
            '''      nach Laden in Form auflösen
            '''      siehe Form_Load...  SubDatenBindung()
        Catch ex As Exception
            Dim strErrorText As String() = {Me.Name, "subDBZugriff", Err.Number, Err.Description, "Fehler bei Datenbankzugriff"}
            fctShowMessageError(strErrorText, "Datenbankzugriff", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    Public Sub subDatenBindung()
        Try
            '''Datenbindung
            ''' Erzeugung der Spalten im DTV
            Dim cstZustellungsIdent As New DataGridViewTextBoxColumn
            With cstZustellungsIdent
                .DataPropertyName = "ZustellungsvermerkIdent"
                .HeaderText = "ZustellungsvermerkIdent"
                .Name = "ZustellungsvermerkIdent"
                .Visible = False
            End With
            Dim cstDelFlag As New DataGridViewCheckBoxColumn
            With cstDelFlag
                .DataPropertyName = "DelFlag"
                .HeaderText = "DelFlag"
                .Name = "DelFlag"
                .Visible = False
            End With
            Dim cstZSVM As New DataGridViewTextBoxColumn
            With cstZSVM
                .DataPropertyName = "Zustellungsvermerk"
                .HeaderText = "Zustellungsvermerk"
                .Name = "Zustellungsvermerk"
                .Visible = True
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With
            Dim cstGruppe As New DataGridViewTextBoxColumn
            With cstGruppe
                .DataPropertyName = "Gruppe"
                .HeaderText = "Gruppe"
                .Name = "Gruppe"
                .Visible = True
            End With
            ' A NULL SRF is displayed as "...".
            Dim csdSRF As New DataGridViewCellStyle
            csdSRF.NullValue = "..."
            csdSRF.Alignment = DataGridViewContentAlignment.MiddleCenter
            Dim cstSRF As New DataGridViewTextBoxColumn
            With cstSRF
                .DefaultCellStyle = csdSRF
                .DataPropertyName = "SRF"
                .HeaderText = "SRF"
                .Name = "SRF"
                .Visible = True
            End With
            Dim cstSperre As New DataGridViewCheckBoxColumn
            With cstSperre
                .DataPropertyName = "Sperre"
                .HeaderText = "Sperre"
                .Name = "Sperre"
                .SortMode = DataGridViewColumnSortMode.Automatic
                .Visible = True
            End With
            Dim cstSperreDokument As New DataGridViewCheckBoxColumn
            With cstSperreDokument
                .DataPropertyName = "SperreDokument"
                .HeaderText = "SperreDokument"
                .Name = "SperreDokument"
                .SortMode = DataGridViewColumnSortMode.Automatic
                .Visible = False
            End With
            Dim cstSperreMahnung As New DataGridViewCheckBoxColumn
            With cstSperreMahnung
                .DataPropertyName = "SperreMahnung"
                .HeaderText = "SperreMahnung"
                .Name = "SperreMahnung"
                .SortMode = DataGridViewColumnSortMode.Automatic
                .Visible = False
            End With
            Dim cstSperreBericht As New DataGridViewCheckBoxColumn
            With cstSperreBericht
                .DataPropertyName = "SperreBericht"
                .HeaderText = "SperreBericht"
                .Name = "SperreBericht"
                .SortMode = DataGridViewColumnSortMode.Automatic
                .Visible = False
            End With
            Dim cstSperreKorrespondenz As New DataGridViewCheckBoxColumn
            With cstSperreKorrespondenz
                .DataPropertyName = "SperreKorrespondenz"
                .HeaderText = "SperreKorrespondenz"
                .Name = "SperreKorrespondenz"
                .SortMode = DataGridViewColumnSortMode.Automatic
                .Visible = False
            End With
            Dim cstSperreVersand As New DataGridViewCheckBoxColumn
            With cstSperreVersand
                .DataPropertyName = "SperreVersand"
                .HeaderText = "SperreVersand"
                .Name = "SperreVersand"
                .SortMode = DataGridViewColumnSortMode.Automatic
                .Visible = False
            End With


            ''' Spalten einfügen
            With dgvDatenAnzeige
                .Columns.Add(cstZustellungsIdent)
                .Columns.Add(cstDelFlag)
                .Columns.Add(cstZSVM)
                .Columns.Add(cstGruppe)
                .Columns.Add(cstSRF)
                .Columns.Add(cstSperre)
                .Columns.Add(cstSperreDokument)
                .Columns.Add(cstSperreMahnung)
                .Columns.Add(cstSperreBericht)
                .Columns.Add(cstSperreKorrespondenz)
                .Columns.Add(cstSperreVersand)
            End With
            ''' Style für Columns, die auch im Header schön erscheinen sollen
            dgvDatenAnzeige.Columns("SRF").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvDatenAnzeige.Columns("SRF").SortMode = DataGridViewColumnSortMode.NotSortable

            dgvDatenAnzeige.Columns("Sperre").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvDatenAnzeige.Columns("Sperre").SortMode = DataGridViewColumnSortMode.NotSortable

            ''' 1.8 Auflösung des BindingSource (bs) in das DataGridView (dgv)
            With dgvDatenAnzeige
                ''' 1.8.1 Herstellung der Verbindung zwischen dem DGV und BS 
                .DataSource = bs
                ''' 1.8.3 Die ganze Zeile soll markiert werden
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            End With

            '''' 1.9 Formularfelder an das BindingSourc (bs) hängen

            txbZustellungsvermerk.DataBindings.Add("Text", bs, "Zustellungsvermerk")
            txbGruppe.DataBindings.Add("Text", bs, "Gruppe")
            ' Bound on Text rather than Value, so that a NULL SRF can appear as empty text.
            nudSRF.DataBindings.Add("Text", bs, "SRF")
            chbSperre.DataBindings.Add("Checked", bs, "Sperre", True)
            ' Only three of the six lock flags are bound; the checkboxes for the other three are
            ' hidden.
            chbSperreDokument.DataBindings.Add("Checked", bs, "SperreDokument", True)
            chbSperreMahnung.DataBindings.Add("Checked", bs, "SperreMahnung", True)
        Catch ex As Exception
            Dim strErrorText As String() = {Me.Name, "subDatenBindung", Err.Number, Err.Description, "Fehler bei Datenbindung"}
            fctShowMessageError(strErrorText, "Datenbindung", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    Public Sub subNewRecord()
        ''' Fügt neue Sätze als Datenblock und in die Datenbank ein
        Try
            ''' 5.1 Herstellung der Connection
            con.ConnectionString = strConnectionString

            ''' 5.2 SQL-Command erzeugen
            Dim cmd As New SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_IdentityNewZustellungsvermerke"
            With cmd.Parameters
                ' Sizes match the edit fields: VarChar 60 and Char 2 follow the MaxLength of the
                ' text boxes, and TinyInt (0 to 255) follows the nudSRF maximum of 255.
                .Add("@DelFlag", SqlDbType.Bit).Value = bs.Current("DelFlag")
                .Add("@Zustellungsvermerk", SqlDbType.VarChar, 60).Value = bs.Current("Zustellungsvermerk")
                .Add("@Gruppe", SqlDbType.Char, 2).Value = bs.Current("Gruppe")
                ' An SRF of 0 or DBNull is stored as NULL. OrElse stops before the comparison when
                ' the value is DBNull.
                .Add("@SRF", SqlDbType.TinyInt).Value = IIf(IsDBNull(bs.Current("SRF")) OrElse bs.Current("SRF") = 0, DBNull.Value, bs.Current("SRF"))
                .Add("@Sperre", SqlDbType.Bit).Value = bs.Current("Sperre")
                .Add("@SperreDokument", SqlDbType.Bit).Value = bs.Current("SperreDokument")
                .Add("@SperreMahnung", SqlDbType.Bit).Value = bs.Current("SperreMahnung")
                ' These three flags are always inserted as 0. Their checkboxes are hidden and
                ' unbound.
                .Add("@SperreBericht", SqlDbType.Bit).Value = 0
                .Add("@SperreKorrespondenz", SqlDbType.Bit).Value = 0
                .Add("@SperreVersand", SqlDbType.Bit).Value = 0
                .Add("@identity", SqlDbType.SmallInt).Direction = ParameterDirection.Output
            End With

            ''' 5.3 Die Verbindung wird geöffnet
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If

            ''' 5.4 Ausführen der Prozedur
            cmd.ExecuteNonQuery()

            ''' 5.5 Rückübertragung des autonummerierten Identwertes in das aktuelle Bindingsource (bs)
            bs.Current("ZustellungsvermerkIdent") = cmd.Parameters("@identity").Value
            ''' 5.6 Aktualisierung des Datasets
            ' Mono drops a pending AddNew row on AcceptChanges, so the new row is ended first.
            bs.EndEdit()
            ds.AcceptChanges()
        Catch ex As Exception
            Dim strErrorText As String() = {Me.Name, "subNewRecord", Err.Number, Err.Description, "Anlegen eines Datensatzes nicht möglich"}
            fctShowMessageError(strErrorText, "Neuer Ort", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Throw
        Finally
            ''' 7. Verbindung schließen
            con.Close()
        End Try
    End Sub 'subNewRecord

    Private Sub btnInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInsert.Click
        Try
            ' A pending edit of the row being left is saved or discarded first, as on a row change;
            ' the AcceptChanges or RejectChanges that ends the insert would drop it unwritten.
            If fctAktion() Then Exit Sub
            ''' Start für das Einfügen
            gbDaten.Enabled = True
            gbSteuerung.Enabled = True

            bolStart = False
            ' The grid stays disabled during an insert so that the user cannot leave the unsaved
            ' row. Every exit path from "NEW" enables it again.
            dgvDatenAnzeige.Enabled = False
            ''' Ausführen des Bindingsource.Add...
            ''' ...erstellt einen neuen (leeren) Record im Bindingsource
            ' Mono leaves the position on the old row after AddNew.
            bs.Position = bs.IndexOf(bs.AddNew())
            Me.Text = arrFormText(1)
            ''' Zusatzbefehle für die Initialisierung der neuen Datensatzhülle
            ''' Set the default value for the columns in the new record.
            bs.Current("ZustellungsvermerkIdent") = 0
            bs.Current("DelFlag") = False
            chbSperre.Checked = False
            bs.Current("Sperre") = 0
            bs.Current("Zustellungsvermerk") = ""
            bs.Current("Gruppe") = ""
            bs.Current("SperreDokument") = 0
            bs.Current("SperreMahnung") = 0
            bs.Current("SperreBericht") = 0
            bs.Current("SperreKorrespondenz") = 0
            bs.Current("SperreVersand") = 0

            ''' Steuerung der Button
            btnInsert.Enabled = False
            btnDelete.Enabled = False
            dgvDatenAnzeige.Enabled = False
            btnAbbrechen.Text = "Verwerfen"
            btnOK.Text = "Sichern"

            ''' Die Aktion in blockieren
            strAktion = "NEW"
            Me.Text = arrFormText(1)

            ''' Das Ergebnis setzen
            bolStart = True
            ' btnInsert carries DialogResult.Cancel in the designer. When the form is shown as a
            ' dialog, a click starts a close; this flag lets FormClosing cancel that one close
            ' while Aussensteuerung is set.
            ClosingFehlgeleitet = True
        Catch ex As Exception
            Dim strErrorText As String() = {Me.Name, "btnInsert_Click", Err.Number, Err.Description, "Probleme beim Anlegen eines neuen Records"}
            fctShowMessageError(strErrorText, "Neuer Datensatz", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            ''' Die Aktion wird für Delete mitgezählt
            bs.Current("DelFlag") = True
            strAktion = "DEL"
            Me.Text = arrFormText(2)
            fctAktion()

        Catch ex As Exception
            Dim strErrorText As String() = {Me.Name, "btnDelete_Click", Err.Number, Err.Description, "Probleme beim Löschen des Datensatzes"}
            fctShowMessageError(strErrorText, "Löschen Datensatz", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when validation fails, so the caller cancels the row change and the user
    ''' stays on the row. In every other case it falls through and returns the Boolean default
    ''' False, whether the user saved or discarded.
    ''' </summary>
    Public Function fctAktion() As Boolean
        ''' Bearbeitung im Bindingsource abschließen
        bs.EndEdit()

        ''' Vergleich
        ''' Wenn Dataset einen Change hat wenn die Aktion gleich Edit ist, dann udate
        ''' Wenn Aktion Delete, kein Vergleich und nur Delete setzen
        If ds.HasChanges Then
            ''' Validierung der Felder
            ''' Überprüfen der Konsistenz
            If fctValidierung() Then
                ' Nothing is saved or rejected on this path; the Select below runs only after all
                ' checks have passed.
                Return True
                ''' Validierung fehlgeschlagen: Focus auf dem nicht ausgefüllten Feld, gesteuert aus der Funktion

            End If
            ''' beauftragt durch Delete- oder Change-Action
            Select Case strAktion
                Case "EDIT"
                    ''' Alert, dass die Daten gespeichert werden sollen
                    If fctCrossChangeMonitoring() = DialogResult.Yes Then
                        fctUpdate()
                    Else
                        ' RejectChanges reverts every pending change in the DataSet, not only the
                        ' current row.
                        ds.RejectChanges()
                    End If
                Case "DEL"
                    ''' Alert, dass die Daten gelöscht werden sollen
                    If fctCrossDeleteMonitoring() = DialogResult.Yes Then
                        ''' Übertragen
                        fctUpdate()
                        ' Both answers return to edit mode so that the next row change is treated
                        ' as an edit.
                        strAktion = "EDIT"
                    Else
                        ''' nicht übertragen
                        ds.RejectChanges()
                        strAktion = "EDIT"
                    End If
                    Me.Text = arrFormText(0)
            End Select
        End If
    End Function

    Public Function fctUpdate() As Boolean
        ''' Updaten der Bindungsquelle
        Try
            '''Über die Funktion wird die Kontrolle, ob in der Zwischenzeit der Datensatz
            '''in der DB verändert wurde, durchgeführt.
            da.Update(ds, strTabelle)
            bolChanges = True
            Return True
        Catch dbex As DBConcurrencyException
            Select Case strAktion
                Case "NEW"

                Case "EDIT", "DEL"
                    ''' Fragen, ob der aktuelle Stand aus der DB nachgelesen werden soll
                    If fctCrossUpdateMonitoring() = DialogResult.Yes Then
                        subDatasetFill()
                        Return False
                    Else
                        ''' Die eigene Änderung wird verworfen
                        ds.RejectChanges()
                        Return True

                    End If
            End Select
        Catch ex As Exception
            Dim strErrorText As String() = {Me.Name, "fctUpdate", Err.Number, Err.Description, "Fehler aufgetreten. Bitte verständigen Sie den Systemadministrator!"}
            fctShowMessageError(strErrorText, "Parallelitätsverletzung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Function
    Public Sub subDatasetFill()
        '''Datenbindung auffrischen 
        Try
            ' The clear comes first so that the reload replaces everything, including the user's
            ' pending changes, rather than merging rows by key.
            ds.Clear()
            ds.EnforceConstraints = False
            da.Fill(ds, strTabelle)
            ds.EnforceConstraints = True
        Catch ex As Exception
            Dim strErrorText As String() = {Me.Name, "subDatasetFill", Err.Number, Err.Description, "Probleme beim Laden"}
            fctShowMessageError(strErrorText, "Parallelitätsverletzung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub dgvDatenAnzeige_GotFocus(sender As Object, e As EventArgs) Handles dgvDatenAnzeige.GotFocus
        bolLostDGV = False
    End Sub

    Private Sub dgvDatenAnzeige_LostFocus(sender As Object, e As EventArgs) Handles dgvDatenAnzeige.LostFocus
        bolLostDGV = True
    End Sub
    Private Sub dgvDatenAnzeige_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvDatenAnzeige.RowValidating
        ''' erst wenn der bolStart = True gesetzt ist: - Start des Monitorings
        ''' der einmal startet und der eine oder wiederholte Male stopt. Bzw. nicht ausgeführt wird, wenn bereits eingestoppt.
        ''' und nur wenn eine Änderung des Verarbeitungsmodus vorliegt
        ''' und nur wenn nicht neu angelegt wird
        If Not ((Not bolStart Or bolLostDGV) Or strAktion = "NEW") Then

            Dim bolCancelRowChange As Boolean = fctAktion()
            ''' Wenn Fehler gefunden wurde und Eingabe fortgesetzt wird (keine Verwerfung), dann wir bolCancelRowChange = True
            ''' daher wird der RowChange abgebrochen
            If bolCancelRowChange Then
                e.Cancel = bolCancelRowChange
                bolCancelRowChange = False
            End If
            ''' Ende Ist AktionMonitoring gestartet
        End If
    End Sub

    ''' <summary>
    ''' The result is inverted: True means a check failed. In that case a message has been shown and
    ''' the offending field has the focus. For "DEL" no checks run and the result is False. A field
    ''' holding only spaces counts as empty.
    ''' </summary>
    Public Function fctValidierung() As Boolean
        ''' Hier erfolgt die Überprüfung der Eingabedaten
        Dim strMessageboxText As String
        Dim strMessageboxTitle As String
        If strAktion <> "DEL" Then

            If txbZustellungsvermerk.Text.Trim.Length = 0 Then
                strMessageboxText = "Das Feld Zustellungsvermerk ist leer" & vbCrLf & vbCrLf & " Bitte die Daten anpassen"
                strMessageboxTitle = "Validierung"
                MessageBox.Show(strMessageboxText, strMessageboxTitle)
                txbZustellungsvermerk.Focus()
                Return True
            End If

            If txbGruppe.Text.Trim.Length = 0 Then
                strMessageboxText = "Das Feld Gruppe ist leer" & vbCrLf & vbCrLf & "Bitte die Daten anpassen"
                strMessageboxTitle = "Validierung"
                MessageBox.Show(strMessageboxText, strMessageboxTitle)
                txbGruppe.Focus()
                Return True
            End If

            ''' Validierung, ob TextZSVM und Gruppe bereits vorhanden sind.
            ''' Vergleich mit anderen Datensätzen - nicht mit dem selbst
            ''' bei Inserts ist der ident mit 0 zurückgegeben, daher kann damit verglichen werden
            Dim intActualIdent As Integer = bs.Current("ZustellungsvermerkIdent")
            Dim intvglIdent As Integer = 0
            Dim strZSVM As String = bs.Current("Zustellungsvermerk")
            Dim strvglZSVM As String = Nothing
            Dim strGruppe As String = bs.Current("Gruppe")
            Dim strvglGruppe As String = Nothing
            Dim bollDBNhervor As Boolean = False
            Dim bollDelFlag As Boolean = False
            Dim bolDouble, bolDoubleTest As Boolean
            Dim bolInputOk As Boolean = False

            ''' Kontrolle auf doppelte Einträge von Werten, welche kumulativ eingetragen sind
            Dim tblFilter As DataView
            tblFilter = New DataView(ds.Tables(strTabelle))
            ' The current row is excluded by its ident. A new row carries ident 0 until the
            ' procedure returns the real one, so during an insert every stored row is compared.
            ' The view reads the table directly, not bs, so rows with DelFlag set are included.
            tblFilter.RowFilter = "ZustellungsvermerkIdent <> " & bs.Current("ZustellungsvermerkIdent")
            For Each drv As DataRowView In tblFilter
                ''' Vergleichsvariablen aus dem DRV (Dataset des selektierten Columnfilters) lesen
                intvglIdent = drv("ZustellungsvermerkIdent")
                strvglZSVM = drv("Zustellungsvermerk")
                strvglGruppe = drv("Gruppe")
                bollDelFlag = drv("DelFlag")
                If strZSVM.Trim = strvglZSVM.Trim And strGruppe.Trim = strvglGruppe.Trim Then bolDouble = True
            Next
            If bolDouble Then
                If bolDoubleTest Then
                    strMessageboxText = "Die ZSVM ist schon vorhanden!" & vbCrLf & "Duplikat ist gesperrt!" & vbCrLf & vbCrLf & "Bitte die Daten anpassen"
                    strMessageboxTitle = "Validierung"
                    MessageBox.Show(strMessageboxText, strMessageboxTitle)
                    Return True
                Else
                    strMessageboxText = "Die ZSVM ist schon vorhanden!" & vbCrLf & vbCrLf & "Bitte die Daten anpassen"
                    strMessageboxTitle = "Validierung"
                    MessageBox.Show(strMessageboxText, strMessageboxTitle)
                    Return True
                End If
            Else
                Return False
            End If
        End If
    End Function

    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        Try
            strCloseWoher = "ABBRECHEN"
            Me.Close()
            strCloseWoher = "KREUZ"
        Catch ex As Exception
            Dim strErrorText As String() = {Me.Name, "btnAbbrechen_Click", Err.Number, Err.Description, "Probleme beim Abbrechen (Änderungsrücksetzung oder Verlassen der Form)"}
            fctShowMessageError(strErrorText, "Abbrechen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try
            strCloseWoher = "OK"
            Me.Close()
        Catch ex As Exception
            Dim strErrorText As String() = {Me.Name, "btnAbbrechen_Click", Err.Number, Err.Description, "Probleme beim Abbrechen (Änderungsrücksetzung oder Verlassen der Form)"}
            fctShowMessageError(strErrorText, "Parallelitätsverletzung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Public Sub subLesenSettings()
        Try
            ' Mono lays the form out only on Show, where the grid gains the hidden panKopf's height: now, so a saved distance stays
            PerformLayout()
            Dim listDatenDGV As String()
            Dim listDatenDGVColumn As String()

            ' A stored size of 0,0 marks the settings as unusable. The catch below writes it when
            ' reading fails, so the next start uses the designer layout.
            If Not fctReadSize("frmZSVM_Size", "A"c, Nothing).IsEmpty Then
                ''' Lesen der Daten
                '''
                ''' Formposition
                Me.Size = fctReadSize("frmZSVM_Size", "A"c, Nothing)
                Me.Location = fctReadPoint("frmZSVM_Location", "A"c, Nothing)
                ''' Datengrid-Aufteilung
                scDGV__Daten.SplitterDistance = If(0 = fctReadInt32("frmZSVM_scDGV__Daten", "A"c, Nothing), scDGV__Daten.SplitterDistance, fctReadInt32("frmZSVM_scDGV__Daten", "A"c, Nothing))
                scDaten__Steuerung.SplitterDistance = If(0 = fctReadInt32("frmZSVM_scDaten__Steuerung", "A"c, Nothing), scDaten__Steuerung.SplitterDistance, fctReadInt32("frmZSVM_scDaten__Steuerung", "A"c, Nothing))
                ''' Lesen der Spaltenanordnung
                listDatenDGV = fctReadString("frmZSVM_dgvDatenAnzeige_SI", "A"c, Nothing).Split(";")
                For Each datenDGV As String In listDatenDGV
                    listDatenDGVColumn = datenDGV.Split(":")
                    With dgvDatenAnzeige.Columns(listDatenDGVColumn(0))
                        .DisplayIndex = listDatenDGVColumn(1)
                        ' Widths are applied only to columns without an auto size mode, so the
                        ' Fill column Zustellungsvermerk keeps its computed width.
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse
                            .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then .Width = listDatenDGVColumn(2)
                    End With
                Next
            Else
                ' Mono's scaling of the form leaves the fixed Panel2 a few pixels high: the designer's distance again
                scDGV__Daten.SplitterDistance = 219
            End If
        Catch ex As Exception
            Dim strErrorText As String() = {Me.Name, "subLesenSettings", Err.Number, Err.Description, "Fehler beim Lesen der Einstellungen"}
            fctShowMessageError(strErrorText, "Lesen Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
            ''' Setzt die Formgröße auf 0, daher wird die ReadSize-Funktion nicht ausgeführt, wenn die strFunktion falsch ist
            subWriteSize("frmZSVM_Size", New Size(0, 0), "A"c, Nothing)
            ' This stops subSchreibenSettings from saving the layout again during this session.
            bolSizeReset = True
        End Try
    End Sub
    Public Sub subSchreibenSettings()
        Try
            If bolSizeReset Then
                Exit Sub
            End If

            subWriteSize("frmZSVM_Size", Me.Size, "A"c, Nothing)
            subWritePoint("frmZSVM_Location", Me.Location, "A"c, Nothing)
            subWriteInt32("frmZSVM_scDGV__Daten", scDGV__Daten.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmZSVM_scDaten__Steuerung", scDaten__Steuerung.SplitterDistance, "A"c, Nothing)
            Dim sbDGVColumn As New StringBuilder(2000)
            Dim intColumnAnz As Integer = 0
            ''' Schreiben der Spaltenanordnung
            For Each dgvSpalte As DataGridViewColumn In dgvDatenAnzeige.Columns
                intColumnAnz += 1
                If Not intColumnAnz = 1 Then sbDGVColumn.Append(";")
                ' All eleven columns are written, hidden ones included, in the format
                ' subLesenSettings reads.
                sbDGVColumn.Append(dgvSpalte.Name.ToString & ":" & dgvSpalte.DisplayIndex.ToString & ":" & dgvSpalte.Width.ToString)
            Next
            subWriteString("frmZSVM_dgvDatenAnzeige_SI", sbDGVColumn.ToString, "A"c, Nothing)
        Catch ex As Exception
            Dim strErrorText As String() = {Me.Name, "subSchreibenSettings", Err.Number, Err.Description, "Fehler beim Schreiben der Einstellungen"}
            fctShowMessageError(strErrorText, "Schreiben Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ' Mono validates every child when the form closes (.NET the active control only), which refuses
    ' the close for an empty number box and writes 0 for it into the row; the forms check their data.
    Public Overrides Function ValidateChildren() As Boolean
        Return True
    End Function

    Private Sub frmZustellungsvermerke_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            ''' Wenn die Form durch die Formelogik aufgerufen wird (OK, Cancel oder Verwerfung sind als Aufruf unterbunden.
            ''' Daher kann nur KREUZ (strCloseWoher) zum Form-Close führen
            ''' Mono raises the close of a button's DialogResult before its Click, as UserClosing with the DialogResult set
            If e.CloseReason = CloseReason.None Or
               DialogResult <> DialogResult.None Then
                e.Cancel = True
                ClosingFehlgeleitet = False
                Exit Sub
            End If

            Select Case strCloseWoher
                Case "KREUZ", "OK"
                    ' In "NEW" mode the form never closes in one step. Yes validates, inserts
                    ' through the procedure and stays open; No discards the new row and also stays
                    ' open.
                    If strAktion = "NEW" Then
                        ''' Bei OK oder anders beim Verwerfen abfragen und so das Ergebnis verwalten
                        If fctCrossIncludeMonitoring("Einfügen fortsetzen?") = DialogResult.Yes Then
                            ''' Bei Fortsetzen -> weiter am Form bleiben, daher VBCancel = true
                            If fctValidierung() Then
                                e.Cancel = True
                                Exit Sub
                            End If

                            Try
                                subNewRecord()
                            Catch
                                e.Cancel = True : Exit Sub
                            End Try
                            ''' Speicherung der Daten
                            bs.EndEdit()
                            '''' Neuaufsetzen des gesamten Datenbestandes
                            ds.AcceptChanges()
                            bolChanges = True
                            '''' Freigabe des GridView
                            dgvDatenAnzeige.Enabled = True
                            ''' Ausgangszustand für das Form herstellen
                            ''' Flags, Bestätigungsbuttons und Sichern / Speichern
                            btnAbbrechen.Text = "Abbrechen"
                            btnOK.Text = "OK"
                            strAktion = "EDIT"
                            Me.Text = arrFormText(0)
                            ''' Das Verlassen des Forms abbrechen
                            e.Cancel = True
                            ''' Zugriffsrechte setzen
                            subZR()
                            Exit Sub
                        Else
                            ' EndEdit commits the AddNew row to the table as Added, and
                            ' RejectChanges then removes it.
                            bs.EndEdit()
                            ds.RejectChanges()
                            dgvDatenAnzeige.Enabled = True
                            btnAbbrechen.Text = "Abbrechen"
                            btnOK.Text = "OK"
                            strAktion = "EDIT"
                            Me.Text = arrFormText(0)
                            ''' Das Verlassen des Forms abbrechen
                            e.Cancel = True
                            ' Reselects the current row after the discarded row has been removed.
                            If dgvDatenAnzeige.CurrentRow IsNot Nothing Then dgvDatenAnzeige.CurrentRow.Selected = True
                            ''' Zugriffsrechte setzen
                            subZR()
                            Exit Sub
                        End If
                    Else
                        '''' Check auf Changes
                        bs.EndEdit()
                        If ds.HasChanges Then
                            ' In edit mode the OK and close-box prompt saves on Yes. The Abbrechen
                            ' prompt below does the reverse and discards on Yes.
                            If fctCrossCloseMonitoring() = DialogResult.Yes Then
                                ''' Die zu übertragende Änderung wird noch kontrolliert. Nur nach positiver Validierung morgeht es weiter
                                If fctValidierung() Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                                ''' Aktion durchführen
                                bs.EndEdit()
                                ' fctUpdate returns False after a concurrency conflict the user
                                ' resolved by reloading, after a conflict during "NEW", and after
                                ' any other error. In all of these the form stays open. It returns
                                ' True after a successful save or when the user dropped their own
                                ' change.
                                If fctUpdate() = False Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            Else
                                ds.RejectChanges()
                            End If
                        End If
                        ''' Zugriffsrechte setzen
                        subZR()
                    End If
                Case "ABBRECHEN"
                    If strAktion = "NEW" Then
                        ''' Bei OK oder anders beim Verwerfen abfragen und so das Ergebnis verwalten
                        If fctCrossIncludeMonitoring("Abbrechen fortsetzen?") = DialogResult.Yes Then
                            ' CancelEdit drops the pending AddNew row, and RejectChanges reverts
                            ' anything already committed to the table.
                            bs.CancelEdit()
                            ds.RejectChanges()
                            dgvDatenAnzeige.Enabled = True
                            btnAbbrechen.Text = "Abbrechen"
                            btnOK.Text = "OK"
                            strAktion = "EDIT"
                            Me.Text = arrFormText(0)
                            ''' Das Verlassen des Forms abbrechen
                            e.Cancel = True
                            If dgvDatenAnzeige.CurrentRow IsNot Nothing Then dgvDatenAnzeige.CurrentRow.Selected = True
                            ''' Zugriffsrechte setzen
                            subZR()
                            Exit Sub
                        Else
                            ''' Bei Fortsetzen -> weiter am Form bleiben, daher VBCancel = true
                            If fctValidierung() Then
                                e.Cancel = True
                                Exit Sub
                            End If
                            Try
                                subNewRecord()
                            Catch
                                e.Cancel = True : Exit Sub
                            End Try
                            ''' Speicherung der Daten
                            bs.EndEdit()
                            '''' Neuaufsetzen des gesamten Datenbestandes
                            ds.AcceptChanges()
                            bolChanges = True
                            '''' Freigabe des GridView
                            dgvDatenAnzeige.Enabled = True
                            ''' Ausgangszustand für das Form herstellen
                            ''' Flags, Bestätigungsbuttons und Sichern / Speichern
                            btnAbbrechen.Text = "Abbrechen"
                            btnOK.Text = "OK"
                            strAktion = "EDIT"
                            Me.Text = arrFormText(0)
                            ''' Das Verlassen des Forms abbrechen
                            e.Cancel = True
                            ''' Zugriffsrechte setzen
                            subZR()
                            Exit Sub
                        End If
                    Else
                        '''' Check auf Changes
                        bs.EndEdit()
                        If ds.HasChanges Then
                            If fctCrossCancelMonitoring() = DialogResult.Yes Then
                                ds.RejectChanges()
                            Else
                                ''' Die zu übertragende Änderung wird noch kontrolliert. Nur nach positiver Validierung morgeht es weiter
                                If fctValidierung() Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                                ''' Aktion durchführen
                                bs.EndEdit()
                                If fctUpdate() = False Then
                                    ''' Daten sind veraltet, daher das Aktualisierungsmenü wieder abrufen
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            End If
                        End If
                        ''' Zugriffsrechte setzen
                        subZR()
                    End If
            End Select

            ' Settings are written only when the close actually goes ahead; every cancelled path
            ' exits earlier.
            subSchreibenSettings()

            ''' Wenn am Ende angekommen, dann gelten die änderungen und es wird geschlossen
            ''' 
            ''' Übergabe des Ergebnisses (Ja / Nein) an die AufrufFunktion
            If bolChanges Then
                Me.DialogResult = DialogResult.Yes
            Else
                Me.DialogResult = DialogResult.No
            End If
        Catch ex As Exception
            Dim strErrorText As String() = {Me.Name, "Form_Closing", Err.Number, Err.Description, "Probleme beim Schließen der Form"}
            fctShowMessageError(strErrorText, "Form Schließen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    Private Sub nudSRF_LostFocus(sender As Object, e As EventArgs) Handles nudSRF.LostFocus
        Try
            ' An SRF of 0 is stored as DBNull and the box is cleared, so the grid shows "...".
            ' Empty or non-numeric text makes CDbl throw; the exception is ignored and the row
            ' keeps its old value.
            bs.Current("SRF") = IIf(CDbl(nudSRF.Text) = 0, DBNull.Value, nudSRF.Text)
            nudSRF.Text = IIf(CDbl(nudSRF.Text) = 0, "", nudSRF.Text)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txbZustellungsvermerk_LostFocus(sender As Object, e As EventArgs) Handles txbZustellungsvermerk.LostFocus
        Try
            ' The note is stored trimmed. Validation also compares trimmed text.
            bs.Current("Zustellungsvermerk") = txbZustellungsvermerk.Text.Trim
            txbZustellungsvermerk.Text = txbZustellungsvermerk.Text.Trim
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txbGruppe_LostFocus(sender As Object, e As EventArgs) Handles txbGruppe.LostFocus
        Try
            ' The group is stored trimmed; the text box limits it to 2 characters.
            bs.Current("Gruppe") = txbGruppe.Text.Trim
            txbGruppe.Text = txbGruppe.Text.Trim
        Catch ex As Exception

        End Try
    End Sub
End Class
