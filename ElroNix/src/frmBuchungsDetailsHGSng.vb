' A modal dialog for one main-group record belonging to a booking: it reads that record through a
' stored procedure into a local DataSet, binds its two text fields to the form, and then applies
' the requested action (NEW, EDIT, DEL or COPY). All saving happens in FormClosing, which
' validates the input and then either writes the local row back through the data adapter (EDIT,
' DEL) or inserts it through a second stored procedure that returns the new identity (NEW, COPY).
' After a successful write, the same change is copied into the parent form's shared table
' dsBuchungsDetailsHGMulti "Hauptgruppen", so the parent list stays current without reloading.
' Load must run its steps in order: settings, start values, database read, binding, action.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Data

''' <summary>
''' Callers set the public properties before showing the form, because Load copies them into private
''' fields and never reads them again.
''' </summary>
Public Class frmBuchungsDetailsHGSng

    Dim daBuchungsDetailsHGSng As SqlDataAdapter
    Dim dsBuchungsDetailsHGSng As DataSet
    Dim cmd As SqlCommand
    Dim cmb As SqlCommandBuilder
    Dim con As SqlConnection
    Dim bsBuchungsDetailsHGSng As BindingSource
    ''' <summary>
    ''' Number of rows read for the record: greater than 0 when found, 0 when missing, and -1 after
    ''' a failed read; Load and FormClosing branch on it.
    ''' </summary>
    Dim intAnzahlBuchungDetailsHG As Integer

    Dim strAktion As String
    Dim strGruppe As String
    Dim intBuchungsIdent As Integer
    Dim intBuchDetailHGIdent As Integer
    Dim bolDelFlagArtikelIdent As Boolean
    ''' <summary>
    ''' Starts as CANCEL, so any close not started by btnOK, such as the title bar's close button,
    ''' follows the cancel path in FormClosing.
    ''' </summary>
    Dim strClose As String = "CANCEL"
    ''' <summary>
    ''' Set when reading the stored window settings fails, so that subSchreibenSettings does not
    ''' overwrite the reset values when the form closes.
    ''' </summary>
    Dim bolSizeReset As Boolean = False

    ''' <summary>
    ''' Ident of the record to show; in EDIT and DEL it also finds the matching row in the parent
    ''' table and exempts that row from the duplicate checks.
    ''' </summary>
    Public Property BuchungsDetailsHGSng_BuchDetailHGIdent As Integer
    Public Property BuchungsDetailsHGSng_BuchungsIdent As Integer
    Public Property BuchungsDetailsHGSng_Aktion As String
    Public Property BuchungsDetailsHGSng_HGKennung As String
    Public Property BuchungsDetailsHGSng_HGText As String

    Private Sub frmBuchungsDetailsHGSng_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        'Einstellungen lesen
        subLesenSettings()

        'Startwerte lesen
        subLesenStartwerte()

        'DB-Abfrage
        subDBZugriff()

        'Abbruch beim ersten Neuanlegen
        If intAnzahlBuchungDetailsHG <= 0 And strAktion <> "NEW" Then
            ' Closing here runs FormClosing, which removes the entry from the parent list for a
            ' zero count and leaves it for a failed read (-1).
            Me.Close()
            Exit Sub
        End If

        'Datenbindung erzeugen
        subDatenBindung()

        'Aktion ausführen
        subDoAction()

        'Style der Form und Controls
        subControlStyle(Me, False, IIf(strAktion = "DEL", True, False))

    End Sub

    ''' <summary>
    ''' Copies the caller's properties into fields and sets the title. It has to run before
    ''' subDBZugriff, which queries by intBuchDetailHGIdent.
    ''' </summary>
    Public Sub subLesenStartwerte()
        Try
            'Datenübertragung
            strAktion = BuchungsDetailsHGSng_Aktion
            intBuchungsIdent = BuchungsDetailsHGSng_BuchungsIdent
            intBuchDetailHGIdent = BuchungsDetailsHGSng_BuchDetailHGIdent

            Dim strFormText As String = "Hauptgruppe"

            ' Any action not listed gets the same title as EDIT.
            Select Case strAktion
                Case "NEW"
                    Me.Text = strFormText + " neu anlegen"
                    intAnsprechpartnerIdent = 0
                Case "DEL"
                    Me.Text = strFormText + " - löschen"
                Case "COPY"
                    Me.Text = strFormText + " - kopieren"
                Case "EDIT"
                    Me.Text = strFormText + " - anzeigen / bearbeiten"
                Case Else
                    Me.Text = strFormText + " - anzeigen / bearbeiten"
            End Select

        Catch ex As Exception
            Dim strMethode() As String = {Me.Name, "subLesenStartwerte", Err.Number, Err.Description, "Fehler bei der Startwert-Übergabe"}
            fctShowMessageError(strMethode, "Start-Parameter", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Prepares the bound row for the action and needs subDatenBindung to have created the
    ''' BindingSource first.
    ''' </summary>
    Public Sub subDoAction()
        Try
            'Aktion
            Select Case strAktion
                Case "EDIT"
                    With bsBuchungsDetailsHGSng
                        ' Drops any pending edit, so the row starts unchanged and fctHatGeaendert
                        ' later sees only what the user typed.
                        .CancelEdit()
                    End With
                Case "NEW"
                    With bsBuchungsDetailsHGSng
                        ' AddNew creates an empty row and makes it Current, so the ident
                        ' assignment on the next line goes into that new row.
                        .AddNew()
                        .Current("BuchungsIdent") = intBuchungsIdent
                    End With
                Case "DEL"
                    'zum Löschen des DataSets
                    With bsBuchungsDetailsHGSng
                        ' Setting DelFlag and committing it marks the row as Modified. The
                        ' adapter's Update therefore sends the builder's UPDATE command, not a
                        ' DELETE.
                        .Current("DelFlag") = True
                        .EndEdit()
                    End With
                Case "COPY"
                    'Kopie vom ausgewählten Datenblatt
            End Select

        Catch ex As Exception
            Dim strMethode() As String = {Me.Name, "subDoAction", Err.Number, Err.Description, "Fehler bei der Startwert-Übergabe"}
            fctShowMessageError(strMethode, "Aktionen ausführen", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the connection, command and adapter that fctDatasetFill, fctDatenaktualisierung and
    ''' fctIncludeRecord reuse later, and loads the record into table "Hauptgruppen".
    ''' </summary>
    Public Sub subDBZugriff()

        'aktuelle Datenbank festlegen
        subAktuelleDatenbank()

        Try

            'Datenbank öffnen
            Dim cnString As String = strConnectionString
            con = New SqlConnection()
            con.ConnectionString = cnString

            dsBuchungsDetailsHGSng = New DataSet()


            'Hauptgruppe lesen
            cmd = New SqlCommand()
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectBuchungsDetailsHGSng"

            With cmd.Parameters
                .Add("@BuchDetailHGIdent", SqlDbType.Int).Value = intBuchDetailHGIdent
            End With

            'DataAdapter
            daBuchungsDetailsHGSng = New SqlDataAdapter(cmd)
            ' AddWithKey loads the table's primary key with the schema. SqlCommandBuilder needs
            ' this key to generate the UPDATE and DELETE commands used by Update.
            daBuchungsDetailsHGSng.MissingSchemaAction = MissingSchemaAction.AddWithKey

            'CommandBuilder
            cmb = New SqlCommandBuilder(daBuchungsDetailsHGSng)

            ' Constraints are off during Fill so partial schema checks cannot throw mid-load;
            ' turning them back on checks the filled rows.
            dsBuchungsDetailsHGSng.EnforceConstraints = False
            ' Fill returns the number of rows read. 0 outside NEW means the record no longer
            ' exists, and Load then closes the dialog. If the query fails, the Catch sets the
            ' count to -1.
            intAnzahlBuchungDetailsHG = daBuchungsDetailsHGSng.Fill(dsBuchungsDetailsHGSng, "Hauptgruppen")
            dsBuchungsDetailsHGSng.EnforceConstraints = True


        Catch ex As Exception
            Dim strMethode() As String = {Me.Name, "subDBZugriff", Err.Number, Err.Description, "Fehler beim Datenbankzugriff"}
            If intAnzahlBuchungDetailsHG = 0 Then intAnzahlBuchungDetailsHG = -1
            fctShowMessageError(strMethode, "Datenbankzugriff", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Recreates the BindingSource on the table that subDBZugriff filled, and clears old bindings
    ''' first so each text box has exactly one binding.
    ''' </summary>
    Public Sub subDatenBindung()

        bsBuchungsDetailsHGSng = Nothing
        bsBuchungsDetailsHGSng = New BindingSource
        bsBuchungsDetailsHGSng.DataMember = "Hauptgruppen"

        bsBuchungsDetailsHGSng.DataSource = dsBuchungsDetailsHGSng


        'allgemeinen Daten anbinden
        txbHGKennung.DataBindings.Clear()
        ' The Text property is bound to the column, so typing changes the row that fctHatGeaendert
        ' and Update later inspect.
        txbHGKennung.DataBindings.Add("Text", bsBuchungsDetailsHGSng, "HGKennung")

        txbHGText.DataBindings.Clear()
        txbHGText.DataBindings.Add("Text", bsBuchungsDetailsHGSng, "HGText")

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' The flag is set before Close because FormClosing decides between the OK and cancel paths
        ' by reading it.
        Me.strClose = "OK"
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        Me.strClose = "CANCEL"
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns True when the input is invalid, after focusing the field and showing a message; the
    ''' caller then keeps the dialog open. The checks run in order: Kennung empty, Text empty,
    ''' duplicate Kennung, duplicate Text. The first failing check wins. If none fails, or after the
    ''' error message in the Catch, the function returns False.
    ''' </summary>
    Public Function fctValidierung() As Boolean
        Try
            Dim strOutput As String = ""

            If strAktion <> "DEL" Then
                If txbHGKennung.Text.Trim.Length = 0 Then
                    strOutput = "Die HG-Kennung darf nicht leer sein!" + vbNewLine + vbNewLine + "Bitte den Eintrag kontrollieren!"
                    txbHGKennung.Focus()
                    System.Windows.Forms.MessageBox.Show(strOutput, "Kontrolle HG-Kennung", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                    Return True
                Else
                    If txbHGText.Text.Trim.Length = 0 Then
                        strOutput = "Der HG-Text darf nicht leer sein!" + vbNewLine + vbNewLine + "Bitte den Eintrag kontrollieren!"
                        txbHGText.Focus()
                        System.Windows.Forms.MessageBox.Show(strOutput, "Kontrolle HG-Text", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                        Return True
                    Else

                        'Kontrolle Hauptgruppe in Tabelle
                        Dim dvGruppe As DataView
                        Dim drvGruppe As DataRowView
                        Dim blnFoundHGKennung As Boolean = False

                        dvGruppe = New DataView(frmBuchungsDetailsSng.dsBuchungsDetailsHGMulti.Tables("Hauptgruppen"))
                        ' Only rows of the same booking are searched for a duplicate Kennung. For
                        ' example, with BuchungsIdent 12 the filter reads "BuchungsIdent = 12".
                        dvGruppe.RowFilter = "BuchungsIdent = " & BuchungsDetailsHGSng_BuchungsIdent

                        ' Option Compare Text makes the string comparison case-insensitive. Both
                        ' sides are trimmed, so trailing blanks don't hide a duplicate. Outside
                        ' COPY, the row being edited is skipped by its BuchDetailHGIdent.
                        For Each drvGruppe In dvGruppe
                            'Kontrolle Hauptgruppe

                            If Trim(drvGruppe.Item("HGKennung")) = Trim(txbHGKennung.Text) And (strAktion = "COPY" OrElse drvGruppe.Item("BuchDetailHGIdent") <> BuchungsDetailsHGSng_BuchDetailHGIdent) Then
                                blnFoundHGKennung = True
                                Exit For
                            End If

                        Next

                        If blnFoundHGKennung = True Then
                            'Kontrolle HG-Kennung
                            txbHGKennung.Focus()
                            System.Windows.Forms.MessageBox.Show("Die HG-Kennung besteht schon!" + vbNewLine + vbNewLine + "Bitte den Eintrag kontrollieren!", "Kontrolle HG-Kennung", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                            Return True
                        End If

                        'Kontrolle Hauptgruppe in Tabelle
                        Dim dvGruppe2 As DataView
                        Dim drvGruppe2 As DataRowView
                        Dim blnFoundHGText As Boolean = False

                        ' This view has no row filter, so the HG-Text is checked against every row
                        ' in the parent table, across all bookings.
                        dvGruppe2 = New DataView(frmBuchungsDetailsSng.dsBuchungsDetailsHGMulti.Tables("Hauptgruppen"))
                        For Each drvGruppe2 In dvGruppe2
                            'Kontrolle Hauptgruppe
                            If Trim(drvGruppe2.Item("HGText")) = Trim(txbHGText.Text) And (strAktion = "COPY" OrElse drvGruppe2.Item("BuchDetailHGIdent") <> BuchungsDetailsHGSng_BuchDetailHGIdent) Then
                                blnFoundHGText = True
                                Exit For
                            End If

                        Next

                        If blnFoundHGText = True Then
                            'Kontrolle HG-Text
                            txbHGText.Focus()
                            System.Windows.Forms.MessageBox.Show("Der HG-Text besteht schon!" + vbNewLine + vbNewLine + "Bitte den Eintrag kontrollieren!", "Kontrolle HG-Text", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                            Return True
                        End If


                    End If
                End If
            End If



        Catch ex As Exception
            Dim strMethode() As String = {Me.Name, "subValidierung", Err.Number, Err.Description, "Fehler bei der Validierung"}
            fctShowMessageError(strMethode, "Validierung", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try
    End Function

  
    ''' <summary>
    ''' Every save happens here. Setting e.Cancel keeps the dialog open after a failed validation or
    ''' update. Settings are written only when the close goes ahead.
    ''' </summary>
    Private Sub frmBuchungsDetailsHGSng_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' After a failed read the form closes without saving anything and without storing window
        ' settings.
        If intAnzahlBuchungDetailsHG < 0 And strAktion <> "NEW" Then Exit Sub

        'Monitoring NewEmptyForm
        If intAnzahlBuchungDetailsHG = 0 And strAktion <> "NEW" Then
            ' The record has disappeared from the database, so its row is removed from the parent
            ' list, with DEL given explicitly.
            fctNoRecordMonitoring(0)

            'Datenaktualisierung
            subUpdateMulti("DEL")

            Exit Sub
        End If

        'Aktion prüfen
        Select Case strAktion
#Region "Edit DEL"
            Case "EDIT", "DEL"
                ' When nothing changed, the close simply proceeds. On a change, the user chooses
                ' whether to discard it or to save it.
                If strClose = "CANCEL" Then
                    bsBuchungsDetailsHGSng.EndEdit()
                    If fctHatGeaendert(dsBuchungsDetailsHGSng, "HauptGruppen", strAktion, "") Then
                        ' Yes here means discard: the edit is rolled back and the close proceeds
                        ' without writing.
                        If fctCancelMonitoring(strAktion, False, False) = DialogResult.Yes Then
                            bsBuchungsDetailsHGSng.CancelEdit()
                        Else
                            'Validierung
                            If fctValidierung() = True Then
                                e.Cancel = True
                                Exit Sub
                            End If

                            'Datentransfer
                            If fctDatenaktualisierung() = True Then
                                e.Cancel = True
                                Exit Sub
                            End If
                        End If
                    End If
                ElseIf strClose = "OK" Then
                    bsBuchungsDetailsHGSng.EndEdit()
                    If fctHatGeaendert(dsBuchungsDetailsHGSng, "HauptGruppen", strAktion, "") Then
                        ' On the OK path the meaning is reversed: Yes confirms the save, and any
                        ' other answer discards the change.
                        If fctOKMonitoring(strAktion, False, False) = DialogResult.Yes Then
                            'Validierung
                            If fctValidierung() = True Then
                                e.Cancel = True
                                Exit Sub
                            End If

                            'Datentransfer
                            If fctDatenaktualisierung() = True Then
                                e.Cancel = True
                                Exit Sub
                            End If
                        Else
                            bsBuchungsDetailsHGSng.CancelEdit()
                        End If
                    End If
                End If
#End Region
#Region "New Copy"
            ' New records are inserted by stored procedure instead of by adapter Update, so the
            ' database identity can be read back.
            Case "NEW", "COPY"

                If strClose = "CANCEL" Then
                    ' Yes discards: the row that AddNew created stays only in the local DataSet,
                    ' and nothing is inserted.
                    If fctCancelMonitoring(strAktion, False, False) = DialogResult.Yes Then
                    Else
                        'Validierung
                        If fctValidierung() = True Then
                            e.Cancel = True
                            Exit Sub
                        End If

                        'Datentransfer
                        If Not fctIncludeRecord() Then e.Cancel = True : Exit Sub
                    End If
                ElseIf strClose = "OK" Then

                    ' Any answer other than Yes closes without inserting.
                    If fctOKMonitoring(strAktion, False, False) = DialogResult.Yes Then
                        'Validierung
                        If fctValidierung() = True Then
                            e.Cancel = True
                            Exit Sub
                        End If

                        'Datentransfer
                        If Not fctIncludeRecord() Then e.Cancel = True : Exit Sub
                    End If
                End If
#End Region
        End Select


        'Einstellungen schreiben
        subSchreibenSettings()

    End Sub

    ''' <summary>
    ''' Returns True to keep the dialog open, also after an error message. Returns False after a
    ''' save, when nothing changed, or once a concurrency conflict has been settled by updating the
    ''' parent list.
    ''' </summary>
    Public Function fctDatenaktualisierung() As Boolean
        Try
            ' No write happens without a change, and the function then returns False, so the close
            ' proceeds.
            If fctHatGeaendert(dsBuchungsDetailsHGSng, "HauptGruppen", strAktion, "") Then

                'Update
                daBuchungsDetailsHGSng.Update(dsBuchungsDetailsHGSng, "Hauptgruppen")

                'Aktionen nach dem Update
                Select Case strAktion
                    ' The parent row is updated only after Update has succeeded, so the parent
                    ' list never shows a change the database rejected.
                    Case "EDIT", "NEW"
                        'Daten in Gruppe aktualisieren
                        subUpdateMulti()
                    Case "COPY"
                        'Daten in Gruppe aktualisieren
                        subUpdateMulti()
                    ' Removes the row from the parent list, matching the DelFlag update sent by
                    ' the adapter.
                    Case "DEL"
                        'entferne Datensätze in Gruppe
                        subUpdateMulti()
                End Select
            End If

        Catch dbcx As System.Data.DBConcurrencyException
            ' Update found the row changed or missing in the database. The record is re-read to
            ' decide how to reconcile the parent list.
            Select Case strAktion
                Case "NEW"
                    ' For NEW the function then returns False, so the dialog closes.
                    fctNoIncludeMonitoring()
                Case "DEL"
                    'Prüfung Datensatz vorhanden
                    If fctDatasetFill() = 0 Then
                        fctDeleteNoRecordMonitoring()

                        'Datenaktualisierung
                        subUpdateMulti()
                    Else
                        ' The record still exists but was changed by someone else. In both
                        ' branches the parent row gets the current text boxes through EDIT instead
                        ' of being removed. Yes keeps the dialog open.
                        If fctDeleteChangeRecordMonitoring() = DialogResult.Yes Then

                            'Datenaktualisierung
                            subUpdateMulti("EDIT")

                            Return True
                        Else

                            'Datenaktualisierung
                            subUpdateMulti("EDIT")
                        End If

                    End If

                Case "EDIT"
                    'Prüfung Datensatz vorhanden
                    If fctDatasetFill() = 0 Then
                        fctEditNoRecordMonitoring()

                        'Datenaktualisierung
                        subUpdateMulti()
                    Else
                        If fctEditChangeRecordMonitoring() = DialogResult.Yes Then
                            Return True
                        Else
                            'Datenaktualisierung
                            subUpdateMulti()
                        End If
                    End If
            End Select
        Catch ex As Exception
            ' Any other failure, e.g. the database refusing the update, is shown, and the dialog stays
            ' open so OK can save again.
            fctShowMessageError(New String() {Me.Name, "fctDatenaktualisierung", CStr(Err.Number), Err.Description, "Probleme beim Aktualisieren der Daten"}, "Datenaktualisierung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Clears the local table and re-reads the record with the adapter's existing select command.
    ''' The row count it returns is also stored in intAnzahlBuchungDetailsHG.
    ''' </summary>
    Public Function fctDatasetFill() As Integer
        dsBuchungsDetailsHGSng.Clear()
        dsBuchungsDetailsHGSng.EnforceConstraints = False
        intAnzahlBuchungDetailsHG = daBuchungsDetailsHGSng.Fill(dsBuchungsDetailsHGSng, "Hauptgruppen")
        dsBuchungsDetailsHGSng.EnforceConstraints = True
        Return intAnzahlBuchungDetailsHG
    End Function

    Public Sub subUpdateMulti(Optional ByVal strWert As String = "")
        ' A non-empty argument overrides the form's action. For example, in DEL with strWert
        ' "EDIT" the parent row is updated instead of deleted.
        Dim strAuswahl As String = IIf(strWert.Length > 0, strWert, strAktion)


        Select Case strAuswahl
            Case "NEW", "COPY"
                Dim drNewRowGruppe As DataRow
                Dim tbHauptGruppe As DataTable = Nothing

                ' The parent form's shared DataSet is changed directly, so the new row appears in
                ' the parent list right away.
                tbHauptGruppe = frmBuchungsDetailsSng.dsBuchungsDetailsHGMulti.Tables("Hauptgruppen")
                drNewRowGruppe = tbHauptGruppe.NewRow()
                With drNewRowGruppe
                    ' For NEW and COPY this ident must already hold the identity returned by
                    ' fctIncludeRecord, which sets it before calling here.
                    .Item("BuchDetailHGIdent") = intBuchDetailHGIdent
                    .Item("BuchungsIdent") = intBuchungsIdent
                    .Item("HGKennung") = txbHGKennung.Text
                    .Item("HGText") = txbHGText.Text
                    ' SRF and Sperre get 0, the same values fctIncludeRecord sends to the
                    ' database.
                    .Item("SRF") = 0
                    .Item("Sperre") = 0

                    tbHauptGruppe.Rows.Add(drNewRowGruppe)
                    drNewRowGruppe.EndEdit()
                End With

            Case "EDIT"
                Dim dvGruppe As DataView
                Dim intFoundGruppe As Integer

                dvGruppe = New DataView(frmBuchungsDetailsSng.dsBuchungsDetailsHGMulti.Tables("Hauptgruppen"))
                ' Find needs the view sorted on the searched column; it returns -1 when no parent
                ' row has the ident, and the edit is then skipped.
                dvGruppe.Sort = "BuchDetailHGIdent"
                intFoundGruppe = dvGruppe.Find(BuchungsDetailsHGSng_BuchDetailHGIdent)
                If intFoundGruppe <> -1 Then
                    dvGruppe(intFoundGruppe).BeginEdit()
                    dvGruppe(intFoundGruppe).Item("HGKennung") = txbHGKennung.Text
                    dvGruppe(intFoundGruppe).Item("HGText") = txbHGText.Text
                    dvGruppe(intFoundGruppe).EndEdit()
                End If
            Case "DEL"
                Dim dvGruppe As DataView
                Dim intFoundGruppe As Integer

                ' Deleting through the view marks the parent row Deleted, or removes it outright
                ' if it was still Added.
                dvGruppe = New DataView(frmBuchungsDetailsSng.dsBuchungsDetailsHGMulti.Tables("Hauptgruppen"))
                dvGruppe.Sort = "BuchDetailHGIdent"
                intFoundGruppe = dvGruppe.Find(BuchungsDetailsHGSng_BuchDetailHGIdent)
                If intFoundGruppe <> -1 Then
                    dvGruppe(intFoundGruppe).Delete()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Inserts the bound row and returns True on success. It reuses the connection from
    ''' subDBZugriff, so that method must have run first. On a failure it shows a message and
    ''' returns False, and the caller then cancels the close.
    ''' </summary>
    Public Function fctIncludeRecord() As Boolean

        con.ConnectionString = strConnectionString
        Dim cmd As SqlCommand
        cmd = New SqlCommand()
        cmd.Connection = con
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "usp_IdentityNewBuchungsDetailsHG"
        With cmd.Parameters
            .Add("@BuchungsIdent", SqlDbType.Int).Value = intBuchungsIdent
            .Add("@HGKennung", SqlDbType.Char, 5).Value = bsBuchungsDetailsHGSng.Current("HGKennung")
            .Add("@HGText", SqlDbType.VarChar, 50).Value = bsBuchungsDetailsHGSng.Current("HGText")
            .Add("@SRF", SqlDbType.TinyInt).Value = 0
            .Add("@Sperre", SqlDbType.Bit).Value = 0
            ' The stored procedure returns the new record's ident in this output parameter, which
            ' is read only after ExecuteNonQuery succeeds.
            .Add("@identity", SqlDbType.Int).Direction = Data.ParameterDirection.Output
        End With
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' The dialog stays open (the caller cancels the close), so OK can insert again.
            fctShowMessageError(New String() {Me.Name, "fctIncludeRecord", CStr(Err.Number), Err.Description, "Anlegen eines Datensatzes nicht möglich"}, "Neue Hauptgruppe", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return False
        Finally
            ' The connection is closed in both the success and the failure case.
            con.Close()
        End Try

        ' The identity is written into both the bound row and the field before subUpdateMulti,
        ' because that method copies intBuchDetailHGIdent into the parent row.
        bsBuchungsDetailsHGSng.Current("BuchDetailHGIdent") = cmd.Parameters("@identity").Value


        intBuchDetailHGIdent = cmd.Parameters("@identity").Value

        'Multi einfügen
        subUpdateMulti()

        fctIncludeRecord = True

    End Function

#Region "Einstellungen"
    ''' <summary>
    ''' Restores size, position and splitter distance from stored settings. An empty stored size,
    ''' width and height 0, keeps the designer layout.
    ''' </summary>
    Public Sub subLesenSettings()
        Try

            'Formdaten übernehmen
            Dim sizeWert As New System.Drawing.Size
            sizeWert = fctReadSize("frmBuchungsDetailsHGSng_Size", "A"c, Nothing)

            If sizeWert.IsEmpty = False Then
                'Size
                Me.Size = fctReadSize("frmBuchungsDetailsHGSng_Size", "A"c, Nothing)
                'Location
                Me.Location = fctReadPoint("frmBuchungsDetailsHGSng_Location", "A"c, Nothing)

                'SplitterDistance
                scKennung__Text.SplitterDistance = If(fctReadInt32("frmBuchungsDetailsHGSng_scKennung__Text_SD", "A"c, Nothing) = 0,
                                                      scKennung__Text.SplitterDistance,
                                                      fctReadInt32("frmBuchungsDetailsHGSng_scKennung__Text_SD", "A"c, Nothing))
            End If

        Catch ex As Exception
            Dim strMethode() As String = {Me.Name, "subLesenSettings", Err.Number, Err.Description, "Einstellungen für das Frame lassen sich nicht lesen"}
            fctShowMessageError(strMethode, "Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

            ' After a read error a 0×0 size is stored, so on the next open IsEmpty is True and the
            ' defaults apply. bolSizeReset stops this close from overwriting it.
            Call subWriteSize("frmBuchungsDetailsHGSng_Size", New System.Drawing.Size(0, 0), "A"c, Nothing)
            bolSizeReset = True

        End Try

    End Sub

    ''' <summary>
    ''' Stores the current layout under the same keys that subLesenSettings reads.
    ''' </summary>
    Public Sub subSchreibenSettings()
        Try

            ' Skipped after a reset, so the 0×0 size written by subLesenSettings stays stored
            ' until the next successful read.
            If bolSizeReset = True Then Exit Sub

            subWriteSize("frmBuchungsDetailsHGSng_Size", Me.Size, "A"c, Nothing)
            subWritePoint("frmBuchungsDetailsHGSng_Location", Me.Location, "A"c, Nothing)

            subWriteInt32("frmBuchungsDetailsHGSng_scKennung__Text_SD", scKennung__Text.SplitterDistance, "A"c, Nothing)


        Catch ex As Exception
            Dim strMethode() As String = {Me.Name, "subSchreibenSettings", Err.Number, Err.Description, "Einstellungen für das Frame lassen sich nicht schreiben"}
            fctShowMessageError(strMethode, "Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try
    End Sub


#End Region


End Class
