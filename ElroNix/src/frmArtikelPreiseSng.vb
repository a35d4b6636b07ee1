' Edits one special-price row for an article in a dialog and mirrors the saved result into the
' overview list held by frmArtikelSng. Load reads the action and keys from Tag, fills a DataSet
' through a stored-procedure adapter whose SqlCommandBuilder supplies the write commands, binds
' the controls through bsSonderPreiseSng and then applies the action's defaults; that order
' matters because subDoAction needs both strAktion and the binding source. Saving happens only in
' FormClosing. EDIT and DEL write through the adapter in fctDatenaktualisierung, while NEW and
' COPY insert through fctIncludeRecord. Both paths validate first and then call subUpdateMulti.
' Option Compare Text makes every "=" string comparison here case-insensitive.
Option Compare Text

Public Class frmArtikelPreiseSng
    ''' <summary>
    ''' Built from cmd in subDBZugriff. The command builder cmb derives its insert, update and
    ''' delete commands, and fctdsArtikelPreiseSngFill refills it with the same parameter value.
    ''' </summary>
    Private daSonderPreiseSng As SqlClient.SqlDataAdapter
    Private dsSonderPreiseSng As DataSet
    Private cmd As SqlClient.SqlCommand
    Private cmb As SqlClient.SqlCommandBuilder
    Private con As SqlClient.SqlConnection
    Private bsSonderPreiseSng As BindingSource

    ''' <summary>
    ''' Row count from the last Fill: -1 when the first load threw before any count was set, 0 when
    ''' no row came back. Shown and FormClosing branch on it.
    ''' </summary>
    Private intAnzahlSonderPreise As Integer
    ''' <summary>
    ''' strAktion holds the first Tag field upper-cased: NEW, DEL, COPY or EDIT. Any other value
    ''' only gets the edit title and matches no case in FormClosing, so nothing is saved.
    ''' </summary>
    Private strAktion, strGruppe As String
    ''' <summary>
    ''' intArtikelPreisIdent is the key of the price row. It is 0 when the second Tag field is empty
    ''' and is replaced by the database identity after fctIncludeRecord; subUpdateMulti uses it to
    ''' reposition the overview.
    ''' </summary>
    Private intArtikelIdent, intArtikelPreisIdent As Integer
    Private bolDelFlagArtikelIdent As Boolean
    ''' <summary>
    ''' Starts as CANCEL, so closing through the window frame is treated like the cancel button.
    ''' </summary>
    Private strClose As String = "CANCEL"
    ''' <summary>
    ''' Set when reading the layout failed and the stored size was reset to 0,0.
    ''' subSchreibenSettings then writes nothing, so the reset survives this close.
    ''' </summary>
    Private bolSizeReset As Boolean = False
    ''' <summary>
    ''' Unit ident of the loaded row, captured in Load before subDoAction. It stays 0 for NEW and is
    ''' compared with ArtikelPreiseSng_VKMe in Shown.
    ''' </summary>
    Private MeOrig As Integer = 0
    ''' <summary>
    ''' View over the MeVK table that feeds cbMe. Shown narrows it to two units with RowFilter.
    ''' </summary>
    Private dvMe As DataView
    ''' <summary>
    ''' Unit supplied by the caller before Load. New rows get it, and it is the second choice
    ''' offered when an existing row uses another unit.
    ''' </summary>
    Public Property ArtikelPreiseSng_VKMe As Short
    Public Property VariantenSperre As Boolean

    ''' <summary>
    ''' The order of the first calls is required: settings, Tag values, database load, bindings,
    ''' then action defaults. Each step uses fields set by the one before it.
    ''' </summary>
    Private Sub frmArtikelPreiseSng_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call subLesenSettings()
        Call subLesenStartwerte()
        Call subDBZugriff()
        Call subDatenBindung()
        ' For NEW there is no row yet, so MeOrig stays 0 and Shown never unlocks cbMe.
        If strAktion <> "NEW" AndAlso bsSonderPreiseSng.Current IsNot Nothing Then MeOrig = bsSonderPreiseSng.Current("MeIdent")
        Call subDoAction()

        ' The pickers only mirror the bound text boxes when their text parses as a date. Assigning
        ' a different value raises ValueChanged, whose handler writes it back into the row and the
        ' text box.
        If IsDate(dtxbGueltigVon.Text) Then dtpGueltigVon.Value = dtxbGueltigVon.DBValue
        If IsDate(dtxbGueltigBis.Text) Then dtpGueltigBis.Value = dtxbGueltigBis.DBValue

        ' The variant panel is hidden only when both quality IDs are switched off. Otherwise the
        ' labels come from settings and each half collapses on its own flag.
        If subReadBoolean("StrgLagerQualID1Aktiv", "S"c, Nothing) = False And subReadBoolean("StrgLagerQualID2Aktiv", "S"c, Nothing) = False Then
            panQualID.Visible = False
        Else
            lblQualID1.Text = fctReadString("StrgLagerQualID1Name", "S"c, Nothing)
            lblQualID2.Text = fctReadString("StrgLagerQualID2Name", "S"c, Nothing)
            scQualID1__QualID2.Panel1Collapsed = Not (subReadBoolean("StrgLagerQualID1Aktiv", "S"c, Nothing))
            scQualID1__QualID2.Panel2Collapsed = Not (subReadBoolean("StrgLagerQualID2Aktiv", "S"c, Nothing))
        End If

        'spezielle Funktion: DEL => ControlStyle.Alle auf ReadOnly
        Call subControlStyle(Me, False, IIf(strAktion = "DEL", True, False))
        Me.Icon = My.Resources.Coins

        ' Decimal places for price and quantity come from settings as a byte and are widened to
        ' Integer.
        nbArtikelPreis.Decimale = CInt(fctReadByte("DefAnzDezPreisNetto", "S"c, Nothing))
        nbMengeBis.Decimale = CInt(fctReadByte("DefAnzDezBestandMenge", "S"c, Nothing))
        ' The unit box starts read-only and disabled. Shown enables it only when an existing row's
        ' unit differs from the sales unit.
        cbMe.DropDownStyle = ComboBoxStyle.Simple
        cbMe.Enabled = False

        ' Same pattern as the variant panel: hide both date fields when both are off, else
        ' collapse the one that is off.
        If subReadBoolean("StrgGueltigVonAktivSP", "S"c, Nothing) = False And subReadBoolean("StrgGueltigBisAktivSP", "S"c, Nothing) = False Then
            scGueltigVon__GueltigBis.Visible = False
        Else
            If subReadBoolean("StrgGueltigVonAktivSP", "S"c, Nothing) = False Then scGueltigVon__GueltigBis.Panel1Collapsed = True
            If subReadBoolean("StrgGueltigBisAktivSP", "S"c, Nothing) = False Then scGueltigVon__GueltigBis.Panel2Collapsed = True
        End If

    End Sub

    Private Sub frmArtikelPreiseSng_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        ' Nothing was loaded for an existing price, or the read failed (-1). Closing here lets
        ' FormClosing report a missing one and remove the entry from the overview.
        If intAnzahlSonderPreise <= 0 And strAktion <> "NEW" Then Me.Close()

        ' Focus passes through these controls and ends on cbQualID1, or on the cancel button for
        ' DEL.
        nbMengeBis.Focus()
        nbArtikelPreis.Focus()
        nbMengeBis.Focus()
        cbQualID1.Focus()

        If strAktion = "DEL" Then btnAbbrechen.Focus()

        ' The user may switch only between the row's own unit and the sales unit. After filtering
        ' and sorting by MeIdent, index 0 is the smaller ident. Example: MeOrig 3 and VK 5 gives
        ' [3,5] and index 0, keeping 3; MeOrig 7 and VK 5 gives [5,7] and index 1, keeping 7.
        If strAktion <> "NEW" AndAlso MeOrig <> ArtikelPreiseSng_VKMe Then
            cbMe.DropDownStyle = ComboBoxStyle.DropDownList
            cbMe.Enabled = True
            dvMe.RowFilter = "MeIdent = " & MeOrig & " Or MeIdent = " & ArtikelPreiseSng_VKMe
            dvMe.Sort = "MeIdent"
            If MeOrig < ArtikelPreiseSng_VKMe Then
                cbMe.SelectedIndex = 0
            Else
                cbMe.SelectedIndex = 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Tag is expected as "action;priceIdent;articleIdent", for example "edit;42;17", which gives
    ''' EDIT, 42 and 17. A missing field or non-numeric text raises, is reported, and leaves the
    ''' fields at their defaults.
    ''' </summary>
    Public Sub subLesenStartwerte()
        'liest die Startparameter aus der Stringvariablen Tag

        Dim strParams() As String
        Dim strHeaderText As String

        Try
            strParams = Me.Tag.split(";"c)

            'Aktion => Uppercase
            strAktion = UCase(strParams(0))
            ' An empty second field is allowed for NEW, where no price row exists yet.
            intArtikelPreisIdent = If(strParams(1) = "", 0, CInt(strParams(1)))
            intArtikelIdent = CType(strParams(2), Integer)
            'Festlegen der allgemeinen Texte
            strHeaderText = "Sonderpreise"
            'Anzeigeoptionen setzen
            Select Case strAktion
                ' Only the window title depends on the action here; the action's behaviour lives
                ' in subDoAction and FormClosing.
                Case "NEW"
                    Me.Text = strHeaderText & " neu anlegen"
                Case "DEL"
                    Me.Text = strHeaderText & " - löschen"
                Case "COPY"
                    Me.Text = strHeaderText & " - kopieren"
                Case "EDIT"
                    Me.Text = strHeaderText & " - anzeigen / bearbeiten"
                Case Else
                    Me.Text = strHeaderText & " - anzeigen / bearbeiten"
            End Select
        Catch ex As Exception
            Dim strProc As String = "Start-Parameter"
            Dim strMsg() As String = {Me.Name, "subLesenStartwerte", Err.Number, Err.Description, "Fehler bei der Startwert-Übergabe"}
            Call fctShowMessageError(strMsg, strProc, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' NEW appends a row and sets defaults in both the row and the bound controls so they agree.
    ''' DEL sets DelFlag instead of removing the row, so the adapter writes an update, not a delete.
    ''' COPY leaves the loaded row untouched; FormClosing later inserts it as a new record.
    ''' </summary>
    Public Sub subDoAction()
        'voreingestellte Werte je Aktion

        Try
            Select Case strAktion
                Case "NEW"
                    bsSonderPreiseSng.AddNew()
                    bsSonderPreiseSng.Current("MeIdent") = ArtikelPreiseSng_VKMe
                    cbMe.SelectedValue = ArtikelPreiseSng_VKMe
                    bsSonderPreiseSng.Current("ArtikelIdent") = intArtikelIdent
                    nbMengeBis.Text = "0"
                    bsSonderPreiseSng.Current("MengeBis") = 0
                    nbArtikelPreis.Text = "0"
                    bsSonderPreiseSng.Current("ArtikelPreis") = 0
                    bsSonderPreiseSng.Current("DelFlag") = False
                    bsSonderPreiseSng.Current("Sperre") = False

                    ' Selecting the first unblocked variant lets the SelectedValue binding push
                    ' its ArtikelvariantenIdent into the new row. An empty variant list throws
                    ' here and is reported by the catch.
                    cbQualID1.SelectedIndex = 0

                Case "DEL"
                    If bsSonderPreiseSng.Current IsNot Nothing Then bsSonderPreiseSng.Current("DelFlag") = True
                    ' EndEdit commits the DelFlag change to the DataRow so the change check and
                    ' Update in FormClosing see it.
                    bsSonderPreiseSng.EndEdit()
                Case "COPY"
            End Select
        Catch ex As Exception
            Dim strProc As String = "Aktionen ausführen"
            Dim strMsg() As String = {Me.Name, "subDoAction", Err.Number, Err.Description, "Fehler bei der Startwert-Übergabe"}
            Call fctShowMessageError(strMsg, strProc, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    Public Sub subDBZugriff()
        'Zugriff auf die DB und holen der Daten

        Try

            con = New SqlClient.SqlConnection
            con.ConnectionString = strConnectionString
            dsSonderPreiseSng = New DataSet

            cmd = New SqlClient.SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectArtikelPreiseSng"
            With cmd.Parameters
                .Add("@ArtikelPreisIdent", SqlDbType.Int).Value = intArtikelPreisIdent
            End With

            daSonderPreiseSng = New SqlClient.SqlDataAdapter(cmd)
            ' AddWithKey loads the primary key, which the command builder needs to generate update
            ' and delete commands.
            daSonderPreiseSng.MissingSchemaAction = MissingSchemaAction.AddWithKey
            cmb = New SqlClient.SqlCommandBuilder(daSonderPreiseSng)

            ' Constraints are off while filling and back on afterwards, which checks the loaded
            ' rows once.
            dsSonderPreiseSng.EnforceConstraints = False
            intAnzahlSonderPreise = daSonderPreiseSng.Fill(dsSonderPreiseSng, "SonderPreise")
            dsSonderPreiseSng.EnforceConstraints = True

            Dim col As DataColumn
            ' AddWithKey can mark identity and computed columns read-only. Clearing the flag lets
            ' fctIncludeRecord write the new identity into ArtikelPreisIdent and lets the bindings
            ' write any column.
            For Each col In dsSonderPreiseSng.Tables("SonderPreise").Columns
                col.ReadOnly = False
            Next

        Catch ex As Exception
            ' Marks a failed load as -1 only when Fill never returned. Shown then closes the form
            ' and FormClosing leaves without the missing-record message.
            If intAnzahlSonderPreise = 0 Then intAnzahlSonderPreise = -1
            Dim strProc As String = "Datenbankzugriff"
            Dim strMsg() As String = {Me.Name, "subDBZugriff", Err.Number, Err.Description, "Fehler beim Datenbankzugriff"}
            Call fctShowMessageError(strMsg, strProc, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' Each control binds to a column of the current SonderPreise row. The binding source is
    ''' created here, so Load must run subDBZugriff first.
    ''' </summary>
    Public Sub subDatenBindung()
        'Datenbindungen für Steuerelemente aufbauen

        Try
            bsSonderPreiseSng = New BindingSource
            bsSonderPreiseSng.DataSource = dsSonderPreiseSng
            bsSonderPreiseSng.DataMember = "SonderPreise"

            ' Variants come from frmArtikelSng's dataset, limited to unblocked ones. The combo's
            ' SelectedValue is bound to the row's ArtikelvariantenIdent.
            Dim dvQualId1 As New DataView(frmArtikelSng.dsZusatzArtikelVarianten.Tables("ArtikelVarianten"))
            dvQualId1.RowFilter = "Sperre = False"
            With cbQualID1
                .BeginUpdate()
                .DisplayMember = "QualID1"
                .ValueMember = "ArtikelvariantenIdent"
                .DataSource = dvQualId1
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsSonderPreiseSng, "ArtikelvariantenIdent")
            End With
            txbQualID2.DataBindings.Add("Text", bsSonderPreiseSng, "QualID2")

            ' Formatting is enabled on numeric and date bindings so the row's typed values convert
            ' to and from the controls' text.
            nbMengeBis.DataBindings.Add("Text", bsSonderPreiseSng, "MengeBis", True)

            dvMe = New DataView(dsCrossRefArtikel.Tables("MeVK"))
            With cbMe
                .BeginUpdate()
                .DisplayMember = "MeBezeichnung"
                .ValueMember = "MeIdent"
                .DataSource = dvMe
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsSonderPreiseSng, "MEIdent")
            End With
            ' When the bound unit matches no MeVK entry, or there is no row yet, the first unit is
            ' shown.
            If cbMe.SelectedIndex = -1 Then cbMe.SelectedIndex = 0
            nbArtikelPreis.DataBindings.Add("Text", bsSonderPreiseSng, "ArtikelPreis", True)

            dtxbGueltigVon.DataBindings.Add("DBValue", bsSonderPreiseSng, "GueltigVon", True)
            dtxbGueltigBis.DataBindings.Add("DBValue", bsSonderPreiseSng, "GueltigBis", True)

            chbSperre.DataBindings.Add("Checked", bsSonderPreiseSng, "Sperre")
            _10txbBemerkung.DataBindings.Add("Text", bsSonderPreiseSng, "Bemerkung")

        Catch ex As Exception
            Dim strProc As String = "Datenbindung"
            Dim strMsg() As String = {Me.Name, "subDatenbindung", Err.Number, Err.Description, "Datenbindung nicht möglich"}
            Call fctShowMessageError(strMsg, strProc, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' The button only records which way the form closes. FormClosing does the confirming,
    ''' validating and saving.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        strClose = "OK"
        Me.Close()
    End Sub

    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        strClose = "CANCEL"
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns True when a check failed, so the caller cancels the close; returns False when all
    ''' checks pass, for DEL, or after a reported exception. The checks run in this order: unit,
    ''' non-zero price, duplicate in the overview, date order. The first failure shows a message,
    ''' focuses the field where there is one, and stops.
    ''' </summary>
    Public Function fctValidierung() As Boolean
        fctValidierung = False

        Try
            If strAktion <> "DEL" Then
                If cbMe.SelectedValue = 0 Then
                    MessageBox.Show("Die Mengeneinheit darf nicht leer sein!" & vbCrLf & vbCrLf & _
                                    "Bitte den Eintrag kontrollieren!", "Kontrolle Mengeneinheit", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    cbMe.Focus()
                    Return True
                End If

                If CDbl(nbArtikelPreis.Text) = 0 Then
                    MessageBox.Show("Sonderpreis darf nicht 0 sein!" & vbCrLf & vbCrLf & _
                                    "Bitte den Eintrag kontrollieren!", "Kontrolle Artikelpreis Standard", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    nbArtikelPreis.Focus()
                    Return True
                End If

                ' This local hides the field and holds the current row's key. It is used only to
                ' skip the row itself in EDIT. A COPY is not skipped, so an unchanged copy matches
                ' its source and is reported as a duplicate.
                Dim intArtikelPreisIdent As Integer
                Dim bolDuplikat, bolDuplikatPreisgleich As Boolean
                intArtikelPreisIdent = bsSonderPreiseSng.Current("ArtikelpreisIdent")

                Dim dvSonderPreiseMulti As New DataView(frmArtikelSng.dsSonderPreiseMulti.Tables("SonderPreise"))

                For Each drv As DataRowView In dvSonderPreiseMulti
                    'der eigene (bearbeitete) Datensatz soll nicht mit geprüft werden
                    If strAktion = "EDIT" Then
                        If intArtikelPreisIdent = drv("ArtikelPreisIdent") Then
                            Continue For
                        End If
                    End If
                    ' A row is a duplicate when variant, QualID2, unit short text, MengeBis, start
                    ' and end date and block flag all match. DBNull values in the overview count
                    ' as 0, "" or False. The dates of both sides go through the same
                    ' fctCheckDateMin or fctCheckDateMax before comparing. And evaluates every
                    ' part; price is left out here.
                    If cbQualID1.SelectedValue = If(IsDBNull(drv("ArtikelvariantenIdent")), 0, drv("ArtikelvariantenIdent")) And _
                       txbQualID2.Text = If(IsDBNull(drv("QualID2")), "", drv("QualID2")) And _
                       fctMengeneinheitText(CType(cbMe.SelectedValue, Int16), False) = If(IsDBNull(drv("Me")), 0, drv("Me")) And _
                       CType(nbMengeBis.Text, Decimal) = If(IsDBNull(drv("MengeBis")), 0, drv("MengeBis")) And _
                       fctCheckDateMin(dtxbGueltigVon.Text) = fctCheckDateMin(drv("GueltigVon")) And _
                       fctCheckDateMax(dtxbGueltigBis.Text) = fctCheckDateMax(drv("GueltigBis")) And _
                       chbSperre.Checked = If(IsDBNull(drv("Sperre")), False, drv("Sperre")) Then
                        bolDuplikat = True
                        ' The price is compared only to choose the message; a matching or
                        ' differing price blocks saving either way.
                        If CDec(nbArtikelPreis.Text) = drv("ArtikelPreis") Then
                            bolDuplikatPreisgleich = True
                        End If
                        Exit For
                    End If
                Next
                If bolDuplikat Then
                    If bolDuplikatPreisgleich Then
                        MessageBox.Show("Identischer Datensatz für Sonderpreise schon vorhanden!" & vbCrLf &
                                        "Preis ebenfalls identisch" & vbCrLf & vbCrLf &
                                        "Bitte den Preis anpassen und einen Gültigkeits-Zeitraum setzen!", "Duplikat vorhanden", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show("Identischer Datensatz für Sonderpreise schon vorhanden!" & vbCrLf & vbCrLf &
                                        "Bei unterschiedlichen Preisen bitte" & vbCrLf &
                                        "einen Gültigkeits-Zeitraum setzen", "Duplikat vorhanden", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    Return True
                End If

                ' Both bounds pass through the same helpers as in the duplicate check, then the
                ' start must not be later than the end.
                If fctCheckDateMin(dtxbGueltigVon.Text) > fctCheckDateMax(dtxbGueltigBis.Text) Then
                    MessageBox.Show("Das Datum für - Gültig von - ist größer" & vbCrLf & _
                                    "als das Datum für - Gültig Bis -." & vbCrLf & vbCrLf & _
                                    " Bitte Start oder Ende anpassen!", "Ungültige Zeitspanne", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return True
                End If
            End If
        Catch ex As Exception
            Dim strProc As String = "Validierung"
            Dim strMsg() As String = {Me.Name, "subValidierung", Err.Number, Err.Description, "Fehler bei der Validierung"}
            Call fctShowMessageError(strMsg, strProc, MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
        End Try
    End Function

    Private Sub frmArtikelPreiseSng_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        'wenn keine Datensätze vorhanden sind...
        If intAnzahlSonderPreise < 0 And strAktion <> "NEW" Then Exit Sub
        If intAnzahlSonderPreise = 0 And strAktion <> "NEW" Then Call fctNoRecordMonitoring(0) : subUpdateMulti("DEL") : Exit Sub

        Select Case strAktion
            ' EndEdit first pushes pending control edits into the row so fctHatGeaendert can see
            ' them. On Cancel with changes, Yes discards them and any other answer still saves. On
            ' OK, Yes saves and any other answer discards. A failed validation or update sets
            ' e.Cancel and keeps the form open.
            Case "EDIT", "DEL"
                If strClose = "CANCEL" Then
                    bsSonderPreiseSng.EndEdit()
                    If fctHatGeaendert(dsSonderPreiseSng, "SonderPreise", strAktion, "") Then
                        If fctCancelMonitoring(strAktion, False, False) = Windows.Forms.DialogResult.Yes Then
                            bsSonderPreiseSng.CancelEdit()
                        Else
                            'Validierung, wenn fehlerhaft -> Exit
                            If fctValidierung() Then e.Cancel = True : Exit Sub
                            'Update => wenn fehlerhaft -> Exit
                            If fctDatenaktualisierung() Then e.Cancel = True : Exit Sub
                        End If
                    End If

                ElseIf strClose = "OK" Then
                    bsSonderPreiseSng.EndEdit()
                    If fctHatGeaendert(dsSonderPreiseSng, "SonderPreise", strAktion, "") Then
                        If fctOKMonitoring(strAktion, False, False) = Windows.Forms.DialogResult.Yes Then
                            'Validierung, wenn fehlerhaft -> Exit
                            If fctValidierung() Then e.Cancel = True : Exit Sub
                            'Update => wenn fehlerhaft -> Exit
                            If fctDatenaktualisierung() Then e.Cancel = True : Exit Sub
                        Else
                            bsSonderPreiseSng.CancelEdit()
                        End If
                    End If
                End If

            ' NEW and COPY skip the change check because the row has to be inserted to be kept.
            ' Saving goes through fctIncludeRecord, and a False result keeps the form open.
            Case "NEW", "COPY"
                If strClose = "CANCEL" Then
                    If fctCancelMonitoring(strAktion, False, False) <> Windows.Forms.DialogResult.Yes Then
                        'Validierung, wenn fehlerhaft -> Exit
                        If fctValidierung() Then e.Cancel = True : Exit Sub
                        'Datensatz aufnehmen
                        If Not fctIncludeRecord() Then e.Cancel = True : Exit Sub
                    End If
                ElseIf strClose = "OK" Then
                    If fctOKMonitoring(strAktion, False, False) = Windows.Forms.DialogResult.Yes Then
                        'Validierung, wenn fehlerhaft -> Exit
                        If fctValidierung() Then e.Cancel = True : Exit Sub
                        'Datensatz aufnehmen
                        If Not fctIncludeRecord() Then e.Cancel = True : Exit Sub
                    End If
                End If

        End Select

        ' Settings are written only when the close goes ahead; every path that cancels the close
        ' exits before this line.
        Call subSchreibenSettings()

    End Sub

    ''' <summary>
    ''' Returns True when the form must stay open after a concurrency conflict. After a successful
    ''' Update, the overview is mirrored with the form's own action. Exceptions other than
    ''' DBConcurrencyException propagate to FormClosing.
    ''' </summary>
    Public Function fctDatenaktualisierung() As Boolean
        'Rückgabe - True = Abbruch wegen Concurrency 
        Try
            fctDatenaktualisierung = False
            If fctHatGeaendert(dsSonderPreiseSng, "SonderPreise", strAktion, "") Then
                daSonderPreiseSng.Update(dsSonderPreiseSng, "SonderPreise")
                Select Case strAktion
                    Case "EDIT", "NEW" : Call subUpdateMulti()
                    Case "COPY" : Call subUpdateMulti()
                    Case "DEL" : Call subUpdateMulti()
                End Select
            End If
        Catch ex As DBConcurrencyException
            ' On a conflict the row is reloaded. If it is gone, the user is told and the overview
            ' entry removed. If it changed and the user answers Yes, the form stays open showing
            ' the reloaded values. Otherwise the overview takes the reloaded values and the form
            ' closes. For DEL the reloaded row carries no DelFlag, so that delete is not written.
            Select Case strAktion
                Case "NEW" : Call fctNoIncludeMonitoring()
                Case "DEL"
                    If fctdsArtikelPreiseSngFill() = 0 Then Call fctDeleteNoRecordMonitoring() : subUpdateMulti() : Exit Function
                    If fctDeleteChangeRecordMonitoring() = Windows.Forms.DialogResult.Yes Then subUpdateMulti("EDIT") : Return True
                    subUpdateMulti("EDIT")
                Case "EDIT"
                    If fctdsArtikelPreiseSngFill() = 0 Then Call fctEditNoRecordMonitoring() : subUpdateMulti("DEL") : Exit Function
                    If fctEditChangeRecordMonitoring() = Windows.Forms.DialogResult.Yes Then Return True
                    subUpdateMulti()
            End Select
        End Try
    End Function

    ''' <summary>
    ''' Refills with the same adapter and parameter, updates intAnzahlSonderPreise and returns it,
    ''' so 0 means the row no longer exists.
    ''' </summary>
    Public Function fctdsArtikelPreiseSngFill() As Integer
        'liest den Datensatz erneut ein und gibt die Anzahl der Datensätze zurück
        dsSonderPreiseSng.Clear()
        dsSonderPreiseSng.EnforceConstraints = False
        intAnzahlSonderPreise = daSonderPreiseSng.Fill(dsSonderPreiseSng, "SonderPreise")
        dsSonderPreiseSng.EnforceConstraints = True

        Return intAnzahlSonderPreise
    End Function

    ''' <summary>
    ''' strWert overrides the form's action for choosing the mirror operation; empty means use
    ''' strAktion. bsMe is positioned on the row's unit in MeAlle to supply its short name for the
    ''' overview.
    ''' </summary>
    Public Sub subUpdateMulti(Optional ByVal strWert As String = "")

        Try
            Dim strAktionNow As String = IIf(strWert.Length > 0, strWert, strAktion)

            Dim bsMe As New BindingSource
            bsMe.DataSource = dsCrossRefArtikel
            bsMe.DataMember = "MeAlle"
            If bsSonderPreiseSng.Current IsNot Nothing Then bsMe.Position = bsMe.Find("MeIdent", bsSonderPreiseSng.Current("MeIdent"))

            Select Case strAktionNow
                ' Adds a new overview row built from the current row. This assumes
                ' ArtikelPreisIdent already holds the inserted identity.
                Case "NEW", "COPY"
                    Dim drSonderPreisMulti As DataRow
                    Dim dtSonderPreisMulti As DataTable = Nothing
                    dtSonderPreisMulti = frmArtikelSng.dsSonderPreiseMulti.Tables("SonderPreise")

                    drSonderPreisMulti = dtSonderPreisMulti.NewRow()
                    With drSonderPreisMulti
                        .Item("ArtikelPreisIdent") = bsSonderPreiseSng.Current("ArtikelPreisIdent")
                        .Item("ArtikelIdent") = bsSonderPreiseSng.Current("ArtikelIdent")
                        .Item("ArtikelvariantenIdent") = bsSonderPreiseSng.Current("ArtikelvariantenIdent")
                        .Item("QualID1") = cbQualID1.Text
                        .Item("QualID2") = bsSonderPreiseSng.Current("QualId2")
                        ' Here only DBNull or exactly 0 becomes DBNull and the text "für alle
                        ' weiteren"; the EDIT branch also treats negative amounts that way.
                        .Item("MengeBis") = IIf(IsDBNull(bsSonderPreiseSng.Current("MengeBis")) OrElse bsSonderPreiseSng.Current("MengeBis") = 0, DBNull.Value, bsSonderPreiseSng.Current("MengeBis"))
                        ' Zero padding makes the text sort like the number for non-negative
                        ' amounts: 12.5 gives "0000000012.500" and 1500 gives "0000001500.000".
                        ' The sort below relies on this.
                        .Item("MengeBisString") = IIf(IsDBNull(bsSonderPreiseSng.Current("MengeBis")) OrElse bsSonderPreiseSng.Current("MengeBis") = 0, "für alle weiteren", String.Format("{0:0000000000.000}", bsSonderPreiseSng.Current("MengeBis")))
                        .Item("ME") = bsMe.Current("MeBezeichnungKurz")
                        .Item("ArtikelPreis") = bsSonderPreiseSng.Current("ArtikelPreis")

                        .Item("GueltigVon") = bsSonderPreiseSng.Current("GueltigVon")
                        .Item("GueltigBis") = bsSonderPreiseSng.Current("GueltigBis")
                        .Item("Sperre") = bsSonderPreiseSng.Current("Sperre")
                        ' Aktiv is derived by fctAktivPreiseRabatte from the validity dates and
                        ' the block flag, so it is recomputed on every mirror.
                        .Item("Aktiv") = fctAktivPreiseRabatte(bsSonderPreiseSng.Current("GueltigVon"), bsSonderPreiseSng.Current("GueltigBis"), bsSonderPreiseSng.Current("Sperre"))
                        dtSonderPreisMulti.Rows.Add(drSonderPreisMulti)
                        .EndEdit()
                    End With

                ' Overwrites the overview's current row in place, which must be the entry this
                ' form was opened for.
                Case "EDIT"
                    Dim drSonderPreisMulti As DataRowView
                    drSonderPreisMulti = frmArtikelSng.bsSonderPreiseMulti.Current
                    With drSonderPreisMulti
                        .Item("ArtikelPreisIdent") = bsSonderPreiseSng.Current("ArtikelPreisIdent")
                        .Item("ArtikelIdent") = bsSonderPreiseSng.Current("ArtikelIdent")
                        .Item("ArtikelvariantenIdent") = bsSonderPreiseSng.Current("ArtikelvariantenIdent")
                        .Item("QualID1") = cbQualID1.Text
                        .Item("QualID2") = bsSonderPreiseSng.Current("QualID2")
                        .Item("MengeBis") = IIf(IsDBNull(bsSonderPreiseSng.Current("MengeBis")) OrElse bsSonderPreiseSng.Current("MengeBis") <= 0, DBNull.Value, bsSonderPreiseSng.Current("MengeBis"))
                        .Item("MengeBisString") = IIf(IsDBNull(bsSonderPreiseSng.Current("MengeBis")) OrElse bsSonderPreiseSng.Current("MengeBis") <= 0, "für alle weiteren", String.Format("{0:0000000000.000}", bsSonderPreiseSng.Current("MengeBis")))
                        .Item("ME") = bsMe.Current("MeBezeichnungKurz")
                        .Item("ArtikelPreis") = bsSonderPreiseSng.Current("ArtikelPreis")

                        .Item("GueltigVon") = bsSonderPreiseSng.Current("GueltigVon")
                        .Item("GueltigBis") = bsSonderPreiseSng.Current("GueltigBis")
                        .Item("Sperre") = bsSonderPreiseSng.Current("Sperre")
                        .Item("Aktiv") = fctAktivPreiseRabatte(bsSonderPreiseSng.Current("GueltigVon"), bsSonderPreiseSng.Current("GueltigBis"), bsSonderPreiseSng.Current("Sperre"))
                        .EndEdit()
                    End With

                Case "DEL"
                    ' Removes the overview's current entry and moves the selection to the previous
                    ' one.
                    frmArtikelSng.bsSonderPreiseMulti.RemoveCurrent()
                    frmArtikelSng.bsSonderPreiseMulti.EndEdit()
                    frmArtikelSng.bsSonderPreiseMulti.MovePrevious()
            End Select

            Dim dblpositionID As Double

            'an ID positionieren
            If strAktion <> "DEL" Then

                dblpositionID = frmArtikelSng.bsSonderPreiseMulti.Find("ArtikelPreisIdent", intArtikelPreisIdent)

                frmArtikelSng.bsSonderPreiseMulti.Sort = "ArtikelIdent Asc, QualID1 Asc, QualID2 Asc, Me Asc, MengeBisString Asc, GueltigVon Asc, GueltigBis Asc"

                frmArtikelSng.bsSonderPreiseMulti.Position = CInt(dblpositionID)
            End If

        Catch ex As Exception
            Dim strProc As String = "Update Übersicht"
            Dim strMsg() As String = {Me.Name, "subAktionUpdateMulti", Err.Number, Err.Description, "Fehler beim Update der Records in Datenübersicht"}
            Call fctShowMessageError(strMsg, strProc, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Public Function fctIncludeRecord() As Boolean
        'Rückgabe - True = Datensatz aufgenommen, value = Ident
        Try
            Dim cmdInclude As SqlClient.SqlCommand
            'Fehlerbehandlung
            Try
                con.ConnectionString = strConnectionString
                cmdInclude = New SqlClient.SqlCommand
                cmdInclude.Connection = con
                cmdInclude.CommandType = CommandType.StoredProcedure
                cmdInclude.CommandText = "usp_IdentityNewArtikelPreise"
                With cmdInclude.Parameters
                    .Add("@ArtikelIdent", SqlDbType.Int).Value = bsSonderPreiseSng.Current("ArtikelIdent")
                    .Add("@ArtikelvariantenIdent", SqlDbType.Int).Value = bsSonderPreiseSng.Current("ArtikelvariantenIdent")
                    .Add("@QualID2", SqlDbType.VarChar, 10).Value = bsSonderPreiseSng.Current("QualID2")
                    ' A DBNull or non-positive quantity is sent as 0.
                    .Add("@MengeBis", SqlDbType.Decimal, 9).Value = IIf(IsDBNull(bsSonderPreiseSng.Current("MengeBis")) OrElse bsSonderPreiseSng.Current("MengeBis") <= 0, 0, bsSonderPreiseSng.Current("MengeBis"))
                    .Add("@MEIdent", SqlDbType.SmallInt).Value = bsSonderPreiseSng.Current("MEIdent")
                    .Add("@ArtikelPreis", SqlDbType.Money).Value = bsSonderPreiseSng.Current("ArtikelPreis")
                    .Add("@GueltigVon", SqlDbType.Date).Value = bsSonderPreiseSng.Current("GueltigVon")
                    .Add("@GueltigBis", SqlDbType.Date).Value = bsSonderPreiseSng.Current("GueltigBis")
                    .Add("@Sperre", SqlDbType.Bit).Value = bsSonderPreiseSng.Current("Sperre")
                    .Add("@Bemerkung", SqlDbType.Text).Value = bsSonderPreiseSng.Current("Bemerkung")

                    .Add("@identity", SqlDbType.Int).Direction = ParameterDirection.Output
                End With

                ' Opened only when closed, because the adapter's Fill and Update calls may have
                ' left the state either way.
                If con.State = ConnectionState.Closed Then
                    con.Open()
                End If
                cmdInclude.ExecuteNonQuery()
                'neuen Ident im Record eintragen
                bsSonderPreiseSng.Current("ArtikelPreisIdent") = cmdInclude.Parameters("@identity").Value
                intArtikelPreisIdent = cmdInclude.Parameters("@identity").Value
                subUpdateMulti()
                Return True
            Catch ex As Exception
                Dim strMsg() As String = {"frmNotizen", "fctIncludeRecord", Err.Number, Err.Description, "Anlegen eines Datensatzes nicht möglich"}
                Call fctShowMessageError(strMsg, "Neue Notiz", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Return False
            End Try
        Finally
            con.Close()
        End Try
    End Function

    ''' <summary>
    ''' A stored empty size means no saved layout, so the designer's size, location and splitters
    ''' stay. A stored splitter distance of 0 means unset and keeps the current distance. On any
    ''' error the stored size is reset to 0,0 and bolSizeReset blocks rewriting it on close.
    ''' </summary>
    Public Sub subLesenSettings()
        'liest die User bzw. Programmeinstellungen

        Try
            'Grösse und Position des Forms
            If fctReadSize("frmArtikelPreiseSng_Size", "A"c, Nothing).IsEmpty = False Then

                Me.Size = fctReadSize("frmArtikelPreiseSng_Size", "A"c, Nothing)
                Me.Location = fctReadPoint("frmArtikelPreiseSng_Location", "A"c, Nothing)

                'Größe des SplitCont. für...
                scMe__Preis.SplitterDistance = If(fctReadInt32("frmArtikelPreiseSng_scMe__Preis_SD", "A"c, Nothing) = 0, scMe__Preis.SplitterDistance, fctReadInt32("frmArtikelPreiseSng_scMe__Preis_SD", "A"c, Nothing))
                scGueltigVon__GueltigBis.SplitterDistance = If(fctReadInt32("frmArtikelPreiseSng_scGueltigVon__GueltigBis_SD", "A"c, Nothing) = 0, scGueltigVon__GueltigBis.SplitterDistance, fctReadInt32("frmArtikelPreiseSng_scGueltigVon__GueltigBis_SD", "A"c, Nothing))
                scMenge__Me_Preis.SplitterDistance = If(fctReadInt32("frmArtikelPreiseSng_scMenge__Me_Preis_SD", "A"c, Nothing) = 0, scMenge__Me_Preis.SplitterDistance, fctReadInt32("frmArtikelPreiseSng_scMenge__Me_Preis_SD", "A"c, Nothing))


            End If
        Catch ex As Exception
            Dim strProc As String = "Einstellungen"
            Dim strMsg() As String = {Me.Name, "subLesenSettings", Err.Number, Err.Description, "Einstellungen für das Frame lassen sich nicht lesen"}
            Call fctShowMessageError(strMsg, strProc, MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
            Call subWriteSize("frmArtikelPreiseSng_Size", New Drawing.Size(0, 0), "A"c, Nothing) : bolSizeReset = True
        End Try

    End Sub

    Public Sub subSchreibenSettings()
        'Schreibt die User- bzw. Programmeinstellungen
        Try

            ' After a reset during load, nothing is written, so the next open starts from the
            ' designer layout.
            If bolSizeReset Then Exit Try
            'Grösse und Position der Form
            Call subWriteSize("frmArtikelPreiseSng_Size", Me.Size, "A"c, Nothing)
            Call subWritePoint("frmArtikelPreiseSng_Location", Me.Location, "A"c, Nothing)

            'Größe des SplitCont. für
            Call subWriteInt32("frmArtikelPreiseSng_scMe__Preis_SD", scMe__Preis.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmArtikelPreiseSng_scGueltigVon__GueltigBis_SD", scGueltigVon__GueltigBis.SplitterDistance, "A"c, Nothing)
            Call subWriteInt32("frmArtikelPreiseSng_scMenge__Me_Preis_SD", scMenge__Me_Preis.SplitterDistance, "A"c, Nothing)

        Catch ex As Exception
            Dim strProc As String = "Einstellungen"
            Dim strMsg() As String = {Me.Name, "subSchreibenSettings", Err.Number, Err.Description, "Einstellungen für das Frame lassen sich nicht schreiben"}
            Call fctShowMessageError(strMsg, strProc, MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' Each picker change is copied into the text box and straight into the current row, so the
    ''' saved date follows the picker even without a binding push.
    ''' </summary>
    Private Sub dtpGueltigVon_TextChanged(sender As Object, e As EventArgs) Handles dtpGueltigVon.ValueChanged
        dtxbGueltigVon.DBValue = dtpGueltigVon.Value
        bsSonderPreiseSng.Current("GueltigVon") = dtpGueltigVon.Value

    End Sub

    Private Sub dtpGueltigbis_TextChanged(sender As Object, e As EventArgs) Handles dtpGueltigBis.ValueChanged
        dtxbGueltigBis.DBValue = dtpGueltigBis.Value
        bsSonderPreiseSng.Current("GueltigBis") = dtpGueltigBis.Value
    End Sub

    ''' <summary>
    ''' Leaving the text box copies a parseable date into the picker, whose ValueChanged then
    ''' updates the row. Text that does not parse leaves the picker as it was.
    ''' </summary>
    Private Sub dtxbGueltigVon_LostFocus(sender As Object, e As EventArgs) Handles dtxbGueltigVon.LostFocus
        If IsDate(dtxbGueltigVon.Text) Then dtpGueltigVon.Value = dtxbGueltigVon.DBValue

    End Sub

    Private Sub dtxbGueltigbis_LostFocus(sender As Object, e As EventArgs) Handles dtxbGueltigBis.LostFocus
        If IsDate(dtxbGueltigBis.Text) Then dtpGueltigBis.Value = dtxbGueltigBis.DBValue

    End Sub

End Class
