' Edits one contact person of an address or a supplier under the action NEW, EDIT, COPY or DEL
' given in the form's Tag. Load reads settings and start values, fills a one-table DataSet through
' a stored procedure, binds the controls and prepares the row. OK and Cancel only set strClose, so
' confirming, validating and saving happen in FormClosing. EDIT and DEL are written by the data
' adapter, and NEW and COPY by an insert procedure that returns the new ident. subUpdateMulti
' mirrors the result into the owner form's contact list and dsDatenPool. Option Compare Text makes
' string comparisons here ignore case.
Option Compare Text

Imports System.Data.SqlClient

Imports ElroNix.modDB
Imports ElroNix.modZugriffsrechte
Imports ElroNix.modDBZugriffe
Imports ElroNix.modDialoge
Imports ElroNix.modDruck
Imports ElroNix.modStyleAndEvents
Imports ElroNix.modFunktionen
Imports ElroNix.modReports
Imports ElroNix.modSettings
Imports ElroNix.Fonts

Public Class frmAnsprechpartnerSng
    ''' <summary>
    ''' Adapter, DataSet, command builder and connection are created in subDBZugriff and kept for
    ''' the form's lifetime; fctDatasetFill, fctDatenaktualisierung and fctIncludeRecord all reuse
    ''' them.
    ''' </summary>
    Dim daAnsprechpartnerSng As SqlDataAdapter
    Dim dsAnsprechpartnerSng As DataSet
    Dim cmd As SqlCommand
    Dim cmb As SqlCommandBuilder
    Dim con As SqlConnection
    ''' <summary>
    ''' Every bound control and every read of Current goes through this one binding source on the
    ''' Ansprechpartner table, so they all share one current row.
    ''' </summary>
    Dim bsAnsprechpartnerSng As BindingSource
    ''' <summary>
    ''' Rows returned by the last Fill: 0 when the contact does not exist, -1 when subDBZugriff
    ''' failed before counting. Load and FormClosing both branch on it, and fctDatasetFill
    ''' overwrites it after a concurrency conflict.
    ''' </summary>
    Dim intAnzahlAnsprechpartner As Integer

    ''' <summary>
    ''' Upper-cased action from the Tag. Together with strClose it selects the branch FormClosing
    ''' takes, and it is the default case subUpdateMulti works on.
    ''' </summary>
    Dim strAktion As String
    Dim strGruppe As String
    Dim intAdressenIdent As Integer
    Dim intAnsprechpartnerIdent As Integer
    Dim bolDelFlagArtikelIdent As Boolean
    ''' <summary>
    ''' Set when the saved window settings could not be read. It keeps subSchreibenSettings from
    ''' overwriting the emptied saved size on close, so the next start keeps the designer layout.
    ''' </summary>
    Dim bolSizeReset As Boolean = False
    ''' <summary>
    ''' Records which button closed the form. It starts as CANCEL and only the buttons change it, so
    ''' a close by any other route counts as Cancel until OK has once been pressed.
    ''' </summary>
    Dim strClose As String = "CANCEL"
    ''' <summary>
    ''' Stays 0 while Load binds and presets the controls, so the change handlers ignore the events
    ''' this raises. Load sets it to 1 as its last step, so it stays 0 if Load fails earlier.
    ''' </summary>
    Dim intStart As Integer = 0

    ''' <summary>
    ''' "Adressen" ties the contact to an address through AdressenIdent; any other value ties it to
    ''' a supplier through LieferantenIdent and makes frmLieferantenSng, not frmAdressenSng, the
    ''' owner form.
    ''' </summary>
    Private _APPGruppe As String
    ''' <summary>
    ''' When True, an EDIT leaves the owner form's contact list alone and updates only dsDatenPool.
    ''' </summary>
    Private _DirektAnzeige As Boolean

    Public Property APPGruppe As String
        Get
            Return _APPGruppe
        End Get
        Set(value As String)
            _APPGruppe = value
        End Set
    End Property

    Public Property DirektAnzeige As Boolean
        Get
            Return _DirektAnzeige
        End Get
        Set(value As Boolean)
            _DirektAnzeige = value
        End Set
    End Property

#Region "Startprozeduren"
    ''' <summary>
    ''' The order of steps matters. The action and idents must be read before subDBZugriff queries
    ''' the contact, the table must be filled before binding, and the binding source must exist
    ''' before subDoAction works on its current row.
    ''' </summary>
    Private Sub frmAnsprechpartner_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            subLesenSettings()
            subLesenStartwerte()
            subDBZugriff()
            ' In EDIT, COPY or DEL without a row, or after a failed read (-1), the form closes at
            ' once. FormClosing then takes its first branch and removes the entry from the overview
            ' for a missing row only.
            If intAnzahlAnsprechpartner <= 0 And strAktion <> "NEW" Then
                Me.Close()
                Exit Sub
            End If
            subDatenBindung()
            subDoAction()
            ' Derives the letter salutation and closing once from the loaded name, title and cbBB
            ' text, because the change handler that does this later stays idle until intStart is
            ' set below.
            Call subBriefanredenChange(True, "AdresseAPP", txbNachname.Text.ToString, txbVorname.Text.ToString, cbTitel.Text.ToString, cbBB.Text.ToString, "")
            Call subBriefgruesseChange(True, "AdresseAPP", txbNachname.Text.ToString, txbVorname.Text.ToString, cbTitel.Text.ToString, cbBB.Text.ToString, "")
            ' The third argument is True only for DEL.
            subControlStyle(Me, False, CBool(IIf(strAktion = "DEL", True, False)))
            Me.Icon = My.Resources.Contacts

            ' For DEL the focus starts on the Cancel button rather than on the first field.
            If strAktion = "DEL" Then btnAbbrechen.Focus()
            intStart = 1
        Catch ex As Exception
            fctShowMessageError(New String() {Me.Name, "frmAnsprechpartner_Load", Err.Number, Err.Description, "Fehler bei Laden der Form"}, "Laden", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Sub subLesenStartwerte()
        Try
            ' Tag must hold "action;ownerIdent;contactIdent". For example, "edit;12;345" gives
            ' strAktion EDIT, intAdressenIdent 12 and intAnsprechpartnerIdent 345, and an empty
            ' third part gives 0. Fewer than three parts or a non-numeric ident raise an error
            ' that the Catch reports, leaving later fields unset.
            Dim arrStartwerte As String() = Me.Tag.split(CType(";", Char))
            strAktion = UCase(arrStartwerte(0))
            intAdressenIdent = arrStartwerte(1)
            intAnsprechpartnerIdent = If(arrStartwerte(2) = "", 0, CInt(arrStartwerte(2)))

            Dim strObjekt As String = "Ansprechpartner"
            Select Case strAktion
                Case "NEW"
                    Me.Text = strObjekt & " neu anlegen"
                    ' NEW always starts from ident 0, whatever the Tag held, so subDBZugriff
                    ' queries contact 0; the real ident comes only from fctIncludeRecord.
                    intAnsprechpartnerIdent = 0
                Case "DEL"
                    Me.Text = strObjekt & " - löschen"
                Case "COPY"
                    Me.Text = strObjekt & " - kopieren"
                Case "EDIT"
                    Me.Text = strObjekt & " - anzeigen / bearbeiten"
                ' An unknown action gets the edit title, but neither subDoAction nor FormClosing
                ' has a branch for it, so the form later closes without saving anything.
                Case Else
                    Me.Text = strObjekt & " - anzeigen / bearbeiten"
            End Select

        Catch ex As Exception
            fctShowMessageError(New String() {Me.Name, "subLesenStartwerte", Err.Number, Err.Description, "Fehler bei der Startwert-Übergabe"}, "Start-Parameter", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Works on bsAnsprechpartnerSng.Current, so it must run after subDatenBindung has created the
    ''' binding source and after the table has been filled.
    ''' </summary>
    Sub subDoAction()
        Try
            Select Case strAktion
                Case "EDIT"
                    ' Drops any pending edit on the current row, so the record opens with its
                    ' loaded values.
                    bsAnsprechpartnerSng.CancelEdit()
                Case "NEW"
                    ' AddNew appends a row and makes it current. The owner ident from the Tag goes
                    ' into AdressenIdent or LieferantenIdent, depending on APPGruppe, and the
                    ' other column gets 0.
                    bsAnsprechpartnerSng.AddNew()
                    If APPGruppe = "Adressen" Then
                        bsAnsprechpartnerSng.Current("AdressenIdent") = intAdressenIdent
                        bsAnsprechpartnerSng.Current("LieferantenIdent") = 0
                    Else
                        bsAnsprechpartnerSng.Current("AdressenIdent") = 0
                        bsAnsprechpartnerSng.Current("LieferantenIdent") = intAdressenIdent
                    End If

                    ' New contacts start with DruckenAbteilung checked.
                    bsAnsprechpartnerSng.Current("DruckenAbteilung") = 1

                    ' Ident 0 is the starting value for the salutation, title, job title and
                    ' letter fields. For the salutation, cbAnrede_TextChanged resets the letter
                    ' salutation and closing to 0. Mono finds a list value only as the list's type
                    ' (tinyint: Byte, smallint: Short).
                    cbAnrede.SelectedValue = CByte(0)
                    cbTitel.SelectedValue = CByte(0)
                    cbBB.SelectedValue = CShort(0)

                    ' The letter idents are set both in the row and in the lists; fctIncludeRecord
                    ' later reads them from the row.
                    bsAnsprechpartnerSng.Current("BriefanredeIdent") = 0
                    cbBriefanrede.SelectedValue = CByte(0)
                    bsAnsprechpartnerSng.Current("BriefgrussIdent") = 0
                    cbBriefgruss.SelectedValue = CByte(0)
                ' COPY leaves the loaded row as it is. On close, fctIncludeRecord inserts its
                ' values as a new contact under a new ident.
                Case "COPY"
                ' DEL does not remove the row. It sets the delete flag column for the owner side,
                ' and EndEdit commits it, so FormClosing sees a change and the adapter writes it
                ' as an update of that row.
                Case "DEL"
                    If APPGruppe = "Adressen" Then
                        bsAnsprechpartnerSng.Current("DelFlag") = True
                    Else
                        bsAnsprechpartnerSng.Current("DelFlagLieferantenIdent") = True
                    End If

                    bsAnsprechpartnerSng.EndEdit()
            End Select
        Catch ex As Exception
            fctShowMessageError(New String() {Me.Name, "subDoAction", Err.Number, Err.Description, "Fehler bei der Ausführung der Aktionen"}, "Aktionen ausführen", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Sub subDBZugriff()
        'Aktuelle Datenbank anwählen
        Call subAktuelleDatenbank()

        Try
            con = New SqlConnection
            con.ConnectionString = strConnectionString

            dsAnsprechpartnerSng = New DataSet

            cmd = New SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectAnsprechpartnerSng"
            With cmd.Parameters
                ' The parameter keeps the ident it gets here. fctDatasetFill reuses this command,
                ' so a refill still queries the same contact.
                .Add("@AnsprechpartnerIdent", SqlDbType.Int).Value = intAnsprechpartnerIdent
            End With
            daAnsprechpartnerSng = New SqlDataAdapter(cmd)
            ' AddWithKey gives the table its primary key, so a repeated Fill merges rows by key
            ' instead of appending duplicates.
            daAnsprechpartnerSng.MissingSchemaAction = MissingSchemaAction.AddWithKey
            ' The builder derives insert, update and delete commands from the select procedure's
            ' result; daAnsprechpartnerSng.Update in fctDatenaktualisierung uses them.
            cmb = New SqlCommandBuilder(daAnsprechpartnerSng)

            ' Constraints are off during Fill and back on afterwards. If the loaded data breaks
            ' one, switching them on throws and the Catch reports it.
            dsAnsprechpartnerSng.EnforceConstraints = False
            intAnzahlAnsprechpartner = daAnsprechpartnerSng.Fill(dsAnsprechpartnerSng, "Ansprechpartner")
            dsAnsprechpartnerSng.EnforceConstraints = True

            ' AddWithKey brings columns such as the identity key in as read-only. Clearing the
            ' flag on every column lets the form write any field; fctIncludeRecord toggles the key
            ' column again around storing the new ident.
            For Each objColumn As DataColumn In dsAnsprechpartnerSng.Tables("Ansprechpartner").Columns
                objColumn.ReadOnly = False
            Next

        Catch ex As Exception
            ' A failure before Fill returns leaves the count at 0. Turning it into -1 makes Load
            ' close the form and makes FormClosing leave without touching the overview. A failure
            ' after a successful Fill keeps the real count.
            If intAnzahlAnsprechpartner = 0 Then intAnzahlAnsprechpartner = -1
            fctShowMessageError(New String() {Me.Name, "subDBZugriff", Err.Number, Err.Description, "Fehler beim Datenbankzugriff"}, "Datenbankzugriff", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' An empty strFeldname binds every control. A list name (ANREDE, BB, TITEL, BRIEFANREDE,
    ''' BRIEFGRUSS) jumps to that list's label, binds only that list and goes on to gb_ende. A
    ''' caller that rebinds one list must clear its DataBindings first, because adding a second
    ''' SelectedValue binding throws.
    ''' </summary>
    Sub subDatenBindung(Optional ByVal strFeldname As String = "")
        Try
            ' The binding source is created once, and later partial calls reuse it, so every
            ' control stays on the same current row.
            If bsAnsprechpartnerSng Is Nothing Then
                bsAnsprechpartnerSng = New BindingSource
                bsAnsprechpartnerSng.DataMember = "Ansprechpartner"
                bsAnsprechpartnerSng.DataSource = dsAnsprechpartnerSng
            End If

            Select Case strFeldname.ToUpper
                ' ADRESSART selects no list and is sent straight to gb_ende below.
                Case "ADRESSART"
                Case "ANREDE"
                    GoTo gb_anrede
                Case "BB"
                    GoTo gb_bb
                Case "TITEL"
                    GoTo gb_titel
                Case "BRIEFANREDE"
                    GoTo gb_button
                Case "BRIEFGRUSS"
                    GoTo gb_briefgruss
            End Select

            If strFeldname = "ADRESSART" Then GoTo gb_ende

gb_anrede:
            With cbAnrede
                .BeginUpdate()
                .DisplayMember = "Anrede"
                .ValueMember = "AnredeIdent"
                .DataSource = dsCrossRefAdressen.Tables("AnredenAPP")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsAnsprechpartnerSng, "AnredeIdent")
            End With
            ' When the bound ident matches no entry in the list, the first entry is selected
            ' instead; the same fallback follows each list below.
            If cbAnrede.SelectedIndex = -1 Then
                cbAnrede.SelectedIndex = 0
            End If

            If strFeldname = "ANREDE" Then GoTo gb_ende

gb_bb:
            Dim dvBB As New DataView(dsCrossRefAdressen.Tables("Berufsbezeichnungen"))
            ' Only idents below 255 are offered, here and for titles. A row holding a higher ident
            ' finds no entry and falls back to the first one.
            dvBB.RowFilter = "BerufsbezeichnungsIdent < 255"
            With cbBB
                .BeginUpdate()
                .DisplayMember = "Berufsbezeichnung"
                .ValueMember = "BerufsbezeichnungsIdent"
                .DataSource = dvBB
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsAnsprechpartnerSng, "BerufsbezeichnungsIdent")
            End With
            If cbBB.SelectedIndex = -1 Then
                cbBB.SelectedIndex = 0
            End If

            If strFeldname = "BB" Then GoTo gb_ende

gb_titel:
            Dim dvTitel As New DataView(dsCrossRefAdressen.Tables("Titel"))
            dvTitel.RowFilter = "TitelIdent < 255"
            With cbTitel
                .BeginUpdate()
                .DisplayMember = "Titel"
                .ValueMember = "TitelIdent"
                .DataSource = dvTitel
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsAnsprechpartnerSng, "TitelIdent")
            End With
            If cbTitel.SelectedIndex = -1 Then
                cbTitel.SelectedIndex = 0
            End If

            If strFeldname = "TITEL" Then GoTo gb_ende

            ' Name, department and phone fields are bound only in a full binding. Partial calls
            ' for ANREDE, BB or TITEL leave before this point, and BRIEFANREDE or BRIEFGRUSS start
            ' after it, so these bindings are never added twice.
            txbNachname.DataBindings.Add("Text", bsAnsprechpartnerSng, "Nachname")
            txbVorname.DataBindings.Add("Text", bsAnsprechpartnerSng, "Vorname")

            txbAbteilung.DataBindings.Add("Text", bsAnsprechpartnerSng, "Abteilung")
            chbDruckenAbteilung.DataBindings.Add("Checked", bsAnsprechpartnerSng, "DruckenAbteilung")
            txbPosition.DataBindings.Add("Text", bsAnsprechpartnerSng, "Position")
            txbFunktion.DataBindings.Add("Text", bsAnsprechpartnerSng, "Funktion")

            txbTelefon.DataBindings.Add("Text", bsAnsprechpartnerSng, "Telefon")
            txbTelefon2.DataBindings.Add("Text", bsAnsprechpartnerSng, "Telefon2")
            txbMobilTelefon.DataBindings.Add("Text", bsAnsprechpartnerSng, "MobilTelefon")
            txbFax.DataBindings.Add("Text", bsAnsprechpartnerSng, "FAX")
            txbeMailAdresse.DataBindings.Add("Text", bsAnsprechpartnerSng, "eMailAdresse")

gb_button:
            With cbBriefanrede
                .BeginUpdate()
                .DisplayMember = "Briefanrede"
                .ValueMember = "BriefanredeIdent"
                .DataSource = dsCrossRefAdressen.Tables("CopyOfBriefanredenAPP")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsAnsprechpartnerSng, "BriefanredeIdent")
            End With
            If cbBriefanrede.SelectedIndex = -1 Then
                cbBriefanrede.SelectedIndex = 0
            End If

            If strFeldname = "BRIEFANREDE" Then GoTo gb_ende

gb_briefgruss:
            With cbBriefgruss
                .BeginUpdate()
                .DisplayMember = "Briefgruss"
                .ValueMember = "BriefgrussIdent"
                .DataSource = dsCrossRefAdressen.Tables("CopyOfBriefgruesseAPP")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsAnsprechpartnerSng, "BriefgrussIdent")
            End With
            If cbBriefgruss.SelectedIndex = -1 Then
                cbBriefgruss.SelectedIndex = 0
            End If

            If strFeldname = "BRIEFGRUSS" Then GoTo gb_ende

gb_ende:
            ' Unlike the lists, these two bindings are checked before they are added, so every
            ' call, full or partial, can pass gb_ende without adding a second binding.
            If dtxbGeburtstag.DataBindings("DBValue") Is Nothing Then dtxbGeburtstag.DataBindings.Add("DBValue", bsAnsprechpartnerSng, "Geburtstag")
            If _10txbBemerkung.DataBindings("Text") Is Nothing Then _10txbBemerkung.DataBindings.Add("Text", bsAnsprechpartnerSng, "Bemerkung")
        Catch ex As Exception
            fctShowMessageError(New String() {Me.Name, "subDatenbindung", Err.Number, Err.Description, "Datenbindung nicht möglich"}, "Datenbindung", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
#End Region

#Region "Buttonroutinen"
    ''' <summary>
    ''' Both buttons only record the choice. FormClosing reads strClose to decide whether and what
    ''' to save.
    ''' </summary>
    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        strClose = "OK"
        Me.Close()
    End Sub

    Private Sub btnAbbrechen_Click(sender As System.Object, e As System.EventArgs) Handles btnAbbrechen.Click
        strClose = "CANCEL"
        Me.Close()
    End Sub

#End Region

#Region "Validierung und Speichern"
    ''' <summary>
    ''' Returns True when the input is invalid, that is, when Nachname is empty or only spaces,
    ''' after telling the user and focusing the field. Otherwise it returns the default False, which
    ''' callers treat as passed. An error inside the check is reported and also yields False.
    ''' </summary>
    Function fctValidierung() As Boolean
        Try
            'Nachname muss gefüllt werden
            If txbNachname.Text.Trim.Length = 0 Then
                MessageBox.Show("Der Nachname darf nicht leer sein!" & vbCrLf & vbCrLf & "Bitte den Eintrag kontrollieren!", "Kontrolle Nachname", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txbNachname.Focus()
                Return True
            End If

        Catch ex As Exception
            fctShowMessageError(New String() {Me.Name, "subValidierung", Err.Number, Err.Description, "Fehler bei der Validierung"}, "Validierung", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try
    End Function

    ''' <summary>
    ''' Every path that sets e.Cancel keeps the dialog open for correction with the row still bound,
    ''' so the user can fix the input and close again.
    ''' </summary>
    Private Sub frmArtikelSng_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            '1. Keine Daten vorhanden + Aktion<> NEW
            If intAnzahlAnsprechpartner < 0 And strAktion <> "NEW" Then Exit Sub
            If intAnzahlAnsprechpartner = 0 And strAktion <> "NEW" Then
                fctNoRecordMonitoring(0)
                subUpdateMulti("DEL")
                Exit Sub
            End If

            '2. NEW gleich OK OR CANCEL
            '10. COPY gleich OK OR CANCEL
            '3. EDIT oder DEL gleich CANCEL
            '4. EDIT oder DEL gleich OK
            Select Case strAktion
                Case "EDIT", "DEL"
                    If strClose = "CANCEL" Then
                        ' EndEdit first pushes the controls' pending values into the row, so
                        ' fctHatGeaendert sees them. Without it, edits still held by the binding
                        ' would leave the row unchanged.
                        bsAnsprechpartnerSng.EndEdit()
                        If fctHatGeaendert(dsAnsprechpartnerSng, "Ansprechpartner", strAktion, "") Then
                            ' Cancel with changes: a Yes answer drops them, and any other answer
                            ' saves them after all, through the same validation and update as OK.
                            If fctCancelMonitoring(strAktion, False, False) = DialogResult.Yes Then
                                bsAnsprechpartnerSng.CancelEdit()
                            Else
                                ' Each check that returns True sets e.Cancel and leaves, so a
                                ' failed validation, or an update that asks to stay open, keeps
                                ' the form up.
                                If fctValidierung() = True Then e.Cancel = True : Exit Sub
                                If fctDatenaktualisierung() = True Then e.Cancel = True : Exit Sub
                            End If
                        End If
                    ElseIf strClose = "OK" Then
                        bsAnsprechpartnerSng.EndEdit()
                        If fctHatGeaendert(dsAnsprechpartnerSng, "Ansprechpartner", strAktion, "") Then
                            ' OK with changes saves only after a Yes; otherwise the changes are
                            ' dropped. Without changes, OK closes directly.
                            If fctOKMonitoring(strAktion, False, False) = DialogResult.Yes Then
                                If fctValidierung() = True Then e.Cancel = True : Exit Sub
                                If fctDatenaktualisierung() = True Then e.Cancel = True : Exit Sub
                            Else
                                bsAnsprechpartnerSng.CancelEdit()
                            End If
                        End If
                    End If

                ' NEW and COPY skip the change check, because their row is always new, so the user
                ' is asked on both buttons. Saving goes through fctIncludeRecord, which returns
                ' False on failure, instead of the adapter.
                Case "NEW", "COPY"
                    If strClose = "CANCEL" Then
                        ' On Cancel, the new contact is still saved unless the user answers Yes.
                        If fctCancelMonitoring(strAktion, False, False) <> DialogResult.Yes Then
                            If fctValidierung() = True Then e.Cancel = True : Exit Sub
                            If fctIncludeRecord() = False Then e.Cancel = True : Exit Sub
                        End If
                    ElseIf strClose = "OK" Then
                        If fctOKMonitoring(strAktion, False, False) = DialogResult.Yes Then
                            If fctValidierung() = True Then e.Cancel = True : Exit Sub
                            If fctIncludeRecord() = False Then e.Cancel = True : Exit Sub
                        End If
                    End If

            End Select

            ' Reached only when no branch above left early, so window settings are not stored for
            ' the missing-record cases or while the form stays open.
            subSchreibenSettings()
        Catch ex As Exception
            fctShowMessageError(New String() {Me.Name, "frmArtikelSng_FormClosing", Err.Number, Err.Description, "Fehler beim Schließen der Form"}, "Maske schliessen", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when the dialog must stay open. That happens when the user, after a
    ''' concurrency conflict, chooses to look at the record again, or when the save fails.
    ''' </summary>
    Function fctDatenaktualisierung() As Boolean
        Try
            ' Without changes nothing is written and the function returns False, so the form
            ' closes.
            If fctHatGeaendert(dsAnsprechpartnerSng, "Ansprechpartner", strAktion, "") Then
                ' Update sends the edited or flagged row through the builder's commands. A row
                ' that no longer matches the database raises DBConcurrencyException, handled
                ' below.
                daAnsprechpartnerSng.Update(dsAnsprechpartnerSng, "Ansprechpartner")

                ' Each action reaches subUpdateMulti(""), which takes its case from strAktion:
                ' EDIT updates, NEW or COPY adds, and DEL removes the overview entries.
                Select Case strAktion
                    Case "EDIT", "NEW"
                        subUpdateMulti("")
                    Case "COPY"
                        subUpdateMulti("")
                    Case "DEL"
                        subUpdateMulti("")
                End Select

            End If

        Catch ex As DBConcurrencyException
            Select Case strAktion
                Case "NEW"
                    fctNoIncludeMonitoring()
                Case "DEL"
                    ' The contact is re-read. 0 rows means it was deleted meanwhile, so after the
                    ' message its overview entry is removed through the DEL default. Otherwise it
                    ' was changed, and the overview is updated as an EDIT from what the controls
                    ' now show.
                    If fctDatasetFill() = 0 Then
                        fctDeleteNoRecordMonitoring()
                        subUpdateMulti("")
                    Else
                        If fctDeleteChangeRecordMonitoring() = DialogResult.Yes Then
                            subUpdateMulti("EDIT")
                            ' Returning True keeps the dialog open on the re-read record; the
                            ' other branches fall through to False and the form closes.
                            Return True
                        Else
                            subUpdateMulti("EDIT")
                        End If
                    End If
                Case "EDIT"
                    ' The same re-read for EDIT: a vanished record is removed from the overview
                    ' through the DEL path, and a changed one either stays open on a Yes or
                    ' updates the overview and closes.
                    If fctDatasetFill() = 0 Then
                        fctEditNoRecordMonitoring()
                        subUpdateMulti("DEL")
                    Else
                        If fctEditChangeRecordMonitoring() = DialogResult.Yes Then
                            Return True
                        Else
                            subUpdateMulti("")
                        End If
                    End If
            End Select
        Catch ex As Exception
            ' Any other error keeps the form open by returning True.
            fctShowMessageError(New String() {Me.Name, "subDatenaktualisierung", Err.Number, Err.Description, "Probleme beim Aktualisieren der Daten"}, "Datenaktualisierung", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Clears first because, with the key from AddWithKey, Fill alone would merge into the existing
    ''' rows, and a record deleted in the database would stay in the table. The count goes into
    ''' intAnzahlAnsprechpartner as well as the return value.
    ''' </summary>
    Function fctDatasetFill() As Integer
        dsAnsprechpartnerSng.Clear()
        dsAnsprechpartnerSng.EnforceConstraints = False
        intAnzahlAnsprechpartner = daAnsprechpartnerSng.Fill(dsAnsprechpartnerSng, "Ansprechpartner")
        dsAnsprechpartnerSng.EnforceConstraints = True
        Return intAnzahlAnsprechpartner
    End Function

    ''' <summary>
    ''' A non-empty strWert overrides strAktion; for example, subUpdateMulti("DEL") removes the
    ''' entries even during an EDIT. Each case updates the owner form's contact list and the pool
    ''' table dsDatenPool.Ansprechpartner from the controls and intAnsprechpartnerIdent. For NEW and
    ''' COPY it must therefore run after fctIncludeRecord has stored the new ident.
    ''' </summary>
    Sub subUpdateMulti(Optional ByVal strWert As String = "")
        Try
            Dim strAktionWert As String = IIf(strWert.Length > 0, strWert, strAktion)

            Select Case strAktionWert
                Case "NEW", "COPY"
                    Dim tblAnsp As DataTable = Nothing
                    If APPGruppe = "Adressen" Then
                        tblAnsp = frmAdressenSng.dsAnsprechpartnerMulti.Tables("Ansprechpartner")
                    Else
                        tblAnsp = frmLieferantenSng.dsAnsprechpartnerMulti.Tables("Ansprechpartner")
                    End If

                    ' The owner list row gets only its summary columns; the pool row below gets
                    ' the full set.
                    Dim rowAnspMulti As DataRow = tblAnsp.NewRow
                    With rowAnspMulti
                        .Item("AnsprechpartnerIdent") = intAnsprechpartnerIdent
                        If APPGruppe = "Adressen" Then
                            .Item("AdressenIdent") = intAdressenIdent
                            .Item("LieferantenIdent") = 0
                        Else
                            .Item("AdressenIdent") = 0
                            .Item("LieferantenIdent") = intAdressenIdent
                        End If
                        ' Name is Nachname, then " Vorname", then ", Titel" when a title with a
                        ' non-zero value is chosen. Nachname "A", Vorname "B" and title "T" give
                        ' "A B, T"; with title value 0 the result is just "A B".
                        .Item("Name") = IIf(txbNachname.Text.Length > 0, txbNachname.Text, "") _
                                                & IIf(txbVorname.Text.Length > 0, " " & txbVorname.Text, "") _
                                                & IIf(cbTitel.Text.Length > 0 And Not cbTitel.SelectedValue = 0, ", " & cbTitel.Text, "")
                        .Item("Abteilung") = txbAbteilung.Text
                        .Item("Telefon") = txbTelefon.Text
                        .Item("MobilTelefon") = txbMobilTelefon.Text
                    End With
                    tblAnsp.Rows.Add(rowAnspMulti)
                    rowAnspMulti.EndEdit()

                    ''Update Datenpool
                    Dim dvAnsp As New DataView(dsDatenPool.Tables("Ansprechpartner"))
                    ' The pool row is added through a DataView, and EndEdit below commits it to
                    ' the table.
                    Dim rowAnsp As DataRowView = dvAnsp.AddNew
                    With rowAnsp
                        .Item("AnsprechpartnerIdent") = intAnsprechpartnerIdent
                        If APPGruppe = "Adressen" Then
                            .Item("AdressenIdent") = intAdressenIdent
                            .Item("LieferantenIdent") = 0
                            ' Nummer comes from fctSearchAdressenIdent or
                            ' fctSearchLieferantenIdent for the owner ident, and Gruppe marks the
                            ' owner kind as Kunde or Lieferant.
                            .Item("Nummer") = fctSearchAdressenIdent(intAdressenIdent)
                            .Item("Gruppe") = "Kunde"
                        Else
                            .Item("AdressenIdent") = 0
                            .Item("LieferantenIdent") = intAdressenIdent
                            .Item("Nummer") = fctSearchLieferantenIdent(intAdressenIdent)
                            .Item("Gruppe") = "Lieferant"
                        End If
                        If cbTitel.Text.Length > 0 Then
                            .Item("Titel") = cbTitel.Text
                        Else
                            .Item("Titel") = ""
                        End If
                        If txbNachname.Text.Length > 0 Then
                            .Item("Nachname") = txbNachname.Text
                        Else
                            .Item("Nachname") = ""
                        End If
                        If txbVorname.Text.Length > 0 Then
                            .Item("Vorname") = txbVorname.Text
                        Else
                            .Item("Vorname") = ""
                        End If
                        If txbTelefon.Text.Length > 0 Then
                            .Item("Telefon") = txbTelefon.Text
                        Else
                            .Item("Telefon") = ""
                        End If
                        If txbMobilTelefon.Text.Length > 0 Then
                            .Item("Mobiltelefon") = txbMobilTelefon.Text
                        Else
                            .Item("MobilTelefon") = ""
                        End If
                        If txbFax.Text.Length > 0 Then
                            .Item("FAX") = txbFax.Text
                        Else
                            .Item("FAX") = ""
                        End If
                        If txbeMailAdresse.Text.Length > 0 Then
                            .Item("eMailAdresse") = txbeMailAdresse.Text
                        Else
                            .Item("eMailAdresse") = ""
                        End If
                        ' The pool's birthday depends on the row value. A date stores the date
                        ' box's text, and anything else, such as DBNull, stores DBNull. The EDIT
                        ' path below stores the row value converted with CDate instead.
                        If IsDate(bsAnsprechpartnerSng.Current("Geburtstag")) Then
                            .Item("Geburtstag") = dtxbGeburtstag.Text
                        Else
                            .Item("Geburtstag") = DBNull.Value
                        End If

                        .Item("SoundexID") = fctSoundexServer(txbNachname.Text)
                    End With
                    rowAnsp.EndEdit()
                    ' AcceptChanges runs on the whole pool table, so every pending change in it,
                    ' not just the new row, is marked unchanged.
                    dsDatenPool.Tables("Ansprechpartner").AcceptChanges()

                Case "EDIT"
                    ''Update: Multifrm
                    If DirektAnzeige = False Then
                        ' The owner list's current row is taken as this contact's entry, so the
                        ' owner form must still have it selected.
                        Dim dataRowEntry As DataRowView = Nothing
                        If APPGruppe = "Adressen" Then
                            dataRowEntry = CType(frmAdressenSng.bsAnsprechpartnerMulti.Current, DataRowView)
                        Else
                            dataRowEntry = CType(frmLieferantenSng.bsAnsprechpartnerMulti.Current, DataRowView)
                        End If
                        With dataRowEntry
                            .Item("Name") = IIf(txbNachname.Text.Length > 0, txbNachname.Text, "") _
                                                & IIf(txbVorname.Text.Length > 0, " " & txbVorname.Text, "") _
                                                & IIf(cbTitel.Text.Length > 0 And Not cbTitel.SelectedValue = 0, ", " & cbTitel.Text, "")
                            .Item("Abteilung") = txbAbteilung.Text
                            .Item("Telefon") = txbTelefon.Text
                            .Item("MobilTelefon") = txbMobilTelefon.Text
                        End With
                        dataRowEntry.EndEdit()
                    End If

                    ''Update Datenpool
                    Dim dvAnsp As New DataView(dsDatenPool.Tables("Ansprechpartner"))
                    ' Find needs the sort on AnsprechpartnerIdent. It returns -1 when the pool has
                    ' no row for the contact, and then the pool is left as it is.
                    dvAnsp.Sort = "AnsprechpartnerIdent"
                    Dim intPosi As Integer = dvAnsp.Find(intAnsprechpartnerIdent)
                    If intPosi <> -1 Then
                        dvAnsp(intPosi).BeginEdit()
                        ' Here the first title entry counts as no title, whereas the NEW/COPY path
                        ' stores any non-empty title text.
                        If cbTitel.SelectedIndex > 0 Then
                            dvAnsp(intPosi).Item("Titel") = cbTitel.Text
                        Else
                            dvAnsp(intPosi).Item("Titel") = ""
                        End If
                        If txbNachname.Text.Length > 0 Then
                            dvAnsp(intPosi).Item("Nachname") = txbNachname.Text
                        Else
                            dvAnsp(intPosi).Item("Nachname") = ""
                        End If
                        If txbVorname.Text.Length > 0 Then
                            dvAnsp(intPosi).Item("Vorname") = txbVorname.Text
                        Else
                            dvAnsp(intPosi).Item("Vorname") = ""
                        End If
                        If txbTelefon.Text.Length > 0 Then
                            dvAnsp(intPosi).Item("Telefon") = txbTelefon.Text
                        Else
                            dvAnsp(intPosi).Item("Telefon") = ""
                        End If
                        If txbMobilTelefon.Text.Length > 0 Then
                            dvAnsp(intPosi).Item("Mobiltelefon") = txbMobilTelefon.Text
                        Else
                            dvAnsp(intPosi).Item("MobilTelefon") = ""
                        End If
                        If txbFax.Text.Length > 0 Then
                            dvAnsp(intPosi).Item("FAX") = txbFax.Text
                        Else
                            dvAnsp(intPosi).Item("FAX") = ""
                        End If
                        If txbeMailAdresse.Text.Length > 0 Then
                            dvAnsp(intPosi).Item("eMailAdresse") = txbeMailAdresse.Text
                        Else
                            dvAnsp(intPosi).Item("eMailAdresse") = ""
                        End If
                        If IsDate(bsAnsprechpartnerSng.Current("Geburtstag")) Then
                            dvAnsp(intPosi).Item("Geburtstag") = CDate(bsAnsprechpartnerSng.Current("Geburtstag"))
                        Else
                            dvAnsp(intPosi).Item("Geburtstag") = DBNull.Value
                        End If
                        dvAnsp(intPosi).Item("SoundexID") = fctSoundexServer(txbNachname.Text)
                        dvAnsp(intPosi).EndEdit()
                    End If

                ' RemoveCurrent removes whichever row is current in the owner list, again assuming
                ' it is this contact, and MovePrevious then selects the row before it. With an
                ' empty owner list RemoveCurrent throws, and the Catch reports it.
                Case "DEL"
                    'Delete: Multifrm
                    If APPGruppe = "Adressen" Then
                        frmAdressenSng.bsAnsprechpartnerMulti.RemoveCurrent()
                        frmAdressenSng.bsAnsprechpartnerMulti.EndEdit()
                        frmAdressenSng.bsAnsprechpartnerMulti.MovePrevious()
                    Else
                        frmLieferantenSng.bsAnsprechpartnerMulti.RemoveCurrent()
                        frmLieferantenSng.bsAnsprechpartnerMulti.EndEdit()
                        frmLieferantenSng.bsAnsprechpartnerMulti.MovePrevious()
                    End If

                    ''Delete: Datenpool
                    Dim dvAnsp As New DataView(dsDatenPool.Tables("Ansprechpartner"))
                    dvAnsp.Sort = "AnsprechpartnerIdent"
                    Dim intPosi As Integer = dvAnsp.Find(intAnsprechpartnerIdent)
                    If intPosi <> -1 Then
                        ' Delete marks the pool row as deleted, or drops it outright if it was
                        ' added and not yet accepted.
                        dvAnsp(intPosi).Delete()
                    End If
            End Select
        Catch ex As Exception
            ' Errors show the full exception text first, then the standard error message.
            MessageBox.Show(ex.ToString)
            fctShowMessageError(New String() {Me.Name, "subAktionUpdateMulti", Err.Number, Err.Description, "Fehler beim Update der Records in Datenübersicht"}, "Update Übersicht", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Inserts the current row through usp_IdentityNewAnsprechpartner instead of the adapter. It
    ''' returns True on success and False after reporting an error, and FormClosing keeps the form
    ''' open on False. The form's connection is reused and closed in Finally on both outcomes.
    ''' </summary>
    Function fctIncludeRecord() As Boolean
        Try
            Dim cmd As SqlCommand
            Dim rowAnsp As DataTable

            ' The connection string can be set again here because the connection is open only
            ' between the Open below and the Finally.
            con.ConnectionString = strConnectionString
            cmd = New SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_IdentityNewAnsprechpartner"

            With cmd.Parameters
                .Add("@AdressenIdent", SqlDbType.Int).Value = bsAnsprechpartnerSng.Current("AdressenIdent")
                .Add("@LieferantenIdent", SqlDbType.Int).Value = bsAnsprechpartnerSng.Current("LieferantenIdent")
                ' Missing idents are sent as 0, a missing DruckenAbteilung as True, and an empty
                ' Geburtstag as NULL.
                .Add("@AnredeIdent", SqlDbType.TinyInt).Value = IIf(IsDBNull(bsAnsprechpartnerSng.Current("AnredeIdent")), 0, bsAnsprechpartnerSng.Current("AnredeIdent"))
                .Add("@BerufsbezeichnungsIdent", SqlDbType.SmallInt).Value = IIf(IsDBNull(bsAnsprechpartnerSng.Current("BerufsbezeichnungsIdent")), 0, bsAnsprechpartnerSng.Current("BerufsbezeichnungsIdent"))
                .Add("@TitelIdent", SqlDbType.TinyInt).Value = IIf(IsDBNull(bsAnsprechpartnerSng.Current("TitelIdent")), 0, bsAnsprechpartnerSng.Current("TitelIdent"))

                ' The declared sizes cap what is sent: a 60-character Nachname goes out as its
                ' first 50 characters, and a MobilTelefon as its first 20.
                .Add("@Nachname", SqlDbType.VarChar, 50).Value = bsAnsprechpartnerSng.Current("Nachname")
                .Add("@Vorname", SqlDbType.VarChar, 50).Value = bsAnsprechpartnerSng.Current("Vorname")
                .Add("@Abteilung", SqlDbType.VarChar, 50).Value = bsAnsprechpartnerSng.Current("Abteilung")
                .Add("@DruckenAbteilung", SqlDbType.Bit).Value = IIf(IsDBNull(bsAnsprechpartnerSng.Current("DruckenAbteilung")), True, bsAnsprechpartnerSng.Current("DruckenAbteilung"))
                .Add("@Position", SqlDbType.VarChar, 50).Value = bsAnsprechpartnerSng.Current("Position")
                .Add("@Funktion", SqlDbType.VarChar, 50).Value = bsAnsprechpartnerSng.Current("Funktion")
                .Add("@Telefon", SqlDbType.VarChar, 30).Value = bsAnsprechpartnerSng.Current("Telefon")
                .Add("@Telefon2", SqlDbType.VarChar, 30).Value = bsAnsprechpartnerSng.Current("Telefon2")

                .Add("@MobilTelefon", SqlDbType.VarChar, 20).Value = bsAnsprechpartnerSng.Current("MobilTelefon")
                .Add("@FAX", SqlDbType.VarChar, 30).Value = bsAnsprechpartnerSng.Current("FAX")
                .Add("@eMailAdresse", SqlDbType.VarChar, 50).Value = bsAnsprechpartnerSng.Current("eMailAdresse")
                .Add("@BriefanredeIdent", SqlDbType.TinyInt).Value = IIf(IsDBNull(bsAnsprechpartnerSng.Current("BriefanredeIdent")), 0, bsAnsprechpartnerSng.Current("BriefanredeIdent"))
                .Add("@BriefgrussIdent", SqlDbType.TinyInt).Value = IIf(IsDBNull(bsAnsprechpartnerSng.Current("BriefgrussIdent")), 0, bsAnsprechpartnerSng.Current("BriefgrussIdent"))

                .Add("@Geburtstag", SqlDbType.Date).Value = IIf(IsDBNull(bsAnsprechpartnerSng.Current("Geburtstag")), DBNull.Value, bsAnsprechpartnerSng.Current("Geburtstag"))
                .Add("@Bemerkung", SqlDbType.Text).Value = bsAnsprechpartnerSng.Current("Bemerkung")
                ' This output parameter carries the new contact's ident back after
                ' ExecuteNonQuery.
                .Add("@identity", SqlDbType.Int).Direction = ParameterDirection.Output
            End With
            If con.State = ConnectionState.Closed Then con.Open()
            cmd.ExecuteNonQuery()

            rowAnsp = dsAnsprechpartnerSng.Tables("Ansprechpartner")

            'Änderungen in den Source-Tabellen erlauben
            With rowAnsp
                ' The key column is writable only long enough to store the new ident in the row.
                ' intAnsprechpartnerIdent takes it as well, so the subUpdateMulti call below
                ' enters the new ident into both overviews.
                .Columns("AnsprechpartnerIdent").ReadOnly = False
                bsAnsprechpartnerSng.Current("AnsprechpartnerIdent") = cmd.Parameters("@identity").Value
                intAnsprechpartnerIdent = CType(cmd.Parameters("@identity").Value, Integer)
                .Columns("AnsprechpartnerIdent").ReadOnly = True
            End With
            ' With strAktion NEW or COPY, this adds the new contact to the owner list and the
            ' pool.
            subUpdateMulti("")

            '4. include record
            Return True

        Catch ex As Exception
            fctShowMessageError(New String() {Me.Name, "fctIncludeRecord", Err.Number, Err.Description, "Anlegen eines Datensatzes nicht möglich"}, "Neue Notiz", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            Return False
        Finally

            'Kontrolle: 4. include record
            con.Close()
        End Try
    End Function

#End Region

#Region "Zusatzfunktionen"
    ''' <summary>
    ''' Restores size, position and three splitter distances only when a size was saved; a saved
    ''' distance of 0 keeps the designer's value. On error, the saved size is reset to empty, so the
    ''' next start skips the restore, and bolSizeReset stops this session from writing the settings
    ''' back.
    ''' </summary>
    Sub subLesenSettings()
        Try
            If Not fctReadSize("frmAnsprechpartnerSng_Size", "A"c, Nothing).IsEmpty Then
                Me.Size = fctReadSize("frmAnsprechpartnerSng_Size", "A"c, Nothing)
                Me.Location = fctReadPoint("frmAnsprechpartnerSng_Location", "A"c, Nothing)
                Me.scAnrede__BB.SplitterDistance = If(fctReadInt32("frmAnsprechpartnerSng_scAnrede__BB_SD", "A"c, Nothing) = 0, Me.scAnrede__BB.SplitterDistance, fctReadInt32("frmAnsprechpartnerSng_scAnrede__BB_SD", "A"c, Nothing))
                Me.scBB__Titel.SplitterDistance = If(fctReadInt32("frmAnsprechpartnerSng_scBB__Titel_SD", "A"c, Nothing) = 0, Me.scBB__Titel.SplitterDistance, fctReadInt32("frmAnsprechpartnerSng_scBB__Titel_SD", "A"c, Nothing))
                Me.scTelMobilFax.SplitterDistance = If(fctReadInt32("frmAnsprechpartnerSng_scTelMobilFax_SD", "A"c, Nothing) = 0, Me.scTelMobilFax.SplitterDistance, fctReadInt32("frmAnsprechpartnerSng_scTelMobilFax_SD", "A"c, Nothing))
            End If
        Catch ex As Exception
            fctShowMessageError(New String() {Me.Name, "subLesenSettings", Err.Number, Err.Description, "Einstellungen für das Frame lassen sich nicht lesen"}, "Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            subWriteSize("frmAnsprechpartnerSng_Size", New Size(0, 0), "A"c, Nothing)
            bolSizeReset = True
        End Try
    End Sub

    Sub subSchreibenSettings()
        Try
            If Not bolSizeReset Then
                subWriteSize("frmAnsprechpartnerSng_Size", Me.Size, "A"c, Nothing)
                subWritePoint("frmAnsprechpartnerSng_Location", Me.Location, "A"c, Nothing)
                subWriteInt32("frmAnsprechpartnerSng_scAnrede__BB_SD", Me.scAnrede__BB.SplitterDistance, "A"c, Nothing)
                subWriteInt32("frmAnsprechpartnerSng_scBB__Titel_SD", Me.scBB__Titel.SplitterDistance, "A"c, Nothing)
                subWriteInt32("frmAnsprechpartnerSng_scTelMobilFax_SD", Me.scTelMobilFax.SplitterDistance, "A"c, Nothing)
            End If
        Catch ex As Exception
            fctShowMessageError(New String() {Me.Name, "subSchreibenSettings", Err.Number, Err.Description, "Einstellungen für das Frame lassen sich nicht schreiben"}, "Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try
    End Sub


    ' Drop-down lists: Mono raises no TextChanged when the choice changes, so SelectedIndexChanged
    Private Sub BriefanredeAnpassung(sender As Object, e As EventArgs) Handles txbVorname.TextChanged, txbNachname.TextChanged, cbTitel.SelectedIndexChanged, cbBB.SelectedIndexChanged
        ' Idle until Load has finished. Afterwards, every change of Nachname, Vorname, title or
        ' cbBB passes the current values to subBriefanredenChange and subBriefgruesseChange.
        If intStart = 1 Then
            Call subBriefanredenChange(True, "AdresseAPP", txbNachname.Text.ToString, txbVorname.Text.ToString, cbTitel.Text.ToString, cbBB.Text.ToString, "")
            Call subBriefgruesseChange(True, "AdresseAPP", txbNachname.Text.ToString, txbVorname.Text.ToString, cbTitel.Text.ToString, cbBB.Text.ToString, "")
        End If
    End Sub

    ''' <summary>
    ''' Opens frmTitel only when ZR(GetZR.Suchen) is True for key TIT; otherwise the user is told
    ''' and nothing opens. After a Yes result, subCrossRefAdressen runs and only the title list is
    ''' rebound. Its DataBindings are cleared first because subDatenBindung adds the SelectedValue
    ''' binding again.
    ''' </summary>
    Private Sub btnTitel_Click(sender As Object, e As EventArgs) Handles btnTitel.Click
        Try
            Using frmSng As New frmTitel
                Dim ZR As Boolean() = modZugriffsrechte.ZRRef("TIT")
                If ZR(GetZR.Suchen) = False Then subZRMeldungNoAccessRef() : Exit Sub

                frmSng.ZR = ZR
                frmSng.Aussensteuerung = True
                frmSng.ShowDialog()
                If frmSng.DialogResult() = DialogResult.Yes Then
                    subCrossRefAdressen()
                    cbTitel.DataBindings.Clear()
                    subDatenBindung("TITEL")
                End If

            End Using
        Catch ex As Exception
            MessageBox.Show("Fehler beim Aufruf der Titel")
        End Try
    End Sub

    ''' <summary>
    ''' The same pattern for the Berufsbezeichnungen list, with key BB and a rebinding of cbBB
    ''' alone.
    ''' </summary>
    Private Sub btnBB_Click(sender As Object, e As EventArgs) Handles btnBB.Click
        Try
            Using frmSng As New frmBerufsbezeichnungen
                Dim ZR As Boolean() = modZugriffsrechte.ZRRef("BB")
                If ZR(GetZR.Suchen) = False Then subZRMeldungNoAccessRef() : Exit Sub

                frmSng.ZR = ZR
                frmSng.Aussensteuerung = True
                frmSng.ShowDialog()
                If frmSng.DialogResult() = DialogResult.Yes Then
                    subCrossRefAdressen()
                    cbBB.DataBindings.Clear()
                    subDatenBindung("BB")
                End If

            End Using
        Catch ex As Exception
            MessageBox.Show("Fehler beim Aufruf der Berufsbezeichnungen")
        End Try
    End Sub

    ''' <summary>
    ''' The same pattern with key BAR, rebinding only cbBriefanrede.
    ''' </summary>
    Private Sub btnBriefanrede_Click(sender As Object, e As EventArgs) Handles btnBriefanrede.Click
        Try
            Using frmSng As New frmBriefanreden
                Dim ZR As Boolean() = modZugriffsrechte.ZRRef("BAR")
                If ZR(GetZR.Suchen) = False Then subZRMeldungNoAccessRef() : Exit Sub

                frmSng.ZR = ZR
                frmSng.Aussensteuerung = True
                frmSng.ShowDialog()
                If frmSng.DialogResult() = DialogResult.Yes Then
                    subCrossRefAdressen()
                    cbBriefanrede.DataBindings.Clear()
                    subDatenBindung("BRIEFANREDE")
                End If

            End Using
        Catch ex As Exception
            MessageBox.Show("Fehler beim Aufruf der Briefanreden")
        End Try
    End Sub

    ''' <summary>
    ''' The same pattern with key BGR, rebinding only cbBriefgruss.
    ''' </summary>
    Private Sub btnBriefgruss_Click(sender As Object, e As EventArgs) Handles btnBriefgruss.Click
        Try
            Using frmSng As New frmBriefgruesse
                Dim ZR As Boolean() = modZugriffsrechte.ZRRef("BGR")
                If ZR(GetZR.Suchen) = False Then subZRMeldungNoAccessRef() : Exit Sub

                frmSng.ZR = ZR
                frmSng.Aussensteuerung = True
                frmSng.ShowDialog()
                If frmSng.DialogResult() = DialogResult.Yes Then
                    subCrossRefAdressen()
                    cbBriefgruss.DataBindings.Clear()
                    subDatenBindung("BRIEFGRUSS")
                End If

            End Using
        Catch ex As Exception
            MessageBox.Show("Fehler beim Aufruf der Briefgrüße")
        End Try
    End Sub

    ''' <summary>
    ''' The same pattern with key AR, rebinding only cbAnrede.
    ''' </summary>
    Private Sub btnAnrede_Click(sender As Object, e As EventArgs) Handles btnAnrede.Click
        Try
            Using frmSng As New frmAnreden
                Dim ZR As Boolean() = modZugriffsrechte.ZRRef("AR")
                If ZR(GetZR.Suchen) = False Then subZRMeldungNoAccessRef() : Exit Sub

                frmSng.ZR = ZR
                frmSng.Aussensteuerung = True
                frmSng.ShowDialog()
                If frmSng.DialogResult() = DialogResult.Yes Then
                    subCrossRefAdressen()
                    cbAnrede.DataBindings.Clear()
                    subDatenBindung("ANREDE")
                End If

            End Using
        Catch ex As Exception
            MessageBox.Show("Fehler beim Aufruf der Anreden")
        End Try
    End Sub

    ' Drop-down lists: Mono raises no TextChanged when the choice changes, so SelectedIndexChanged
    Private Sub cbAnrede_TextChanged(sender As Object, e As EventArgs) Handles cbAnrede.SelectedIndexChanged
        Try
            ' A non-zero salutation is looked up in the Anreden table, not the AnredenAPP list
            ' shown. Its StdBriefanredeIdent and StdBriefgrussIdent fill the letter salutation and
            ' closing only where they are still 0, so a choice the user already made is kept.
            If intStart = 1 Then
                If cbAnrede.SelectedValue <> 0 Then
                    Dim dv As New DataView(dsCrossRefAdressen.Tables("Anreden"))
                    dv.Sort = "AnredeIdent"
                    Dim intPosi As Integer = dv.Find(cbAnrede.SelectedValue)
                    ' When the salutation ident is missing from Anreden, both letter fields stay
                    ' as they are.
                    If intPosi <> -1 Then
                        If cbBriefanrede.SelectedValue = 0 Then
                            cbBriefanrede.SelectedValue = dv(intPosi).Item("StdBriefanredeIdent")
                        End If
                        If cbBriefgruss.SelectedValue = 0 Then
                            cbBriefgruss.SelectedValue = dv(intPosi).Item("StdBriefgrussIdent")
                        End If
                    End If
                Else
                    cbBriefanrede.SelectedValue = CByte(0)
                    cbBriefgruss.SelectedValue = CByte(0)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Fehler bei der Zuweisung der" & vbCrLf & "Standard-Briefanrede und -Briefgruss")
        End Try
    End Sub
#End Region

End Class
