' Shows one address record for viewing, editing, creating, copying or flagging as deleted, as
' strAktion chooses, and saves the outcome when the dialog closes. Load fills a one-table DataSet
' through a stored procedure keyed by intAdressenIdent. It then binds the controls to a
' BindingSource over that table and applies the action's start values, each step needing the one
' before. On closing, strClose and strAktion pick the path: EDIT and DEL save through the adapter,
' NEW and COPY insert through a stored procedure that returns the new key, and both copy the
' result into the shared address overview. Option Compare Text makes all string comparisons here
' ignore case.
Option Compare Text
Imports System.Data.SqlClient
Public Class frmAdressenQuickSng


    ''' <summary>
    ''' The adapter, DataSet and BindingSource are created together in subDBZugriff and used by
    ''' every later step. The BindingSource's Current row is the record that every control, default
    ''' value and save reads from.
    ''' </summary>
    Dim daAdressenQuickSng As SqlDataAdapter
    Dim dsAdressenQuickSng As DataSet
    Dim bsAdressenQuickSng As BindingSource
    'Connection und Command erst mal so allgemein definieren !!
    Dim cmd As SqlCommand
    ''' <summary>
    ''' Built over the adapter in subDBZugriff. Creating it is what gives daAdressenQuickSng.Update
    ''' its generated insert, update and delete commands, which the adapter's select command alone
    ''' does not supply.
    ''' </summary>
    Dim cmb As SqlCommandBuilder
    ''' <summary>
    ''' Shared by the adapter and fctIncludeRecord. Fill opens it if needed and returns it to its
    ''' previous state, while fctIncludeRecord opens it itself when it is closed.
    ''' </summary>
    Dim con As SqlConnection
    ''' <summary>
    ''' Row count from the last Fill. Zero outside NEW means the record does not exist: Load and
    ''' Shown close the dialog, and FormClosing reports it and saves nothing.
    ''' </summary>
    Dim intAnzahlAdressenQuick As Integer

    Dim strGruppe As String
    Dim intwilli As Integer
    Dim bolDelFlagArtikelIdent As Boolean
    ''' <summary>
    ''' Holds "Privat" or "Firma" for the type subTypSteuerung last applied, and subTypSteuerung
    ''' returns early when asked for the same type again. It stays Nothing until the end of Load.
    ''' </summary>
    Dim strLastClickedField As String
    ''' <summary>
    ''' Combo indices of title, salutation and occupation, saved when switching to company and
    ''' restored when switching back to private. Before any switch they are 0, the first list entry.
    ''' </summary>
    Dim intTitelOld As Integer
    Dim intAnredeOld As Integer
    Dim intBBOld As Integer
    ''' <summary>
    ''' Address number as shown at the end of Load. fctValidierung compares against it to decide
    ''' whether the number must be checked for duplicates.
    ''' </summary>
    Dim strAdressennummerOld As String
    ''' <summary>
    ''' False while Load binds controls and sets defaults, so cbAnrede's selection handler does not
    ''' overwrite the letter salutation and closing with standard values during start-up.
    ''' </summary>
    Dim bolStart As Boolean = False
    ''' <summary>
    ''' Starts as "CANCEL", so closing the dialog any way other than through btnOK takes the same
    ''' path as the cancel button.
    ''' </summary>
    Dim strClose As String = "CANCEL"

    ''' <summary>
    ''' Filtered views behind cbBB and cbTitel, kept so subTypSteuerung can change their RowFilter.
    ''' Private addresses hide the entry with key 255; company addresses show it and have it
    ''' selected.
    ''' </summary>
    Dim dvBB As DataView = Nothing
    Dim dvTitel As DataView = Nothing

    Dim _intAdressenIdent As Integer
    ''' <summary>
    ''' Key of the address to load. It is set before the form loads, passed to
    ''' usp_SelectAdressenQuickSng, and replaced by the new identity after fctIncludeRecord inserts
    ''' a record.
    ''' </summary>
    Property intAdressenIdent() As Integer
        Get
            Return _intAdressenIdent
        End Get
        Set(ByVal intProperty As Integer)
            _intAdressenIdent = intProperty
        End Set
    End Property


    Dim _strAktion As String
    ''' <summary>
    ''' Action code NEW, EDIT, DEL or COPY. Any other value gets the view/edit caption and no start
    ''' action, but FormClosing then saves nothing. The setter upper-cases the value, so assigning
    ''' Nothing throws because ToUpper is called on it.
    ''' </summary>
    Property strAktion() As String
        Get
            Return _strAktion
        End Get
        Set(ByVal strProperty As String)
            _strAktion = strProperty.ToUpper
        End Set
    End Property

    Dim _intBuchungsArt As Integer
    Property intBuchungsArt() As Integer
        Get
            Return _intBuchungsArt
        End Get
        Set(ByVal intProperty As Integer)
            _intBuchungsArt = intProperty
        End Set
    End Property

    ''' <summary>
    ''' Order matters: subDBZugriff must create the BindingSource before subDatenBindung binds to
    ''' it, and subDoAction writes start values only after the bindings exist so the combos show
    ''' them.
    ''' </summary>
    Private Sub frmAdressenQuickSng_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            modDB.MakeDatenPool(False)

            subLesenSettings()
            subLesenStartwerte()
            subDBZugriff()
            ' NEW starts from an empty table, so only there is a zero count expected; for any
            ' other action a missing record closes the dialog at once.
            If intAnzahlAdressenQuick = 0 And strAktion <> "NEW" Then
                Close()
                Exit Sub
            ElseIf strAktion = "NEW" Then
                ' New records start as private, matching the AdressTyp 1 that subDoAction writes
                ' into the row.
                rbPrivat.Checked = True
            End If
            subDatenBindung()
            subDoAction()

            ' strLastClickedField is still Nothing here, so neither early exit in subTypSteuerung
            ' fires, and the labels, filters and enabled states follow the loaded type. False
            ' leaves the saved indices alone.
            If strAktion <> "NEW" Then
                subTypSteuerung(False)
            End If

            ' The type marker is set only after subTypSteuerung has run, so later clicks on the
            ' already active type return early.
            If rbPrivat.Checked = True Then
                strLastClickedField = "Privat"
            Else
                strLastClickedField = "Firma"
            End If
            ' For NEW this is taken before the Shown handler fills in a number, so a number
            ' entered later counts as changed and gets checked for duplicates.
            strAdressennummerOld = _01txbAdressennummer.Text

            ' Title and occupation keys 0 and 255 pass an empty text, so neither an empty choice
            ' nor the company placeholder ends up in the salutation. This runs after all bindings,
            ' because the bound text boxes and combos supply the values.
            subBriefanredenChange(False, "Adresse", txbName.Text.ToString, txbName2.Text.ToString, If((cbTitel.SelectedValue = 0) Or (cbTitel.SelectedValue = 255), "", cbTitel.Text.ToString), If((cbBB.SelectedValue = 0) Or (cbBB.SelectedValue = 255), "", cbBB.Text.ToString), "")

            subControlStyle(Me, False, False)

            ' Set last, so handlers gated by bolStart react only to the user's changes.
            bolStart = True
        Catch ex As Exception
            ' Load errors are shown as a plain message, and the form stays open in whatever state
            ' it had reached.
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Sets the window caption from strAktion; unknown codes get the same caption as EDIT.
    ''' </summary>
    Sub subLesenStartwerte()
        Dim strCaptionBereich As String
        ' Error details for fctShowMessageError, in the layout every handler here uses: form name,
        ' method name, error number, error text and a message for the user.
        Dim strError(4) As String
        Try
            strCaptionBereich = ""

            strCaptionBereich = "Kunden-Adresse (Quick)"

            Select Case strAktion
                Case "NEW"
                    Text = strCaptionBereich & " neu anlegen"
                Case "DEL"
                    Text = strCaptionBereich & " - löschen"
                Case "COPY"
                    Text = strCaptionBereich & " - kopieren"
                Case "EDIT"
                    Text = strCaptionBereich & " - anzeigen / bearbeiten"
                Case Else
                    Text = strCaptionBereich & " - anzeigen / bearbeiten"

            End Select

        Catch ex As Exception
            Dim strTitelError As String = "Start-Parameter"

            strError(0) = Me.Name
            strError(1) = "subLesenStartwerte"
            strError(2) = Err.Number
            strError(3) = Err.Description
            strError(4) = "Fehler bei der Startwert-Übergabe"
            fctShowMessageError(strError, strTitelError, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try
    End Sub


    ''' <summary>
    ''' Applies the action to the freshly bound record. EDIT changes nothing, NEW adds a row with
    ''' start values and DEL only marks the row. COPY leaves the loaded values, to be inserted as a
    ''' new record when the dialog closes.
    ''' </summary>
    Sub subDoAction()
        Dim strError(4) As String
        Try
            Select Case strAktion
                Case "EDIT"
                    Exit Sub
                Case "NEW"
                    ' AddNew makes the new row Current, and every assignment below goes to that
                    ' row; that is why this must run after subDBZugriff and subDatenBindung.
                    bsAdressenQuickSng.AddNew()

                    ' Fixed start values. AdressTyp 1 marks the record as private, which the
                    ' binding of rbPrivat and the Shown handler both read.
                    bsAdressenQuickSng.Current("PFPrivileg") = 0
                    bsAdressenQuickSng.Current("AdressTyp") = 1
                    bsAdressenQuickSng.Current("AdressstatusIdent") = 1
                    bsAdressenQuickSng.Current("AdressgruppenIdent") = 4
                    bsAdressenQuickSng.Current("BerufsbezeichnungsIdent") = 0
                    bsAdressenQuickSng.Current("DelFlag") = False

                    ' Start values come from stored settings. Each one is written to the row and
                    ' also to the combo directly, so the combo shows it at once.
                    bsAdressenQuickSng.Current("AnredeIdent") = fctReadInt32("DefAdresseAnredeIdent", "A"c, Nothing)
                    ' Mono findet einen Listenwert nur mit dem Typ der Liste (tinyint: Byte, smallint: Short)
                    cbAnrede.SelectedValue = CByte(fctReadInt32("DefAdresseAnredeIdent", "A"c, Nothing))

                    bsAdressenQuickSng.Current("TitelIdent") = fctReadInt32("DefAdresseTitelIdent", "A"c, Nothing)
                    cbTitel.SelectedValue = CByte(fctReadInt32("DefAdresseTitelIdent", "A"c, Nothing))

                    ' The postcode, place and country combos all use OrtIdent as their value, so
                    ' one default key selects the matching entry in all three. The post-office box
                    ' postcode has its own setting.
                    cbPostleitzahl.SelectedValue = fctReadInt32("DefAdresseOrtIdent", "A"c, Nothing)
                    bsAdressenQuickSng.Current("OrtIdent") = fctReadInt32("DefAdresseOrtIdent", "A"c, Nothing)
                    cbOrt.SelectedValue = fctReadInt32("DefAdresseOrtIdent", "A"c, Nothing)
                    _05cbLand.SelectedValue = fctReadInt32("DefAdresseOrtIdent", "A"c, Nothing)
                    cbPFPostleitzahl.SelectedValue = fctReadInt32("DefAdressePFOrtIdent", "A"c, Nothing)

                    bsAdressenQuickSng.Current("BriefanredeIdent") = fctReadInt32("DefAdresseBriefanredeIdent", "A"c, Nothing)
                    cbBriefanrede.SelectedValue = CByte(fctReadInt32("DefAdresseBriefanredeIdent", "A"c, Nothing))
                    bsAdressenQuickSng.Current("BriefgrussIdent") = fctReadInt32("DefAdresseBriefgrussIdent", "A"c, Nothing)
                    cbBriefgruss.SelectedValue = CByte(fctReadInt32("DefAdresseBriefgrussIdent", "A"c, Nothing))

                    ' These run after the settings above, so a new record always starts with
                    ' occupation 0 and title 0, replacing the title default read earlier.
                    bsAdressenQuickSng.Current("BerufsbezeichnungsIdent") = 0
                    cbBB.SelectedValue = CShort(0)

                    bsAdressenQuickSng.Current("TitelIdent") = 0
                    cbTitel.SelectedValue = CByte(0)

                Case "DEL"
                    ' Deleting only sets DelFlag and commits the edit, so the row counts as
                    ' changed. The flag is written by the adapter update in fctDatenaktualisierung
                    ' when the user confirms at closing.
                    bsAdressenQuickSng.Current("DelFlag") = True
                    bsAdressenQuickSng.EndEdit()
                Case "COPY"

            End Select
        Catch ex As Exception
            Dim strTitelError As String = "Aktionen ausführen"

            strError(0) = Me.Name
            strError(1) = "subDoAction"
            strError(2) = Err.Number
            strError(3) = Err.Description
            strError(4) = "Fehler bei der Startwert-Übergabe"
            fctShowMessageError(strError, strTitelError, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub


    ''' <summary>
    ''' Loads the record and creates the data objects every other method uses. subAktuelleDatenbank
    ''' runs first, before the connection string is read.
    ''' </summary>
    Sub subDBZugriff()
        subAktuelleDatenbank()

        Dim strError(4) As String
        Try
            con = New SqlConnection
            con.ConnectionString = modDB.strConnectionString

            dsAdressenQuickSng = New DataSet

            cmd = New SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectAdressenQuickSng"
            With cmd.Parameters
                .Add("@AdressenIdent", SqlDbType.Int).Value = intAdressenIdent
            End With
            daAdressenQuickSng = New SqlDataAdapter(cmd)
            ' AddWithKey also loads the table's key information. The command builder needs it to
            ' generate update and delete commands, and it can mark AdressenIdent read-only, as
            ' fctIncludeRecord expects.
            daAdressenQuickSng.MissingSchemaAction = MissingSchemaAction.AddWithKey
            cmb = New SqlCommandBuilder(daAdressenQuickSng)

            ' Constraints are off during Fill, and switching them back on checks the loaded rows
            ' once. Fill creates the table's columns even when no row matches, which NEW relies on
            ' for AddNew.
            dsAdressenQuickSng.EnforceConstraints = False
            intAnzahlAdressenQuick = daAdressenQuickSng.Fill(dsAdressenQuickSng, "AdressenQuick")
            dsAdressenQuickSng.EnforceConstraints = True

            ' DataMember must name the table filled above, or the binding source has no rows to
            ' offer.
            bsAdressenQuickSng = New BindingSource
            bsAdressenQuickSng.DataMember = "AdressenQuick"
            bsAdressenQuickSng.DataSource = dsAdressenQuickSng
        Catch ex As Exception
            Dim strTitelError As String = "Datenbankzugriff"

            strError(0) = Me.Name
            strError(1) = "subDBZugriff"
            strError(2) = Err.Number
            strError(3) = Err.Description
            strError(4) = "Fehler beim Datenbankzugriff"
            fctShowMessageError(strError, strTitelError, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Fills each combo from its lookup table and binds all controls to the record. strWert is
    ''' fixed to "x", so the Select falls through to Case Else and every section runs top to bottom.
    ''' Another value would jump to one section, and the check after that section would skip to the
    ''' type binding. Must run once per form, because adding a second binding for the same control
    ''' property throws.
    ''' </summary>
    Sub subDatenBindung()
        Dim strError(4) As String
        Try
            Dim strWert As String = "x"
            Select Case strWert.ToUpper
                Case "ANREDE"
                Case "BB"
                    GoTo __BB
                Case "TITEL"
                    GoTo __Titel
                Case "POSTLEITZAHL"
                    GoTo __Postleitzahl
                Case "ORT"
                    GoTo __Ort
                Case "LAND"
                    GoTo __Land
                Case "PFPOSTLEITZAHL"
                    GoTo __PFPostleitzahl
                Case "BRIEFANREDE"
                    GoTo __Briefanrede
                Case "BRIEFGRUSS"
                    GoTo __Briefgruss
                Case Else

            End Select


            '============================= Anrede ============================================
            With cbAnrede
                ' BeginUpdate and EndUpdate hold back repainting while the list is set.
                ' DisplayMember and ValueMember are set before DataSource so the list is built
                ' with the right columns.
                .BeginUpdate()
                .DisplayMember = "Anrede"
                .ValueMember = "AnredeIdent"

                .DataSource = dsCrossRefAdressen.Tables("Anreden")
                .EndUpdate()

                ' The binding is added after the DataSource, so the bound key can be matched
                ' against the filled list.
                .DataBindings.Add("SelectedValue", bsAdressenQuickSng, "AnredeIdent")
            End With
            ' When nothing matches, as with an empty field on a new row, the first entry is
            ' selected so the combo does not stay blank.
            If cbAnrede.SelectedIndex = -1 Then
                cbAnrede.SelectedIndex = 0
            End If
            If strWert = "ANREDE" Then GoTo __NeueBeziehung
__BB:       '============================= Berufsbezeichnung ============================================
            ' For new and private addresses the entry with key 255 is hidden, while a company
            ' record keeps the full list so its stored 255 can be shown. Adresstyp True means
            ' private; it is the same column rbPrivat.Checked is bound to.
            dvBB = New DataView(dsCrossRefAdressen.Tables("Berufsbezeichnungen"))
            If strAktion = "NEW" Then
                dvBB.RowFilter = "BerufsbezeichnungsIdent < 255"
            Else
                If bsAdressenQuickSng.Current("Adresstyp") = True Then
                    dvBB.RowFilter = "BerufsbezeichnungsIdent < 255"

                Else
                    dvBB.RowFilter = Nothing

                End If
            End If

            With cbBB
                .BeginUpdate()
                .DisplayMember = "Berufsbezeichnung"
                .ValueMember = "BerufsbezeichnungsIdent"
                .DataSource = dvBB

                .EndUpdate()

                .DataBindings.Add("SelectedValue", bsAdressenQuickSng, "BerufsbezeichnungsIdent")
            End With
            ' A value not in the list falls back to key 0. CShort matches the list's smallint
            ' type, as the Mono note in subDoAction explains.
            If cbBB.SelectedIndex = -1 Then
                cbBB.SelectedValue = CShort(0)
            End If
            If strWert = "BB" Then GoTo __NeueBeziehung
__Titel:    '============================= Titel ============================================
            ' Titles follow the same filtering rule as occupations.
            dvTitel = New DataView(dsCrossRefAdressen.Tables("Titel"))
            If strAktion = "NEW" Then
                dvTitel.RowFilter = "TitelIdent < 255"
            Else
                If bsAdressenQuickSng.Current("Adresstyp") = True Then
                    dvTitel.RowFilter = "TitelIdent < 255"

                Else
                    dvTitel.RowFilter = Nothing

                End If
            End If

            With cbTitel
                .BeginUpdate()
                .DisplayMember = "Titel"
                .ValueMember = "TitelIdent"
                .DataSource = dvTitel
                .EndUpdate()

                .DataBindings.Add("SelectedValue", bsAdressenQuickSng, "TitelIdent")
            End With
            If cbTitel.SelectedIndex = -1 Then
                cbTitel.SelectedValue = CByte(0)
            End If
            If strWert = "TITEL" Then GoTo __NeueBeziehung

            ' These plain text fields lie inside the title section's range, so they are skipped
            ' when a jump starts at a later section.
            _01txbAdressennummer.DataBindings.Add("Text", bsAdressenQuickSng, "Adressennummer")
            _01txbMatchCode.DataBindings.Add("Text", bsAdressenQuickSng, "MatchCode")

            txbName.DataBindings.Add("Text", bsAdressenQuickSng, "Adresse")
            txbName2.DataBindings.Add("Text", bsAdressenQuickSng, "Adresse2")
            txbAdressenzusatz.DataBindings.Add("Text", bsAdressenQuickSng, "Adressenzusatz")
            txbStrasse.DataBindings.Add("Text", bsAdressenQuickSng, "Strasse")


            txbTelefon.DataBindings.Add("Text", bsAdressenQuickSng, "Telefon")
            txbFax.DataBindings.Add("Text", bsAdressenQuickSng, "Fax")
            txbMobilTelefon.DataBindings.Add("Text", bsAdressenQuickSng, "MobilTelefon")
            txbeMailAdresse.DataBindings.Add("Text", bsAdressenQuickSng, "eMailAdresse")

' The postcode, place and country lists all use OrtIdent as their value and bind to the record's
' OrtIdent, so all three show the same place. Their SelectedValueChanged handlers keep them in
' step when the user picks one.
__Postleitzahl: '============================= Postleitzahl ============================================
            With cbPostleitzahl
                .BeginUpdate()
                .DisplayMember = "Postleitzahl"
                .ValueMember = "OrtIdent"
                .DataSource = dsCrossRefAdressen.Tables("Postleitzahlen")
                .EndUpdate()

                .DataBindings.Add("SelectedValue", bsAdressenQuickSng, "OrtIdent")
            End With
            If cbPostleitzahl.SelectedIndex = -1 Then
                cbPostleitzahl.SelectedIndex = 0
            End If
            If strWert = "POSTLEITZAHL" Then GoTo __NeueBeziehung
__Ort:      '============================= Ort ============================================
            With cbOrt
                .BeginUpdate()
                .DisplayMember = "LongOrt"
                .ValueMember = "OrtIdent"
                ' The place list starts with the LongOrt text. The handlers below switch it to Ort
                ' after a choice or when focus leaves.
                .DataSource = dsCrossRefAdressen.Tables("Orte")
                .EndUpdate()

                .DataBindings.Add("SelectedValue", bsAdressenQuickSng, "OrtIdent")
            End With
            If cbOrt.SelectedIndex = -1 Then
                cbOrt.SelectedIndex = 0
            End If
            If strWert = "ORT" Then GoTo __NeueBeziehung
__Land:     '============================= Land ============================================
            With _05cbLand
                .BeginUpdate()
                .DisplayMember = "Land"
                .ValueMember = "OrtIdent"
                .DataSource = dsCrossRefAdressen.Tables("Orte")
                .EndUpdate()

                .DataBindings.Add("SelectedValue", bsAdressenQuickSng, "OrtIdent")
            End With
            If _05cbLand.SelectedIndex < 1 Then
                _05cbLand.SelectedIndex = 0
            End If
            If strWert = "LAND" Then GoTo __NeueBeziehung
__PFPostleitzahl:
            '============================= PFPostleitzahl ============================================
            With cbPFPostleitzahl
                .BeginUpdate()
                .DisplayMember = "Postleitzahl"
                .ValueMember = "OrtIdent"
                ' The post-office box postcode comes from its own table and binds to PFOrtIdent,
                ' separately from the street address place.
                .DataSource = dsCrossRefAdressen.Tables("PFPostleitzahlen")
                .EndUpdate()

                .DataBindings.Add("SelectedValue", bsAdressenQuickSng, "PFOrtIdent")
            End With
            If cbPFPostleitzahl.SelectedIndex = -1 Then
                cbPFPostleitzahl.SelectedIndex = 0
            End If
            If strWert = "PFPOSTLEITZAHL" Then GoTo __NeueBeziehung
            ' Like the text fields above, these are bound only on a full run or on a jump that
            ' starts at or before the post-office box postcode.
            txbPostfach.DataBindings.Add("Text", bsAdressenQuickSng, "Postfach")
            chbPFPrivileg.DataBindings.Add("Checked", bsAdressenQuickSng, "PFPrivileg")

__Briefanrede: '============================= Briefanrede ============================================
            With cbBriefanrede
                .BeginUpdate()
                .DisplayMember = "Briefanrede"
                .ValueMember = "BriefanredeIdent"
                .DataSource = dsCrossRefAdressen.Tables("CopyOfBriefanreden")
                .EndUpdate()

                .DataBindings.Add("SelectedValue", bsAdressenQuickSng, "BriefanredeIdent")
            End With
            If cbBriefanrede.SelectedIndex = -1 Then
                cbBriefanrede.SelectedIndex = 0
            End If
            If strWert = "BRIEFANREDE" Then GoTo __NeueBeziehung

__Briefgruss: '============================= Briefgruss ============================================
            With cbBriefgruss
                .BeginUpdate()
                .DisplayMember = "Briefgruss"
                .ValueMember = "BriefgrussIdent"
                .DataSource = dsCrossRefAdressen.Tables("CopyOfBriefgruesse")
                .EndUpdate()

                .DataBindings.Add("SelectedValue", bsAdressenQuickSng, "BriefgrussIdent")
            End With

            If cbBriefgruss.SelectedIndex = -1 Then
                cbBriefgruss.SelectedIndex = 0
            End If
            If strWert = "BRIEFGRUSS" Then GoTo __NeueBeziehung

__NeueBeziehung: '============================== Typ ===========================================
            ' Only rbPrivat is bound: Checked True stores a private address, and subTypSteuerung
            ' sets rbFirma to the opposite. Every jump ends here, so the type and the remark are
            ' bound on all paths.
            rbPrivat.DataBindings.Add("Checked", bsAdressenQuickSng, "Adresstyp")

            _10txbBemerkung.DataBindings.Add("Text", bsAdressenQuickSng, "Bemerkung")
        Catch ex As Exception
            Dim strTitelError As String = "Datenbindung"

            strError(0) = Me.Name
            strError(1) = "subDatenbindung"
            strError(2) = Err.Number
            strError(3) = Err.Description
            strError(4) = "Datenbindung nicht möglich"
            fctShowMessageError(strError, strTitelError, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try
    End Sub

    ''' <summary>
    ''' strClose tells FormClosing which branch to take. That handler can still cancel the close
    ''' when validation or saving fails.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        strClose = "OK"
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub
    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        strClose = "CANCEL"
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()

    End Sub

    ''' <summary>
    ''' Returns True when a check fails, after moving focus to the offending field, and after an
    ''' exception, so an error here blocks saving. It returns False when all checks pass.
    ''' </summary>
    Function fctValidierung() As Boolean
        Dim strError(4) As String
        Try
            ' Trim makes a name of only spaces count as empty.
            If txbName.Text.Trim.Length = 0 Then
                MessageBox.Show("Der Nachname darf nicht leer sein!" & vbCrLf & vbCrLf & _
                                "Bitte den Eintrag kontrollieren!", "Kontrolle Nachname", _
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                txbName.Focus()
                Return True
            End If
            ' Uniqueness is checked only when the number differs from the one shown at load, so an
            ' unchanged number is not reported as a duplicate of its own address. A copy is saved
            ' as a new address, so its number is always checked.
            If strAdressennummerOld <> _01txbAdressennummer.Text Or strAktion = "COPY" Then
                ' A result above 0 is treated as the number already existing. Because of Option
                ' Compare Text the comparison above ignores case, so changing only the letter
                ' case, for example from "ab-7" to "AB-7", skips this check.
                Dim intLfdnummer As Integer = fctSearchAdressenNummer(_01txbAdressennummer.Text)
                If intLfdnummer > 0 Then
                    MessageBox.Show("Die Adressennummer ist nicht eindeutig!" & vbCrLf & vbCrLf & _
                                    "Bitte den Eintrag überprüfen1!", "Kontrolle Adressennummer", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                    _01txbAdressennummer.Focus()
                    Return True
                End If
            End If
        Catch ex As Exception
            Dim strTitelError As String = "Validierung"

            strError(0) = Me.Name
            strError(1) = "subValidierung"
            strError(2) = Err.Number
            strError(3) = Err.Description
            strError(4) = "Fehler bei der Validierung"
            fctShowMessageError(strError, strTitelError, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Return True
        End Try
    End Function


    ''' <summary>
    ''' Decides per action whether to save. EDIT and DEL commit pending control edits first, so
    ''' fctHatGeaendert sees them, and ask nothing when nothing changed; NEW and COPY always ask. A
    ''' failed check or save sets e.Cancel, which keeps the dialog open with the entry and skips
    ''' saving the window settings.
    ''' </summary>
    Private Sub frmAdressenQuickSng_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' If the record is missing, this reports it and closes without saving the data or the
        ' window settings.
        If intAnzahlAdressenQuick = 0 And strAktion <> "NEW" Then
            fctNoRecordMonitoring(1)
            Exit Sub
        End If
        With Me
            Select Case strAktion
                Case "EDIT", "DEL"
                    If strClose = "CANCEL" Then
                        '==============================Abbruch ======================================
                        bsAdressenQuickSng.EndEdit()

                        ' Cancel path: Yes from fctCancelMonitoring discards. Any other answer
                        ' saves after validation, as if OK had been pressed.
                        If fctHatGeaendert(dsAdressenQuickSng, "AdressenQuick", strAktion, "") Then
                            If fctCancelMonitoring(strAktion, False, False) = Windows.Forms.DialogResult.Yes Then
                                bsAdressenQuickSng.CancelEdit()
                            Else
                                If fctValidierung() = True Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                                If fctDatenaktualisierung() = True Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            End If
                        End If
                    ElseIf strClose = "OK" Then
                        bsAdressenQuickSng.EndEdit()

                        ' OK path, where the answer means the opposite: Yes saves after
                        ' validation, and any other answer discards.
                        If fctHatGeaendert(dsAdressenQuickSng, "AdressenQuick", strAktion, "") Then
                            '==============================OK======================================
                            If fctOKMonitoring(strAktion, False, False) = Windows.Forms.DialogResult.Yes Then
                                If fctValidierung() = True Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                                If fctDatenaktualisierung() = True Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            Else
                                bsAdressenQuickSng.CancelEdit()
                            End If
                        End If
                    End If
                ' New and copied records are not checked for changes. They are inserted with
                ' fctIncludeRecord rather than the adapter, which gives the row its new key. Here
                ' too the cancel branch saves unless the answer is Yes.
                Case "NEW", "COPY"
                    If strClose = "CANCEL" Then
                        '==============================Abbruch======================================
                        If fctCancelMonitoring(strAktion, False, False) = Windows.Forms.DialogResult.Yes Then
                        Else
                            If fctValidierung() = True Then
                                e.Cancel = True
                                Exit Sub
                            End If
                            fctIncludeRecord()
                        End If
                    ElseIf strClose = "OK" Then
                        '==============================OK======================================
                        If fctOKMonitoring(strAktion, False, False) = Windows.Forms.DialogResult.Yes Then
                            If fctValidierung() = True Then
                                e.Cancel = True
                                Exit Sub
                            End If
                            fctIncludeRecord()
                        End If
                    End If
            End Select

            ' Reached only when the dialog really closes, since the early exits above return
            ' before it.
            subSchreibenSettings()
        End With
    End Sub

    ''' <summary>
    ''' Returns True when the dialog must stay open after a concurrency conflict or an error; False
    ''' after saving or when nothing changed.
    ''' </summary>
    Function fctDatenaktualisierung() As Boolean
        Dim strError(4) As String
        Try
            If fctHatGeaendert(dsAdressenQuickSng, "AdressenQuick", strAktion, "") Then

                ' Update sends changed rows through the command builder's statements. These
                ' compare the original values, so a row changed or removed elsewhere since loading
                ' affects no rows and raises DBConcurrencyException.
                daAdressenQuickSng.Update(dsAdressenQuickSng, "AdressenQuick")

                ' After saving, EDIT and NEW copy the values into the overview table; COPY and DEL
                ' do nothing further here.
                Select Case strAktion
                    Case "EDIT", "NEW"
                        subUpdateMulti()
                    Case "COPY"
                    Case "DEL"
                End Select

            End If
        Catch ex As DBConcurrencyException
            ' On a conflict the record is reloaded, and no row left means it was deleted in the
            ' meantime. If a row is found it was changed elsewhere: a Yes to the question returns
            ' True, so the dialog stays open with the reloaded values. Any other answer, and NEW,
            ' falls through and returns False, so the dialog closes.
            Select Case strAktion
                Case "NEW"
                    fctNoIncludeMonitoring()
                Case "DEL"
                    If fctdsAdressenQuickSngFill() = 0 Then
                        fctDeleteNoRecordMonitoring()
                    Else
                        If fctDeleteChangeRecordMonitoring() = Windows.Forms.DialogResult.Yes Then
                            Return True
                        End If
                    End If
                Case "EDIT"
                    If fctdsAdressenQuickSngFill() = 0 Then
                        fctEditNoRecordMonitoring()
                    Else
                        If fctEditChangeRecordMonitoring() = Windows.Forms.DialogResult.Yes Then
                            Return True
                        End If
                    End If
            End Select
        Catch ex As Exception
            ' Any other error is reported, and the dialog stays open with the unsaved entry.
            Dim strTitelError As String = "Datenaktualisierung"

            strError(0) = Me.Name
            strError(1) = "subDatenaktualisierung"
            strError(2) = Err.Number
            strError(3) = Err.Description
            strError(4) = "Probleme beim Aktualisieren der Daten"
            fctShowMessageError(strError, strTitelError, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Discards all rows and pending edits, reloads with the same command and parameter, and
    ''' updates the row count. A return of 0 means the record is gone.
    ''' </summary>
    Function fctdsAdressenQuickSngFill() As Integer
        dsAdressenQuickSng.Clear()
        dsAdressenQuickSng.EnforceConstraints = False
        intAnzahlAdressenQuick = daAdressenQuickSng.Fill(dsAdressenQuickSng, "AdressenQuick")
        dsAdressenQuickSng.EnforceConstraints = True
        Return intAnzahlAdressenQuick
    End Function

    ''' <summary>
    ''' Mirrors the saved record into the Adressen table of dsDatenPool, so the overview shows it
    ''' without reloading. strWert, when given, overrides strAktion. Only the columns listed below
    ''' are copied, and the postcode and place texts are looked up in the Orte table by OrtIdent.
    ''' </summary>
    Sub subUpdateMulti(Optional ByVal strWert As String = "")
        Dim strXAktion As String
        Try
            strXAktion = IIf(strWert.Length > 0, strWert, strAktion)
            Select Case strXAktion
                Case "NEW", "COPY"
                    Dim dvAdressen As DataView
                    dvAdressen = New DataView(dsDatenPool.Tables("Adressen"))

                    ' The new overview row copies its key from the record, so this must run after
                    ' fctIncludeRecord has stored the identity.
                    Dim drv As DataRowView = dvAdressen.AddNew
                    drv("AdressenIdent") = bsAdressenQuickSng.Current("AdressenIdent")
                    drv("Adressennummer") = bsAdressenQuickSng.Current("Adressennummer")
                    drv("DelFlag") = bsAdressenQuickSng.Current("DelFlag")
                    drv("MatchCode") = bsAdressenQuickSng.Current("MatchCode")
                    drv("Adresse") = bsAdressenQuickSng.Current("Adresse")
                    drv("Adresse2") = bsAdressenQuickSng.Current("Adresse2")
                    drv("Strasse") = bsAdressenQuickSng.Current("Strasse")
                    drv("Telefon") = bsAdressenQuickSng.Current("Telefon")
                    drv("Fax") = bsAdressenQuickSng.Current("Fax")

                    Dim dvOrte As New DataView(dsCrossRefAdressen.Tables("Orte"))
                    ' Find needs Sort on the searched column. It returns -1 for an unknown
                    ' OrtIdent, which leaves postcode and place empty.
                    dvOrte.Sort = "OrtIdent"

                    Dim intZeile As Integer = dvOrte.Find(bsAdressenQuickSng.Current("OrtIdent"))
                    If intZeile > -1 Then
                        drv("Postleitzahl") = dvOrte(intZeile)("Postleitzahl")
                        drv("Ort") = dvOrte(intZeile)("Ort")
                    End If
                    drv.EndEdit()
                    ' AcceptChanges marks the mirrored row as unchanged, so the pool does not hold
                    ' it as a pending insert. It accepts every pending change in that table, not
                    ' only this row.
                    dsDatenPool.Tables("Adressen").AcceptChanges()
                Case "EDIT"
                    Dim dvAdressen As DataView
                    dvAdressen = New DataView(dsDatenPool.Tables("Adressen"))
                    dvAdressen.Sort = "AdressenIdent"

                    ' A record not found in the overview is left alone without error.
                    Dim intZeile As Integer = dvAdressen.Find(bsAdressenQuickSng.Current("AdressenIdent"))
                    If intZeile > -1 Then
                        dvAdressen(intZeile)("Adressennummer") = bsAdressenQuickSng.Current("Adressennummer")
                        dvAdressen(intZeile)("DelFlag") = bsAdressenQuickSng.Current("DelFlag")
                        dvAdressen(intZeile)("MatchCode") = bsAdressenQuickSng.Current("MatchCode")
                        dvAdressen(intZeile)("Adresse") = bsAdressenQuickSng.Current("Adresse")
                        dvAdressen(intZeile)("Adresse2") = bsAdressenQuickSng.Current("Adresse2")
                        dvAdressen(intZeile)("Strasse") = bsAdressenQuickSng.Current("Strasse")
                        dvAdressen(intZeile)("Telefon") = bsAdressenQuickSng.Current("Telefon")
                        dvAdressen(intZeile)("Fax") = bsAdressenQuickSng.Current("Fax")

                        Dim dvOrte As New DataView(dsCrossRefAdressen.Tables("Orte"))
                        dvOrte.Sort = "OrtIdent"

                        Dim intZeileOrt As Integer = dvOrte.Find(bsAdressenQuickSng.Current("OrtIdent"))
                        If intZeileOrt > -1 Then
                            dvAdressen(intZeile)("Postleitzahl") = dvOrte(intZeileOrt)("Postleitzahl")
                            dvAdressen(intZeile)("Ort") = dvOrte(intZeileOrt)("Ort")
                        End If
                    End If
                Case "DEL"
                    ' DEL works on the list of frmAdressenSng instead of dsDatenPool. It removes
                    ' that list's current row and moves back one, so that row must be the deleted
                    ' record.
                    frmAdressenSng.bsAlternativAdressenMulti.RemoveCurrent()
                    frmAdressenSng.bsAlternativAdressenMulti.EndEdit()
                    frmAdressenSng.bsAlternativAdressenMulti.MovePrevious()
            End Select
        Catch ex As Exception
            Dim strError(4) As String
            Dim strTitelError As String = "Update Übersicht"

            strError(0) = Me.Name
            strError(1) = "subAktionUpdateMulti"
            strError(2) = Err.Number
            strError(3) = Err.Description
            strError(4) = "Fehler beim Update der Records in Datenübersicht"
            fctShowMessageError(strError, strTitelError, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Inserts the current row through usp_IdentityNewAdressenQuick, writes the returned identity
    ''' into the row and intAdressenIdent, and mirrors the record into the overview. It has no error
    ''' handling, so failures reach the caller as exceptions; otherwise it returns True.
    ''' </summary>
    Function fctIncludeRecord() As Boolean
        ' Reuses the shared connection. The local cmd hides the field of the same name.
        con.ConnectionString = strConnectionString

        Dim cmd As New SqlCommand
        cmd.Connection = con
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "usp_IdentityNewAdressenQuick"

        With cmd.Parameters
            ' Values go straight from the row, and an empty field holding DBNull is sent as SQL
            ' NULL.
            .Add("@Adressennummer", SqlDbType.VarChar, 30).Value = bsAdressenQuickSng.Current("Adressennummer")
            ' DelFlag is sent as False whatever the row holds, so a copied record is always stored
            ' as not deleted.
            .Add("@DelFlag", SqlDbType.Bit).Value = False
            .Add("@MatchCode", SqlDbType.VarChar, 30).Value = bsAdressenQuickSng.Current("MatchCode")
            .Add("@AdressTyp", SqlDbType.Bit).Value = bsAdressenQuickSng.Current("AdressTyp")
            .Add("@AdressstatusIdent", SqlDbType.TinyInt).Value = bsAdressenQuickSng.Current("AdressstatusIdent")
            .Add("@AdressgruppenIdent", SqlDbType.TinyInt).Value = bsAdressenQuickSng.Current("AdressgruppenIdent")
            .Add("@AnredeIdent", SqlDbType.TinyInt).Value = bsAdressenQuickSng.Current("AnredeIdent")
            .Add("@BerufsbezeichnungsIdent", SqlDbType.SmallInt).Value = _
                                             bsAdressenQuickSng.Current("BerufsbezeichnungsIdent")
            .Add("@TitelIdent", SqlDbType.TinyInt).Value = bsAdressenQuickSng.Current("TitelIdent")
            .Add("@Adresse", SqlDbType.VarChar, 50).Value = bsAdressenQuickSng.Current("Adresse")
            .Add("@Adresse2", SqlDbType.VarChar, 50).Value = bsAdressenQuickSng.Current("Adresse2")
            .Add("@Adressenzusatz", SqlDbType.VarChar, 50).Value = bsAdressenQuickSng.Current("Adressenzusatz")
            .Add("@Strasse", SqlDbType.VarChar, 50).Value = bsAdressenQuickSng.Current("Strasse")
            .Add("@OrtIdent", SqlDbType.Int).Value = bsAdressenQuickSng.Current("OrtIdent")
            .Add("@PFOrtIdent", SqlDbType.Int).Value = bsAdressenQuickSng.Current("PFOrtIdent")
            .Add("@Postfach", SqlDbType.VarChar, 10).Value = bsAdressenQuickSng.Current("Postfach")
            .Add("@PFPrivileg", SqlDbType.Bit).Value = bsAdressenQuickSng.Current("PFPrivileg")
            .Add("@BriefanredeIdent", SqlDbType.TinyInt).Value = bsAdressenQuickSng.Current("BriefanredeIdent")
            .Add("@BriefgrussIdent", SqlDbType.TinyInt).Value = bsAdressenQuickSng.Current("BriefgrussIdent")
            .Add("@Telefon", SqlDbType.VarChar, 30).Value = bsAdressenQuickSng.Current("Telefon")
            .Add("@Fax", SqlDbType.VarChar, 30).Value = bsAdressenQuickSng.Current("Fax")
            .Add("@MobilTelefon", SqlDbType.VarChar, 30).Value = bsAdressenQuickSng.Current("MobilTelefon")
            .Add("@eMailAdresse", SqlDbType.VarChar, 50).Value = bsAdressenQuickSng.Current("eMailAdresse")

            .Add("@Bemerkung", SqlDbType.[Text]).Value = bsAdressenQuickSng.Current("Bemerkung")


            ' Output parameter the procedure fills with the new record's key.
            .Add("@identity", SqlDbType.Int).Direction = ParameterDirection.Output
        End With
        ' The connection is opened only when it is closed.
        If con.State = ConnectionState.Closed Then con.Open()
        cmd.ExecuteNonQuery()

        Dim dt As DataTable = dsAdressenQuickSng.Tables("AdressenQuick")
        ' The key column is read-only, as marked by the key information AddWithKey loaded. The
        ' flag is lifted just long enough to store the new identity and then restored.
        dt.Columns("AdressenIdent").ReadOnly = False
        bsAdressenQuickSng.Current("AdressenIdent") = cmd.Parameters("@identity").Value
        intAdressenIdent = cmd.Parameters("@identity").Value
        dt.Columns("AdressenIdent").ReadOnly = True

        ' Runs after the identity is stored, because the overview row copies AdressenIdent from
        ' the record.
        subUpdateMulti()

        Return True
    End Function


    ''' <summary>
    ''' Restores window size, position and splitter positions. A stored size equal to Nothing, that
    ''' is 0 by 0, means no settings and keeps the designer layout. A stored splitter distance of 0
    ''' likewise keeps the current one.
    ''' </summary>
    Sub subLesenSettings()
        Dim strError(4) As String
        Try

            If fctReadSize("frmAdressenQuickSng_Size", "A"c, Nothing) <> Nothing Then
                Size = fctReadSize("frmAdressenQuickSng_Size", "A"c, Nothing)
                Location = fctReadPoint("frmAdressenQuickSng_Location", "A"c, Nothing)

                scKopf__Links_Rechts.SplitterDistance = If(fctReadInt32("frmAdressenQuickSng_scKopf__Links_Rechts_SD", "A"c, Nothing) = 0, scKopf__Links_Rechts.SplitterDistance, fctReadInt32("frmAdressenQuickSng_scKopf__Links_Rechts_SD", "A"c, Nothing))
                scKopf__AdrNr_MatchCode.SplitterDistance = If(fctReadInt32("frmAdressenQuickSng_scKopf__AdrNr_MatchCode_SD", "A"c, Nothing) = 0, scKopf__AdrNr_MatchCode.SplitterDistance, fctReadInt32("frmAdressenQuickSng_scKopf__AdrNr_MatchCode_SD", "A"c, Nothing))
                scAnrede__BB.SplitterDistance = If(fctReadInt32("frmAdressenQuickSng_scAnrede__BB_SD", "A"c, Nothing) = 0, scAnrede__BB.SplitterDistance, fctReadInt32("frmAdressenQuickSng_scAnrede__BB_SD", "A"c, Nothing))
                scBB__Titel.SplitterDistance = If(fctReadInt32("frmAdressenQuickSng_scBB__Titel_SD", "A"c, Nothing) = 0, scBB__Titel.SplitterDistance, fctReadInt32("frmAdressenQuickSng_scBB__Titel_SD", "A"c, Nothing))
                scPlzOrt.SplitterDistance = If(fctReadInt32("frmAdressenQuickSng_scPlzOrt_SD", "A"c, Nothing) = 0, scPlzOrt.SplitterDistance, fctReadInt32("frmAdressenQuickSng_scPlzOrt_SD", "A"c, Nothing))

            End If

        Catch ex As Exception
            Dim strTitelError As String = "Einstellungen"

            strError(0) = Me.Name
            strError(1) = "subLesenSettings"
            strError(2) = Err.Number
            strError(3) = Err.Description
            strError(4) = "Einstellungen für das Frame lassen sich nicht lesen"
            fctShowMessageError(strError, strTitelError, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            ' On a read error the stored size is reset to 0 by 0, so the next start skips
            ' restoring. bolSizeReset stops subSchreibenSettings from overwriting that reset when
            ' this dialog closes.
            subWriteSize("frmAdressenQuickSng_Size", New System.Drawing.Size(0, 0), "A"c, Nothing)
            bolSizeReset = True
        End Try
    End Sub


    ''' <summary>
    ''' Set only by subLesenSettings after a read error, and blocks writing settings for the rest of
    ''' this dialog's life.
    ''' </summary>
    Dim bolSizeReset As Boolean = False

    ''' <summary>
    ''' Saves the layout under the keys subLesenSettings reads. FormClosing calls it only when the
    ''' dialog actually closes.
    ''' </summary>
    Sub subSchreibenSettings()
        Dim strError(4) As String
        Try
            If bolSizeReset = True Then Exit Sub

            subWriteSize("frmAdressenQuickSng_Size", Size, "A"c, Nothing)
            subWritePoint("frmAdressenQuickSng_Location", Location, "A"c, Nothing)

            subWriteInt32("frmAdressenQuickSng_scAnrede__BB_SD", scAnrede__BB.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmAdressenQuickSng_scBB__Titel_SD", scBB__Titel.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmAdressenQuickSng_scPlzOrt_SD", scPlzOrt.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmAdressenQuickSng_scKopf__Links_Rechts_SD", scKopf__Links_Rechts.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmAdressenQuickSng_scKopf__AdrNr_MatchCode_SD", scKopf__AdrNr_MatchCode.SplitterDistance, "A"c, Nothing)


        Catch ex As Exception
            Dim strTitelError As String = "Einstellungen"

            strError(0) = Me.Name
            strError(1) = "subSchreibenSettings"
            strError(2) = Err.Number
            strError(3) = Err.Description
            strError(4) = "Einstellungen für das Frame lassen sich nicht schreiben"
            fctShowMessageError(strError, strTitelError, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' A right-click toggles the place list between the short Ort text and the longer LongOrt text.
    ''' </summary>
    Private Sub cbOrt_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbOrt.MouseDown
        Try
            If (e.Button = System.Windows.Forms.MouseButtons.Right) Then

                cbOrt.Focus()
                If cbOrt.DisplayMember = "Ort" Then
                    cbOrt.DisplayMember = "LongOrt"
                Else
                    cbOrt.DisplayMember = "Ort"
                End If

            End If
        Catch ex As Exception
            Dim strError(4) As String

            strError(0) = "AdressenSng"
            strError(1) = "cbOrt_MouseDown"
            strError(2) = Err.Number
            strError(3) = Err.Description
            strError(4) = "Mausbetätigung beim Feld Ort"
            fctShowMessageError(strError, "Rechte Maustaste", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub


    Private Sub cbOrt_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbOrt.SelectedValueChanged
        ' Acts only when the selection holds a numeric key, which excludes the empty states while
        ' lists are being filled. Picking a place moves postcode and country to the same OrtIdent.
        ' Their handlers assign the same key back, which leaves the selection where it is.
        If IsNumeric(cbOrt.SelectedValue) = True Then
            Dim intOrtIdent As Integer = cbOrt.SelectedValue
            cbOrt.DisplayMember = "Ort"
            cbPostleitzahl.SelectedValue = intOrtIdent
            _05cbLand.SelectedValue = intOrtIdent
        End If
    End Sub

    Private Sub cbOrt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbOrt.LostFocus
        cbOrt.DisplayMember = "Ort"
    End Sub

    Private Sub cbPostleitzahl_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbPostleitzahl.MouseDown
        Try
            If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
                Dim intOrtIdent As Integer
                cbPostleitzahl.Focus()
                ' The key is saved before DisplayMember changes, since switching the display
                ' column can move the selection, and is set again afterwards. LongPlz gets a
                ' 200-pixel drop-down; the short form goes back to the control's width.
                intOrtIdent = cbPostleitzahl.SelectedValue
                If cbPostleitzahl.DisplayMember = "Postleitzahl" Then
                    cbPostleitzahl.DisplayMember = "LongPlz"
                    cbPostleitzahl.DropDownWidth = 200
                    cbPostleitzahl.SelectedValue = intOrtIdent
                Else
                    cbPostleitzahl.DisplayMember = "Postleitzahl"
                    cbPostleitzahl.DropDownWidth = cbPostleitzahl.Size.Width
                End If
                cbPostleitzahl.SelectedValue = intOrtIdent

            End If
        Catch ex As Exception
            Dim strError(4) As String

            strError(0) = "AdressenSng"
            strError(1) = "cbPostleitzahl_MouseDown"
            strError(2) = Err.Number
            strError(3) = Err.Description
            strError(4) = "Mausbetätigung beim Feld Postleitzahl"
            fctShowMessageError(strError, "Rechte Maustaste", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    Private Sub cbPostleitzahl_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbPostleitzahl.SelectedValueChanged

        ' Picking a postcode moves place and country to the same OrtIdent.
        If IsNumeric(cbPostleitzahl.SelectedValue) = True Then
            Dim intOrtIdent As Integer = cbPostleitzahl.SelectedValue
            cbOrt.SelectedValue = intOrtIdent
            _05cbLand.SelectedValue = intOrtIdent
        End If
    End Sub

    ''' <summary>
    ''' Leaving the field restores the short postcode display and a drop-down as wide as the
    ''' control.
    ''' </summary>
    Private Sub cbPostleitzahl_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbPostleitzahl.LostFocus
        cbPostleitzahl.DisplayMember = "Postleitzahl"
        cbPostleitzahl.DropDownWidth = cbPostleitzahl.Size.Width
    End Sub

    ''' <summary>
    ''' Same right-click toggle as for the street postcode, but without moving any other combo.
    ''' </summary>
    Private Sub cbPFPostleitzahl_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbPFPostleitzahl.MouseDown
        Try
            If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
                Dim intOrtIdent As Integer
                cbPFPostleitzahl.Focus()
                intOrtIdent = cbPFPostleitzahl.SelectedValue
                If cbPFPostleitzahl.DisplayMember = "Postleitzahl" Then
                    cbPFPostleitzahl.DisplayMember = "LongPlz"
                    cbPFPostleitzahl.DropDownWidth = 200
                    cbPFPostleitzahl.SelectedValue = intOrtIdent
                Else
                    cbPFPostleitzahl.DisplayMember = "Postleitzahl"
                    cbPFPostleitzahl.DropDownWidth = cbPFPostleitzahl.Size.Width
                    cbPFPostleitzahl.SelectedValue = intOrtIdent
                End If
            End If
        Catch ex As Exception
            Dim strError(4) As String

            strError(0) = "AdressenSng"
            strError(1) = "cbPFPostleitzahl_MouseDown"
            strError(2) = Err.Number
            strError(3) = Err.Description
            strError(4) = "Mausbetätigung beim Feld Postleitzahl"
            fctShowMessageError(strError, "Rechte Maustaste", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub cbPFPostleitzahl_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbPFPostleitzahl.SelectedValueChanged

        If IsNumeric(cbPFPostleitzahl.SelectedValue) = True Then

        End If
    End Sub

    Private Sub cbPFPostleitzahl_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbPFPostleitzahl.LostFocus
        cbPFPostleitzahl.DisplayMember = "Postleitzahl"
        cbPFPostleitzahl.DropDownWidth = cbPFPostleitzahl.Size.Width
    End Sub

    ''' <summary>
    ''' Rebuilds the salutation and closing texts whenever the name, title, occupation or place text
    ''' changes. Only the closing gets the place.
    ''' </summary>
    ' Drop-down lists: Mono raises no TextChanged when the choice changes, so SelectedIndexChanged
    Private Sub BriefanredeAnpassung(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txbName.TextChanged, txbName2.TextChanged, cbTitel.SelectedIndexChanged, cbBB.SelectedIndexChanged, cbOrt.SelectedIndexChanged
        ' Also runs during Load as the bindings fill the fields, before bolStart is set, and Load
        ' calls subBriefanredenChange once more with False after all bindings. cbOrt.Text follows
        ' the current DisplayMember, so the closing receives Ort or LongOrt depending on which is
        ' shown.
        subBriefanredenChange(True, "Adresse", txbName.Text.ToString, txbName2.Text.ToString, If((cbTitel.SelectedValue = 0) Or (cbTitel.SelectedValue = 255), "", cbTitel.Text.ToString), _
                              If((cbBB.SelectedValue = 0) Or (cbBB.SelectedValue = 255), "", cbBB.Text.ToString), "")
        subBriefgruesseChange(True, "Adresse", txbName.Text.ToString, txbName2.Text.ToString, If((cbTitel.SelectedValue = 0) Or (cbTitel.SelectedValue = 255), "", cbTitel.Text.ToString), _
                              If((cbBB.SelectedValue = 0) Or (cbBB.SelectedValue = 255), "", cbBB.Text.ToString), cbOrt.Text.ToString())
    End Sub

    ''' <summary>
    ''' Both radio buttons share this handler. True lets subTypSteuerung save and restore the combo
    ''' indices.
    ''' </summary>
    Private Sub rbTyp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFirma.Click, rbPrivat.Click
        subTypSteuerung(True)
    End Sub

    ''' <summary>
    ''' Adjusts labels, lists and enabled states to a private or company address, based on rbPrivat.
    ''' Example: on a private address with the title at index 2, clicking Firma saves index 2,
    ''' selects salutation index 1, shows and selects the 255 entries and disables title and
    ''' occupation. Clicking Privat then selects title index 2 again before hiding 255.
    ''' </summary>
    Sub subTypSteuerung(ByVal bolWert As Boolean)
        Try
            If rbPrivat.Checked = True Then
                ' rbFirma is not bound, so it is set here to mirror rbPrivat.
                rbFirma.Checked = False
                If strLastClickedField = "Privat" Then Exit Sub
                lblName.Text = "Nachname"
                lblName2.Text = "Vorname"
                If bolWert Then
                    cbTitel.SelectedIndex = intTitelOld
                    cbAnrede.SelectedIndex = intAnredeOld
                    cbBB.SelectedIndex = intBBOld

                End If
                cbTitel.Enabled = True
                dvTitel.RowFilter = "TitelIdent < 255"
                cbBB.Enabled = True
                dvBB.RowFilter = "BerufsbezeichnungsIdent < 255"
                strLastClickedField = "Privat"

            Else
                rbFirma.Checked = True
                If strLastClickedField = "Firma" Then Exit Sub

                lblName.Text = "Firmenname"
                lblName2.Text = "Firmenname 2"
                If bolWert Then
                    intTitelOld = cbTitel.SelectedIndex
                    intAnredeOld = cbAnrede.SelectedIndex
                    intBBOld = cbBB.SelectedIndex
                End If

                cbAnrede.SelectedIndex = 1
                ' The filter is removed before 255 is selected, because a value hidden by the
                ' filter cannot be selected.
                dvTitel.RowFilter = Nothing
                cbTitel.SelectedValue = CByte(255)
                cbTitel.Enabled = False
                dvBB.RowFilter = Nothing
                cbBB.SelectedValue = CShort(255)
                cbBB.Enabled = False
                strLastClickedField = "Firma"
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub txbAdressennummer_ModifiedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _01txbAdressennummer.ModifiedChanged
    End Sub

    ''' <summary>
    ''' Runs after Load has finished. For NEW with automatic numbering on, a non-empty element 0 of
    ''' the returned array is an error passed to subFehlerFalschesFormat; otherwise element 1 is the
    ''' new number. Without automatic numbering the number starts empty. The number goes to both the
    ''' text box and the row, so the row has it without waiting for the binding.
    ''' </summary>
    Private Sub frmAdressenQuickSng_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        If intAnzahlAdressenQuick = 0 And strAktion <> "NEW" Then
            Close()
            Exit Sub
        End If
        If strAktion = "NEW" Then
            If subReadBoolean("StrgNumKreisAdressenAutogenerate", "S"c, Nothing) = True Then
                _01txbAdressennummer.Text = ""
                Dim NummernKreis() As String = fctNeueAutoNummerArray("Adresse")
                If NummernKreis(0) <> "" Then
                    subFehlerFalschesFormat(NummernKreis(0), NummernKreis(2), NummernKreis(3), NummernKreis(4), NummernKreis(5))
                Else
                    _01txbAdressennummer.Text = NummernKreis(1)
                    bsAdressenQuickSng.Current("Adressennummer") = NummernKreis(1)
                End If
            Else
                _01txbAdressennummer.Text = ""
                bsAdressenQuickSng.Current("Adressennummer") = ""
            End If
        End If
        ' Company records get title and occupation disabled, while new records start private and
        ' keep them enabled.
        If bsAdressenQuickSng.Current("AdressTyp") = False Then
            cbBB.Enabled = False
            cbTitel.Enabled = False
        End If
    End Sub

    ' Drop-down lists: Mono raises no TextChanged when the choice changes, so SelectedIndexChanged
    Private Sub cbAnrede_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAnrede.SelectedIndexChanged
        ' Ignored until Load has finished. A nonzero salutation fills the standard letter
        ' salutation and closing only where those are still 0. Example: with the letter salutation
        ' at 0 and the row's StdBriefanredeIdent at 3, it becomes 3, while a chosen 5 stays 5.
        ' Salutation 0 resets both to 0, with CByte to match their tinyint lists.
        Try
            If bolStart = True Then
                If cbAnrede.SelectedValue <> 0 Then

                    Dim dv1 As New DataView(dsCrossRefAdressen.Tables("Anreden"))
                    ' Find requires the sort on AnredeIdent and returns -1 when the key is
                    ' missing, in which case nothing changes.
                    dv1.Sort = "AnredeIdent"
                    Dim intZeile As Integer = dv1.Find(cbAnrede.SelectedValue)
                    If intZeile <> -1 Then
                        If cbBriefanrede.SelectedValue = 0 Then
                            cbBriefanrede.SelectedValue = dv1(intZeile)("StdBriefanredeIdent")
                        End If
                        If cbBriefgruss.SelectedValue = 0 Then
                            cbBriefgruss.SelectedValue = dv1(intZeile)("StdBriefgrussIdent")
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

End Class
