' Dialog for a single stock position, one row of the Lager table, of an article. It is opened with
' one of the actions NEW, EDIT, DEL or COPY, and the caller sets the LagerSng_ properties before
' showing it. Load reads the window settings and start values, loads the row through
' usp_SelectLagerSng, binds the controls to it through bsLagerSng and then applies the action.
' Closing is where data is saved: FormClosing asks for confirmation and validates, then writes
' edits and deletions through the data adapter and new or copied positions through
' usp_IdentityNewLager. subUpdateMulti then copies the result into the article form's tables and
' the shared data pool, and the methods coordinate through strAktion, intAnzahlLager and strClose.
Option Compare Text

''' <summary>
''' Option Compare Text makes every string comparison in this file ignore case, so an action passed
''' as "new" or "Del" takes the same Select Case branches and If tests as the upper-case spelling.
''' </summary>
Public Class frmLagerSng

    'Deklarationsteil
    Private daLagerSng As SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Holds one table, "Lager", with the position read by its LagerIdent; every bound control
    ''' reads and writes it through bsLagerSng.
    ''' </summary>
    Private dsLagerSng As DataSet
    Private cmd As SqlClient.SqlCommand
    ''' <summary>
    ''' The command builder derives the adapter's update, insert and delete commands from the select
    ''' command, which needs the key columns loaded by AddWithKey in subDBZugriff.
    ''' </summary>
    Private cmb As SqlClient.SqlCommandBuilder
    Private con As SqlClient.SqlConnection
    ''' <summary>
    ''' The Current row of this binding source is the row that subDoAction, fctDatenaktualisierung,
    ''' fctIncludeRecord and subUpdateMulti read and write.
    ''' </summary>
    Private bsLagerSng As BindingSource
    ''' <summary>
    ''' Number of rows returned by the last Fill. 0 means the position no longer exists and -1 marks
    ''' a failed read; Shown and FormClosing handle both values differently from a normal count.
    ''' </summary>
    Private intAnzahlLager As Integer
    ''' <summary>
    ''' Copied from LagerSng_Aktion in subLesenStartwerte and expected to be NEW, EDIT, DEL or COPY;
    ''' any other value gets the edit title and no action in subDoAction.
    ''' </summary>
    Private strAktion As String
    Private strGruppe As String
    Private intAllgemeinIdent As Integer
    Private intKundenPreisIdent As Integer
    Private bolDelFlagArtikelIdent As Boolean
    ''' <summary>
    ''' Set by the OK and Abbrechen handlers and read in FormClosing. Because it starts as CANCEL,
    ''' closing the window any other way is handled like Abbrechen.
    ''' </summary>
    Private strClose As String = "CANCEL"
    ''' <summary>
    ''' True after the settings could not be read. subSchreibenSettings then writes nothing, so the
    ''' 0 x 0 size stored in subLesenSettings remains and the next start keeps the designer layout.
    ''' </summary>
    Private bolSizeReset As Boolean = False

    'Declaration of uebergebene Properties
    Public Property LagerSng_LagerIdent As Integer
    ''' <summary>
    ''' These properties are input from the caller and must be set before the form is shown, because
    ''' Load reads them; LagerSng_LagerIdent is also written back by fctIncludeRecord after an
    ''' insert.
    ''' </summary>
    Public Property LagerSng_ArtikelIdent As Integer
    Public Property LagerSng_Aktion As String
    ''' <summary>
    ''' Unit idents. Unless the setting StrgMeVariabel is true, subLesenStartwerte replaces
    ''' LagerSng_LagerMe with LagerSng_VKMe; Shown compares it with the unit stored in the loaded
    ''' row.
    ''' </summary>
    Public Property LagerSng_VKMe As Int16
    Public Property LagerSng_LagerMe As Int16

    ''' <summary>
    ''' The value is kept in a String field, so each Get and Set converts between Integer and String
    ''' under VB's implicit conversion.
    ''' </summary>
    Private _LagerSng_ArtikelvariantenIdent As String
    Public Property LagerSng_ArtikelvariantenIdent As Integer
        Get
            Return _LagerSng_ArtikelvariantenIdent
        End Get
        Set(value As Integer)
            _LagerSng_ArtikelvariantenIdent = value
        End Set
    End Property

    ''' <summary>
    ''' Selects the supplier in cbLieferantennummer at the end of Load; this overrides the supplier
    ''' picked by subDoAction.
    ''' </summary>
    Public Property LagerSng_LieferantenIdent As Integer
    ''' <summary>
    ''' In read-only mode the OK button is disabled and Enter triggers Abbrechen.
    ''' </summary>
    Public Property LagerSng_OnlyRead As Boolean
    ''' <summary>
    ''' Chooses the lookup sources. With True, articles come from dsDatenPool and variants from
    ''' dsTempPool.Tables("Varianten"); with False, both lists come from the open frmArtikelSng.
    ''' </summary>
    Public Property LagerSng_AusBuchung As Boolean
    ''' <summary>
    ''' Opens the position without the article form. Variants and suppliers then come from
    ''' dsDatenPool, the article form's lists are neither read nor changed, and Shown locks the
    ''' three selection boxes.
    ''' </summary>
    Public Property LagerSng_DirektAnzeige As Boolean

    ''' <summary>
    ''' Refers to the same view that cbQualID1 shows, so setting its RowFilter in
    ''' subLieferantenfilter narrows the visible variants to the chosen supplier.
    ''' </summary>
    Private dvQualID1 As DataView
    Private dvLieferantennummer As DataView
    Private dvLagerMe As DataView
    ''' <summary>
    ''' Unit ident of the row right after subDoAction; for NEW this is the passed unit. Shown
    ''' compares it with LagerSng_LagerMe.
    ''' </summary>
    Private LagerMeOrig As Integer = 0
    ''' <summary>
    ''' Stays 0 while subDatenBindung and subDoAction fill and select the combo boxes, so the
    ''' SelectedIndexChanged events they raise do not filter the variant list. Load sets it to 1
    ''' before the final supplier selection.
    ''' </summary>
    Private Start As Integer = 0

    ''' <summary>
    ''' The order of the calls matters: the data pool must exist before subDatenBindung reads
    ''' dsDatenPool, strAktion must be set before subDoAction branches on it, and subDoAction needs
    ''' the binding source that subDatenBindung creates.
    ''' </summary>
    Private Sub frmLager_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Mono closes a modal form as soon as a button's DialogResult is set, before the button's Click
        ' runs; Abbrechen closes the form through its own handler.
        btnAbbrechen.DialogResult = DialogResult.None
        'Aufbau Datenbank-Connections für die Artikel-Lagerplatznummern
        modDB.MakeDatenPool(False)

        'Fensterposition und größe lesen
        subLesenSettings()

        'Startwerte lesen und aktion festlegen
        subLesenStartwerte()

        'Lesen aus Artikeldatenbank
        subDBZugriff()

        'Bindung setzen
        subDatenBindung()

        'Bewegen der Records bei Start-Value Lieferant(27.10.13)
        subDoAction()

        ' When the Fill returned no row, Current is Nothing and LagerMeOrig keeps 0.
        If bsLagerSng.Current IsNot Nothing Then LagerMeOrig = bsLagerSng.Current("LagerMeIdent")

        'checkde QualID1,2 und LIDs
        lblQualID1.Text = modSettings.fctReadString("StrgLagerQualID1Name", "S")
        lblQualID2.Text = modSettings.fctReadString("StrgLagerQualID2Name", "S")
        ' The captions of the two quality fields and the five location fields come from settings,
        ' as does whether each of them is visible.
        panQualID1.Visible = modSettings.subReadBoolean("StrgLagerQualID1Aktiv", "S")
        panQualID2.Visible = modSettings.subReadBoolean("StrgLagerQualID2Aktiv", "S")
        lblLID1.Text = modSettings.fctReadString("StrgLagerLID1Name", "S")
        lblLID2.Text = modSettings.fctReadString("StrgLagerLID2Name", "S")
        lblLID3.Text = modSettings.fctReadString("StrgLagerLID3Name", "S")
        lblLID4.Text = modSettings.fctReadString("StrgLagerLID4Name", "S")
        lblLID5.Text = modSettings.fctReadString("StrgLagerLID5Name", "S")

        'Splitcontainer minimieren und anzeige optimieren
        If Not modSettings.subReadBoolean("StrgLagerLID4Aktiv", "S") And Not modSettings.subReadBoolean("StrgLagerLID5Aktiv", "S") Then
            ' The second panel of each container is treated as holding all later LID fields, so it
            ' collapses only when every one of them is inactive. Example: with LID1 and LID2
            ' active and LID3 to LID5 off, the first test collapses scLID3__LID4.Panel2, the
            ' second collapses scLID2__LID3.Panel2, and the third shows scLID2__LID3.Panel1 and
            ' keeps scLID1__LID2.Panel2 open.
            scLID3__LID4.Panel2Collapsed = True
        Else
            scLID4__LID5.Panel1Collapsed = Not modSettings.subReadBoolean("StrgLagerLID4Aktiv", "S")
            scLID4__LID5.Panel2Collapsed = Not modSettings.subReadBoolean("StrgLagerLID5Aktiv", "S")
        End If
        If Not modSettings.subReadBoolean("StrgLagerLID3Aktiv", "S") And Not modSettings.subReadBoolean("StrgLagerLID4Aktiv", "S") And Not modSettings.subReadBoolean("StrgLagerLID5Aktiv", "S") Then
            scLID2__LID3.Panel2Collapsed = True
        Else
            scLID3__LID4.Panel1Collapsed = Not modSettings.subReadBoolean("StrgLagerLID3Aktiv", "S")
            scLID3__LID4.Panel2Collapsed = Not (modSettings.subReadBoolean("StrgLagerLID4Aktiv", "S") OrElse modSettings.subReadBoolean("StrgLagerLID5Aktiv", "S"))
        End If
        If Not modSettings.subReadBoolean("StrgLagerLID2Aktiv", "S") And Not modSettings.subReadBoolean("StrgLagerLID3Aktiv", "S") And Not modSettings.subReadBoolean("StrgLagerLID4Aktiv", "S") And Not modSettings.subReadBoolean("StrgLagerLID5Aktiv", "S") Then
            scLID1__LID2.Panel2Collapsed = True
        Else
            scLID2__LID3.Panel1Collapsed = Not modSettings.subReadBoolean("StrgLagerLID2Aktiv", "S")
            scLID2__LID3.Panel2Collapsed = Not (modSettings.subReadBoolean("StrgLagerLID3Aktiv", "S") OrElse modSettings.subReadBoolean("StrgLagerLID4Aktiv", "S") OrElse modSettings.subReadBoolean("StrgLagerLID5Aktiv", "S"))
        End If
        ' LID1 only needs its own panel in the outermost container, so it is set last and without
        ' a test on the later fields.
        scLID1__LID2.Panel1Collapsed = Not modSettings.subReadBoolean("StrgLagerLID1Aktiv", "S")

        'call ControlStyle
        modStyleAndEvents.subControlStyle(Me, False, IIf(strAktion = "DEL" Or LagerSng_OnlyRead, True, False))

        Me.Icon = My.Resources.Shipping

        'Suchmaske deaktivieren
        cbArtikelnummer.Enabled = False 'nach change DB

        'Schalten DropDownList
        cbLagerMe.DropDownStyle = ComboBoxStyle.Simple
        ' The unit box starts as a locked plain box that only displays the bound unit; Shown
        ' unlocks it only when the stored unit differs from the passed one.
        cbLagerMe.Enabled = False

        'Lieferanten - SelectedValue
        Start = 1
        ' Start was 0 when subDatenBindung and subDoAction changed the supplier, so the filter is
        ' applied here by hand. NEW first selects the first supplier; EDIT filters by the supplier
        ' chosen in subDoAction. DEL and COPY keep the full variant list at this point.
        Select Case strAktion
            Case "NEW"
                cbLieferantennummer.SelectedIndex = 0
                subLieferantenfilter()
            Case "EDIT"
                subLieferantenfilter()
            Case Else
        End Select
        ' Start is now 1, so when this changes the selected index, SelectedIndexChanged filters
        ' the variant list to this supplier; the variant is selected afterwards so that it is
        ' inside the filtered list.
        cbLieferantennummer.SelectedValue = LagerSng_LieferantenIdent
        'Lagermlösung
        cbQualID1.SelectedValue = LagerSng_ArtikelvariantenIdent
        ' Enter now closes through Abbrechen, and without OK FormClosing only ever sees CANCEL.
        If LagerSng_OnlyRead = True Then
            Me.AcceptButton = btnAbbrechen
            btnOK.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Runs once the form is visible, after all of Load.
    ''' </summary>
    Private Sub frmLagerSng_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        'Sicherstellen, dass Dialog geschlossen wird bei delete und intanzahl = 0
        If intAnzahlLager <= 0 And strAktion <> "NEW" Then
            ' For NEW no row is read, so a count of 0 is expected and the form stays open. In the
            ' other cases FormClosing sees the count and handles it before any confirmation
            ' dialog.
            Me.Close()
        End If
        ' Both calls run; the second one wins, so QualID2 ends up with the focus.
        nbLagerBestand.Focus()
        txbQualID2.Focus()

        'Einstellen Lagerme_ident wenn tatsächliche <> Original
        If strAktion <> "NEW" Then
            ' The box is reduced to the two units and sorted by ident, so index 0 is the smaller
            ' one. Example: LagerMeOrig 3 and passed unit 5 give the filter "MeIdent = 3 Or
            ' MeIdent = 5" and index 0 selects 3; with 5 stored and 3 passed, index 1 selects 5.
            ' In both cases the stored unit stays selected, and the user can switch to the passed
            ' one.
            If LagerMeOrig <> LagerSng_LagerMe Then
                cbLagerMe.DropDownStyle = ComboBoxStyle.DropDownList
                cbLagerMe.Enabled = True
                dvLagerMe.RowFilter = "MeIdent = " & LagerMeOrig & " Or MeIdent = " & LagerSng_LagerMe
                dvLagerMe.Sort = "MeIdent"
                If LagerMeOrig < LagerSng_LagerMe Then
                    cbLagerMe.SelectedIndex = 0
                Else
                    cbLagerMe.SelectedIndex = 1
                End If
            End If
        End If
        'Kontrollieren der Record-Veränderunegn beim Einbinden der Daten
        modFunktionen.fctHatGeaendert(dsLagerSng, "Lager", strAktion)

        ' In direct display the article, supplier and variant of the position are fixed: the boxes
        ' become disabled plain boxes that only show the current text.
        If LagerSng_DirektAnzeige Then
            cbArtikelnummer.Enabled = False
            cbArtikelnummer.DropDownStyle = ComboBoxStyle.Simple
            cbLieferantennummer.Enabled = False
            cbLieferantennummer.DropDownStyle = ComboBoxStyle.Simple
            cbQualID1.Enabled = False
            cbQualID1.DropDownStyle = ComboBoxStyle.Simple
        End If

    End Sub

    ''' <summary>
    ''' Runs in Load before the data is read; it only sets the unit, the action and the window
    ''' title.
    ''' </summary>
    Public Sub subLesenStartwerte()

        'Lesen der Start-Parameter
        Try

            'Steuerung Lager-Me
            If modSettings.subReadBoolean("StrgMeVariabel", "A") = False Then
                ' Without variable units the stock unit always equals the sales unit passed by the
                ' caller.
                LagerSng_LagerMe = LagerSng_VKMe
            End If

            'Form-Name abfragen und Aktion selektieren
            strAktion = LagerSng_Aktion

            'form-Text abfragen
            Dim strTextForm As String = "Lager-Positionen"
            ' The title depends only on the action; unknown actions get the same title as EDIT.
            Select Case strAktion
                Case "NEW"
                    Me.Text = strTextForm & " neu anlegen"
                Case "DEL"
                    Me.Text = strTextForm & " - löschen"
                Case "COPY"
                    Me.Text = strTextForm & " - kopieren"
                Case "EDIT"
                    Me.Text = strTextForm & " - anzeigen / bearbeiten"
                Case Else
                    Me.Text = strTextForm & " - anzeigen / bearbeiten"
            End Select

        Catch ex As Exception

            Dim strCaption As String = "Start-Parameter"
            Dim strFehler As String() = New String(4) {}
            strFehler(0) = Me.Name
            strFehler(1) = "subLesenStartwerte"
            strFehler(2) = Err.Number
            strFehler(3) = Err.Description
            strFehler(4) = "Fehler bei der Startwert-Übergabe"
            modDialoge.fctShowMessageError(strFehler, strCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' Must run after subDatenBindung, because every branch uses bsLagerSng or the bound combo
    ''' boxes.
    ''' </summary>
    Public Sub subDoAction()

        Try
            'ausführen der Aktion
            Select Case strAktion

                Case "EDIT" 'muss nach der Datenbindung gemacht werden, da sonst die Fehlermeldung  
                    'Selektieren der Lieferanten- und Sortennummer aus Übersicht ..
                    If LagerSng_DirektAnzeige = False Then
                        Dim dvView As DataView = Nothing
                        If LagerSng_AusBuchung = True Then
                            dvView = New DataView(dsTempPool.Tables("Varianten"))
                        Else
                            dvView = New DataView(frmArtikelSng.dsZusatzArtikelVarianten.Tables("ArtikelVarianten"))
                        End If
                        dvView.Sort = "ArtikelvariantenIdent"
                        Dim foundIndex = dvView.Find(bsLagerSng.Current("ArtikelvariantenIdent"))
                        If foundIndex <> -1 Then
                            cbLieferantennummer.SelectedValue = dvView(foundIndex)("LieferantenIdent")
                            cbQualID1.SelectedValue = dvView(foundIndex)("ArtikelvariantenIdent")
                        End If
                    Else
                        ' In direct display the caller's variant ident is used, not the one from
                        ' the row.
                        Dim dvView As New DataView(dsDatenPool.Tables("ArtikelVarianten"))
                        dvView.Sort = "ArtikelvariantenIdent"
                        Dim foundIndex = dvView.Find(LagerSng_ArtikelvariantenIdent)
                        If foundIndex <> -1 Then
                            cbLieferantennummer.SelectedValue = dvView(foundIndex)("LieferantenIdent")
                            cbQualID1.SelectedValue = dvView(foundIndex)("ArtikelvariantenIdent")
                        End If
                    End If
                Case "NEW"
                    ' AddNew adds an empty row to the Lager table and makes it Current. The lines
                    ' below give it the passed unit, article and variant, a stock of 0, no delete
                    ' flag, the configured default QualID2 and no block, setting each value on the
                    ' row and on its control.
                    bsLagerSng.AddNew()
                    bsLagerSng.Current("LagerMeIdent") = LagerSng_LagerMe
                    cbLagerMe.SelectedValue = LagerSng_LagerMe
                    bsLagerSng.Current("ArtikelIdent") = LagerSng_ArtikelIdent
                    cbArtikelnummer.SelectedValue = LagerSng_ArtikelIdent
                    bsLagerSng.Current("ArtikelvariantenIdent") = LagerSng_ArtikelvariantenIdent
                    cbQualID1.SelectedValue = LagerSng_ArtikelvariantenIdent
                    bsLagerSng.Current("LagerBestand") = 0
                    nbLagerBestand.Text = "0,0000"
                    bsLagerSng.Current("DelFlag") = False
                    'standard from variablen
                    txbQualID2.Text = modSettings.fctReadString("DefLagerQualID2", "S")
                    bsLagerSng.Current("QualID2") = modSettings.fctReadString("DefLagerQualID2", "S")
                    bsLagerSng.Current("Sperre") = False
                    chbSperre.Checked = False
                Case "DEL"

                    ' The position is not removed from the table: the delete flag is set and
                    ' EndEdit commits it, so the row becomes Modified. fctHatGeaendert therefore
                    ' reports a change at closing, and daLagerSng.Update sends an UPDATE for the
                    ' row, not a DELETE.
                    bsLagerSng.Current("DelFlag") = True
                    bsLagerSng.EndEdit()
                    Dim dvView As DataView = Nothing
                    If LagerSng_AusBuchung = True Then
                        dvView = New DataView(dsTempPool.Tables("Varianten"))
                    Else
                        dvView = New DataView(frmArtikelSng.dsZusatzArtikelVarianten.Tables("ArtikelVarianten"))
                    End If
                    dvView.Sort = "ArtikelvariantenIdent"
                    Dim foundIndex = dvView.Find(bsLagerSng.Current("ArtikelvariantenIdent"))
                    If foundIndex <> -1 Then
                        cbLieferantennummer.SelectedValue = dvView(foundIndex)("LieferantenIdent")
                        cbQualID1.SelectedValue = dvView(foundIndex)("ArtikelvariantenIdent")
                    End If

                ' Nothing is changed here: the loaded row stays as it is, and FormClosing inserts
                ' its values as a new position through fctIncludeRecord.
                Case "COPY"

                Case Else

            End Select

        Catch ex As Exception

            Dim strCaption As String = "Aktionen ausführen"
            Dim strFehler As String() = New String(4) {}
            strFehler(0) = Me.Name
            strFehler(1) = "subDoAction"
            strFehler(2) = Err.Number
            strFehler(3) = Err.Description
            strFehler(4) = "Fehler bei der Startwert-Übergabe"
            modDialoge.fctShowMessageError(strFehler, strCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' Reads the position into dsLagerSng and keeps the adapter that fctDatenaktualisierung and
    ''' fctdsLagerSngFill use later.
    ''' </summary>
    Public Sub subDBZugriff()

        Try
            Dim strSQL As String = modDB.strConnectionString   'Connectionstring festlegen
            con = New SqlClient.SqlConnection 'connection erstellen
            con.ConnectionString = strSQL

            dsLagerSng = New DataSet 'Dataset erstellen

            cmd = New SqlClient.SqlCommand 'command erstellen
            cmd.Connection = con
            ' The stored procedure receives LagerSng_LagerIdent and is expected to return at most
            ' the one matching row.
            cmd.CommandType = Data.CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectLagerSng"

            With cmd
                .Parameters.Add("@LagerIdent", SqlDbType.Int).Value = LagerSng_LagerIdent
            End With

            daLagerSng = New SqlClient.SqlDataAdapter(cmd)  'dataadapter
            ' AddWithKey loads the primary key with the schema; the command builder needs it to
            ' generate the update command.
            daLagerSng.MissingSchemaAction = MissingSchemaAction.AddWithKey
            cmb = New SqlClient.SqlCommandBuilder(daLagerSng) 'comandbuilder

            ' Constraints are switched off during the Fill and back on afterwards, so the loaded
            ' rows are checked once at the end and not row by row.
            dsLagerSng.EnforceConstraints = False 'bindung ds/da
            intAnzahlLager = daLagerSng.Fill(dsLagerSng, "Lager")
            dsLagerSng.EnforceConstraints = True

            ' AddWithKey can mark columns from the schema as read-only; all columns are opened so
            ' that subDoAction and fctDatenaktualisierung can write every field.
            For Each Col As DataColumn In dsLagerSng.Tables("Lager").Columns
                Col.ReadOnly = False
            Next

        Catch ex As Exception
            ' A failed read leaves the count at 0, which would mean a missing row; -1 tells Shown
            ' to close the form and FormClosing to leave the overviews unchanged.
            If intAnzahlLager = 0 Then intAnzahlLager = -1

            Dim strCaption As String = "Datenbankzugriff"
            Dim strFehler As String() = New String(4) {}
            strFehler(0) = Me.Name
            strFehler(1) = "subDBZugriff"
            strFehler(2) = Err.Number
            strFehler(3) = Err.Description
            strFehler(4) = "Fehler beim Datenbankzugriff"
            modDialoge.fctShowMessageError(strFehler, strCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' Builds bsLagerSng and binds every control. For each combo box the list source and its
    ''' members are set before the SelectedValue binding is added, so the binding can find the
    ''' value.
    ''' </summary>
    Public Sub subDatenBindung()

        Try

            'Aufbau des Binding-Source
            bsLagerSng = New BindingSource
            bsLagerSng.DataSource = dsLagerSng
            bsLagerSng.DataMember = "Lager"

            'Datenbindung Artikelnummer /-bezeichnung
            Dim dvView As DataView = Nothing
            ' The article list comes from the data pool in posting mode; otherwise the article
            ' form's variant table is used, which also has an ArtikelIdent column.
            If LagerSng_AusBuchung = True Then
                dvView = New DataView(dsDatenPool.Tables("Artikel"))
            Else
                dvView = New DataView(frmArtikelSng.dsZusatzArtikelVarianten.Tables("ArtikelVarianten"))
            End If
            With cbArtikelnummer
                .BeginUpdate()
                ' The shown text depends on the source, because the two tables have different
                ' display columns.
                .DisplayMember = IIf(LagerSng_AusBuchung = True, "KurzBezeichnungNummer", "KurzNameArtikel")
                .ValueMember = "ArtikelIdent"
                .DataSource = dvView
                .EndUpdate()
                'Datenbindung (wsprünglich)
                .DataBindings.Add("SelectedValue", bsLagerSng, "ArtikelIdent")
            End With
            ' If no entry matches the bound article, for example because the table is still empty
            ' before a NEW row is added, the first article is selected.
            If cbArtikelnummer.SelectedIndex = -1 Then cbArtikelnummer.SelectedIndex = 0

            If LagerSng_DirektAnzeige = False Then

                'Datenbindung Lieferantenname / Lagermaterialbezeichnung
                Dim dtArtikelVarianten As DataTable = Nothing
                Dim dtArtikelVariantenCpy As DataTable = Nothing
                Dim dvViewVarianten As DataView = Nothing
                Dim dsDataset As New DataSet
                ' The supplier list is built from a copy of the variant table, so removing
                ' duplicates below does not touch the table that other views still show.
                If LagerSng_AusBuchung = True Then
                    dtArtikelVarianten = dsTempPool.Tables("Varianten")
                    dtArtikelVariantenCpy = dtArtikelVarianten.Copy
                    dsDataset.Tables.Add(dtArtikelVariantenCpy)
                    dvViewVarianten = New DataView(dsDataset.Tables(0))
                    dvViewVarianten.AllowDelete = True
                Else
                    dtArtikelVarianten = frmArtikelSng.dsZusatzArtikelVarianten.Tables("ArtikelVarianten")
                    dtArtikelVariantenCpy = dtArtikelVarianten.Copy
                    dsDataset.Tables.Add(dtArtikelVariantenCpy)
                    dvViewVarianten = New DataView(dsDataset.Tables(0))
                    dvViewVarianten.AllowDelete = True
                End If
                Dim ht As New Hashtable
                ' Each supplier is kept once. The loop runs backwards so that a deletion does not
                ' skip a row, and the kept row is the last one of each supplier. Example:
                ' suppliers 5, 7, 5 at indices 0 to 2 keep index 2 (5) and index 1 (7) and delete
                ' index 0.
                For I As Integer = dvViewVarianten.Count - 1 To 0 Step -1
                    If ht.ContainsKey(dvViewVarianten(I)("LieferantenIdent")) Then
                        dvViewVarianten(I).Delete()
                    Else
                        If Not ht.ContainsKey(dvViewVarianten(I)("LieferantenIdent")) Then
                            ht.Add(dvViewVarianten(I)("LieferantenIdent"), "1")
                        End If
                    End If
                Next
                ' A new view on the copied table; the rows deleted above are left out by the
                ' view's default row-state filter, so each supplier appears once.
                dvLieferantennummer = New DataView(dsDataset.Tables(0))
                dvLieferantennummer.RowFilter = ""
                With cbLieferantennummer
                    .BeginUpdate()
                    .DataSource = dvLieferantennummer
                    .DisplayMember = IIf(LagerSng_AusBuchung = True, "AdressenKurzkennung", "KurzNameLieferant")
                    .ValueMember = "LieferantenIdent"
                    .EndUpdate()
                End With
                ' The supplier box starts at 0, which fctValidierung treats as no supplier;
                ' subDoAction or Load replace it with the actual supplier.
                cbLieferantennummer.SelectedValue = 0

                Dim dvViewVariant As DataView = Nothing
                If LagerSng_AusBuchung = True Then
                    dvViewVariant = New DataView(dsTempPool.Tables("Varianten"))
                Else
                    dvViewVariant = New DataView(frmArtikelSng.dsZusatzArtikelVarianten.Tables("ArtikelVarianten"))
                End If
                dvViewVariant.RowFilter = ""
                ' The variant view is not the deduplicated copy but a view on the original variant
                ' table, so every variant of every supplier can be shown.
                dvQualID1 = dvViewVariant
                With cbQualID1
                    .DataSource = dvViewVariant
                    .DisplayMember = "QualID1"
                    .ValueMember = "ArtikelvariantenIdent"
                    .EndUpdate()
                    .DataBindings.Add("SelectedValue", bsLagerSng, "ArtikelvariantenIdent")
                End With
                ' Starts on the first variant; for an existing row subDoAction and Load then
                ' select the stored one.
                cbQualID1.SelectedIndex = 0

            Else
                'Datenbindung Lieferantenname / Lagermaterialbezeichnung
                dvLieferantennummer = New DataView(dsDatenPool.Tables("Lieferanten"))
                ' In direct display all suppliers from the data pool are listed, not only those
                ' with variants of this article.
                dvLieferantennummer.RowFilter = ""
                With cbLieferantennummer
                    .BeginUpdate()
                    .DataSource = dvLieferantennummer
                    .DisplayMember = IIf(LagerSng_AusBuchung = True, "AdressenKurzkennung", "KurzNameLieferant")
                    .ValueMember = "LieferantenIdent"
                    .EndUpdate()
                End With
                cbLieferantennummer.SelectedValue = 0

                ' Likewise all variants from the data pool; Load narrows them to the supplier once
                ' Start is 1.
                Dim dvViewVariant As New DataView(dsDatenPool.Tables("ArtikelVarianten"))
                dvViewVariant.RowFilter = ""
                dvQualID1 = dvViewVariant
                With cbQualID1
                    .DataSource = dvViewVariant
                    .DisplayMember = "QualID1"
                    .ValueMember = "ArtikelvariantenIdent"
                    .EndUpdate()
                    .DataBindings.Add("SelectedValue", bsLagerSng, "ArtikelvariantenIdent")
                End With
                cbQualID1.SelectedIndex = 0

            End If

            'Datenbindung Lagerpositionen
            txbQualID2.DataBindings.Add("Text", bsLagerSng, "QualID2")
            nbLagerBestand.DataBindings.Add("Text", bsLagerSng, "LagerBestand")

            ' Units come from the cross-reference table MeLager, with MeIdent as the value bound
            ' to LagerMeIdent.
            dvLagerMe = New DataView(dsCrossRefArtikel.Tables("MeLager"))

            With cbLagerMe
                .BeginUpdate()
                .DataSource = dvLagerMe
                .DisplayMember = "MeBezeichnung"
                .ValueMember = "MeIdent"
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsLagerSng, "LagerMeIdent")
            End With
            ' If the bound unit is not in the list, for example before a NEW row exists, the first
            ' unit is selected.
            If cbLagerMe.SelectedIndex = -1 Then cbLagerMe.SelectedIndex = 0

            'Datenbindung Lagerpositionen

            txbLID1.DataBindings.Add("Text", bsLagerSng, "LID1")
            txbLID2.DataBindings.Add("Text", bsLagerSng, "LID2")
            txbLID3.DataBindings.Add("Text", bsLagerSng, "LID3")
            txbLID4.DataBindings.Add("Text", bsLagerSng, "LID4")
            txbLID5.DataBindings.Add("Text", bsLagerSng, "LID5")

            ' These bindings write back into the Lager row; fctDatenaktualisierung and
            ' fctIncludeRecord read the values from that row, not from the controls.
            chbSperre.DataBindings.Add("Checked", bsLagerSng, "Sperre")
            _10txbBemerkung.DataBindings.Add("Text", bsLagerSng, "Bemerkung")

        Catch ex As Exception
            ' The full exception text is shown first, and then the general error dialog with the
            ' method name and message.
            MessageBox.Show(ex.ToString)
            Dim strCaption As String = "Datenbindung"
            Dim strFehler As String() = New String(4) {}
            strFehler(0) = Me.Name
            strFehler(1) = "subDatenbindung"
            strFehler(2) = Err.Number
            strFehler(3) = Err.Description
            strFehler(4) = "Datenbindung nicht möglich"
            modDialoge.fctShowMessageError(strFehler, strCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' Only records the choice. Confirmation, validation and saving all happen in FormClosing,
    ''' which can still cancel the close.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        strClose = "OK"
        Me.Close()
    End Sub

    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        strClose = "CANCEL"
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns True when a check fails, after showing the message and focusing the box; FormClosing
    ''' then cancels the close. Without a failure no Return is reached and the function returns
    ''' False. DEL skips both checks, because a flagged position does not need a supplier or a
    ''' variant.
    ''' </summary>
    Public Function fctValidierung(VonWem As Object) As Boolean

        Try
            If strAktion <> "DEL" Then
                ' The comparison is late-bound, so an empty selection (Nothing) also counts as 0
                ' and fails this check.
                If cbLieferantennummer.SelectedValue = 0 Then
                    MessageBox.Show("Die Lieferanten-Bezeichnung darf nicht leer sein!" & vbNewLine & vbNewLine & "Bitte den Eintrag kontrollieren!", "Kontrolle Lieferant", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    cbLieferantennummer.Focus()
                    Return True
                End If
                ' A missing variant or an ident of 0 or less fails, as happens when the filtered
                ' variant list has no entry for the chosen supplier.
                If cbQualID1.SelectedValue = Nothing OrElse cbQualID1.SelectedValue <= 0 Then
                    MessageBox.Show("Die Güte darf nicht leer sein!" & vbNewLine & vbNewLine & "Bitte den Eintrag kontrollieren!", "Kontrolle Güte", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    cbQualID1.Focus()
                    Return True
                End If
            End If
        Catch ex As Exception
            ' After an exception the message is shown and the function returns False, so the close
            ' continues.
            Dim strcaption As String = "Validierung"
            Dim strFehler As String() = New String(4) {}
            strFehler(0) = Me.Name
            strFehler(1) = "subValidierung"
            strFehler(2) = Err.Number
            strFehler(3) = Err.Description
            strFehler(4) = "Fehler bei der Validierung"
            modDialoge.fctShowMessageError(strFehler, strcaption, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try

    End Function

    ''' <summary>
    ''' This is where data is saved. A missing row is handled first; after that the action and the
    ''' button decide between discarding, saving through fctDatenaktualisierung and inserting
    ''' through fctIncludeRecord. The window settings are saved only when the method reaches its
    ''' end.
    ''' </summary>
    Private Sub frmLagerSng_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        'Prüfen, ob Löschen bei intanzahl = 0
        Dim dlgResult As DialogResult
        ' No row was found for an existing position, so it is removed from the overviews. The
        ' window settings are not saved in this case. One whose read failed (-1) stays.
        If intAnzahlLager < 0 And strAktion <> "NEW" Then Exit Sub
        If intAnzahlLager = 0 And strAktion <> "NEW" Then
            modDialoge.fctNoRecordMonitoring(0)
            subUpdateMulti("DEL")
            Exit Sub
        End If
        Select Case strAktion
            Case "EDIT", "DEL"
                ' EDIT and DEL ask only when the row has changed. A DEL row always has, because
                ' subDoAction set its delete flag. After Abbrechen, Yes discards the edit and any
                ' other answer saves.
                If strClose = "CANCEL" Then
                    bsLagerSng.EndEdit()
                    If modFunktionen.fctHatGeaendert(dsLagerSng, "Lager", strAktion) = True Then
                        'Abbruch-Meldung vorbereiten und anzeigen
                        dlgResult = modDialoge.fctCancelMonitoring(strAktion, False, False)
                        If dlgResult = Windows.Forms.DialogResult.Yes Then
                            'Records abweisen
                            bsLagerSng.CancelEdit()
                        Else
                            ' A failed check or a True from fctDatenaktualisierung sets e.Cancel,
                            ' so the form stays open for correction or with the reloaded data.
                            If fctValidierung("Schaltfläche") = True Then : e.Cancel = True : Exit Sub : End If
                            If fctDatenaktualisierung() = True Then : e.Cancel = True : Exit Sub : End If
                        End If
                    End If
                ElseIf strClose = "OK" Then
                    ' After OK the meaning of the answer is reversed: Yes saves, any other answer
                    ' discards the edit.
                    bsLagerSng.EndEdit()
                    If modFunktionen.fctHatGeaendert(dsLagerSng, "Lager", strAktion) = True Then
                        'OK-Meldung vorbereiten und anzeigen
                        dlgResult = modDialoge.fctOKMonitoring(strAktion, False, False)
                        If dlgResult = Windows.Forms.DialogResult.Yes Then
                            If fctValidierung("Schaltfläche") = True Then : e.Cancel = True : Exit Sub : End If
                            If fctDatenaktualisierung() = True Then : e.Cancel = True : Exit Sub : End If
                        Else
                            'Records abweisen
                            bsLagerSng.CancelEdit()
                        End If
                    End If
                End If
            ' NEW and COPY do not check for changes; after Abbrechen, Yes discards without
            ' writing, and any other answer validates and inserts. After OK only Yes inserts.
            Case "NEW", "COPY"
                If strClose = "CANCEL" Then
                    'Abbruch-Meldung vorbereiten und anzeigen
                    dlgResult = modDialoge.fctCancelMonitoring(strAktion, False, False)
                    If dlgResult = Windows.Forms.DialogResult.Yes Then
                        'Records abweisen
                    Else
                        If fctValidierung("Schaltfläche") = True Then : e.Cancel = True : Exit Sub : End If
                        ' fctIncludeRecord has no handler of its own, so a database error during
                        ' the insert ends this event with that exception.
                        fctIncludeRecord()
                    End If
                ElseIf strClose = "OK" Then
                    'OK-Meldung vorbereiten und anzeigen
                    dlgResult = modDialoge.fctOKMonitoring(strAktion, False, False)
                    If dlgResult = Windows.Forms.DialogResult.Yes Then
                        If fctValidierung("Schaltfläche") = True Then : e.Cancel = True : Exit Sub : End If
                        fctIncludeRecord()
                    End If
                End If
            Case Else
        End Select
        'Sichern von Fensterposition und - größe
        subSchreibenSettings()

    End Sub

    Public Function fctDatenaktualisierung() As Boolean

        Try
            'geänderte Daten aktualisieren
            bsLagerSng.Current("LID1") = IIf(IsDBNull(bsLagerSng.Current("LID1")) OrElse Len(bsLagerSng.Current("LID1")) = 0, DBNull.Value, bsLagerSng.Current("LID1"))
            bsLagerSng.Current("LID2") = IIf(IsDBNull(bsLagerSng.Current("LID2")) OrElse Len(bsLagerSng.Current("LID2")) = 0, DBNull.Value, bsLagerSng.Current("LID2"))
            bsLagerSng.Current("LID3") = IIf(IsDBNull(bsLagerSng.Current("LID3")) OrElse Len(bsLagerSng.Current("LID3")) = 0, DBNull.Value, bsLagerSng.Current("LID3"))
            bsLagerSng.Current("LID4") = IIf(IsDBNull(bsLagerSng.Current("LID4")) OrElse Len(bsLagerSng.Current("LID4")) = 0, DBNull.Value, bsLagerSng.Current("LID4"))
            bsLagerSng.Current("LID5") = IIf(IsDBNull(bsLagerSng.Current("LID5")) OrElse Len(bsLagerSng.Current("LID5")) = 0, DBNull.Value, bsLagerSng.Current("LID5"))
            'Update Datbase
            If fctHatGeaendert(dsLagerSng, "Lager", strAktion) = True Then
                daLagerSng.Update(dsLagerSng, "Lager")
                ' Every action mirrors the saved row into the overviews using strAktion; for DEL,
                ' subUpdateMulti removes the position from them.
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
            ' The update affected no row because the row in the database no longer matches the
            ' loaded one. The position is then reread with fctdsLagerSngFill, which replaces the
            ' bound values. A COPY has no branch and returns False. Other exceptions are not
            ' caught here.
            Select Case strAktion
                Case "NEW"
                    modDialoge.fctNoIncludeMonitoring()
                Case "DEL"
                    'Prüfen, ob tatsächlich gelöscht werden kann Neubildung intAnzahlArtikel und Löschen
                    ' No row left means it is already gone, so only the overviews are updated.
                    If fctdsLagerSngFill() = 0 Then
                        modDialoge.fctDeleteNoRecordMonitoring()
                        subUpdateMulti()
                    Else
                        ' The position still exists but was changed elsewhere. Yes refreshes the
                        ' overviews with the reloaded values and returns True, so the form stays
                        ' open with them; any other answer refreshes the overviews the same way
                        ' and lets the form close.
                        Dim dlgResult As DialogResult = modDialoge.fctDeleteChangeRecordMonitoring()
                        If dlgResult = Windows.Forms.DialogResult.Yes Then
                            subUpdateMulti("EDIT")
                            fctDatenaktualisierung = True
                            Exit Function
                        Else
                            subUpdateMulti("EDIT")
                        End If

                    End If
                Case "EDIT"
                    ' The position was removed elsewhere, so it is also removed from the
                    ' overviews.
                    If fctdsLagerSngFill() = 0 Then
                        modDialoge.fctEditNoRecordMonitoring()
                        subUpdateMulti("DEL")
                    Else
                        ' Yes keeps the form open with the reloaded row; any other answer copies
                        ' the reloaded values into the overviews and lets the form close.
                        Dim dlgResult As DialogResult = modDialoge.fctEditChangeRecordMonitoring()
                        If dlgResult = Windows.Forms.DialogResult.Yes Then
                            fctDatenaktualisierung = True
                            Exit Function
                        Else
                            'Neubildung der Recordsets 
                            subUpdateMulti()
                        End If
                    End If
            End Select
        End Try

    End Function

    ''' <summary>
    ''' Rereads the position with the adapter's unchanged select command and the same LagerIdent.
    ''' The count is stored in intAnzahlLager as well as returned, so a later FormClosing sees the
    ''' current state.
    ''' </summary>
    Public Function fctdsLagerSngFill() As Integer

        dsLagerSng.Clear()
        dsLagerSng.EnforceConstraints = False

        intAnzahlLager = daLagerSng.Fill(dsLagerSng, "Lager")
        dsLagerSng.EnforceConstraints = True

        Return intAnzahlLager

    End Function

    'Update der benötigten Informationen in den Daten-Views 
    Public Sub subUpdateMulti(Optional ByVal strWert As String = "")

        Try

            ' An explicit strWert overrides the form's action, so a conflict can update the
            ' overviews as EDIT or DEL. Example: subUpdateMulti("DEL") removes the position even
            ' when strAktion is EDIT.
            Dim strActionSet As String = IIf(strWert.Length > 0, strWert, strAktion)
            Dim bsLieferantenDat As New BindingSource
            Dim bsLieferantenVar As New BindingSource
            Dim bsArtikel As New BindingSource
            Dim bsMe As New BindingSource
            Dim bsListBox As New BindingSource

            'Aufbau der Listbox-Informationen bei Bedarf (bei NEW und EDIT)
            Select Case strActionSet
                ' Looks up the variant, article, supplier and unit rows that belong to the
                ' position, for the display columns written below. These lookups need the article
                ' form and are skipped in direct display.
                Case "NEW", "COPY", "EDIT"
                    If LagerSng_DirektAnzeige = False Then
                        bsListBox.DataSource = frmArtikelSng.dsZusatzArtikelVarianten
                        bsListBox.DataMember = "ArtikelVarianten"
                        bsListBox.Position = bsListBox.Find("ArtikelvariantenIdent", bsLagerSng.Current("ArtikelvariantenIdent"))
                        bsArtikel.DataSource = dsDatenPool
                        bsArtikel.DataMember = "Artikel"
                        bsArtikel.Position = bsArtikel.Find("ArtikelIdent", bsLagerSng.Current("ArtikelIdent"))
                        bsLieferantenDat.DataSource = dsDatenPool
                        bsLieferantenDat.DataMember = "Lieferanten"
                        ' The supplier is taken from the variant row found above, not from the
                        ' supplier box.
                        bsLieferantenDat.Position = bsLieferantenDat.Find("LieferantenIdent", bsListBox.Current("LieferantenIdent"))
                        bsMe.DataSource = dsCrossRefArtikel
                        bsMe.DataMember = "MeAlle"
                        ' The unit comes from the table MeAlle, which provides MeBezeichnungKurz
                        ' for both overviews.
                        bsMe.Position = bsMe.Find("MeIdent", bsLagerSng.Current("LagerMeIdent"))
                    End If
                Case Else
            End Select
            'Update der dv anhand bsLief.Current("LieferantenIdent") - Index Update gesamter Verbundsindizes !!???
            Select Case strActionSet
                Case "NEW", "COPY"
                    Dim dtLager As DataTable = Nothing
                    ' The article form's list of positions gets a new row whose empty locations
                    ' are NULL, just as in the database.
                    dtLager = frmArtikelSng.dsZusatzLager.Tables("Lager")
                    Dim drLager As DataRow = dtLager.NewRow
                    With drLager
                        .Item("LagerIdent") = bsLagerSng.Current("LagerIdent")
                        .Item("ArtikelIdent") = bsLagerSng.Current("ArtikelIdent")
                        .Item("ArtikelVariantenIdent") = bsLagerSng.Current("ArtikelvariantenIdent")
                        .Item("QualID1") = cbQualID1.Text
                        .Item("QualID2") = bsLagerSng.Current("QualID2")
                        .Item("LID1") = IIf(IsDBNull(bsLagerSng.Current("LID1")) OrElse Len(bsLagerSng.Current("LID1")) = 0, DBNull.Value, bsLagerSng.Current("LID1"))
                        .Item("LID2") = IIf(IsDBNull(bsLagerSng.Current("LID2")) OrElse Len(bsLagerSng.Current("LID2")) = 0, DBNull.Value, bsLagerSng.Current("LID2"))
                        .Item("LID3") = IIf(IsDBNull(bsLagerSng.Current("LID3")) OrElse Len(bsLagerSng.Current("LID3")) = 0, DBNull.Value, bsLagerSng.Current("LID3"))
                        .Item("LID4") = IIf(IsDBNull(bsLagerSng.Current("LID4")) OrElse Len(bsLagerSng.Current("LID4")) = 0, DBNull.Value, bsLagerSng.Current("LID4"))
                        .Item("LID5") = IIf(IsDBNull(bsLagerSng.Current("LID5")) OrElse Len(bsLagerSng.Current("LID5")) = 0, DBNull.Value, bsLagerSng.Current("LID5"))
                        .Item("LagerMe") = bsMe.Current("MeBezeichnungKurz")
                        .Item("LagerBestand") = IIf(IsDBNull(bsLagerSng.Current("LagerBestand")) = True OrElse bsLagerSng.Current("LagerBestand") = 0, 0, bsLagerSng.Current("LagerBestand"))
                        .Item("Sperre") = bsLagerSng.Current("Sperre")

                    End With
                    ' The row is added first and its edit then closed, so it counts as an Added
                    ' row in the article form's table.
                    dtLager.Rows.Add(drLager)
                    drLager.EndEdit()
                    drLager = Nothing
                    'dv-Lager
                    Dim dvLager As DataView = New DataView(dsDatenPool.Tables("Lager"))
                    'Adding new row
                    Dim dvRowView As DataRowView = dvLager.AddNew()

                    'Einfügen des Records in den Dataview
                    With dvRowView
                        ' The pool's row also carries the article number, names, supplier code and
                        ' unit text, because that overview shows these columns. Its empty
                        ' locations are written as empty strings.
                        .Item("LagerIdent") = bsLagerSng.Current("LagerIdent")
                        .Item("ArtikelIdent") = bsLagerSng.Current("ArtikelIdent")
                        .Item("ArtikelVariantenIdent") = bsLagerSng.Current("ArtikelvariantenIdent")
                        .Item("ArtikelNummer") = bsArtikel.Current("ArtikelNummer")
                        .Item("Artikelbezeichnung1") = bsArtikel.Current("Artikelbezeichnung1")
                        .Item("Artikelbezeichnung2") = bsArtikel.Current("Artikelbezeichnung2")
                        .Item("QualID1") = cbQualID1.Text
                        .Item("QualID2") = bsLagerSng.Current("QualID2")
                        .Item("LID1") = IIf(IsDBNull(bsLagerSng.Current("LID1")) OrElse Len(bsLagerSng.Current("LID1")) = 0, String.Empty, bsLagerSng.Current("LID1"))
                        .Item("LID2") = IIf(IsDBNull(bsLagerSng.Current("LID2")) OrElse Len(bsLagerSng.Current("LID2")) = 0, String.Empty, bsLagerSng.Current("LID2"))
                        .Item("LID3") = IIf(IsDBNull(bsLagerSng.Current("LID3")) OrElse Len(bsLagerSng.Current("LID3")) = 0, String.Empty, bsLagerSng.Current("LID3"))
                        .Item("LID4") = IIf(IsDBNull(bsLagerSng.Current("LID4")) OrElse Len(bsLagerSng.Current("LID4")) = 0, String.Empty, bsLagerSng.Current("LID4"))
                        .Item("LID5") = IIf(IsDBNull(bsLagerSng.Current("LID5")) OrElse Len(bsLagerSng.Current("LID5")) = 0, String.Empty, bsLagerSng.Current("LID5"))
                        .Item("AdressenKurzKennung") = bsLieferantenDat.Current("AdressenKurzKennung")
                        .Item("LieferantenIdent") = bsLieferantenDat.Current("LieferantenIdent")
                        .Item("ME") = bsMe.Current("MeBezeichnungKurz")
                        .Item("LagerBestand") = IIf(IsDBNull(bsLagerSng.Current("LagerBestand")) = True OrElse bsLagerSng.Current("LagerBestand") = 0, 0, bsLagerSng.Current("LagerBestand"))
                        .Item("Sperre") = bsLagerSng.Current("Sperre")
                        ' The sound-alike key is computed from Artikelbezeichnung1 through
                        ' modDBZugriffe.fctSoundexServer.
                        .Item("SoundexID") = modDBZugriffe.fctSoundexServer(bsArtikel.Current("Artikelbezeichnung1"))
                        .EndEdit()
                    End With
                    ' The pool table accepts its changes, so the new row counts as Unchanged and
                    ' is not treated as an open change of that table.
                    dsDatenPool.Tables("Lager").AcceptChanges()
                Case "EDIT"
                    If LagerSng_DirektAnzeige = False Then
                        'aktuelle Lagerzeile der Artikelübersicht
                        Dim drvLager As DataRowView = Nothing
                        ' The row currently selected in the article form's position list is
                        ' updated; it is expected to be the position this dialog was opened for.
                        drvLager = frmArtikelSng.bsZusatzLager.Current
                        With drvLager
                            .Item("ArtikelIdent") = bsLagerSng.Current("ArtikelIdent")
                            .Item("ArtikelVariantenIdent") = bsLagerSng.Current("ArtikelvariantenIdent")
                            .Item("QualID1") = cbQualID1.Text
                            .Item("QualID2") = bsLagerSng.Current("QualID2")
                            .Item("LID1") = IIf(IsDBNull(bsLagerSng.Current("LID1")) OrElse Len(bsLagerSng.Current("LID1")) = 0, DBNull.Value, bsLagerSng.Current("LID1"))
                            .Item("LID2") = IIf(IsDBNull(bsLagerSng.Current("LID2")) OrElse Len(bsLagerSng.Current("LID2")) = 0, DBNull.Value, bsLagerSng.Current("LID2"))
                            .Item("LID3") = IIf(IsDBNull(bsLagerSng.Current("LID3")) OrElse Len(bsLagerSng.Current("LID3")) = 0, DBNull.Value, bsLagerSng.Current("LID3"))
                            .Item("LID4") = IIf(IsDBNull(bsLagerSng.Current("LID4")) OrElse Len(bsLagerSng.Current("LID4")) = 0, DBNull.Value, bsLagerSng.Current("LID4"))
                            .Item("LID5") = IIf(IsDBNull(bsLagerSng.Current("LID5")) OrElse Len(bsLagerSng.Current("LID5")) = 0, DBNull.Value, bsLagerSng.Current("LID5"))
                            .Item("LagerBestand") = IIf(IsDBNull(bsLagerSng.Current("LagerBestand")) = True OrElse bsLagerSng.Current("LagerBestand") = 0, 0, bsLagerSng.Current("LagerBestand"))
                            .Item("Sperre") = bsLagerSng.Current("Sperre")
                            .Item("LagerMe") = bsMe.Current("MeBezeichnungKurz")
                            .EndEdit()
                        End With

                    End If

                    'dv Lager
                    Dim dvLager As New DataView(dsDatenPool.Tables("Lager"))
                    ' The pool row is found by LagerIdent; if it is not there, only the article
                    ' form's list was updated.
                    dvLager.Sort = "LagerIdent"
                    Dim intLagerFound = dvLager.Find(bsLagerSng.Current("LagerIdent"))

                    If intLagerFound <> -1 Then
                        dvLager(intLagerFound).BeginEdit()
                        dvLager(intLagerFound)("QualID1") = cbQualID1.Text
                        dvLager(intLagerFound)("QualID2") = bsLagerSng.Current("QualID2")
                        dvLager(intLagerFound)("LID1") = IIf(IsDBNull(bsLagerSng.Current("LID1")) OrElse Len(bsLagerSng.Current("LID1")) = 0, String.Empty, bsLagerSng.Current("LID1"))
                        dvLager(intLagerFound)("LID2") = IIf(IsDBNull(bsLagerSng.Current("LID2")) OrElse Len(bsLagerSng.Current("LID2")) = 0, String.Empty, bsLagerSng.Current("LID2"))
                        dvLager(intLagerFound)("LID3") = IIf(IsDBNull(bsLagerSng.Current("LID3")) OrElse Len(bsLagerSng.Current("LID3")) = 0, String.Empty, bsLagerSng.Current("LID3"))
                        dvLager(intLagerFound)("LID4") = IIf(IsDBNull(bsLagerSng.Current("LID4")) OrElse Len(bsLagerSng.Current("LID4")) = 0, String.Empty, bsLagerSng.Current("LID4"))
                        dvLager(intLagerFound)("LID5") = IIf(IsDBNull(bsLagerSng.Current("LID5")) OrElse Len(bsLagerSng.Current("LID5")) = 0, String.Empty, bsLagerSng.Current("LID5"))
                        dvLager(intLagerFound)("LagerBestand") = IIf(IsDBNull(bsLagerSng.Current("LagerBestand")) = True OrElse bsLagerSng.Current("LagerBestand") = 0, 0, bsLagerSng.Current("LagerBestand"))
                        ' A NULL or False block flag is written as False.
                        dvLager(intLagerFound)("Sperre") = IIf(IsDBNull(bsLagerSng.Current("Sperre")) = True OrElse bsLagerSng.Current("Sperre") = False, False, bsLagerSng.Current("Sperre"))
                        dvLager(intLagerFound).EndEdit()
                    End If

                Case "DEL"
                    ' Without direct display the position selected in the article form is removed
                    ' from its list; in both cases it is then deleted from the pool by the ident
                    ' passed by the caller.
                    If LagerSng_DirektAnzeige = False Then frmArtikelSng.bsZusatzLager.RemoveCurrent()
                    Dim dvViewArtikelVariante As New DataView(dsDatenPool.Tables("Lager"))
                    dvViewArtikelVariante.Sort = "LagerIdent"
                    Dim foundIndexVariante = dvViewArtikelVariante.Find(LagerSng_LagerIdent)
                    If foundIndexVariante <> -1 Then
                        dvViewArtikelVariante(foundIndexVariante).Delete()
                    End If
            End Select

        Catch ex As Exception
            ' The exception text and then the general error dialog are shown; the overviews may be
            ' partly updated at this point.
            MessageBox.Show(ex.ToString)
            Dim strCaption As String = "Update Übersicht"
            Dim strFehler As String() = New String(4) {}
            strFehler(0) = Me.Name
            strFehler(1) = "subAktionUpdateMulti"
            strFehler(2) = Err.Number
            strFehler(3) = Err.Description
            strFehler(4) = "Fehler beim Update der Records in Datenübersicht"
            modDialoge.fctShowMessageError(strFehler, strCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    'Sub für Record-Add
    Public Function fctIncludeRecord() As Boolean


        'Setzen des Sqlstring auf Connectionstring 
        con.ConnectionString = modDB.strConnectionString

        'Aufbau der Kommando-Verbindung durch Insert
        Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand

        ' A local command is built here, so the adapter's select command in the field stays as it
        ' is for later rereads.
        With cmd

            .Connection = con
            .CommandType = Data.CommandType.StoredProcedure
            ' The procedure inserts the position and returns the new ident in the output parameter
            ' @identity.
            .CommandText = "usp_IdentityNewLager"
            With .Parameters
                ' All values are taken from the bound row, so NEW uses the defaults set in
                ' subDoAction and COPY the loaded values of the original position.
                .Add("@ArtikelvariantenIdent", SqlDbType.Int).Value = bsLagerSng.Current("ArtikelvariantenIdent")
                .Add("@ArtikelIdent", SqlDbType.Int).Value = bsLagerSng.Current("ArtikelIdent")
                .Add("@QualID2", SqlDbType.VarChar, 10).Value = bsLagerSng.Current("QualID2")
                ' Empty location fields are sent as NULL, as in fctDatenaktualisierung.
                .Add("@LID1", SqlDbType.VarChar, 10).Value = IIf(IsDBNull(bsLagerSng.Current("LID1")) OrElse Len(bsLagerSng.Current("LID1")) = 0, DBNull.Value, bsLagerSng.Current("LID1"))
                .Add("@LID2", SqlDbType.VarChar, 10).Value = IIf(IsDBNull(bsLagerSng.Current("LID2")) OrElse Len(bsLagerSng.Current("LID2")) = 0, DBNull.Value, bsLagerSng.Current("LID2"))
                .Add("@LID3", SqlDbType.VarChar, 10).Value = IIf(IsDBNull(bsLagerSng.Current("LID3")) OrElse Len(bsLagerSng.Current("LID3")) = 0, DBNull.Value, bsLagerSng.Current("LID3"))
                .Add("@LID4", SqlDbType.VarChar, 10).Value = IIf(IsDBNull(bsLagerSng.Current("LID4")) OrElse Len(bsLagerSng.Current("LID4")) = 0, DBNull.Value, bsLagerSng.Current("LID4"))
                .Add("@LID5", SqlDbType.VarChar, 10).Value = IIf(IsDBNull(bsLagerSng.Current("LID5")) OrElse Len(bsLagerSng.Current("LID5")) = 0, DBNull.Value, bsLagerSng.Current("LID5"))
                ' The unit is taken from the bound record. TinyInt limits it to 0 to 255.
                .Add("@LagerMeIdent", SqlDbType.TinyInt).Value = bsLagerSng.Current("LagerMeIdent")
                ' A stock of NULL or 0 is sent as 0.
                .Add("@LagerBestand", SqlDbType.Decimal, 9).Value = IIf(IsDBNull(bsLagerSng.Current("LagerBestand")) = True OrElse bsLagerSng.Current("LagerBestand") = 0, 0, bsLagerSng.Current("LagerBestand"))
                .Add("@Sperre", SqlDbType.Bit).Value = bsLagerSng.Current("Sperre")
                .Add("@Bemerkung", SqlDbType.Text).Value = bsLagerSng.Current("Bemerkung")

                ' Output parameter filled by the procedure; it is read after ExecuteNonQuery.
                .Add("@identity", SqlDbType.Int).Direction = Data.ParameterDirection.Output


            End With
        End With

        'Prüfen, ob die Connection wirklich OPEN ist
        If con.State = ConnectionState.Closed Then
            ' The connection is opened only when it is closed, and the Finally block closes it
            ' again even when the command fails.
            con.Open()
        End If

        'ausführen
        Try
            cmd.ExecuteNonQuery()
        Finally
            con.Close()
        End Try


        'Aktualisieren der Daten ???
        bsLagerSng.Current("LagerIdent") = cmd.Parameters.Item("@identity").Value
        ' The new ident is stored in the bound row and in LagerSng_LagerIdent, so subUpdateMulti
        ' adds the position to the overviews with its real ident and the caller can read it after
        ' the dialog.
        LagerSng_LagerIdent = cmd.Parameters.Item("@identity").Value

        'Aktionen nach IdentityUpdate ausführen
        subUpdateMulti()

        'aktivieren aller anderen controls
        Return True

    End Function

    'Lesen der Einstellungen
    Public Sub subLesenSettings()

        ' Runs first in Load. Size, position and splitter distances are restored only when a size
        ' has been stored; otherwise the form keeps its designer layout.
        Dim strFehler As String()
        Try
            Dim sizeDummy As Size
            sizeDummy = modSettings.fctReadSize("frmLagerSng_Size", "A")
            If Not sizeDummy.IsEmpty Then
                Me.Size = modSettings.fctReadSize("frmLagerSng_Size", "A")
                Me.Location = modSettings.fctReadPoint("frmLagerSng_Location", "A")
                ' A stored splitter distance of 0 means none was saved, so the current distance is
                ' kept.
                scLID1__LID2.SplitterDistance = If(modSettings.fctReadInt32("frmLagerSng_scLID1__LID2_SD", "A") = 0, _
                                                    scLID1__LID2.SplitterDistance, modSettings.fctReadInt32("frmLagerSng_scLID1__LID2_SD", "A"))
                scLID2__LID3.SplitterDistance = If(modSettings.fctReadInt32("frmLagerSng_scLID2__LID3_SD", "A") = 0, _
                                    scLID2__LID3.SplitterDistance, modSettings.fctReadInt32("frmLagerSng_scLID2__LID3_SD", "A"))
                scLID3__LID4.SplitterDistance = If(modSettings.fctReadInt32("frmLagerSng_scLID3__LID4_SD", "A") = 0, _
                                    scLID3__LID4.SplitterDistance, modSettings.fctReadInt32("frmLagerSng_scLID3__LID4_SD", "A"))
                scLID4__LID5.SplitterDistance = If(modSettings.fctReadInt32("frmLagerSng_scLID4__LID5_SD", "A") = 0, _
                                    scLID4__LID5.SplitterDistance, modSettings.fctReadInt32("frmLagerSng_scLID4__LID5_SD", "A"))
                scBestand__LagerME.SplitterDistance = If(modSettings.fctReadInt32("frmLagerSng_scBestand__LagerME_SD", "A") = 0, _
                                    scBestand__LagerME.SplitterDistance, modSettings.fctReadInt32("frmLagerSng_scBestand__LagerME_SD", "A"))
            End If
        Catch ex As Exception
            Dim strCaption As String = "Einstellungen"
            strFehler = New String(4) {}
            strFehler(0) = Me.Name
            strFehler(1) = "subLesenSettings"
            strFehler(2) = Err.Number
            strFehler(3) = Err.Description
            strFehler(4) = "Einstellungen für das Frame lassen sich nicht lesen"
            modDialoge.fctShowMessageError(strFehler, strCaption, MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
            'bei fehler zurück zu default-werte
            modSettings.subWriteSize("frmLagerSng_Size", New Size(0, 0), "A")
            ' After a read error the stored size is reset to 0 x 0, which the check above treats
            ' as no size; with bolSizeReset set, this close does not save new values over it.
            bolSizeReset = True
        End Try

    End Sub

    'Sichern von Fensterposition und - größe
    Public Sub subSchreibenSettings()

        Dim strFehler As String()
        Try
            ' Nothing is written after a failed read, so the reset from subLesenSettings takes
            ' effect on the next start.
            If bolSizeReset Then Exit Sub
            modSettings.subWriteSize("frmLagerSng_Size", Me.Size, "A")
            modSettings.subWritePoint("frmLagerSng_Location", Me.Location, "A")
            modSettings.subWriteInt32("frmLagerSng_scLID1__LID2_SD", scLID1__LID2.SplitterDistance, "A")
            modSettings.subWriteInt32("frmLagerSng_scLID2__LID3_SD", scLID2__LID3.SplitterDistance, "A")
            modSettings.subWriteInt32("frmLagerSng_scLID3__LID4_SD", scLID3__LID4.SplitterDistance, "A")
            modSettings.subWriteInt32("frmLagerSng_scLID4__LID5_SD", scLID4__LID5.SplitterDistance, "A")
            modSettings.subWriteInt32("frmLagerSng_scBestand__LagerME_SD", scBestand__LagerME.SplitterDistance, "A")

        Catch ex As Exception

            Dim strCaption As String = "Einstellungen"
            strFehler = New String(4) {}
            strFehler(0) = Me.Name
            strFehler(1) = "subSchreibenSettings"
            strFehler(2) = Err.Number
            strFehler(3) = Err.Description
            strFehler(4) = "Einstellungen für das Frame lassen sich nicht schreiben"
            modDialoge.fctShowMessageError(strFehler, strCaption, MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)

        End Try

    End Sub

    ''' <summary>
    ''' Runs on every change of the selected supplier index, including those caused by binding and
    ''' by subDoAction; subLieferantenfilter ignores them until Start is 1.
    ''' </summary>
    Private Sub cbLieferantennummer_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbLieferantennummer.SelectedIndexChanged

        subLieferantenfilter()

    End Sub

    Public Sub subLieferantenfilter()

        'Filter setzen auf LieferantenIdent
        Try
            ' Filters the variants to the selected supplier. Example: supplier 7 gives the filter
            ' "LieferantenIdent = 7". Any exception is ignored, and the previous filter stays in
            ' place.
            If Start = 1 Then
                dvQualID1.RowFilter = "LieferantenIdent = " & cbLieferantennummer.SelectedValue
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub cbQualID1_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try

        Catch ex As Exception

        End Try
    End Sub

End Class
