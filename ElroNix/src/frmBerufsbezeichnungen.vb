Option Compare Text
Imports System.Data.SqlClient
Imports ElroNix.modDialoge
Imports ElroNix.modSettings
Public Class frmBerufsbezeichnungen
    Public Property Aussensteuerung() As Boolean
        Get
            Return _Aussensteuerung
        End Get
        Set(ByVal value As Boolean)
            _Aussensteuerung = value
        End Set
    End Property
    Dim _Aussensteuerung As Boolean
    ''' <summary>
    ''' Indexes 1 (read), 2 (insert) and 3 (change/delete) are used, so the array needs at least
    ''' four elements before the form is shown. Index 0 is not read here.
    ''' </summary>
    Public Property ZR() As Boolean()
        Get
            Return _ZR
        End Get
        Set(ByVal value As Boolean())
            _ZR = value
        End Set
    End Property
    Dim _ZR() As Boolean
    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        subZR()
    End Sub
    ''' <summary>
    ''' Also called after each insert or discard to restore the buttons that btnInsert_Click
    ''' disabled.
    ''' </summary>
    Sub subZR()
        Try
            'SSt Zugriffsrechte setzen - Beginn
            btnInsert.Enabled = False
            btnDelete.Enabled = False
            gbDaten.Enabled = False
            gbSteuerung.Enabled = False

            If ZR(1) Then
                'Lesen
                gbDaten.Enabled = True
                gbSteuerung.Enabled = True
            End If

            If ZR(2) Then
                'Erfassen
                btnInsert.Enabled = True
            End If

            If ZR(3) Then
                'Ändern
                btnDelete.Enabled = True
            End If
        Catch ex As Exception
            fctShowMessageError({Me.Name, "subZR", Err.Number, Err.Description, "Fehler beim Setzen der Zugriffsrechte"}, "Zugriffs-Rechte", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    ''' <summary>
    ''' privater Datenpool
    ''' </summary>
    Dim da As SqlDataAdapter
    Dim ds As DataSet
    Dim cmd As SqlCommand
    Dim con As SqlConnection
    Dim bs As BindingSource
    Dim cb As SqlCommandBuilder
    ''' <summary>
    ''' private Datenübergaben
    ''' </summary>
    Dim bolStart As Boolean = False ' wird bei Start der Form auf True gesetzt
    Dim strAktion As Object = "EDIT" ' wird im Verlauf auf NEW oder EDIT gesetzt
    Dim bolAktionOK As Boolean = False
    Dim bolLostDGV As Boolean = False ' wird bei VERLASSEN des DGV auf True gesetzt, sonst auf false
    ''' <summary>
    ''' Set only after a successful save. It decides between DialogResult Yes and No on close.
    ''' </summary>
    Dim bolChanges As Boolean = False ' bestimmt, ob das hosting Formular neu geladen wird, siehe Form.Closing
    Dim strWertvergleich As String
    Dim intAktuellePosition As Integer
#Region "Routinen, die sich auf allen Form befinden"
    ''' <summary>
    ''' globale Festlegung der Dateneigenschaften
    ''' </summary>
    Dim intAktion As Integer = 0
    ''' <summary>
    ''' The same table name is used for Fill, DataMember, Update and the DataView, and all four must
    ''' stay the same.
    ''' </summary>
    Dim strTabelle = "BB"
    Dim arrFormText() As String = {"Berufsbezeichnungen", "Berufsbezeichnung einfügen", "Berufsbezeichnung löschen"}
    ''' <summary>
    ''' "KREUZ" and "OK" take the same branch in FormClosing. "ABBRECHEN" asks the reverse question.
    ''' </summary>
    Dim strCloseWoher As String = "KREUZ"
    Dim ClosingFehlgeleitet As Boolean = False
#End Region
    ''' <summary>
    ''' Messageboxdefnitionen
    ''' </summary>
    Dim strMessageboxText As String
    Dim strMessageboxTitel As String
    Dim drResult As Windows.Forms.DialogResult
    Dim bolSizeReset As Boolean = False
    ''' <summary>
    ''' subDBZugriff must run before subDatenBindung, which binds to bs. subLesenSettings must come
    ''' after both, because it looks up grid columns by name. bolStart is set last so selecting row
    ''' 0 does not trigger RowValidating.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MakeDatenPool(False)
        subDBZugriff()
        subDatenBindung()
        subLesenSettings()
        Me.Text = arrFormText(0)
        subControlStyle(Me, False, False)
        ttGruppe.Active = subReadBoolean("SysQuickInfo", "A"c, Nothing)
        dgvDatenAnzeige.Focus()
        If dgvDatenAnzeige.Rows.Count > 0 Then
            dgvDatenAnzeige.Rows(0).Selected = True
        End If
        bolStart = True
    End Sub

    Sub subDBZugriff()
        Dim MyNr As Integer
        subAktuelleDatenbank()
        Dim conStrg As String = strConnectionString
        Dim dc As DataColumn
        MyNr = 0
        Try
            ' Datenbankverbindung 
            con = New SqlConnection()
            con.ConnectionString = conStrg
            'Konstruktion dr Inhalte von Datenpool und Command
            ds = New DataSet()
            cmd = New SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectBerufsbezeichnungenKomplex"
            'Konstruktion von Data- und BindingSource
            da = New SqlDataAdapter(cmd)
            da.MissingSchemaAction = MissingSchemaAction.AddWithKey
            ' Constraints stay off while filling and are checked once when switched back on.
            ' AddWithKey brings in the primary key that the SqlCommandBuilder needs.
            ds.EnforceConstraints = False
            MyNr = da.Fill(ds, strTabelle)
            ds.EnforceConstraints = True
            cb = New SqlCommandBuilder(da)
            'erzeugen der Datenbindung und des Filters
            'zunächst DatenBindung ohne Inhalt
            bs = New BindingSource
            bs.DataSource = ds
            bs.DataMember = strTabelle
            ' Rows with DelFlag set are hidden, so a deleted entry leaves the grid at once but
            ' stays in the table.
            bs.Filter = "DelFlag = 0"

            'die aktuellen Spalten der Tabelle werden abgefragt, um 
            'durch die Eigenschaft ReadOnly = False eine Editierung zu ermöglichen
            '+ 04.04.2013 originaler ADO Fehler in Identity Spalte
            For Each dc In ds.Tables(strTabelle).Columns
                If dc.ColumnName = "BerufsbezeichnungsIdent" Then
                    dc.ReadOnly = False
                End If
            Next
        Catch ex As Exception
            fctShowMessageError({Me.Name, "subDBZugriff", Err.Number, Err.Description, "Fehler bei Datenbankzugriff"}, "Datenbankzugriff", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Sub subDatenBindung()
        Try
            'DatenBindung durchführen und Felder mit formatierungen versehen
            Dim dgc As New DataGridViewTextBoxColumn
            Dim dgcCheck As New DataGridViewCheckBoxColumn
            Dim dgcText2 As New DataGridViewTextBoxColumn
            Dim dgcText3 As New DataGridViewTextBoxColumn
            Dim dgCcheckSperre As New DataGridViewCheckBoxColumn
            With dgc
                .DataPropertyName = "BerufsbezeichnungsIdent"
                .HeaderText = "BerufsbezeichnungsIdent"
                .Name = "BerufsbezeichnungsIdent"
                .Visible = False
            End With
            With dgcCheck
                .DataPropertyName = "DelFlag"
                .HeaderText = "DelFlag"
                .Name = "DelFlag"
                .Visible = False
            End With
            With dgcText2
                .DataPropertyName = "Berufsbezeichnung"
                .HeaderText = "Berufsbezeichnung"
                .Name = "Berufsbezeichnung"
                .Visible = True
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With
            Dim dc As New DataGridViewCellStyle
            ' SRF 0 is stored as NULL, so this marks rows with no SRF in the grid.
            dc.NullValue = "..."
            dc.Alignment = DataGridViewContentAlignment.MiddleCenter
            With dgcText3
                .DefaultCellStyle = dc
                .DataPropertyName = "SRF"
                .HeaderText = "SRF"
                .Name = "SRF"
                .Visible = True
            End With
            With dgCcheckSperre
                .DataPropertyName = "Sperre"
                .HeaderText = "Sperre"
                .Name = "Sperre"
                .SortMode = DataGridViewColumnSortMode.Automatic
                .Visible = True
            End With
            With dgvDatenAnzeige
                .Columns.Add(dgc)
                .Columns.Add(dgcCheck)
                .Columns.Add(dgcText2)
                .Columns.Add(dgcText3)
                .Columns.Add(dgCcheckSperre)
            End With
            dgvDatenAnzeige.Columns("SRF").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvDatenAnzeige.Columns("SRF").SortMode = DataGridViewColumnSortMode.NotSortable
            dgvDatenAnzeige.Columns("Sperre").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvDatenAnzeige.Columns("Sperre").SortMode = DataGridViewColumnSortMode.NotSortable

            With dgvDatenAnzeige
                .DataSource = bs
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            End With

            txbBB.DataBindings.Add("Text", bs, "Berufsbezeichnung")
            ' The control is bound through Text, not Value, so a NULL SRF can show as an empty
            ' box.
            nudSRF.DataBindings.Add("Text", bs, "SRF")
            chbSperre.DataBindings.Add("Checked", bs, "Sperre", True)
        Catch ex As Exception
            fctShowMessageError({Me.Name, "subDatenBindung", Err.Number, Err.Description, "Fehler bei Datenbindung"}, "Datenbindung", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
#Region "DatenPool Subs"
    ''' <summary>
    ''' The insert goes through a stored procedure, not the adapter. AcceptChanges afterwards marks
    ''' the row Unchanged, so da.Update never inserts it a second time. AcceptChanges also commits
    ''' any other pending change in the DataSet.
    ''' </summary>
    Sub subNewRecord()
        'Sicherung der Felder in neuem Record 
        'PrimaryKey + wichtige Felder
        Try
            Dim cmd As SqlCommand
            Try
                con.ConnectionString = strConnectionString
                cmd = New SqlCommand
                cmd.Connection = con
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandText = "usp_IdentityNewBerufsbezeichnungen"
                With cmd.Parameters
                    .Add("@DelFlag", SqlDbType.Bit).Value = bs.Current("DelFlag")
                    .Add("@Berufsbezeichnung", SqlDbType.VarChar, 30).Value = bs.Current("Berufsbezeichnung")
                    ' SRF 0 and DBNull are both sent as NULL, for example 0 becomes NULL and 12
                    ' stays 12. OrElse keeps the comparison with 0 away from DBNull.
                    .Add("@SRF", SqlDbType.TinyInt).Value = IIf(IsDBNull(bs.Current("SRF")) = True OrElse bs.Current("SRF") = 0, DBNull.Value, bs.Current("SRF"))
                    .Add("@Sperre", SqlDbType.Bit).Value = bs.Current("Sperre")
                    .Add("@identity", SqlDbType.TinyInt).Direction = ParameterDirection.Output
                End With

                If con.State = ConnectionState.Closed Then
                    con.Open()
                End If
                cmd.ExecuteNonQuery()
                bs.Current("BerufsbezeichnungsIdent") = cmd.Parameters("@identity").Value
                ' Mono drops a pending AddNew row on AcceptChanges, so the new row is ended first.
                bs.EndEdit()
                ds.AcceptChanges()
            Catch ex As Exception
                fctShowMessageError({Me.Name, "subNewRecord", Err.Number, Err.Description, "Anlegen eines Datensatzes nicht möglich"}, "Neuer Ort", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Throw
            End Try
        Finally
            ' The connection is closed even when the insert fails. The error is shown here and
            ' passed on, so the callers keep the form open.
            con.Close()
        End Try
    End Sub
    ''' <summary>
    ''' The grid is disabled and strAktion becomes "NEW", so the user cannot leave the new row and
    ''' RowValidating does not save it. The record is stored only through FormClosing, by OK,
    ''' Abbrechen or the close box.
    ''' </summary>
    Private Sub btnInsert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInsert.Click
        'Die Einfügeposition wird über die Position des CurrentRow festgelegt
        Try
            ' A pending edit of the row being left is saved or discarded first, as on a row change;
            ' the AcceptChanges or RejectChanges that ends the insert would drop it unwritten.
            If fctAktion() Then Exit Sub
            gbDaten.Enabled = True
            gbSteuerung.Enabled = True
            ' RowValidating ignores events while bolStart is False, so the row change caused by
            ' AddNew does not run fctAktion.
            bolStart = False
            dgvDatenAnzeige.Enabled = False
            ' Mono leaves the position on the old row after AddNew.
            bs.Position = bs.IndexOf(bs.AddNew())

            Me.Text = arrFormText(1)
            ' Ident 0 stands until subNewRecord writes the identity returned by the procedure.
            ' Assigning it works only because subDBZugriff made the column writable.
            bs.Current("BerufsbezeichnungsIdent") = 0
            bs.Current("DelFlag") = False
            chbSperre.Checked = False
            bs.Current("Sperre") = 0
            bs.Current("Berufsbezeichnung") = ""

            btnInsert.Enabled = False
            btnDelete.Enabled = False

            dgvDatenAnzeige.Enabled = False
            btnAbbrechen.Text = "Verwerfen"
            btnOK.Text = "Sichern"
            strAktion = "NEW"
            Me.Text = arrFormText(1)
            bolStart = True
            ' Paired with Aussensteuerung in FormClosing, this flag cancels the close that
            ' btnInsert's DialogResult Cancel starts, so the new row stays open for input.
            ' FormClosing resets it after one use.
            ClosingFehlgeleitet = True

        Catch ex As Exception
            fctShowMessageError({Me.Name, "btnInsert_Click", Err.Number, Err.Description, "Probleme beim Anlegen eines neuen Records"}, "Neuer Datensatz", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    ''' <summary>
    ''' DelFlag wird auf True gesetzt
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        'FK_BerufsbezeichnungsIdent
        Try
            bs.Current("DelFlag") = True
            strAktion = "DEL"
            Me.Text = arrFormText(2)
            fctAktion()
        Catch ex As Exception
            fctShowMessageError({Me.Name, "btnDelete_Click", Err.Number, Err.Description, "Probleme beim Löschen des Datensatzes"}, "Löschen Datensatz", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when validation fails, and RowValidating then keeps the user on the row.
    ''' Every other path returns False. RejectChanges reverts every pending change in the DataSet,
    ''' not only the current row.
    ''' </summary>
    Function fctAktion() As Boolean
        'gibt es Änderungen in der Tabelle? 
        Dim bolReturn As Boolean
        Dim drResult As DialogResult
        bs.EndEdit()
        If ds.HasChanges() Then
            If fctValidierung() = True Then
                Return True
            End If
            Select Case strAktion
                Case "EDIT"
                    drResult = fctCrossChangeMonitoring()
                    If drResult = Windows.Forms.DialogResult.Yes Then
                        fctUpdate()
                    Else
                        ds.RejectChanges()
                    End If
                Case "DEL"
                    drResult = fctCrossDeleteMonitoring()
                    If drResult = Windows.Forms.DialogResult.Yes Then
                        fctUpdate()
                        strAktion = "EDIT"
                    Else
                        ds.RejectChanges()
                        strAktion = "EDIT"
                    End If
                    Me.Text = arrFormText(0)
                Case Else
            End Select
        End If
        Return bolReturn
    End Function
    ''' <summary>
    ''' Returns True after a successful save or after the "No" answer to the concurrency question.
    ''' It returns False after a reload, after a concurrency error during "NEW" and after any other
    ''' exception. A close waiting on this call is then cancelled.
    ''' </summary>
    Function fctUpdate() As Boolean
        'Funktion dient zur Sicherung von Änderungen und bei einem Fehler 
        'gibt es Möglichkeiten zur Fehleraufnahme bzw. zur Neusynchronisation der Daten
        Dim drResult As DialogResult
        Try
            ' The update, insert and delete commands come from the SqlCommandBuilder. A
            ' DBConcurrencyException is raised when an update or delete affects no row, because
            ' the row changed or vanished on the server since loading.
            da.Update(ds, strTabelle)
            bolChanges = True
            fctUpdate = True 'ändern vom 23.03.2016
        Catch dbx As DBConcurrencyException
            Select Case strAktion
                Case "NEW"

                Case "EDIT", "DEL"
                    '   Message: Datenbank wurde nach Aufruf dieses Formulars verändert
                    '            Possible causes:
                    '            a) another user deleted a row
                    '            b) another user modified a row (including its primary key)
                    'Auswahlmöglichkeiten:
                    '1. Änderungen diese Users überschreibt die zwischenzeitlich durch andere User festgeschriebenen Daten
                    '     Immer kritisch, da zukünftig KEINE Übernahme der Daten des anderen user, der JETZT im Formular arbeitet
                    '     erfolgt --> Anzeige ohne die Daten, die mit dieser Änderung immer wieder angezeigt werden
                    'Konsequenz: bei erneutem Speichern erfolgt kein Hinweis auf Parallelität,
                    '            die Daten des ersten User werden überschrieben
                    '     WENN dieser Button genommen wird, sind damit ALLE Parallelverabreitungen
                    '     zusammengewürfelt worden. Alle Daten haben den Stand dieses Users.
                    '2. Das Formular wird neu geladen und damit mit dem Ist-Stand von SQL Server synchronisiert
                    '     Daten des ersten User werden angezeigt
                    '     Übernahme kritischer Datensätze muss manuell durchgeführt werden
                    'Kritisch: Alle Daten des nachfolgenden users aus DatenPool werden neu angelegt
                    '          alle Daten des Users vor ihm im Datenpool haben seine Daten, auch wenn die Einträge
                    '          sich nicht decken
                    '     WENN dieser Button benutzt wird, sind alle Datensäte zwischenzeitlich durch andere User festgeschriebenen Daten
                    '     verloren gegangen. Alle Daten haben den Stand des Users, der zuerst diese Änderung hatte.
                    drResult = fctCrossUpdateMonitoring()
                    ' "Yes" reloads the table from the server with subDatasetFill. This user's
                    ' pending edits are dropped, and the form stays open because the function
                    ' returns False.
                    If drResult = Windows.Forms.DialogResult.Yes Then
                        '   LastWins
                        subDatasetFill()
                        fctUpdate = False
                        Exit Function
                    Else
                        '   FirstWins
                        'Problem: keine Synchronisation aus datenbestand
                        ds.RejectChanges()
                        'in Verbindung mit anderen Formularen möglicherweise problematisch
                        'User sieht Daten, die er unter diesem Wert bereits geändert hat
                        fctUpdate = True 'ändern vom 23.03.2016
                        Exit Function
                    End If
                Case Else
            End Select
        Catch ex As Exception
            fctShowMessageError({Me.Name, "subUpdate", Err.Number, Err.Description, "Fehler aufgetreten. Bitte verständigen Sie den Systemadministrator!"}, "Parallelitätsverletzung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Function

    Sub subDatasetFill()
        Try
            ds.Clear()
            ds.EnforceConstraints = False
            da.Fill(ds, strTabelle)
            ds.EnforceConstraints = True
        Catch ex As Exception
            fctShowMessageError({Me.Name, "subDatasetFill", Err.Number, Err.Description, "Probleme beim Laden"}, "Parallelitätsverletzung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
#End Region
    Private Sub dgvDatenAnzeige_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDatenAnzeige.GotFocus
        bolLostDGV = False
    End Sub

    Private Sub dgvDatenAnzeige_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDatenAnzeige.LostFocus
        bolLostDGV = True
    End Sub
    ''' <summary>
    ''' fctAktion runs only when bolStart is True, the grid still has focus and no new record is
    ''' open. This keeps it silent during loading, during btnInsert setup and while the user types
    ''' in the edit fields.
    ''' </summary>
    Private Sub dgvDatenAnzeige_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvDatenAnzeige.RowValidating
        'strAktion wird bei der Instanzierung auf "EDIT" gesetzt
        '     mit Beginn des Verfahrens und Wahl einer neuen l"NEW" gesetzt, 
        'Durch Setzung des true-Wertes in einer der Bedingungen wird die fctAktion aufgerufen,
        'andernfalls erfolgt kein Aktionsstart
        If Not (Not bolStart Or bolLostDGV Or strAktion = "NEW") Then
            Dim bolAktion As Boolean = fctAktion()
            If bolAktion = True Then
                e.Cancel = True
                bolAktion = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' True means invalid: callers cancel the close or the row change when it returns True. It
    ''' returns False for "DEL". It also returns False when an exception is caught silently here,
    ''' and callers read that as valid.
    ''' </summary>
    Function fctValidierung() As Boolean
        Dim bolReturn As Boolean
        Try
            'DelFlag wird nicht in den Validierungen berücksichtigt, 
            'da die Berufsbezeichnung abschließend gelöscht wird und der Eintrag dann in der DB gesperrt ist
            'ebenfalls wird es keinem User möglich sein, neue Einträge anzulegen
            'Überprüfung auf gleiche Kombination
            'Redesign foreach 22.10.2014
            If strAktion <> "DEL" Then
                'Tabelle geht per bs.EndEdit in Sql Tabelle rüber und wird auf Parallelität überprüft
                'Prüfung BB Textbox leer
                If txbBB.Text.Trim.Length = 0 Then
                    MessageBox.Show("Das Feld Berufsbezeichnung ist leer" & vbCrLf & vbCrLf & " Bitte die Daten anpassen", "Validierung")
                    txbBB.Focus()
                    fctValidierung = True
                    Exit Function
                End If

                Dim MyBerufsbezeichnungsIdent As Integer = 0
                Dim MyBerufsbezeichnung As String = Nothing

                Dim MySperre As Boolean = False
                Dim MyDelFlag As Boolean = False
                Dim ClShowBerufsbezeichnungsIdent As Integer = bs.Current("BerufsbezeichnungsIdent")
                Dim BerufsbezeichnungsBB As String = bs.Current("Berufsbezeichnung")

                Dim funde As Boolean = False
                Dim bolDoppelteBB As Boolean = False
                Dim bolDuplikatexistiertSchon As Boolean = False
                Dim bolDuplicatgesperrt As Boolean = False
                ' This DataView does not carry the BindingSource filter, so rows with DelFlag = 1
                ' and locked rows also count as duplicates.
                Dim dv As DataView = New DataView(ds.Tables(strTabelle))

                ' The record being edited is excluded by its Ident. A new record still has Ident 0
                ' at this point, so only a stored row with Ident 0 would be skipped along with it.
                dv.RowFilter = "BerufsbezeichnungsIdent <> " & bs.Current("BerufsbezeichnungsIdent")

                'durchläuft alle übrigen Datensätze der Tabelle
                For Each drv As DataRowView In dv
                    MyBerufsbezeichnungsIdent = drv("BerufsbezeichnungsIdent")
                    MyBerufsbezeichnung = drv("Berufsbezeichnung")

                    MySperre = drv("Sperre")
                    MyDelFlag = drv("DelFlag")

                    ' Option Compare Text makes this comparison case-insensitive after trimming.
                    ' For example, "Maurer" and " maurer " are treated as the same title.
                    If BerufsbezeichnungsBB.Trim = MyBerufsbezeichnung.Trim Then
                        'Berufsbezeichnung steht schon in der Datenbank 
                        bolDoppelteBB = True

                        If MySperre Then
                            'Duplikat ist gesperrt
                            bolDuplicatgesperrt = True
                            Exit For
                        End If
                        Exit For
                    End If
                Next
                'Ausgabe - Fehlerbehandlung
                If bolDoppelteBB = True Then
                    If bolDuplicatgesperrt Then
                        MessageBox.Show("Die Berufsbezeichnung ist schon vorhanden!" & vbCrLf & "Duplikat ist gesperrt!" & vbCrLf & vbCrLf & "Bitte die Daten anpassen", "Validierung")
                    Else
                        MessageBox.Show("Die Berufsbezeichnung ist schon vorhanden!" & vbCrLf & vbCrLf & "Bitte die Daten anpassen", "Validierung")
                    End If
                    fctValidierung = True
                    Exit Function
                End If
                fctValidierung = False
                Exit Function
            End If


        Catch ex As Exception
        End Try
    End Function

    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        Try
            strCloseWoher = "ABBRECHEN"
            Me.Close()
            strCloseWoher = "KREUZ"
        Catch ex As Exception
            fctShowMessageError({Me.Name, "btnAbbrechen_Click", Err.Number, Err.Description, "Probleme beim Abbrechen (Änderungsrücksetzung oder Verlassen der Form)"}, "Parallelitätsverletzung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        subBtnOK()
    End Sub
    Sub subBtnOK()
        Try
            strCloseWoher = "OK"
            Me.Close()
        Catch ex As Exception
            fctShowMessageError({Me.Name, "btnAbbrechen_Click", Err.Number, Err.Description, "Probleme beim Abbrechen (Änderungsrücksetzung oder Verlassen der Form)"}, "Parallelitätsverletzung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    ''' <summary>
    ''' The column setting has the form "Name:DisplayIndex:Width;…", for example
    ''' "Berufsbezeichnung:2:300". An unknown column name lands in the Catch, which stores size 0,0,
    ''' so the next start skips restoring and uses the designer layout.
    ''' </summary>
    Sub subLesenSettings()
        Try
            ' Mono lays the form out only on Show, where the grid gains the hidden panKopf's height: now, so a saved distance stays
            PerformLayout()
            Dim arrSI() As String
            Dim arrSITeile() As String
            If Not fctReadSize("frmBB_Size", "A"c, Nothing).IsEmpty Then
                Me.Size = fctReadSize("frmBB_Size", "A"c, Nothing)
                Me.Location = fctReadPoint("frmBB_Location", "A"c, Nothing)
                ' For Integer, "= Nothing" means 0, so a stored 0 keeps the designer splitter
                ' distance.
                scDGV__Daten.SplitterDistance = If(fctReadInt32("frmBB_scDGV__Daten", "A"c, Nothing) = Nothing, scDGV__Daten.SplitterDistance, fctReadInt32("frmBB_scDGV__Daten", "A"c, Nothing))
                scDaten__Steuerung.SplitterDistance = If(fctReadInt32("frmBB_scDaten__Steuerung", "A"c, Nothing) = Nothing, scDaten__Steuerung.SplitterDistance, fctReadInt32("frmBB_scDaten__Steuerung", "A"c, Nothing))
                arrSI = fctReadString("frmBB_dgvDatenAnzeige_SI", "A"c, Nothing).Split(";")
                For Each sEintrag As String In arrSI
                    arrSITeile = sEintrag.Split(":")
                    With dgvDatenAnzeige.Columns.Item(arrSITeile(0))
                        .DisplayIndex = arrSITeile(1)
                        ' Fill columns take their width from the grid, so a stored width is
                        ' applied only to the others.
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                            .Width = arrSITeile(2)
                        End If
                    End With
                Next
            Else
                ' Mono's scaling of the form leaves the fixed Panel2 a few pixels high: the designer's distance again
                scDGV__Daten.SplitterDistance = 219
            End If
        Catch ex As Exception
            fctShowMessageError({Me.Name, "subLesenSettings", Err.Number, Err.Description, "Fehler beim Lesen der Einstellungen"}, "Lesen Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            subWriteSize("frmBB_Size", New Size(0, 0), "A"c, Nothing)
            ' This stops subSchreibenSettings from overwriting the 0,0 size on close, so the reset
            ' takes effect at the next start.
            bolSizeReset = True
        End Try
    End Sub
    Sub subSchreibenSettings()
        Try
            If bolSizeReset = True Then
                Exit Sub
            End If
            subWriteSize("frmBB_Size", Me.Size, "A"c, Nothing)
            subWritePoint("frmBB_Location", Me.Location, "A"c, Nothing)
            subWriteInt32("frmBB_scDGV__Daten", scDGV__Daten.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmBB_scDaten__Steuerung", scDaten__Steuerung.SplitterDistance, "A"c, Nothing)
            Dim sSpeicher As System.Text.StringBuilder = New System.Text.StringBuilder(2000)
            Dim INr As Integer = 0
            Dim drCol As Windows.Forms.DataGridViewColumn
            ' Columns are written in collection order with their current DisplayIndex and Width.
            ' Names must match those created in subDatenBindung.
            For Each drCol In dgvDatenAnzeige.Columns
                INr += 1
                If Not INr = 1 Then
                    sSpeicher.Append(";")
                End If
                sSpeicher.Append(drCol.Name.ToString + ":" + drCol.DisplayIndex.ToString + ":" + drCol.Width.ToString)
            Next
            subWriteString("frmBB_dgvDatenAnzeige_SI", sSpeicher.ToString, "A"c, Nothing)
        Catch ex As Exception
            fctShowMessageError({Me.Name, "subSchreibenSettings", Err.Number, Err.Description, "Fehler beim Schreiben der Einstellungen"}, "Schreiben Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ' Mono validates every child when the form closes (.NET the active control only), which refuses
    ' the close for an empty number box and writes 0 for it into the row; the forms check their data.
    Public Overrides Function ValidateChildren() As Boolean
        Return True
    End Function

    Private Sub frmBerufsbezeichnungen_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' 11.11.2013 for X-Ansteuerung durch User
        Try
            ' Any close with CloseReason None is cancelled outright. btnInsert and btnAbbrechen carry
            ' DialogResult Cancel in the designer, so in a modal dialog their click also starts a
            ' close (Mono: before the Click, as UserClosing with the DialogResult set). The real
            ' exits go through Me.Close() in btnOK/btnAbbrechen or through the close box.
            If e.CloseReason = Windows.Forms.CloseReason.None Or DialogResult <> DialogResult.None Then
                e.Cancel = True
                ClosingFehlgeleitet = False
                Exit Sub
            End If
            'Beendungouption: OK, Abbrechen, Kreuz - dieser Wert wird hier durch einen globalen Wert übergeben und abgearbeitet
            '!NEW -> Beendung wird OK. Abbrechen bewirkt nur die Destruktion der Form
            'NEW -> Beendung wird nicht geschlossen, sofern bei OK die Daten noch nicht korrekt sind bzw. Fehler aufweisen. Abbrechen löscht.
            Select Case strCloseWoher
                Case "KREUZ", "OK"
                    'Fall "OK"
                    'OK = Status quo -> Datensatz abspeichern und beenden
                    If strAktion = "NEW" Then
                        'NEW ist der Moment der Aktion, d.h. bei Beenden (Kreuz) wird nachgefragt, ob abgebrochen werden soll
                        'kreuz kann deshalb hier auch zum Abbruch führen
                        If fctCrossIncludeMonitoring("Einfügen fortsetzen?") = Windows.Forms.DialogResult.Yes Then
                            'erfolgt sub fctValidierung
                            If fctValidierung() Then
                                e.Cancel = True
                                Exit Sub
                            End If
                            ' subNewRecord reads the field values from bs.Current, so it must run
                            ' before EndEdit and AcceptChanges.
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
                            ' Every "NEW" path cancels the close: after saving or discarding, the
                            ' dialog returns to normal "EDIT" mode and stays open.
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
                            If Not dgvDatenAnzeige.CurrentRow Is Nothing Then
                                dgvDatenAnzeige.CurrentRow.Selected = True
                            End If
                            subZR()
                            Exit Sub
                        End If

                    Else
                        'ab dieser Stelle davon ausgehen, dass es Previous bzw. OK von GRUND auf ist
                        'nicht NEW und nicht DEL dazwischen. Es kann also nur eine Änderung an einem 
                        'bestehenden Datensatz (EDIT) sein
                        bs.EndEdit()
                        If ds.HasChanges Then
                            'Ja, es gibt Veränderungen in der Tabelle
                            'Anzeige der Messagebox
                            If fctCrossCloseMonitoring() = Windows.Forms.DialogResult.Yes Then
                                'Yes = Änderungen überschreiben Datensatz
                                'wenn die Aktion false verläuft, bedeutet das, das
                                'eine Parallelitätsprüfung durchgeführt wird
                                'wenn true, bedeutet es, dass der Datensatz, der als Vergleichssatz liegt noch immer so ist
                                'wie bei Start des Formulars, trifft das nicht zu, wird eine weitere Variante mittels
                                'fctCrossUpdateMonitoring ermittelt
                                'Dort wird die Frage gestellt, die sich je nach Anzahl der Mitarbeiter stellt
                                'wenn da Yes gewählt wird, erfolgt erneutes Laden des Datensatzes und 
                                'das Formular sollte neu aufgerufen werden
                                'wenn Sie 'Nein' wählen, wird der Datensatz mit allen Veränderungen geschrieben. Andere User werden per Parallelitätsmeldung
                                'gemahnt, sich die Daten zu nehmen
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
                                'Änderungen werden verworfen
                                ds.RejectChanges()
                            End If
                        End If
                        subZR()
                    End If
                ' In this branch "Yes" discards the new record and "No" saves it, the reverse of
                ' the OK/close box branch above.
                Case "ABBRECHEN"
                    If strAktion = "NEW" Then
                        'NEW ist der Moment der Aktion, d.h. bei Beenden (Kreuz) wird nachgefragt, ob abgebrochen werden soll
                        'kreuz kann also durchaus zum Abbruch führen
                        If fctCrossIncludeMonitoring("Abbrechen fortsetzen?") = Windows.Forms.DialogResult.Yes Then
                            ' CancelEdit removes the row added by AddNew before RejectChanges
                            ' reverts the rest.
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
                            'NEW > es wird in DB geschrieben (subNewRecord macht das)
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
                        'ab dieser Stelle davon ausgehen, dass es Previous bzw. OK von GRUND auf ist
                        'nicht NEW und nicht DEL dazwischen. Es kann also nur eine Änderung an einem 
                        'bestehenden Datensatz (EDIT) sein
                        bs.EndEdit()
                        If ds.HasChanges Then
                            'Ja, es gibt Veränderungen in der Tabelle
                            'Anzeige der Messagebox
                            If fctCrossCancelMonitoring() = Windows.Forms.DialogResult.Yes Then
                                'Yes = Änderungen verwerfen
                                'Datenabgleich auf Anfang
                                ds.RejectChanges()
                            Else
                                'Änderungen werden gespeichert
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
            'Abspeichern der FormGrösse und allgemeinen Eigenschaften
            subSchreibenSettings() 'speichert die letzte Form- und DGV-bezogenen Größen in die Registry
            'Rückgabeparameter fürs hostende Formular
            If bolChanges Then ' Speicherung der Veränderung und Vorhandensein dieses Monitorings
                Me.DialogResult = Windows.Forms.DialogResult.Yes
            Else
                Me.DialogResult = Windows.Forms.DialogResult.No
            End If
        Catch ex As Exception
            fctShowMessageError({Me.Name, "Form_Closing", Err.Number, Err.Description, "Probleme beim Schließen der Form"}, "Form Schließen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    Private Sub nudSRF_LostFocus(sender As Object, e As EventArgs) Handles nudSRF.LostFocus
        Try
            ' A value of 0 is stored as DBNull and shown blank; the grid then shows "...". When
            ' the box is empty, the comparison with 0 throws and the Catch leaves the row as it
            ' was.
            bs.Current("SRF") = IIf(nudSRF.Text = 0, DBNull.Value, nudSRF.Text)
            nudSRF.Text = IIf(nudSRF.Text = 0, "", nudSRF.Text)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub txbPostleitzahl_LostFocus(sender As Object, e As EventArgs) Handles txbBB.LostFocus
        Try

            ' Trimmed here before it reaches the row, so stored titles carry no outer blanks.
            bs.Current("Berufsbezeichnung") = txbBB.Text.Trim
            txbBB.Text = txbBB.Text.Trim
        Catch ex As Exception
        End Try
    End Sub
End Class
