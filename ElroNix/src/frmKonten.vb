' Maintains one bank-account row for an address in a single dialog that handles four actions: NEW,
' COPY, EDIT and DEL. The form's Tag supplies the action together with the address id and the
' account id. Loading reads the row through a stored procedure into a DataSet and binds the
' controls to it through a BindingSource; for NEW it adds an empty row tied to the address. New
' rows are written by a separate stored procedure that returns the generated id, while edits and
' deletions go through the adapter's generated commands. When such an update fails, the row is
' reloaded and the user chooses whether to apply their action to the other user's version or to
' give up.
Option Compare Text
Imports System.Data.SqlClient
Public Class frmKonten
    ''' <summary>
    ''' Adapter built in subDBZugriff around the single-row select; da, ds and bs are shared by
    ''' loading, saving and the conflict handling, which all expect them to be set.
    ''' </summary>
    Dim da As SqlDataAdapter
    ''' <summary>
    ''' Holds the table "tblKonten" filled by fctDatasetFill; its HasChanges decides whether an
    ''' update is sent or a save question is asked.
    ''' </summary>
    Dim ds As DataSet
    ''' <summary>
    ''' One connection object serves both the select adapter and subNeuanlageAPP; each sets the
    ''' connection string again before use, and subNeuanlageAPP closes it in its Finally block.
    ''' </summary>
    Dim con As New SqlConnection
    ''' <summary>
    ''' Binding source over the "tblKonten" table of ds; it stays Nothing when loading finds no row
    ''' or the select fails, and Load relies on that to skip the data binding.
    ''' </summary>
    Dim bs As BindingSource
    Dim bsbanken As BindingSource
    Dim tbl As DataTable
    ''' <summary>
    ''' Action from the first Tag field, upper-cased; Option Compare Text also makes every string
    ''' comparison against it case-insensitive. Any value other than NEW, DEL, COPY or EDIT leaves
    ''' the title unchanged and matches no case in btnOK_Click.
    ''' </summary>
    Dim strAktion As String
    ''' <summary>
    ''' Address id from the second Tag field; it is written into AdressenIdent of each new row and
    ''' passed to usp_IdentityNewKonten.
    ''' </summary>
    Dim intAdressenIdent As Integer
    ''' <summary>
    ''' Account id from the third Tag field; it is the parameter of the select and the id reported
    ''' after a delete conflict.
    ''' </summary>
    Dim intKontenIdent As Integer
    ''' <summary>
    ''' Row count of the most recent fctDatasetFill.
    ''' </summary>
    Dim intAnzahlFill As Integer
    Dim intAnredeKennung As Integer
    Dim intTitelKennung As Integer
    ''' <summary>
    ''' Set by subNeuanlageAPP; btnOK_Click only continues after an insert when it is True.
    ''' </summary>
    Dim blnNeuanlageOK As Boolean

    ''' <summary>
    ''' Date picker created in code and held as Object, so each member access on it, here and in
    ''' subDatenBindung, is resolved at run time.
    ''' </summary>
    Dim dtpEinzugerlaubnisVom As Object = New NullableDateTimePicker1

    Private Sub frmKonten_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The picker has to be on the form before subDatenBindung binds it, so it is built first.
        subEinzugerlaubnisVom()
        Dim strTitelVorname As String

        Try
            With Me.Tag
                Dim arrTag() As String
                ' Tag is expected as "Action;AddressId;AccountId". For example, "edit;12;345"
                ' gives strAktion "EDIT", intAdressenIdent 12, intKontenIdent 345 and the title
                ' "Konto - bearbeiten".
                arrTag = .Split(";"c)
                strAktion = UCase(arrTag(0))
                ' The text fields are converted to Integer implicitly; a missing field or
                ' non-numeric text throws and lands in the Catch below, which closes the form.
                intAdressenIdent = arrTag(1)
                intKontenIdent = arrTag(2)
                strTitelVorname = "Konto"
                Select Case strAktion
                    Case "NEW"
                        Me.Text = strTitelVorname & " neu anlegen"
                    Case "DEL"
                        Me.Text = strTitelVorname & " - löschen"
                    Case "COPY"
                        Me.Text = strTitelVorname & " - kopieren"
                    Case "EDIT"
                        Me.Text = strTitelVorname & " - bearbeiten"
                End Select
            End With
        Catch ex As Exception
            Dim strMessage(0 To 4) As String
            strMessage(0) = "frmKonten"
            strMessage(1) = "Load"
            strMessage(2) = Err.Number
            strMessage(3) = Err.Description
            strMessage(4) = "Aktions-Option fehlt!" & vbCrLf & vbCrLf & "Verarbeitung wird beendet!"
            Call fctShowMessageError(strMessage, "Ablaufsteuerung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation,
                                    MessageBoxDefaultButton.Button1)
            ' Exit Sub keeps the database access and the binding from running on a form that is
            ' already closing.
            Me.Close()
            Exit Sub
        End Try

        ' The bank list gets its own binding source over the "Banken" table of dsCrossRefAdressen.
        bsbanken = New BindingSource
        bsbanken.DataMember = "Banken"
        bsbanken.DataSource = dsCrossRefAdressen

        Call subLesenSettings()
        Call subDBZugriff()
        ' A missing row or a failed select leaves bs Nothing and has already asked the form to
        ' close, so binding is skipped.
        If bs Is Nothing Then Exit Sub
        Call subDatenBindung()

    End Sub

    ''' <summary>
    ''' Prepares the single-row select for intKontenIdent and loads it; for NEW it also adds a blank
    ''' row for the address. This sets ds, da and bs for the rest of the form.
    ''' </summary>
    Sub subDBZugriff()
        Try
            Dim strCaption As String
            Dim strMsg As String
            ' Verbindungscontainer erzeugen und die Verbindungsinformationen zuweisen
            ' Eigenschaft ConnectionString ist eine gemeinsame Eigenschaft
            ' des abgeleiteten Verbindungsobjekts, auf das von dem vorhandenen
            ' Basisobjekt aus zugegriffen werden kann
            con.ConnectionString = strConnectionString
            ' Befehlscontainer erzeugen und gewünschtes Kommando als Stored-Procedure festlegen
            Dim cmd As New SqlCommand
            cmd.CommandType = CommandType.StoredProcedure
            ' The SqlCommandBuilder created below derives, from this select, the insert, update
            ' and delete commands that da.Update uses in subDatenAktualisierung. By default their
            ' WHERE clause compares the original column values, so a row that someone else changed
            ' or removed in the meantime affects no row and the update throws, which leads to
            ' subDatenAktualisierungError.
            cmd.CommandText = "usp_SelectKontenSng"
            ' Verbindungscontainer zuweisen
            cmd.Connection = con
            ' Parameter zuweisen
            cmd.Parameters.AddWithValue("@KontenIdent", intKontenIdent)
            ' Dataset-Container erzeugen          
            ds = New DataSet
            ' Adapter erzeugen und Verbindungscontainer zuweisen
            da = New SqlDataAdapter(cmd)
            ' Warum muss ein CommandBuilder eingerichtet und dem DataAdapter zugewiesen werden
            ' Hauptgrund ist, dass dadurch verhindert wird, dass mehrfachänderungen durch parallele zugriffe
            ' störfrei aktualisiert werden können
            Dim cmdBuilder As New SqlCommandBuilder(da)
            ' Spaltenzuweisungen für eingehenden Daten des DataAdapters        
            Call subSpaltenzuweisung()
            ' wenn Aktion <> NEW dann Select des Datensatzes und die Übergabe
            ' des Dataset's vom Typ DataSet an den DataAdapter

            If strAktion <> "NEW" Then
                ' fctDatasetFill also returns 0 after a failed fill, so a database error is
                ' followed by this "no longer available" message too; bs then stays Nothing.
                If fctDatasetFill() = 0 Then
                    strCaption = "Datenbankzugriff"
                    strMsg = "Die Informationen zum gewünschten Konto" & vbCrLf &
                                 "stehen nicht mehr zur Verfügung!" & vbCrLf & vbCrLf &
                                 "Konto wird aus Sammelanzeige entfernt!"
                    Call fctShowMessageBox(strMsg, "Datenbankzugriff", MessageBoxButtons.OK,
                                           MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

                    Me.Close()
                Else
                    ' Neue Datenbindung einrichten
                    bs = New BindingSource
                    bs.DataMember = "tblKonten"
                    bs.DataSource = ds
                End If
            Else
                Try
                    ' The fill also runs for NEW so that ds holds a "tblKonten" table with the
                    ' select's columns, which AddNew needs; the row count is ignored here.
                    fctDatasetFill()
                    ' Neue Datenbindung einrichten
                    bs = New BindingSource
                    bs.DataMember = "tblKonten"
                    bs.DataSource = ds
                    ' AddNew creates a pending row that becomes Current and is committed by the
                    ' next EndEdit.
                    bs.AddNew()
                    ' Identifikationsmerkmal des Adressdatensatzes 
                    ' dem Kontodatensatz zuweisen
                    bs.Current("AdressenIdent") = intAdressenIdent
                Catch ex As Exception
                    MessageBox.Show(Err.Description)
                    Dim strMessage(0 To 4) As String
                    strMessage(0) = "frmKonten"
                    strMessage(1) = "subDBZugriff"
                    strMessage(2) = Err.Number
                    strMessage(3) = Err.Description
                    strMessage(4) = "Erstellen eines neuen" & vbCrLf & "Kontos nicht möglich"
                    Call fctShowMessageError(strMessage, "Datenbankzugriff", MessageBoxButtons.OK,
                                             MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                End Try
            End If
        Catch ex As Exception
            ' Covers failures before the fill, such as an invalid connection string; bs stays
            ' Nothing and the form closes.
            Dim strMessage(0 To 4) As String
            strMessage(0) = "frmKonten"
            strMessage(1) = "subDBZugriff"
            strMessage(2) = Err.Number
            strMessage(3) = Err.Description
            strMessage(4) = "Datenzugriff auf die Datenbank" & vbCrLf & "nicht möglich"
            Call fctShowMessageError(strMessage, "Datenbankzugriff", MessageBoxButtons.OK,
                                     MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Me.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Reloads "tblKonten" through da and returns the row count. The result is 0 when the account
    ''' no longer exists or when the fill failed, because a Function that leaves through the Catch
    ''' without Return yields the Integer default 0. The conflict handling also calls it to read the
    ''' current database state.
    ''' </summary>
    Function fctDatasetFill() As Integer
        Try
            ' Clearing first keeps stale rows from staying beside the reloaded ones and discards
            ' their pending changes; subDatenAktualisierungError relies on this.
            ds.Clear()
            intAnzahlFill = da.Fill(ds, "tblKonten")
            Return intAnzahlFill
        Catch ex As Exception
            ' Rückgabe soll hier im Fehlerfall für eine spätere Prüfung
            ' auf Anzahl Datensätze größer Null
            Dim strMessage(0 To 4) As String
            strMessage(0) = "frmKonten"
            strMessage(1) = "subDBZugriff"
            strMessage(2) = Err.Number
            strMessage(3) = Err.Description
            strMessage(4) = "Datenzugriff auf die Datenbank" & vbCrLf & "nicht möglich"
            Call fctShowMessageError(strMessage, "Datenbankzugriff", MessageBoxButtons.OK,
                                             MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Function

    ''' <summary>
    ''' Builds a DataTable named "tblKonten" in the field tbl with eight typed columns and their
    ''' null and length rules; the lengths 15, 10 and 50 match the VarChar sizes that
    ''' subNeuanlageAPP gives its parameters.
    ''' </summary>
    Sub subSpaltenzuweisung()
        ' DataTable erzeugen
        tbl = New DataTable("tblKonten")
        ' ##################################################################################
        ' Erstes Objekt der Spaltensammlung DataColumns des Objekts Tabel
        ' ##################################################################################
        Dim colKontenIdent As New DataColumn
        With colKontenIdent
            .DataType = GetType(Int32)
            .ColumnName = "KontenIdent"
        End With
        tbl.Columns.Add(colKontenIdent)
        ' ##################################################################################
        ' Zweites Objekt der Spaltensammlung DataColumns des Objekts Tabel
        ' ##################################################################################
        Dim colAdressenIdent As New DataColumn
        With colAdressenIdent
            .DataType = GetType(Int32)
            .ColumnName = "AdressenIdent"
            .AllowDBNull = False        ' Feld muss einen Eintrag besitzen
        End With
        tbl.Columns.Add(colAdressenIdent)
        ' ##################################################################################
        ' Drittes Objekt der Spaltensammlung DataColumns des Objekts Tabel
        ' ##################################################################################
        Dim colKontonummer As New DataColumn
        With colKontonummer
            .DataType = GetType(String)
            .ColumnName = "Kontonummer"
            .AllowDBNull = False
            .MaxLength = 15             ' Feld darf nur eine bestimmte Anzahl Zeichen besitzen
        End With
        tbl.Columns.Add(colKontonummer)
        ' ##################################################################################
        ' Viertes Objekt der Spaltensammlung DataColumns des Objekts Tabel
        ' ##################################################################################
        Dim colBankleitzahl As New DataColumn
        With colBankleitzahl
            .DataType = GetType(String)
            .ColumnName = "Bankleitzahl"
            .AllowDBNull = False        ' Feld muss einen Eintrag besitzen
            .MaxLength = 10             ' Feld darf nur eine bestimmte Anzahl Zeichen besitzen
        End With
        tbl.Columns.Add(colBankleitzahl)
        ' ##################################################################################
        ' Fünftes Objekt der Spaltensammlung DataColumns des Objekts Tabel
        ' ##################################################################################
        Dim colEinzugerlaubnisVom As New DataColumn
        ' EinzugerlaubnisVom, Sperre and Bemerkung accept DBNull; the required text fields
        ' Kontonummer, Bankleitzahl and Kontoinhaber are the ones btnOK_Click checks.
        With colEinzugerlaubnisVom
            .DataType = GetType(DateTime)
            .ColumnName = "EinzugerlaubnisVom"
            .AllowDBNull = True
        End With
        tbl.Columns.Add(colEinzugerlaubnisVom)
        ' ##################################################################################
        ' Sechstes Objekt der Spaltensammlung DataColumns des Objekts Tabel
        ' ##################################################################################
        Dim colKontoinhaber As New DataColumn
        With colKontoinhaber
            .DataType = GetType(String)
            .ColumnName = "Kontoinhaber"
            .AllowDBNull = False
            .MaxLength = 50             ' Feld darf nur eine bestimmte Anzahl Zeichen besitzen
        End With
        tbl.Columns.Add(colKontoinhaber)
        ' ##################################################################################
        ' Siebtes Objekt der Spaltensammlung DataColumns des Objekts Tabel
        ' ##################################################################################
        Dim colSperre As New DataColumn
        With colSperre
            .DataType = GetType(Boolean)
            .ColumnName = "Sperre"
            .AllowDBNull = True
        End With
        tbl.Columns.Add(colSperre)

        ' ##################################################################################
        ' Achtes Objekt der Spaltensammlung DataColumns des Objekts Tabel
        ' ##################################################################################
        Dim colKontobemerkung As New DataColumn
        With colKontobemerkung
            .DataType = GetType(String)
            ' The column is named "Bemerkung", the name bound to rtbBemerkung and passed as
            ' @Bemerkung.
            .ColumnName = "Bemerkung"
            .AllowDBNull = True
        End With
        tbl.Columns.Add(colKontobemerkung)
    End Sub
    ''' <summary>
    ''' Binds each input control to a column of the current row in bs, with formatting enabled so
    ''' DBNull and date values are converted for display. Needs bs to exist and the picker from
    ''' subEinzugerlaubnisVom to be on the form.
    ''' </summary>
    Sub subDatenBindung()
        ' Datenbindung herstellen
        Try
            ' Bankverbindung
            ' Kontonummer            
            txtKontonummer.DataBindings.Add(New Binding("Text", bs, "Kontonummer", True))
            ' The combo lists the bank codes from the "Banken" table, and both DisplayMember and
            ' ValueMember are the code. Because SelectedValue is bound to the row, picking an
            ' entry writes its Bankleitzahl into the account. BeginUpdate and EndUpdate hold back
            ' repainting while the list is set up.
            With cbBankleitzahl
                .BeginUpdate()
                ' Referenztabelle mit den Banken der Bundesrepublik Deutschland
                .DataSource = dsCrossRefAdressen.Tables("Banken")
                .DisplayMember = "Bankleitzahl"              'gesuchte Bankleitzahl
                .ValueMember = "Bankleitzahl"                'zu findende Bankleitzahl
                .EndUpdate()
                ' The SelectedValue binding is added only after the list source is set, so the
                ' bound code can be looked up among the items.
                .DataBindings.Add(New Binding("SelectedValue", bs, "Bankleitzahl", True))
            End With

            ' Einzugerlaubnis vom            
            dtpEinzugerlaubnisVom.DataBindings.Add(
            New Binding("Value", bs, "EinzugerlaubnisVom", True))
            ' Kontobinhaber           
            txtKontoinhaber.DataBindings.Add(New Binding("Text", bs, "Kontoinhaber", True))
            chkSperre.DataBindings.Add(New Binding("Checked", bs, "Sperre", True))
            rtbBemerkung.DataBindings.Add(New Binding("Text", bs, "Bemerkung", True))
        Catch ex As Exception
            Dim strMessage(0 To 4) As String
            strMessage(0) = "frmKonten"
            strMessage(1) = "Datenbindung"
            strMessage(2) = Err.Number
            strMessage(3) = Err.Description
            strMessage(4) = "Fehler in der Datenbindung"
            Call fctShowMessageError(strMessage, "Datenbindung", MessageBoxButtons.OK,
                                     MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every close, including those started from Load and from the update and conflict
    ''' paths, so size and position are saved on each of them.
    ''' </summary>
    Private Sub frmKonten_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Call subSchreibenSettings()
    End Sub

    ''' <summary>
    ''' NEW and COPY validate the input and insert through the stored procedure; EDIT and DEL go
    ''' through the adapter update.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim dlgResult As DialogResult
        Dim strMsg As String
        Select Case strAktion
            Case "NEW", "COPY"
                ' The checks run in field order and stop at the first empty field, moving the
                ' cursor there; text made only of whitespace counts as empty.
                If txtKontonummer.Text.Trim.Length = 0 Then
                    Call fctShowMessageBox("Das Feld Kontonummer" & vbCrLf &
                                           "darf nicht leer sein!", "Validierung",
                                           MessageBoxButtons.OK,
                                           MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                    txtKontonummer.Focus()
                    Exit Sub
                End If
                If cbBankleitzahl.Text.Trim.Length = 0 Then
                    Call fctShowMessageBox("Das Feld Bankleitzahl " & vbCrLf &
                                           "darf nicht leer sein", "Validierung",
                                           MessageBoxButtons.OK,
                                           MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                    cbBankleitzahl.Focus()
                    Exit Sub
                End If
                If txtKontoinhaber.Text.Trim.Length = 0 Then
                    Call fctShowMessageBox("Das Feld Kontoinhaber " & vbCrLf &
                                           "darf nicht leer sein", "Validierung",
                                           MessageBoxButtons.OK,
                                           MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                    txtKontoinhaber.Focus()
                    Exit Sub
                End If

                ' The insert reads its values from bs.Current, not from the controls.
                Call subNeuanlageAPP()
                ' When the insert fails, the form stays open with the entered data so the user can
                ' correct it and press OK again.
                If Not blnNeuanlageOK Then Exit Sub

                Dim txtAction As String
                txtAction = IIf(strAktion = "NEW", "anlegen", "kopieren")
                strMsg = "Ansprechpartner gespeichert!" & vbCrLf & vbCrLf &
                         "Möchten Sie einen weiteren" &
                         vbCrLf & "Ansprechpartner " & txtAction & "?"
                ' The default button is No, so pressing Enter closes the form after saving.
                dlgResult = fctShowMessageBox(strMsg, "Neuanlage",
                           MessageBoxButtons.YesNo,
                           MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                If dlgResult = DialogResult.No Then
                    Me.Close()
                Else
                    If strAktion = "NEW" Then
                        ' For a further NEW, a fresh pending row is added and tied to the same
                        ' address.
                        bs.AddNew()
                        ' Identifikationsmerkmal des Adressdatensatzes 
                        ' dem Kontodatensatz zuweisen
                        bs.Current("AdressenIdent") = intAdressenIdent
                    Else
                        ' Bei COPY-Aktion erfolgte eine Neuanlage bereits
                        ' während der NEW-Aktion, daher kein bs.AddNew
                        bs.CancelEdit()
                    End If
                End If

            ' Deletion and editing share subDatenAktualisierung, which branches on strAktion
            ' itself.
            Case "DEL"
                Call subDatenAktualisierung()

            Case "EDIT"
                Call subDatenAktualisierung()
        End Select
    End Sub

    ''' <summary>
    ''' Pushes the pending change into ds and writes it with da.Update. For EDIT and DEL the form
    ''' then closes, and it closes at once when ds holds no change. Any exception from the update,
    ''' typically a concurrency conflict, is passed to subDatenAktualisierungError.
    ''' </summary>
    Sub subDatenAktualisierung()
        'Kurzbeschreibung:  Aktualierung eines Datensatz in einer oder in mehreren Tabellen der Datenbank
        Select Case strAktion
            Case "DEL"
                ' RemoveCurrent marks the row Deleted, so the adapter sends a DELETE for it.
                bs.RemoveCurrent()
                ' Veranlassung, dass die aktuellen Daten gespeichert werden
                bs.EndEdit()
            Case "EDIT"
                ' Veranlassung, dass die aktuellen Daten gespeichert werden
                bs.EndEdit()
        End Select

        Try
            ' An EDIT with nothing changed leaves the row unchanged, so no update is sent and the
            ' form just closes.
            If ds.HasChanges Then
                da.Update(ds, "tblKonten")

                Select Case strAktion
                    Case "DEL"
                        Me.Close()
                    Case "EDIT"
                        ' Reports the saved account with DBNull replaced by "" or False. IIf
                        ' evaluates both branches, which is harmless here because both are plain
                        ' reads.
                        Call subAktionAppMulti(strAktion, bs.Current("KontenIdent"),
                                               IIf(IsDBNull(bs.Current("Kontonummer")), "", bs.Current("Kontonummer")),
                                               IIf(IsDBNull(bs.Current("Bankleitzahl")), "", bs.Current("Bankleitzahl")),
                                           IIf(IsDBNull(bs.Current("Kontoinhaber")), "", bs.Current("Kontoinhaber")),
                                           IIf(IsDBNull(bs.Current("Sperre")), False, bs.Current("Sperre")))
                        Me.Close()
                    ' NEW and COPY rows are inserted by subNeuanlageAPP, so these cases do nothing
                    ' and the form stays open.
                    Case "NEW"
                    Case "COPY"
                End Select
            Else
                Me.Close()
            End If
        Catch ex As Exception
            ' Reached when da.Update fails; the pending change is still in ds at this point.
            Call subDatenAktualisierungError()
        End Try
    End Sub

    ''' <summary>
    ''' Handles a failed update by reloading the row to see what another user did. A missing row
    ''' means it was deleted and a present row means it was changed; in the second case the user
    ''' decides whether to apply their action to the current version.
    ''' </summary>
    Sub subDatenAktualisierungError()
        Select Case strAktion
            Case "DEL"
                ' The refill throws away the local deletion, so a count of 0 means the row is gone
                ' from the database.
                If fctDatasetFill() = 0 Then
                    Call fctShowMessageBox("Die Kontodaten wurde von einem" & vbCrLf &
                                           "anderen Nutzer bereits gelöscht", "Zugriffslogik",
                                           MessageBoxButtons.OK,
                                           MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                    Call subAktionAppMulti(strAktion, intKontenIdent)
                    Me.Close()
                Else
                    Dim result As DialogResult
                    result = fctShowMessageBox("Der Ansprechpartner wurde von einem" & vbCrLf &
                                               "anderen Nutzer verändert!" & vbCrLf & vbCrLf &
                                               "Möchten Sie die veränderten Information löschen?",
                                               "Zugriffslogik", MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                                               MessageBoxDefaultButton.Button1)
                    ' After the refill, bs.Current is the freshly loaded row;
                    ' subDatenAktualisierung removes it again, and the DELETE now compares against
                    ' the current database values. Answering No leaves the form open.
                    If result = DialogResult.Yes Then
                        ' Veranlassung, dass die aktuellen Daten gespeichert werden
                        bs.EndEdit()
                        Call subDatenAktualisierung()
                        Call subAktionAppMulti(strAktion, intKontenIdent)
                        Me.Close()
                    End If
                End If
            Case "EDIT"
                ' The user's values are copied before the refill, because fctDatasetFill clears ds
                ' and the edited row with it.
                Dim arrWerte() As Object = CType(bs.Current, DataRowView).Row.ItemArray
                If fctDatasetFill() = 0 Then
                    Call fctShowMessageBox("Der Ansprechpartner wurde von einem" & vbCrLf &
                                           "anderen Nutzer gelöscht", "Zugriffslogik",
                                           MessageBoxButtons.OK,
                                           MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                    ' A row deleted elsewhere is reported as a deletion of this account.
                    Call subAktionAppMulti("DEL", intKontenIdent, "", "", "", False)
                    Me.Close()
                Else
                    Dim result As DialogResult
                    result = fctShowMessageBox("Der Ansprechpartner wurde von einem" & vbCrLf &
                                               "anderen Nutzer verändert!" & vbCrLf & vbCrLf &
                                               "Möchten Sie die veränderten Information speichern?",
                                               "Zugriffslogik", MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                                               MessageBoxDefaultButton.Button1)
                    ' Answering No keeps the other user's version and closes without saving.
                    If result = DialogResult.No Then
                        Me.Close()
                    Else
                        ' Writing the saved values over the reloaded row makes the database's
                        ' current state the row's original version, so the generated UPDATE now
                        ' matches. Example: the user changed Kontoinhaber from A to B while
                        ' another user set C; the WHERE clause now expects C and stores B.
                        CType(bs.Current, DataRowView).Row.ItemArray = arrWerte
                        Call subDatenAktualisierung()
                        Call subAktionAppMulti(strAktion, bs.Current("KontenIdent"),
                                               IIf(IsDBNull(bs.Current("Kontonummer")), "", bs.Current("Kontonummer")),
                                               IIf(IsDBNull(bs.Current("Bankleitzahl")), "", bs.Current("Bankleitzahl")),
                                               IIf(IsDBNull(bs.Current("Kontoinhaber")), "", bs.Current("Kontoinhaber")),
                                               IIf(IsDBNull(bs.Current("Sperre")), False, bs.Current("Sperre")))
                        Me.Close()
                    End If

                End If
        End Select
    End Sub

    Sub subNeuanlageAPP()
        Dim cmd As SqlCommand
        blnNeuanlageOK = False
        Try
            con.ConnectionString = strConnectionString
            cmd = New SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_IdentityNewKonten"
            With cmd.Parameters
                ' Parameter types and lengths follow the columns of subSpaltenzuweisung: 15, 10
                ' and 50 characters for number, bank code and holder. DBNull values in the row are
                ' sent as SQL NULL.
                .Add("@AdressenIdent", SqlDbType.Int).Value = intAdressenIdent
                .Add("@Kontonummer", SqlDbType.VarChar, 15).Value = bs.Current("Kontonummer")
                .Add("@Bankleitzahl", SqlDbType.VarChar, 10).Value = bs.Current("Bankleitzahl")
                .Add("@EinzugerlaubnisVom", SqlDbType.SmallDateTime).Value = bs.Current("EinzugerlaubnisVom")
                .Add("@Kontoinhaber", SqlDbType.VarChar, 50).Value = bs.Current("Kontoinhaber")
                .Add("@Sperre", SqlDbType.Bit).Value = bs.Current("Sperre")
                .Add("@Bemerkung", SqlDbType.Text).Value = bs.Current("Bemerkung")
                ' The output parameter gets no value here; it is read back after ExecuteNonQuery.
                .Add("@identity", SqlDbType.Int).Direction = ParameterDirection.Output
            End With
            ' Only a closed connection is opened, so a connection that is already open is reused;
            ' the Finally below closes it on both success and failure.
            If con.State = ConnectionState.Closed Then con.Open()
            cmd.ExecuteNonQuery()
            ' The flag turns True as soon as the procedure has run; an exception in the two
            ' statements after it is reported but does not reset it.
            blnNeuanlageOK = True
            ' vergebenen Identifikationsmerkmal 
            ' zurück lesen
            bs.Current("KontenIdent") = cmd.Parameters("@identity").Value
            Call subAktionAppMulti(strAktion, bs.Current("KontenIdent"),
                                                    IIf(IsDBNull(bs.Current("Kontonummer")), "", bs.Current("Kontonummer")),
                                                    IIf(IsDBNull(bs.Current("Bankleitzahl")), "", bs.Current("Bankleitzahl")),
                                                    IIf(IsDBNull(bs.Current("Kontoinhaber")), "", bs.Current("Kontoinhaber")),
                                                    IIf(IsDBNull(bs.Current("Sperre")), 0, bs.Current("Sperre")))
        Catch ex As Exception
            Dim strMessage1(0 To 4) As String
            strMessage1(0) = "frmKonten"
            strMessage1(1) = "subNeuanlageAPP"
            strMessage1(2) = Err.Number
            strMessage1(3) = Err.Description
            strMessage1(4) = "Anlegen eines Datensatzes nicht möglich"
            Call fctShowMessageError(strMessage1, "Neue Kontodaten",
                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        Finally
            con.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Called after inserts, edits and deletions with the action, the account id and the displayed
    ''' fields. Some calls after deletions pass only the id, so the other parameters take their
    ''' defaults "" and False.
    ''' </summary>
    Sub subAktionAppMulti(ByVal strAktion As String, ByVal intIncNummer As Integer,
                          Optional ByVal strKontonummer As String = "",
                          Optional ByVal strBankleitzahl As String = "",
                          Optional ByVal strKontoinhaber As String = "", Optional ByVal bitSperre As Boolean = False)

    End Sub

    ''' <summary>
    ''' Saves the window size and position under the keys "frmAPP_Size" and "frmAPP_Location";
    ''' errors are caught and shown.
    ''' </summary>
    Sub subSchreibenSettings()
        Try
            subWriteSize("frmAPP_Size", Me.Size, "A"c, Nothing)
            subWritePoint("frmAPP_Location", Me.Location, "A"c, Nothing)
        Catch ex As Exception
            Dim strMessage(0 To 4) As String
            strMessage(0) = "frmKonten"
            strMessage(1) = "subSchreibenSettings"
            strMessage(2) = Err.Number
            strMessage(3) = Err.Description
            strMessage(4) = "Schreiben der Einstellungen war fehlerhaft"
            Call fctShowMessageError(strMessage, "Settings",
                                           MessageBoxButtons.OK, MessageBoxIcon.Exclamation,
                                           MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Sub subLesenSettings()
        Try


        Catch ex As Exception
            Dim strMessage(0 To 4)
            strMessage(0) = "frmAPP"
            strMessage(1) = "subLesenSettings"
            strMessage(2) = Err.Number
            strMessage(3) = Err.Description
            strMessage(4) = "Lesen der Einstellungen war fehlerhaft"
            Call fctShowMessageError(strMessage, "Settings",
                                           MessageBoxButtons.OK, MessageBoxIcon.Exclamation,
                                           MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Configures the date picker created at field initialisation and places it in the gbKontodaten
    ''' group box with a day.month.year format. NullText is the text given for a missing date, and
    ''' location and tab index fix its place among the group's controls.
    ''' </summary>
    Sub subEinzugerlaubnisVom()
        ' Setzen des Source-Objekt
        gbKontodaten.Controls.Add(dtpEinzugerlaubnisVom)
        dtpEinzugerlaubnisVom.CalendarFont = New Font("Arial", 9, FontStyle.Regular, GraphicsUnit.Point, 0)
        dtpEinzugerlaubnisVom.Font = New Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point, 0)
        dtpEinzugerlaubnisVom.Format = DateTimePickerFormat.Custom
        dtpEinzugerlaubnisVom.CustomFormat = "dd.MM.yyyy"
        dtpEinzugerlaubnisVom.Location = New System.Drawing.Point(7, 214)
        dtpEinzugerlaubnisVom.Name = "dtpEinzugerlaubnisVom"
        dtpEinzugerlaubnisVom.Size = New System.Drawing.Size(109, 23)
        dtpEinzugerlaubnisVom.TabIndex = 9
        dtpEinzugerlaubnisVom.NullText = "<Kein Datum>"
    End Sub

    ''' <summary>
    ''' Commits pending edits, then asks whether to save if ds holds changes and an account number
    ''' is entered; whatever the answer, the form closes.
    ''' </summary>
    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        Dim dlgResult As DialogResult
        Dim strMsg As String
        Dim strTitle As String
        ' Ob das Dataset verändert wurde, wird vom Adapter festgestellt
        ' und die Eigenschaft HasChanges mit True als Anwort spendiert
        bs.EndEdit()
        ' For NEW the added row alone counts as a change, so an untouched new record with an empty
        ' account number closes without a question. And evaluates both sides, which is harmless
        ' here.
        If ds.HasChanges And txtKontonummer.Text.Trim.Length > 0 Then
            strMsg = ""
            ' DEL has no message of its own, so strMsg stays empty for it.
            Select Case strAktion
                Case "EDIT"
                    strMsg = strMsg & "Die Informationen wurden geändert!" &
                            vbCrLf & vbCrLf & "Möchten Sie die Veränderungen speichern?"
                Case "NEW", "COPY"
                    strMsg = strMsg & "Die Informationen wurden neu eingefügt!" & vbCrLf &
                            vbCrLf & "Möchten Sie den neuen Datensatz speichern?"
            End Select
            strTitle = "Sicherheitsabfrage"
            dlgResult = fctShowMessageBox(strMsg, strTitle, MessageBoxButtons.YesNo,
                                          MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

            If dlgResult = DialogResult.Yes Then
                Select Case strAktion
                    Case "EDIT", "DEL"
                        Call subDatenAktualisierung()
                    ' Saving from here skips the field checks of btnOK_Click; a failed insert is
                    ' reported by subNeuanlageAPP, and the form still closes.
                    Case "NEW", "COPY"
                        Call subNeuanlageAPP()
                End Select
            End If
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Recolours the selected text in rtbBemerkung, starting from its current colour; the colour
    ''' changes only when the dialog returns OK.
    ''' </summary>
    Private Sub btnFarbe_Click(sender As Object, e As EventArgs)
        Dim dlgSelColor As New ColorDialog
        dlgSelColor.Color = rtbBemerkung.SelectionColor
        If dlgSelColor.ShowDialog() = DialogResult.OK Then
            rtbBemerkung.SelectionColor = dlgSelColor.Color
        End If
    End Sub

    ''' <summary>
    ''' Changes the font of the selected text in the same way, starting from the current selection
    ''' font.
    ''' </summary>
    Private Sub btnFont_Click(sender As Object, e As EventArgs)
        MessageBox.Show(rtbBemerkung.SelectionFont.ToString)
        Dim dlgSelFont As New FontDialog
        dlgSelFont.Font = rtbBemerkung.SelectionFont
        If dlgSelFont.ShowDialog = DialogResult.OK Then
            rtbBemerkung.SelectionFont = dlgSelFont.Font
        End If
    End Sub

    ''' <summary>
    ''' Switches the combo's visible text between bank code and bank short name; ValueMember stays
    ''' Bankleitzahl, so the value stored in the row does not change.
    ''' </summary>
    Private Sub btnToggle_Click(sender As Object, e As EventArgs) Handles btnToggle.Click
        If cbBankleitzahl.DisplayMember = "Bankkurzname" Then
            cbBankleitzahl.DisplayMember = "Bankleitzahl"
        Else
            cbBankleitzahl.DisplayMember = "Bankkurzname"
        End If
    End Sub

    Private Sub panZusatzinfo_Paint(sender As Object, e As PaintEventArgs) Handles panZusatzinfo.Paint

    End Sub

    Private Sub gbKontodaten_Enter(sender As Object, e As EventArgs) Handles gbKontodaten.Enter

    End Sub
End Class
