' Edits one customer price, as a modal dialog that another form fills through the public
' properties before showing it; the price hangs either on an address or on an article, and the
' other side is chosen in the dialog. Load copies the properties into fields, reads the one row by
' its ident through a stored procedure, binds the controls to it and then prepares a new row,
' flags a deletion or leaves the row as loaded. On closing, the button pressed and the user's
' answer decide whether the row is validated and written. Existing rows go back through the
' adapter's Update, while new and copied rows go through a separate insert procedure that returns
' the new ident. After each write, subUpdateMulti copies the row into the price list held by
' frmArtikelSng or frmAdressenSng, so that list stays in step without a reload; Option Compare
' Text makes string comparisons such as strAktion = "NEW" ignore case.
Option Compare Text

''' <summary>
''' Form state is kept in fields shared by all handlers; the call order in Load fills them step by
''' step, and FormClosing reads them again to decide what to write.
''' </summary>
Public Class frmKundenpreiseArtikelSng

    ' Datenbankobjekte
    Dim daKundenpreiseSng As SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Holds the single table "Kundenpreise" with at most the one row read by ident; it is cleared
    ''' and refilled after a concurrency conflict.
    ''' </summary>
    Dim dsKundenpreiseSng As DataSet
    ''' <summary>
    ''' Select command with the one ident parameter; the adapter keeps it, so every refill runs the
    ''' same query with the ident set at load time.
    ''' </summary>
    Dim cmd As SqlClient.SqlCommand
    ''' <summary>
    ''' The command builder derives the UPDATE and DELETE statements that daKundenpreiseSng.Update
    ''' needs from the select command; it does not take part in inserts.
    ''' </summary>
    Dim cmb As SqlClient.SqlCommandBuilder
    ''' <summary>
    ''' Shared by the adapter and by fctIncludeRecord; fctIncludeRecord opens it only when it is
    ''' closed and closes it again in its Finally block.
    ''' </summary>
    Dim con As SqlClient.SqlConnection
    ''' <summary>
    ''' Every read and write of the price row in this form goes through Current of this binding
    ''' source, so the row must exist before any handler touches it.
    ''' </summary>
    Dim bsKundenPreiseSng As BindingSource

    ''' <summary>
    ''' Row count returned by Fill: 1 when the price exists, 0 when the ident was not found, -1 when
    ''' the read failed before any count was stored. Shown and FormClosing both branch on it.
    ''' </summary>
    Dim intAnzahlKundenPreise As Integer

    ''' <summary>
    ''' One of "NEW", "EDIT", "DEL" or "COPY"; any other value is handled like EDIT in the caption
    ''' and falls through the action switches without work.
    ''' </summary>
    Dim strAktion As String
    ''' <summary>
    ''' "Adresse" or "Artikel": names the fixed side of the price and decides which parent form's
    ''' list is updated afterwards.
    ''' </summary>
    Dim strGruppe As String
    ''' <summary>
    ''' Ident of the fixed address or article; only a new row takes it over into AdressenIdent or
    ''' ArtikelIdent.
    ''' </summary>
    Dim intAllgemeinIdent As Integer

    ''' <summary>
    ''' Ident of the price row to load. After an insert it takes the new identity, so subUpdateMulti
    ''' can find the new entry in the parent list.
    ''' </summary>
    Dim intKundenPreisIdent As Integer

    Dim bolDelFlagArtikelIdent As Boolean
    ''' <summary>
    ''' Starts as "CANCEL", so closing the window by any route other than the OK button runs the
    ''' cancel branch in FormClosing.
    ''' </summary>
    Dim strClose As String = "CANCEL"
    ''' <summary>
    ''' Set only when reading the stored size fails; it stops subSchreibenSettings from writing the
    ''' current size over the zero size stored as a reset.
    ''' </summary>
    Dim bolSizeReset As Boolean = False
    Dim intStart As Integer = 0
    ''' <summary>
    ''' Unit ident of the loaded row, captured before subDoAction; Shown compares it with
    ''' KundenpreiseSng_VKMe to decide whether the unit may be switched.
    ''' </summary>
    Dim MeOrig As Integer = 0

    ''' <summary>
    ''' View over the MeVK table that feeds cbMe; kept as a field so Shown can narrow it with a
    ''' RowFilter after binding.
    ''' </summary>
    Dim dvMe As DataView

    ''' <summary>
    ''' Set by the calling form before the dialog is shown; subLesenStartwerte copies this and the
    ''' next three properties into fields, which the rest of the form reads instead.
    ''' </summary>
    Public Property KundenpreiseSng_KundenpreisIdent As Integer

    Public Property KundenpreiseSng_AllgemeinIdent As Integer

    Public Property KundenpreiseSng_Gruppe As String

    Public Property KundenpreiseSng_Aktion As String

    ''' <summary>
    ''' This property and the next five only supply the display text of the fixed address or article
    ''' when a new row is prepared.
    ''' </summary>
    Public Property KundenpreiseSng_Adressennummer As String

    Public Property KundenpreiseSng_Artikelnummer As String

    Public Property KundenpreiseSng_Adresse As String

    Public Property KundenpreiseSng_Adresse2 As String

    Public Property KundenpreiseSng_ArtikelBezeichnung1 As String

    Public Property KundenpreiseSng_ArtikelBezeichnung2 As String

    ''' <summary>
    ''' Sales unit of the article: default unit of a new row, and the second choice offered in cbMe
    ''' when a loaded row uses another unit.
    ''' </summary>
    Public Property KundenpreiseSng_VKMe As Short

    Public Property VariantenSperre As Boolean

    ''' <summary>
    ''' The call order is required: the start values supply the ident for the query, the query
    ''' creates the DataSet the binding needs, and subDoAction works on the binding source. Display
    ''' settings come after the row is ready.
    ''' </summary>
    Private Sub frmKundenPreise_Load(sender As Object, e As EventArgs) Handles Me.Load

        subLesenSettings() ' Einstellungen für den Speicher lesen
        subLesenStartwerte() ' Startwert-Übergabe aus vorhergehendem Formular
        subDBZugriff() ' Abfragen datenbankzugriff initialisieren
        subDatenBindung() ' Objekte zum Formular verbinden

        ' Skipped for NEW and when Fill returned no row, because then there is no loaded unit to
        ' remember.
        If strAktion <> "NEW" AndAlso bsKundenPreiseSng.Current IsNot Nothing Then
            MeOrig = bsKundenPreiseSng.Current("MeIdent")
        End If

        subDoAction() ' Aktionen durchführen

        ' IsDate guards against an empty field from a null date. Setting a picker raises its
        ' ValueChanged handler, which writes the same date back into the row.
        If IsDate(dtxbGueltigVon.Text) Then dtpGueltigVon.Value = dtxbGueltigVon.DBValue
        If IsDate(dtxbGueltigBis.Text) Then dtpGueltigBis.Value = dtxbGueltigBis.DBValue

        ' Both quality idents switched off hides the whole panel; otherwise the labels get their
        ' configured names and the half of the split container that is switched off collapses.
        If Not subReadBoolean("StrgLagerQualID1Aktiv", "S", Nothing) And Not _
            subReadBoolean("StrgLagerQualID2Aktiv", "S", Nothing) Then
            panQualID.Visible = False
        Else
            lblQualID1.Text = fctReadString("StrgLagerQualID1Name", "S", Nothing)
            lblQualID2.Text = fctReadString("StrgLagerQualID2Name", "S", Nothing)
            scQualID1__QualID2.Panel1Collapsed = Not subReadBoolean("StrgLagerQualID1Aktiv", "S", Nothing)
            scQualID1__QualID2.Panel2Collapsed = Not subReadBoolean("StrgLagerQualID2Aktiv", "S", Nothing)
        End If

        ' The third argument is True only for a deletion.
        subControlStyle(Me, False, IIf(strAktion = "DEL", True, False))

        Icon = My.Resources.Coin1

        ' Same pattern as the quality panel: both dates off hides the container, one date off
        ' collapses only its half.
        If Not subReadBoolean("StrgGueltigVonAktivKP", "S", Nothing) _
            And Not subReadBoolean("StrgGueltigBisAktivKP", "S", Nothing) Then
            scGueltigVon__GueltigBis.Visible = False
        Else
            If Not subReadBoolean("StrgGueltigVonAktivKP", "S", Nothing) Then
                scGueltigVon__GueltigBis.Panel1Collapsed = True
            End If
            If Not subReadBoolean("StrgGueltigBisAktivKP", "S", Nothing) Then
                scGueltigVon__GueltigBis.Panel2Collapsed = True
            End If
        End If

        intStart = 1

        ' Decimal places for price and quantity come from settings, so the numeric boxes format to
        ' the configured precision.
        nbKundenpreis.Decimale = fctReadByte("DefAnzDezPreisNetto", "S", Nothing)
        nbMengeBis.Decimale = fctReadByte("DefAnzDezBestandMenge", "S", Nothing)

        ' The unit box starts locked as plain text; Shown unlocks it only for a loaded row whose
        ' unit differs from the sales unit.
        cbMe.DropDownStyle = ComboBoxStyle.Simple
        cbMe.Enabled = False

    End Sub

    ''' <summary>
    ''' Runs after Load has bound everything, so it can close the dialog for a missing row and set
    ''' focus and the unit choice on visible controls.
    ''' </summary>
    Private Sub frmKundenPreiseSng_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        ' A non-NEW dialog with no loaded row, or whose read failed (-1), closes at once.
        ' FormClosing then takes its no-record branch.
        If intAnzahlKundenPreise <= 0 And strAktion <> "NEW" Then Me.Close()

        ' Of these Focus calls the last effective one keeps the focus; the group switch below
        ' moves it again.
        nbMengeBis.Focus()
        nbKundenpreis.Focus()
        cbQualID1.Focus()

        ' In the "Artikel" group the article is fixed and the address is chosen, so the article
        ' box is locked as plain text; the "Adresse" group is the mirror case.
        If strGruppe = "Artikel" Then
            cbAdressennummer.Focus()
            cbArtikelnummer.Enabled = False
            cbArtikelnummer.DropDownStyle = ComboBoxStyle.Simple
        Else
            cbArtikelnummer.Focus()
            cbAdressennummer.Enabled = False
            cbAdressennummer.DropDownStyle = ComboBoxStyle.Simple
        End If

        ' A deletion puts the focus on Cancel, so pressing Enter does not confirm the deletion.
        If strAktion = "DEL" Then btnAbbrechen.Focus()

        ' A loaded row whose unit is not the sales unit may switch between exactly these two
        ' units.
        If strAktion <> "NEW" Then
            If MeOrig <> KundenpreiseSng_VKMe Then
                cbMe.DropDownStyle = ComboBoxStyle.DropDownList
                cbMe.Enabled = True
                ' With MeOrig 3 and VKMe 5 the filter becomes "MeIdent = 3 Or MeIdent = 5", and
                ' sorting by ident lists 3 before 5.
                dvMe.RowFilter = "MeIdent = " & MeOrig & " Or MeIdent = " & KundenpreiseSng_VKMe
                dvMe.Sort = "MeIdent"
                ' The smaller ident is at index 0, so this picks the row's original unit: MeOrig 3
                ' and VKMe 5 select index 0, while MeOrig 7 and VKMe 5 give the order 5, 7 and
                ' select index 1.
                If MeOrig < KundenpreiseSng_VKMe Then
                    cbMe.SelectedIndex = 0
                Else
                    cbMe.SelectedIndex = 1
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Must run before subDBZugriff, because the query parameter is read from intKundenPreisIdent
    ''' set here.
    ''' </summary>
    Public Sub subLesenStartwerte()

        Dim strcaption As String
        Dim strError(4) As String

        Try

            strAktion = KundenpreiseSng_Aktion
            strGruppe = KundenpreiseSng_Gruppe
            intKundenPreisIdent = KundenpreiseSng_KundenpreisIdent
            intAllgemeinIdent = KundenpreiseSng_AllgemeinIdent

            strcaption = Nothing

            ' Any group other than "Adresse" gets the article caption.
            If strGruppe = "Adresse" Then
                strcaption = "Kundenpreis (über Adresse)"
            Else
                strcaption = "Kundenpreis (über Artikel)"
            End If

            ' The caption names the action; EDIT and unknown actions share the same text.
            Select Case strAktion
                Case "NEW"
                    Me.Text = strcaption & " neu anlegen"
                Case "DEL"
                    Me.Text = strcaption & " - löschen"
                Case "COPY"
                    Me.Text = strcaption & " - kopieren"
                Case "EDIT"
                    Me.Text = strcaption & " - anzeigen / bearbeiten"
                Case Else
                    Me.Text = strcaption & " - anzeigen / bearbeiten"
            End Select

        Catch ex As Exception

            ' The five-element array carries form name, method name, error number, description and
            ' a message text for fctShowMessageError; every handler in this form fills it the same
            ' way.
            strError(0) = Me.Name
            strError(1) = "subLesenStartwerte"
            strError(2) = Err.Number
            strError(3) = Err.Description
            strError(4) = "Fehler bei der Startwert-Übergabe"

            fctShowMessageError(strError, "Start-Parameter", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try

    End Sub

    ''' <summary>
    ''' Prepares the bound row for the action: NEW fills a fresh row with defaults, DEL sets a
    ''' delete flag, COPY and EDIT leave the loaded values untouched.
    ''' </summary>
    Public Sub subDoAction()

        Dim dvArtikelVarianten As DataView
        Dim drv As DataRowView
        Dim strError(4) As String

        Try

            ' The box for the fixed side is disabled; NEW enables it again below, after replacing
            ' its binding with display text.
            Select Case strGruppe
                Case "Adresse" : cbAdressennummer.Enabled = False
                Case "Artikel" : cbArtikelnummer.Enabled = False
            End Select

            Select Case strAktion

                ' The new row is added to the local table through the binding source and becomes
                ' Current, so the assignments below go to it.
                Case "NEW"

                    bsKundenPreiseSng.AddNew()

                    ' The sales unit is set both in the row and in the combo, so row and display
                    ' agree before any validation pushes the combo value.
                    bsKundenPreiseSng.Current("MeIdent") = KundenpreiseSng_VKMe
                    cbMe.SelectedValue = KundenpreiseSng_VKMe

                    ' Takes the first variant of the unfiltered variant table, blocked ones
                    ' included; with an empty table the column stays unset. The table is read from
                    ' frmArtikelSng in both groups.
                    dvArtikelVarianten = New DataView(frmArtikelSng.dsZusatzArtikelVarianten.Tables("ArtikelVarianten"))

                    For Each drv In dvArtikelVarianten
                        bsKundenPreiseSng.Current("ArtikelvariantenIdent") = drv("ArtikelvariantenIdent")
                        Exit For
                    Next

                    ' In the "Adresse" group the article is chosen by the user. ArtikelIdent 0
                    ' means nothing chosen yet, which fctValidierung rejects until a real article
                    ' is picked.
                    Select Case strGruppe
                        Case "Adresse"
                            cbArtikelnummer.SelectedIndex = 0
                            bsKundenPreiseSng.Current("ArtikelIdent") = 0
                            bsKundenPreiseSng.Current("AdressenIdent") = intAllgemeinIdent
                            ' Clearing the binding stops the display text below from being pushed
                            ' into AdressenIdent. The text joins address, second line and number;
                            ' Trim only strips the ends, so an empty second line leaves two spaces
                            ' before the slash.
                            cbAdressennummer.DataBindings.Clear()
                            cbAdressennummer.DropDownStyle = ComboBoxStyle.Simple
                            cbAdressennummer.Text = (KundenpreiseSng_Adresse & " " & KundenpreiseSng_Adresse2 & " / " & KundenpreiseSng_Adressennummer).Trim
                            cbAdressennummer.Enabled = True
                        Case "Artikel"
                            ' Mirror case: the address is chosen and the article is fixed, with
                            ' ArtikelIdent set from the caller's ident.
                            cbAdressennummer.SelectedIndex = 0
                            bsKundenPreiseSng.Current("AdressenIdent") = 0
                            bsKundenPreiseSng.Current("ArtikelIdent") = intAllgemeinIdent
                            cbArtikelnummer.DataBindings.Clear()
                            ' Under Mono the cleared binding stays on the box and would write its empty choice back on validation
                            cbArtikelnummer.CausesValidation = False
                            cbArtikelnummer.DropDownStyle = ComboBoxStyle.Simple
                            cbArtikelnummer.Text = (KundenpreiseSng_ArtikelBezeichnung1 & " " & KundenpreiseSng_ArtikelBezeichnung2 & " / " & KundenpreiseSng_Artikelnummer).Trim
                            cbArtikelnummer.Enabled = True
                    End Select

                    ' Both the text and the row value are set, because the text binding writes
                    ' back into the row only on validation.
                    nbMengeBis.Text = "0,000"
                    bsKundenPreiseSng.Current("MengeBis") = 0
                    nbKundenpreis.Text = "0,0000"
                    bsKundenPreiseSng.Current("KundenPreis") = 0

                    ' Flags and the block mark get False instead of DBNull, so the insert
                    ' procedure receives a definite value for Sperre.
                    bsKundenPreiseSng.Current("DelFlagAdressenIdent") = False
                    bsKundenPreiseSng.Current("DelFlagArtikelIdent") = False
                    bsKundenPreiseSng.Current("Sperre") = False

                    ' Selects the first unblocked variant of the filtered combo list, which pushes
                    ' its ident into the row on validation.
                    cbQualID1.SelectedIndex = 0

                ' No row is removed here: the group's delete flag is set, so the row becomes a
                ' modified row and the adapter's Update writes it as an UPDATE.
                Case "DEL"

                    ' Without a loaded row nothing is flagged; Shown then closes the dialog.
                    If bsKundenPreiseSng.Current Is Nothing Then Exit Select
                    Select Case strGruppe
                        Case "Adresse"
                            bsKundenPreiseSng.Current("DelFlagAdressenIdent") = True
                        Case "Artikel"
                            bsKundenPreiseSng.Current("DelFlagArtikelIdent") = True
                    End Select

                    ' EndEdit commits the flag into the row, so the later change check sees it.
                    bsKundenPreiseSng.EndEdit()

                ' COPY keeps the loaded values; on closing it follows the NEW path, and
                ' fctIncludeRecord inserts them as a new price.
                Case "COPY"

                Case Else

            End Select

        Catch ex As Exception

            strError(0) = Me.Name
            strError(1) = "subDoAction"
            strError(2) = Err.Number
            strError(3) = Err.Description
            strError(4) = "Fehler bei der Startwert-Übergabe"

            fctShowMessageError(strError, "Aktionen ausführen", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try

    End Sub

    ''' <summary>
    ''' Builds the connection, the select command and the adapter and fills the one row, storing the
    ''' row count for Shown and FormClosing.
    ''' </summary>
    Public Sub subDBZugriff()

        Dim strError(4) As String
        Dim dcSpalte As DataColumn
        Dim strConnection As String

        Try

            ' Taken from the application-wide connection string.
            strConnection = strConnectionString

            con = New SqlClient.SqlConnection
            With con
                .ConnectionString = strConnection
            End With

            dsKundenpreiseSng = New DataSet

            ' Artikel einlesen
            cmd = New SqlClient.SqlCommand
            With cmd
                .Connection = con
                .CommandType = CommandType.StoredProcedure
                .CommandText = "usp_SelectKundenPreiseSng"
                With .Parameters
                    ' The parameter value is fixed here; later refills in
                    ' fctdsKundenpreiseArtikelSngFill reuse it even after an insert has changed
                    ' intKundenPreisIdent.
                    .Add("@KundenPreisIdent", SqlDbType.Int).Value = intKundenPreisIdent
                End With
            End With

            ' DataAdapter
            daKundenpreiseSng = New SqlClient.SqlDataAdapter(cmd)

            With daKundenpreiseSng
                ' AddWithKey brings the primary key into the table schema along with the columns.
                .MissingSchemaAction = MissingSchemaAction.AddWithKey
            End With
            ' Command Builder
            cmb = New SqlClient.SqlCommandBuilder(daKundenpreiseSng)
            ' DataSet fuellen
            With dsKundenpreiseSng
                ' Constraints are off while filling and switched on again afterwards; if the
                ' loaded data breaks a constraint, switching them on throws and the Catch below
                ' runs.
                .EnforceConstraints = False
            End With
            ' Fill returns the number of rows read: 0 when no price exists with this ident.
            intAnzahlKundenPreise = daKundenpreiseSng.Fill(dsKundenpreiseSng, "Kundenpreise")

            With dsKundenpreiseSng
                .EnforceConstraints = True
            End With

            ' Columns can arrive read-only from the key schema; clearing the flag lets the form
            ' write into any column, for example the new KundenPreisIdent after an insert.
            For Each dcSpalte In dsKundenpreiseSng.Tables("Kundenpreise").Columns
                dcSpalte.ReadOnly = False
            Next

        Catch ex As Exception
            ' A failure before Fill stored a count turns into -1, so Shown closes the dialog and
            ' FormClosing leaves at once without touching the parent list or the settings.
            If intAnzahlKundenPreise = 0 Then intAnzahlKundenPreise = -1

            strError(0) = Me.Name
            strError(1) = "subDBZugriff"
            strError(2) = Err.Number
            strError(3) = Err.Description
            strError(4) = "Fehler beim Datenbankzugriff"

            fctShowMessageError(strError, "Datenbankzugriff", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try

    End Sub

    ''' <summary>
    ''' Binds every control to the price row through bsKundenPreiseSng and fills the combo lists
    ''' from the shared cross-reference DataSets; must run after subDBZugriff has created the
    ''' DataSet.
    ''' </summary>
    Public Sub subDatenBindung()

        Dim strError(4) As String
        Dim dvArtikelVarianten As DataView

        Try

            ' Created here and not in subDBZugriff, so a failed read still leaves a binding source
            ' over the DataSet.
            bsKundenPreiseSng = New BindingSource
            bsKundenPreiseSng.DataSource = dsKundenpreiseSng
            bsKundenPreiseSng.DataMember = "Kundenpreise"

            ' MultiEinträge für Adressen-Liste
            With cbAdressennummer
                .BeginUpdate()
                .DisplayMember = "Adresse"
                .ValueMember = "AdressenIdent"
                .DataSource = dsCrossRefZusatz.Tables("NotizenAdressen")
                .EndUpdate()
                ' The SelectedValue binding is added after the list is set, so the combo can match
                ' the row's ident against its items.
                .DataBindings.Add("SelectedValue", bsKundenPreiseSng, "AdressenIdent")
            End With

            ' Falls back to the first entry when the bound ident matches no item or there is no
            ' row.
            If cbAdressennummer.SelectedIndex = -1 Then cbAdressennummer.SelectedIndex = 0

            ' MultiEinträge für Artikel-Liste
            With cbArtikelnummer
                .BeginUpdate()
                .DisplayMember = "Artikel"
                .ValueMember = "ArtikelIdent"
                .DataSource = dsCrossRefZusatz.Tables("NotizenArtikel")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsKundenPreiseSng, "ArtikelIdent")
            End With

            If cbArtikelnummer.SelectedIndex = -1 Then cbArtikelnummer.SelectedIndex = 0

            ' Only unblocked variants are offered, while subDoAction takes its default from the
            ' unfiltered table.
            dvArtikelVarianten = New DataView(frmArtikelSng.dsZusatzArtikelVarianten.Tables("ArtikelVarianten"))
            dvArtikelVarianten.RowFilter = "Sperre = False"

            With cbQualID1
                .BeginUpdate()
                .DisplayMember = "QualID1"
                .ValueMember = "ArtikelvariantenIdent"
                ' Display is QualID1, value is the variant ident, which the binding stores in
                ' ArtikelvariantenIdent.
                .DataSource = dvArtikelVarianten
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsKundenPreiseSng, "ArtikelvariantenIdent")
            End With

            ' Bindings with formatting enabled convert between text and the column type, so
            ' MengeBis is parsed with the current culture's number format.
            txbQualID2.DataBindings.Add("Text", bsKundenPreiseSng, "QualID2")
            nbMengeBis.DataBindings.Add("Text", bsKundenPreiseSng, "MengeBis", True)

            ' Unfiltered at this point; Shown may later narrow the view to two units.
            dvMe = New DataView(dsCrossRefArtikel.Tables("MeVK"))

            With cbMe
                .BeginUpdate()
                .DisplayMember = "MeBezeichnung"
                .ValueMember = "MeIdent"
                .DataSource = dvMe
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsKundenPreiseSng, "MEIdent")
            End With

            ' Same fallback as for the address and article boxes.
            If cbMe.SelectedIndex = -1 Then cbMe.SelectedIndex = 0

            nbKundenpreis.DataBindings.Add("Text", bsKundenPreiseSng, "Kundenpreis", True)

            ' The date boxes are bound through DBValue, which takes DBNull for an empty date; the
            ' pickers are synced by the handlers at the end of the form.
            dtxbGueltigVon.DataBindings.Add("DBValue", bsKundenPreiseSng, "GueltigVon", True)
            dtxbGueltigBis.DataBindings.Add("DBValue", bsKundenPreiseSng, "GueltigBis", True)

            ' Plain binding without formatting, so Sperre must not be DBNull when bound;
            ' subDoAction sets False for new rows.
            chbSperre.DataBindings.Add("Checked", bsKundenPreiseSng, "Sperre")

            _10txbBemerkung.DataBindings.Add("Text", bsKundenPreiseSng, "Bemerkung")

        Catch ex As Exception

            strError(0) = Me.Name
            strError(1) = "subDatenbindung"
            strError(2) = Err.Number
            strError(3) = Err.Description
            strError(4) = "Datenbindung nicht möglich"

            fctShowMessageError(strError, "Datenbindung", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try

    End Sub

    ''' <summary>
    ''' strClose tells FormClosing which branch to take; the close itself goes through the same
    ''' FormClosing handler as any other close.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        strClose = "OK"

        Me.Close()

    End Sub

    ''' <summary>
    ''' Marks the close as a cancel; FormClosing may still save after asking the user.
    ''' </summary>
    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click

        strClose = "CANCEL"

        Me.Close()

    End Sub

    ''' <summary>
    ''' Returns True when a check fails and the dialog must stay open, False when all checks pass.
    ''' Each failing check shows a message, focuses its control and returns at once; the exception
    ''' handler does not set the result, so an error returns False.
    ''' </summary>
    Public Function fctValidierung(ByVal VonWem As Object) As Boolean

        Dim dvKundenPreise As DataView
        Dim drv As DataRowView
        Dim strError(4) As String

        Dim intKundenPreisIdent As Integer
        Dim bolKundenpreisIst As Boolean = False
        Dim bolDuplikat As Boolean = False

        Try

            ' A deletion is never validated, because the row's values are not being changed.
            If Not strAktion = "DEL" Then

                If strGruppe = "Adresse" Then
                    ' Comparing with 0 by late binding also treats a missing selection (Nothing)
                    ' as 0, so an empty box counts as not chosen.
                    If cbArtikelnummer.SelectedValue = 0 Then
                        MessageBox.Show("Die Artikelbez. bzw. -Nummer darf nicht leer sein!" & vbNewLine & vbNewLine & _
                                        "Bitte den Eintrag kontrollieren!", "Kontrolle Artikelnummer", _
                                         MessageBoxButtons.OK, MessageBoxIcon.Information)

                        cbArtikelnummer.Focus()
                        fctValidierung = True
                        Exit Function
                    End If
                Else
                    If cbAdressennummer.SelectedValue = 0 Then
                        MessageBox.Show("Die Adressenbez. bzw. -Nummer darf nicht leer sein!" & vbNewLine & vbNewLine & _
                                        "Bitte den Eintrag kontrollieren!", "Kontrolle Artikelnummer", _
                                         MessageBoxButtons.OK, MessageBoxIcon.Information)

                        cbAdressennummer.Focus()
                        fctValidierung = True
                        Exit Function
                    End If
                End If

                ' Same test for the unit: no selection or ident 0 is rejected.
                If cbMe.SelectedValue = 0 Then
                    MessageBox.Show("Die Mengeneinheit darf nicht leer sein!" & vbNewLine & vbNewLine & _
                                    "Bitte den Eintrag kontrollieren!", "Kontrolle Mengeneinheit", _
                                     MessageBoxButtons.OK, MessageBoxIcon.Information)

                    cbMe.Focus()
                    fctValidierung = True
                    Exit Function
                End If

                ' The text is converted to a number for the comparison, so "0,0000" under a comma
                ' culture counts as zero and is rejected.
                If nbKundenpreis.Text = 0 Then
                    MessageBox.Show("Kundenpreis darf nicht 0 sein!" & vbNewLine & vbNewLine & _
                                    "Bitte den Eintrag kontrollieren!", "Kontrolle Kundenpreis", _
                                     MessageBoxButtons.OK, MessageBoxIcon.Information)

                    nbKundenpreis.Focus()
                    fctValidierung = True
                    Exit Function
                End If

                ' The ident of this row, used below to skip its own entry when editing.
                intKundenPreisIdent = bsKundenPreiseSng.Current("KundenpreisIdent")

                ' The comparison list is the price list held by frmArtikelSng, in both groups.
                dvKundenPreise = New DataView(frmArtikelSng.dsKundenPreiseMultiArtikel.Tables("KundenPreise"))

                ' A duplicate matches on variant, QualID2, address, unit text, MengeBis, both
                ' dates and Sperre, with DBNull read as 0 or empty; ArtikelIdent and the price are
                ' not compared. Only EDIT skips its own entry, so an unchanged COPY matches its
                ' source row and is rejected.
                For Each drv In dvKundenPreise
                    ' Beim Update den eigenen Datensatz überspringen, sonst Vergleich des primären Schlüssels auf Duplikat
                    If strAktion = "EDIT" AndAlso intKundenPreisIdent = drv("KundenpreisIdent") Then

                    ElseIf cbQualID1.SelectedValue = If(IsDBNull(drv("ArtikelvariantenIdent")), 0, drv("ArtikelvariantenIdent")) _
                        And txbQualID2.Text = If(IsDBNull(drv("QualID2")), "", drv("QualID2")) _
                        And cbAdressennummer.SelectedValue = If(IsDBNull(drv("AdressenIdent")), 0, drv("AdressenIdent")) _
                        And fctMengeneinheitText(cbMe.SelectedValue, False) = If(IsDBNull(drv("Me")), 0, drv("Me")) _
                        And CDec(nbMengeBis.Text) = If(IsDBNull(drv("MengeBis")), 0, drv("MengeBis")) _
                        And fctCheckDateMin(dtxbGueltigVon.Text) = fctCheckDateMin(drv("GueltigVon")) _
                        And fctCheckDateMax(dtxbGueltigBis.Text) = fctCheckDateMax(drv("GueltigBis")) _
                        And chbSperre.Checked = drv("Sperre") Then

                        ' The first match ends the search; its price only selects which message is
                        ' shown.
                        bolDuplikat = True
                        ' Vergleich für Preis setzen
                        If CDec(nbKundenpreis.Text) = drv("Kundenpreis") Then
                            ' Same price too: the new entry would add nothing, so the message asks
                            ' for a different price and a validity period.
                            bolKundenpreisIst = True
                        End If

                        Exit For

                    End If

                Next

                ' Both kinds of duplicate block saving; they differ only in the message text.
                If bolDuplikat Then
                    If bolKundenpreisIst Then
                        MessageBox.Show("Identischer Datensatz für Kundenpreise schon vorhanden!" & vbNewLine & _
                                        "Preis ebenfalls identisch" & vbNewLine & vbNewLine & _
                                        "Bitte den Preis anpassen und einen Gültigkeits-Zeitraum setzen!", "Duplikat vorhanden", _
                                         MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show("Identischer Datensatz für Kundenpreise schon vorhanden!" & vbNewLine & vbNewLine & _
                                        "Bei unterschiedlichen Preisen bitte" & vbNewLine & _
                                        "einen Gültigkeits-Zeitraum setzen", "Duplikat vorhanden", _
                                         MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

                    fctValidierung = True
                    Exit Function
                End If

                ' Zeitspanne plausibilisieren !!!

                If fctCheckDateMin(dtxbGueltigVon.Text) > fctCheckDateMax(dtxbGueltigBis.Text) Then
                    ' A start date after the end date is rejected; both sides pass through
                    ' fctCheckDateMin and fctCheckDateMax, so an empty date is compared through
                    ' the value the helper gives it.
                    MessageBox.Show("Das Datum für - Gültig von - ist größer" & vbNewLine & _
                                    "als das Datum für - Gültig Bis -." & vbNewLine & vbNewLine & _
                                    " Bitte Start oder Ende anpassen!", "Ungültige Zeitspanne", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Information)

                    fctValidierung = True
                    Exit Function
                End If

            End If

        Catch ex As Exception

            ' The method name in the report is "subValidierung", not the function's own name.
            strError(0) = Me.Name
            strError(1) = "subValidierung"
            strError(2) = Err.Number
            strError(3) = Err.Description
            strError(4) = "Fehler bei der Validierung"

            fctShowMessageError(strError, "Validierung", MessageBoxButtons.OK, _
                                MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try

    End Function

    ''' <summary>
    ''' Decides by action and button whether to validate and write; any failed step sets e.Cancel so
    ''' the dialog stays open with the user's input.
    ''' </summary>
    Private Sub frmKundenpreiseArtikelSng_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' No row was found for an existing price. The entry is removed from the caller's list (not
        ' after a failed read, -1) and the settings are not written.
        If intAnzahlKundenPreise < 0 And strAktion <> "NEW" Then Exit Sub
        If intAnzahlKundenPreise = 0 And strAktion <> "NEW" Then
            fctNoRecordMonitoring(0)
            ' Updates der Multi-Einträge rückgängig machen
            subUpdateMulti("DEL")
            Exit Sub
        End If
        ' EDIT and DEL change an existing row and are written only when the change check reports a
        ' change; NEW and COPY always insert unless the user discards.
        Select Case strAktion
            Case "EDIT", "DEL"
                ' Cancel with changes asks the user: Yes discards and closes, any other answer
                ' still validates and writes.
                If strClose = "CANCEL" Then
                    ' Änderungen kontrollieren
                    bsKundenPreiseSng.EndEdit()
                    ' Haben Änderungen stattgefunden
                    If fctHatGeaendert(dsKundenpreiseSng, "Kundenpreise", strAktion, "") Then
                        ' EndEdit above has committed the pending input, so the change check sees
                        ' every edit.
                        If fctCancelMonitoring(strAktion, False, False) = DialogResult.Yes Then
                            ' Löschen ignorieren und weiter
                            bsKundenPreiseSng.CancelEdit()
                        Else
                            ' Daten validieren
                            If fctValidierung("Schaltfläche") Then e.Cancel = True : Exit Sub
                            ' Daten aktualisieren
                            If fctDatenaktualisierung() Then e.Cancel = True : Exit Sub
                        End If
                    End If
                ElseIf strClose = "OK" Then
                    ' Änderungen kontrollieren
                    bsKundenPreiseSng.EndEdit()
                    ' Haben Änderungen stattgefunden
                    If fctHatGeaendert(dsKundenpreiseSng, "Kundenpreise", strAktion, "") Then
                        ' OK with changes asks for confirmation: Yes validates and writes, any
                        ' other answer drops the pending edit and closes.
                        If fctOKMonitoring(strAktion, False, False) = DialogResult.Yes Then
                            ' Daten validieren
                            If fctValidierung("Schaltfläche") Then e.Cancel = True : Exit Sub
                            ' Daten aktualisieren
                            If fctDatenaktualisierung() Then e.Cancel = True : Exit Sub
                        Else
                            ' Closes without writing anything to the database.
                            bsKundenPreiseSng.CancelEdit()
                        End If
                    End If
                End If
            ' No change check here: a new or copied row is inserted whenever the user does not
            ' discard it.
            Case "NEW", "COPY"
                ' Cancel inserts unless the user confirms discarding with Yes.
                If strClose = "CANCEL" Then
                    ' Neuen Datensatz nur bei Bestätigung ignorieren
                    If fctCancelMonitoring(strAktion, False, False) <> DialogResult.Yes Then
                        ' Daten validieren
                        If fctValidierung("Schaltfläche") Then e.Cancel = True : Exit Sub
                        ' Common-Methode zum Datensatz schreiben
                        ' Daten hinzufügen
                        If Not fctIncludeRecord() Then e.Cancel = True : Exit Sub
                    End If
                ElseIf strClose = "OK" Then
                    ' OK inserts only after the user confirms with Yes; any other answer closes
                    ' without inserting.
                    If fctOKMonitoring(strAktion, False, False) = DialogResult.Yes Then
                        ' Daten validieren
                        If fctValidierung("Schaltfläche") Then e.Cancel = True : Exit Sub
                        ' Common-Methode zum Datensatz schreiben
                        ' Daten hinzufügen
                        If Not fctIncludeRecord() Then e.Cancel = True : Exit Sub
                    End If
                End If
        End Select
        ' Einstellungen schreiben
        subSchreibenSettings()

    End Sub

    ''' <summary>
    ''' Writes the changed row through the adapter, then copies it into the caller's list. Returns
    ''' True after a concurrency conflict where the reloaded record still exists and the user
    ''' answers Yes, or after a reported error; this keeps the dialog open.
    ''' </summary>
    Public Function fctDatenaktualisierung() As Boolean

        ' Runs only for EDIT and DEL from FormClosing; new and copied rows go through
        ' fctIncludeRecord instead.
        Dim strError(4) As String

        Try

            ' Without changes nothing is written and the parent list is left alone.
            If fctHatGeaendert(dsKundenpreiseSng, "Kundenpreise", strAktion, "") Then

                ' Daten in den DataAdapter uebertragen (ohne Spaltenwerte bei UPDATE-Abfrage als Parameter)
                daKundenpreiseSng.Update(dsKundenpreiseSng, "Kundenpreise")

                ' Each action mirrors the write with its own mode; for DEL that removes the
                ' current entry from the parent list.
                Select Case strAktion
                    Case "EDIT", "NEW"
                        subUpdateMulti()
                    Case "COPY"
                        subUpdateMulti()
                    Case "DEL"
                        subUpdateMulti()
                End Select

            End If

        Catch ex As DBConcurrencyException

            ' On a conflict the row is read again to tell a row deleted elsewhere (count 0) from
            ' one changed elsewhere.
            Select Case strAktion
                Case "NEW"
                    fctNoIncludeMonitoring()
                Case "DEL"
                    ' Deleted elsewhere: the row is gone either way, so after the message the
                    ' entry is removed from the parent list.
                    If fctdsKundenpreiseArtikelSngFill() = 0 Then
                        fctDeleteNoRecordMonitoring()
                        subUpdateMulti()
                    Else
                        ' Changed elsewhere: the entry is refreshed in EDIT mode from the reloaded
                        ' values, which also replace the delete flag; Yes keeps the dialog open on
                        ' those values, any other answer closes.
                        If fctDeleteChangeRecordMonitoring() = DialogResult.Yes Then
                            subUpdateMulti("EDIT")
                            Return True
                        Else
                            subUpdateMulti("EDIT")
                        End If
                    End If
                Case "EDIT"
                    ' Row deleted elsewhere while being edited: after the message its entry is
                    ' removed from the parent list.
                    If fctdsKundenpreiseArtikelSngFill() = 0 Then
                        fctEditNoRecordMonitoring()
                        subUpdateMulti("DEL")
                    Else
                        ' Yes keeps the dialog open showing the reloaded values; any other answer
                        ' copies them into the parent list and closes.
                        If fctEditChangeRecordMonitoring() = DialogResult.Yes Then
                            Return True
                        Else
                            subUpdateMulti()
                        End If
                    End If
            End Select

        Catch ex As Exception

            ' Any other error is reported and keeps the dialog open through the True result.
            strError(0) = Me.Name
            strError(1) = "subDatenaktualisierung"
            strError(2) = Err.Number
            strError(3) = Err.Description
            strError(4) = "Probleme beim Aktualisieren der Daten"

            fctShowMessageError(strError, "Datenaktualisierung", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            ' Success and handled conflicts fall through and return the default False.
            Return True

        End Try

    End Function

    ''' <summary>
    ''' Reloads the price row with the adapter's original select and returns the new row count.
    ''' </summary>
    Public Function fctdsKundenpreiseArtikelSngFill() As Integer

        ' Clearing first drops the edited row, so the reload shows only database values.
        dsKundenpreiseSng.Clear()

        ' DataSet fuellen
        dsKundenpreiseSng.EnforceConstraints = False
        ' The count is stored as well, so a later close sees 0 and takes FormClosing's no-record
        ' branch.
        intAnzahlKundenPreise = daKundenpreiseSng.Fill(dsKundenpreiseSng, "Kundenpreise")
        dsKundenpreiseSng.EnforceConstraints = True
        Return intAnzahlKundenPreise

    End Function

    ''' <summary>
    ''' Mirrors the price row into the parent form's list so it matches the database without a
    ''' reload. The optional argument replaces strAktion for the mirroring step only.
    ''' </summary>
    Public Sub subUpdateMulti(Optional ByVal strWert As String = "")

        ' Example: an EDIT conflict with a deleted row passes "DEL", so the entry is removed, but
        ' the final block still runs in EDIT mode and re-sorts the list.
        Dim strAktionMulti As String = IIf(strWert.Length > 0, strWert, strAktion)

        Dim drNewKundenpreisSng As DataRow
        Dim dtKundenpreiseMultiEinheit As DataTable
        Dim strGroupedBezeichnung As String
        Dim strGroupedNummer As String
        Dim bsMe As BindingSource
        Dim bsArtikelCross As BindingSource
        Dim bsAdressenCross As BindingSource

        Dim drv As DataRowView
        Dim strADGroupedBezeichnung As String
        Dim strADGroupedNummer As String
        Dim dblPositionArtikel As Double
        Dim dblPositionAdresse As Double

        ' The lookup sources supply unit text, article and address numbers and names for the list
        ' row; each is positioned with Find on the ident stored in the price row.
        bsMe = New BindingSource
        bsArtikelCross = New BindingSource
        bsAdressenCross = New BindingSource

        ' A deletion needs no display values, so the lookups are positioned only for the other
        ' actions.
        Select Case strAktionMulti
            Case "NEW", "COPY", "EDIT"
                bsMe.DataSource = dsCrossRefArtikel
                bsMe.DataMember = "MeAlle"
                ' MeAlle is searched here, not the MeVK table behind the combo.
                bsMe.Position = bsMe.Find("MeIdent", bsKundenPreiseSng.Current("MeIdent"))
                bsArtikelCross.DataSource = dsCrossRefArtikel
                bsArtikelCross.DataMember = "ArtikelCross"
                bsArtikelCross.Position = bsArtikelCross.Find("ArtikelIdent", bsKundenPreiseSng.Current("ArtikelIdent"))
                bsAdressenCross.DataSource = dsCrossRefAdressen
                bsAdressenCross.DataMember = "AdressenCross"
                bsAdressenCross.Position = bsAdressenCross.Find("AdressenIdent", bsKundenPreiseSng.Current("AdressenIdent"))
        End Select

        Select Case strAktionMulti

            ' A new or copied price becomes a new row in the table of the form that owns the list,
            ' chosen by group.
            Case "NEW", "COPY"
                dtKundenpreiseMultiEinheit = Nothing
                Select Case strGruppe
                    Case "Artikel"
                        dtKundenpreiseMultiEinheit = frmArtikelSng.dsKundenPreiseMultiArtikel.Tables("Kundenpreise")
                    Case "Adresse"
                        dtKundenpreiseMultiEinheit = frmAdressenSng.dsKundenPreiseMultiAdressen.Tables("Kundenpreise")
                End Select
                ' NewRow takes the target table's schema, so every column assigned below must
                ' exist in that table.
                drNewKundenpreisSng = dtKundenpreiseMultiEinheit.NewRow
                With drNewKundenpreisSng
                    .Item("KundenPreisIdent") = bsKundenPreiseSng.Current("KundenPreisIdent")
                    .Item("AdressenIdent") = bsKundenPreiseSng.Current("AdressenIdent")
                    .Item("Adressennummer") = bsAdressenCross.Current("Adressennummer")
                    .Item("ArtikelIdent") = bsKundenPreiseSng.Current("ArtikelIdent")
                    .Item("ArtikelNummer") = bsArtikelCross.Current("ArtikelNummer")
                    .Item("ArtikelvariantenIdent") = bsKundenPreiseSng.Current("ArtikelvariantenIdent")
                    .Item("QualID1") = cbQualID1.Text
                    .Item("QualID2") = bsKundenPreiseSng.Current("QualId2")
                    ' MengeBis 0 or DBNull becomes DBNull in the list, matching the insert
                    ' procedure's rule.
                    .Item("MengeBis") = IIf(IsDBNull(bsKundenPreiseSng.Current("MengeBis")) _
                                            OrElse bsKundenPreiseSng.Current("MengeBis") = 0, DBNull.Value, _
                                            bsKundenPreiseSng.Current("MengeBis"))
                    ' Ten integer digits and three decimals (separator from the current culture),
                    ' such as 12.5 becoming 0000000012.500, so a text sort on MengeBisString ranks
                    ' 5 before 12; an open quantity gets "für alle weiteren", which sorts after
                    ' all digits.
                    .Item("MengeBisString") = IIf(IsDBNull(bsKundenPreiseSng.Current("MengeBis")) _
                                             OrElse bsKundenPreiseSng.Current("MengeBis") = 0, "für alle weiteren", _
                                             String.Format("{0:0000000000.000}", bsKundenPreiseSng.Current("MengeBis")))
                    ' The list shows the short unit text, which fctValidierung compares against
                    ' the Me column.
                    .Item("ME") = bsMe.Current("MeBezeichnungKurz")
                    .Item("KundenPreis") = bsKundenPreiseSng.Current("KundenPreis")
                    .Item("GueltigVon") = bsKundenPreiseSng.Current("GueltigVon")
                    .Item("GueltigBis") = bsKundenPreiseSng.Current("GueltigBis")
                    .Item("Sperre") = bsKundenPreiseSng.Current("Sperre")
                    ' Aktiv is derived from both dates and the block mark by
                    ' fctAktivPreiseRabatte, so the list shows whether the price is currently in
                    ' force.
                    .Item("Aktiv") = fctAktivPreiseRabatte(bsKundenPreiseSng.Current("GueltigVon"), _
                                                            bsKundenPreiseSng.Current("GueltigBis"), _
                                                            bsKundenPreiseSng.Current("Sperre"))
                    ' The grouping texts describe the variable side: the article in the "Adresse"
                    ' group, the address otherwise. DBNull parts become empty and Trim only strips
                    ' the ends.
                    If strGruppe = "Adresse" Then
                        strGroupedBezeichnung = IIf((bsArtikelCross.Current("ArtikelBezeichnung1")) Is System.DBNull.Value, "", bsArtikelCross.Current("ArtikelBezeichnung1")) & " " & _
                                                IIf((bsArtikelCross.Current("ArtikelBezeichnung2")) Is System.DBNull.Value, "", bsArtikelCross.Current("ArtikelBezeichnung2")) & " - " & _
                                                IIf((bsArtikelCross.Current("ArtikelNummer")) Is System.DBNull.Value, "", bsArtikelCross.Current("ArtikelNummer"))
                        .Item("GroupedBezeichnung") = strGroupedBezeichnung.Trim
                        ' Example: description "Schraube", empty second line, number "A7" gives
                        ' "Schraube  - A7" and "A7 - Schraube".
                        strGroupedNummer = If((bsArtikelCross.Current("ArtikelNummer")) Is System.DBNull.Value, "", bsArtikelCross.Current("ArtikelNummer")) & " - " & _
                                           If((bsArtikelCross.Current("ArtikelBezeichnung1")) Is System.DBNull.Value, "", bsArtikelCross.Current("ArtikelBezeichnung1")) & " " & _
                                           If((bsArtikelCross.Current("ArtikelBezeichnung2")) Is System.DBNull.Value, "", bsArtikelCross.Current("ArtikelBezeichnung2"))
                        .Item("GroupedNummer") = strGroupedNummer.Trim
                    Else
                        strGroupedBezeichnung = IIf((bsAdressenCross.Current("Adresse")) Is System.DBNull.Value, "", bsAdressenCross.Current("Adresse")) & " " & _
                                                IIf((bsAdressenCross.Current("Adresse2")) Is System.DBNull.Value, "", bsAdressenCross.Current("Adresse2")) & " - " & _
                                                IIf((bsAdressenCross.Current("AdressenNummer")) Is System.DBNull.Value, "", bsAdressenCross.Current("AdressenNummer"))
                        .Item("GroupedBezeichnung") = strGroupedBezeichnung.Trim
                        strGroupedNummer = If((bsAdressenCross.Current("AdressenNummer")) Is System.DBNull.Value, "", bsAdressenCross.Current("AdressenNummer")) & " - " & _
                                           If((bsAdressenCross.Current("Adresse")) Is System.DBNull.Value, "", bsAdressenCross.Current("Adresse")) & " " & _
                                           If((bsAdressenCross.Current("Adresse2")) Is System.DBNull.Value, "", bsAdressenCross.Current("Adresse2"))
                        .Item("GroupedNummer") = strGroupedNummer.Trim
                    End If
                End With

                ' Neuen Eintrag einfügen
                dtKundenpreiseMultiEinheit.Rows.Add(drNewKundenpreisSng)

                ' EndEdit finishes the edit on the added row.
                drNewKundenpreisSng.EndEdit()

                drNewKundenpreisSng = Nothing

            ' Editing overwrites the parent list's current entry, so the parent must still be
            ' positioned on the entry this dialog was opened for.
            Case "EDIT"

                drv = Nothing

                Select Case strGruppe
                    Case "Artikel"
                        ' The DataRowView of the parent's current position; its changes reach the
                        ' list's table when EndEdit runs below.
                        drv = CType(frmArtikelSng.bsKundenPreiseMultiArtikel.Current, DataRowView)
                    Case "Adresse"
                        drv = CType(frmAdressenSng.bsKundenPreiseMultiAdressen.Current, DataRowView)
                End Select

                ' Same fields as for a new row, taken from the price row and the positioned
                ' lookups.
                With drv
                    .Item("KundenPreisIdent") = bsKundenPreiseSng.Current("KundenPreisIdent")
                    .Item("AdressenIdent") = bsKundenPreiseSng.Current("AdressenIdent")
                    .Item("Adressennummer") = bsAdressenCross.Current("Adressennummer")
                    .Item("ArtikelIdent") = bsKundenPreiseSng.Current("ArtikelIdent")
                    .Item("ArtikelNummer") = bsArtikelCross.Current("ArtikelNummer")
                    .Item("ArtikelvariantenIdent") = bsKundenPreiseSng.Current("ArtikelvariantenIdent")
                    .Item("QualID1") = cbQualID1.Text
                    .Item("QualID2") = bsKundenPreiseSng.Current("QualId2")
                    ' Here zero and negative quantities both become the open quantity "für alle
                    ' weiteren".
                    .Item("MengeBis") = IIf(IsDBNull(bsKundenPreiseSng.Current("MengeBis")) _
                                             OrElse (bsKundenPreiseSng.Current("MengeBis") <= 0), DBNull.Value, _
                                             bsKundenPreiseSng.Current("MengeBis"))
                    .Item("MengeBisString") = IIf(IsDBNull(bsKundenPreiseSng.Current("MengeBis")) _
                                             OrElse (bsKundenPreiseSng.Current("MengeBis") <= 0), "für alle weiteren", _
                                             String.Format("{0:0000000000.000}", bsKundenPreiseSng.Current("MengeBis")))
                    .Item("ME") = bsMe.Current("MeBezeichnungKurz")
                    .Item("KundenPreis") = bsKundenPreiseSng.Current("KundenPreis")
                    .Item("GueltigVon") = bsKundenPreiseSng.Current("GueltigVon")
                    .Item("GueltigBis") = bsKundenPreiseSng.Current("GueltigBis")
                    .Item("Sperre") = bsKundenPreiseSng.Current("Sperre")
                    .Item("Aktiv") = fctAktivPreiseRabatte(bsKundenPreiseSng.Current("GueltigVon"), _
                                                            bsKundenPreiseSng.Current("GueltigBis"), _
                                                            bsKundenPreiseSng.Current("Sperre"))

                    If strGruppe = "Adresse" Then
                        strADGroupedBezeichnung = IIf((bsArtikelCross.Current("ArtikelBezeichnung1")) Is _
                                                System.DBNull.Value, "", bsArtikelCross.Current("ArtikelBezeichnung1")) & " " & _
                                                IIf((bsArtikelCross.Current("ArtikelBezeichnung2")) Is _
                                                System.DBNull.Value, "", bsArtikelCross.Current("ArtikelBezeichnung2")) & " - " & _
                                                IIf((bsArtikelCross.Current("ArtikelNummer")) Is _
                                                System.DBNull.Value, "", bsArtikelCross.Current("ArtikelNummer"))
                        .Item("GroupedBezeichnung") = strADGroupedBezeichnung.Trim()
                        strADGroupedNummer = If((bsArtikelCross.Current("ArtikelNummer")) Is _
                                                System.DBNull.Value, "", bsArtikelCross.Current("ArtikelNummer")) & " - " & _
                                                If((bsArtikelCross.Current("ArtikelBezeichnung1")) Is _
                                                System.DBNull.Value, "", bsArtikelCross.Current("ArtikelBezeichnung1")) & " " & _
                                                If((bsArtikelCross.Current("ArtikelBezeichnung2")) Is _
                                                System.DBNull.Value, "", bsArtikelCross.Current("ArtikelBezeichnung2"))
                        .Item("GroupedNummer") = strADGroupedNummer.Trim()

                    Else
                        strADGroupedBezeichnung = IIf((bsAdressenCross.Current("Adresse")) Is _
                                                System.DBNull.Value, "", bsAdressenCross.Current("Adresse")) & " " & _
                                                IIf((bsAdressenCross.Current("Adresse2")) Is _
                                                System.DBNull.Value, "", bsAdressenCross.Current("Adresse2")) & " - " & _
                                                IIf((bsAdressenCross.Current("AdressenNummer")) Is _
                                                System.DBNull.Value, "", bsAdressenCross.Current("AdressenNummer"))
                        .Item("GroupedBezeichnung") = strADGroupedBezeichnung.Trim()
                        strADGroupedNummer = If((bsAdressenCross.Current("AdressenNummer")) Is _
                                                System.DBNull.Value, "", bsAdressenCross.Current("AdressenNummer")) & " - " & _
                                                If((bsAdressenCross.Current("Adresse")) Is _
                                                System.DBNull.Value, "", bsAdressenCross.Current("Adresse")) & " " & _
                                                If((bsAdressenCross.Current("Adresse2")) Is _
                                                System.DBNull.Value, "", bsAdressenCross.Current("Adresse2"))
                        .Item("GroupedNummer") = strADGroupedNummer.Trim()
                    End If

                End With

                ' Commits the edit on the list row so the parent grid shows the new values.
                drv.EndEdit()

                drv = Nothing

            ' Removes the parent's current entry and moves to the previous one.
            Case "DEL"

                Select Case strGruppe
                    Case "Artikel"
                        ' EndEdit after RemoveCurrent finishes any edit left open on the parent's
                        ' binding source.
                        frmArtikelSng.bsKundenPreiseMultiArtikel.RemoveCurrent()
                        frmArtikelSng.bsKundenPreiseMultiArtikel.EndEdit()
                        frmArtikelSng.bsKundenPreiseMultiArtikel.MovePrevious()
                    Case "Adresse"
                        frmAdressenSng.bsKundenPreiseMultiAdressen.RemoveCurrent()
                        frmAdressenSng.bsKundenPreiseMultiAdressen.EndEdit()
                        frmAdressenSng.bsKundenPreiseMultiAdressen.MovePrevious()
                End Select

        End Select

        ' This switch reads strAktion, not the passed mode, so a real deletion skips the re-sort
        ' while a mirrored "DEL" from an edit does not.
        Select Case strAktion
            Case "DEL"
            Case Else
                ' Konkordanz wieder herstellen
                Select Case strGruppe
                    ' The entry's index is looked up by ident, the list is sorted by the variable
                    ' side, quantity text, variants, price and dates, and the index found is then
                    ' assigned as the position.
                    Case "Adresse" : dblPositionAdresse = frmAdressenSng.bsKundenPreiseMultiAdressen.Find("KundenPreisIdent", intKundenPreisIdent) : frmAdressenSng.bsKundenPreiseMultiAdressen.Sort = "ArtikelIdent Asc, MengeBisString Asc, QualID1 Asc, QualID2 Asc, KundenPreis Asc, GueltigVon Asc, GueltigBis Asc" : frmAdressenSng.bsKundenPreiseMultiAdressen.Position = CInt(dblPositionAdresse)
                    Case "Artikel" : dblPositionArtikel = frmArtikelSng.bsKundenPreiseMultiArtikel.Find("KundenPreisIdent", intKundenPreisIdent) : frmArtikelSng.bsKundenPreiseMultiArtikel.Sort = "AdressenIdent Asc, MengeBisString Asc, QualID1 Asc, QualID2 Asc, KundenPreis Asc, GueltigVon Asc, GueltigBis Asc" : frmArtikelSng.bsKundenPreiseMultiArtikel.Position = CInt(dblPositionArtikel)
                End Select

                ' The parent form rebuilds its grouping with subLoadGroup after the list changed.
                If strGruppe = "Adresse" Then
                    My.Forms.frmAdressenSng.subLoadGroup()
                Else
                    My.Forms.frmArtikelSng.subLoadGroup()
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Inserts the price through usp_IdentityNewKundenPreise and returns True on success. An error
    ''' shows a message and returns the default False, which keeps the dialog open.
    ''' </summary>
    Function fctIncludeRecord() As Boolean

        Dim cmd As SqlClient.SqlCommand
        Dim strError(4) As String
        ' Verbindung zur Datenbank uebernehmen
        Try

            ' Verbindung zu Datenbank

            con.ConnectionString = strConnectionString

            cmd = New SqlClient.SqlCommand

            With cmd
                .Connection = con
                .CommandType = CommandType.StoredProcedure
                .CommandText = "usp_IdentityNewKundenPreise"
                With .Parameters

                    ' Every value comes from the bound row; the delete flags are not passed.
                    .Add("@AdressenIdent", SqlDbType.Int).Value = bsKundenPreiseSng.Current("AdressenIdent")
                    .Add("@ArtikelIdent", SqlDbType.Int).Value = bsKundenPreiseSng.Current("ArtikelIdent")

                    .Add("@ArtikelvariantenIdent", SqlDbType.Int).Value = bsKundenPreiseSng.Current("ArtikelvariantenIdent")
                    .Add("@QualID2", SqlDbType.VarChar, 10).Value = bsKundenPreiseSng.Current("QualID2")
                    ' MengeBis 0 wird als Null behandelt
                    .Add("@MengeBis", SqlDbType.Decimal, 9).Value = _
                        IIf(IsDBNull(bsKundenPreiseSng.Current("MengeBis")) _
                        OrElse bsKundenPreiseSng.Current("MengeBis") = 0, _
                        DBNull.Value, bsKundenPreiseSng.Current("MengeBis"))
                    ' The unit goes in as SmallInt and the price as Money, taken from the row as
                    ' they stand.
                    .Add("@MEIdent", SqlDbType.SmallInt).Value = bsKundenPreiseSng.Current("MEIdent")
                    .Add("@Kundenpreis", SqlDbType.Money).Value = bsKundenPreiseSng.Current("Kundenpreis")
                    .Add("@GueltigVon", SqlDbType.Date).Value = bsKundenPreiseSng.Current("GueltigVon")
                    .Add("@GueltigBis", SqlDbType.Date).Value = bsKundenPreiseSng.Current("GueltigBis")
                    .Add("@Sperre", SqlDbType.Bit).Value = bsKundenPreiseSng.Current("Sperre")
                    .Add("@Bemerkung", SqlDbType.Text).Value = bsKundenPreiseSng.Current("Bemerkung")
                    ' The output parameter returns the ident the database assigned to the new row.
                    .Add("@identity", SqlDbType.Int).Direction = ParameterDirection.Output
                End With
            End With
            ' Opened only when closed; the Finally block closes it on every path.
            If con.State = ConnectionState.Closed Then con.Open()
            cmd.ExecuteNonQuery()

            ' Autonummer-Wert in DataSet setzen
            bsKundenPreiseSng.Current("KundenPreisIdent") = cmd.Parameters("@identity").Value
            ' The field takes the new ident too, so subUpdateMulti can find the new entry in the
            ' parent list for positioning.
            intKundenPreisIdent = cmd.Parameters("@identity").Value

            ' With strAktion NEW or COPY this adds the new row to the parent list.
            subUpdateMulti()

            Return True

        Catch ex As Exception

            strError(0) = Me.Name
            strError(1) = "fctIncludeRecord"
            strError(2) = Err.Number
            strError(3) = Err.Description
            strError(4) = "Anlegen eines Datensatzes nicht möglich"

            fctShowMessageError(strError, "Neue Notiz", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)

        Finally

            ' Runs after success and after failure, so the connection never stays open past this
            ' method.
            con.Close()

        End Try

    End Function

    ''' <summary>
    ''' Restores size and location stored under scope "A"; an empty size means nothing has been
    ''' stored and the designer's size stays.
    ''' </summary>
    Public Sub subLesenSettings()

        Dim strError(4) As String
        Dim sizGroesse As Size

        'Einstellungen Größe des Frames 

        Try
            ' The size is read once for the emptiness test and once more for the assignment.
            sizGroesse = fctReadSize("frmKundenpreiseSng_Size", "A", Nothing)
            If Not sizGroesse.IsEmpty Then
                Me.Size = fctReadSize("frmKundenpreiseSng_Size", "A", Nothing)
                Me.Location = fctReadPoint("frmKundenpreiseSng_Location", "A", Nothing)
            End If

        Catch ex As Exception

            strError(0) = Me.Name
            strError(1) = "subLesenSettings"
            strError(2) = Err.Number
            strError(3) = Err.Description
            strError(4) = "Einstellungen für das Frame lassen sich nicht lesen"

            fctShowMessageError(strError, "Einstellungen", MessageBoxButtons.OK, _
                                MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)

            ' On a read error a zero size is stored, so the next start sees an empty size and
            ' keeps the default.
            subWriteSize("frmKundenpreiseSng_Size", New Size(0, 0), "A", Nothing)
            bolSizeReset = True


        End Try

    End Sub

    ''' <summary>
    ''' Saves size and location under the same keys that subLesenSettings reads; runs at the end of
    ''' FormClosing.
    ''' </summary>
    Public Sub subSchreibenSettings()

        Dim strError(4) As String
        ' After a reset the zero size written at load must stay, so nothing is saved.
        If bolSizeReset = True Then Exit Sub

        Try
            ' Einstellungen Größe des Frames 
            subWriteSize("frmKundenpreiseSng_Size", Me.Size, "A", Nothing)
            subWritePoint("frmKundenpreiseSng_Location", Me.Location, "A", Nothing)

        Catch ex As Exception

            strError(0) = Me.Name
            strError(1) = "subSchreibenSettings"
            strError(2) = Err.Number
            strError(3) = Err.Description
            strError(4) = "Einstellungen für das Frame lassen sich nicht schreiben"

            fctShowMessageError(strError, "Einstellungen", MessageBoxButtons.OK, _
                                MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)

        End Try

    End Sub

    ''' <summary>
    ''' Keeps the date box and the row in step with the picker, including when Load sets the picker.
    ''' </summary>
    Private Sub dtpGueltigVon_TextChanged(sender As Object, e As EventArgs) Handles dtpGueltigVon.ValueChanged

        dtxbGueltigVon.DBValue = dtpGueltigVon.Value
        ' The row is written directly, so the new date is in the row without waiting for the text
        ' box binding to validate.
        bsKundenPreiseSng.Current("GueltigVon") = dtpGueltigVon.Value

    End Sub

    Private Sub dtpGueltigbis_TextChanged(sender As Object, e As EventArgs) Handles dtpGueltigBis.ValueChanged

        dtxbGueltigBis.DBValue = dtpGueltigBis.Value
        bsKundenPreiseSng.Current("GueltigBis") = dtpGueltigBis.Value

    End Sub

    ''' <summary>
    ''' A date typed by hand is copied to the picker, whose ValueChanged handler writes it into the
    ''' row.
    ''' </summary>
    Private Sub dtxbGueltigVon_LostFocus(sender As Object, e As EventArgs) Handles dtxbGueltigVon.LostFocus

        If IsDate(dtxbGueltigVon.Text) Then
            dtpGueltigVon.Value = dtxbGueltigVon.DBValue
            ' Runs the whole validation at once, not only the date check, so any failing check
            ' shows its message when the date box loses focus; the result is ignored.
            fctValidierung(sender)
        End If

    End Sub

    Private Sub dtxbGueltigbis_LostFocus(sender As Object, e As EventArgs) Handles dtxbGueltigBis.LostFocus

        If IsDate(dtxbGueltigBis.Text) Then
            dtpGueltigBis.Value = dtxbGueltigBis.DBValue
            fctValidierung(sender)
        End If

    End Sub

    ''' <summary>
    ''' Right-click opens a search dialog; on OK the chosen ident is set as the combo's value, and
    ''' Using disposes the dialog on every path.
    ''' </summary>
    Private Sub cbAdressennummer_MouseDown(sender As Object, e As MouseEventArgs) Handles cbAdressennummer.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Try
                Using frmADSMMulti = New frmAdressenSMMulti
                    ' Any result other than OK leaves the selection unchanged.
                    If frmADSMMulti.ShowDialog() = DialogResult.OK Then
                        cbAdressennummer.SelectedValue = frmADSMMulti.AdressIdent
                    End If
                End Using
            Catch ex As Exception
                MessageBox.Show(Me.Name & " cbAdressennummer_MouseDown")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same search for articles, taking the ident from ArtikelSMMulti_ArtikelIdent.
    ''' </summary>
    Private Sub cbArtikelnummer_MouseDown(sender As Object, e As MouseEventArgs) Handles cbArtikelnummer.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Try
                Using frmARSMMulti = New frmArtikelSMMulti
                    If frmARSMMulti.ShowDialog() = DialogResult.OK Then
                        cbArtikelnummer.SelectedValue = frmARSMMulti.ArtikelSMMulti_ArtikelIdent
                    End If
                End Using
            Catch ex As Exception
                MessageBox.Show(Me.Name & " cbArtikelnummer_MouseDown")
            End Try
        End If
    End Sub

End Class
