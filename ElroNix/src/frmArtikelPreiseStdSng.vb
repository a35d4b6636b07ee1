' Runs one dialog that shows, creates, copies or deletes a single standard price row of an
' article, chosen by the action word in the form's Tag. Load has to run its steps in order.
' subLesenStartwerte supplies the idents that subDBZugriff uses to fill a one-row DataSet through
' a stored procedure, subDatenBindung binds the controls to that table, and subDoAction then
' applies the action to the bound row. FormClosing asks for confirmation and validates. Edits and
' deletions go back through the adapter, while new and copied rows go through a separate insert
' procedure. Every save is then mirrored into frmArtikelSng's price overview and into the
' article's PreisText. Option Compare Text makes all string comparisons here case-insensitive,
' including the tests on strAktion.
Option Compare Text

Public Class frmArtikelPreiseStdSng

    Private daArtikelPreiseStdSng As SqlClient.SqlDataAdapter
    Private dsArtikelPreiseStdSng As DataSet
    Private cmd As SqlClient.SqlCommand
    Private cmb As SqlClient.SqlCommandBuilder
    Private con As SqlClient.SqlConnection
    Private bsArtikelPreiseStdSng As BindingSource

    ''' <summary>
    ''' Number of rows the last Fill returned, set to -1 when the first read throws. Shown and
    ''' FormClosing both branch on 0 and negative values.
    ''' </summary>
    Private intAnzahlArtikelPreiseStd As Integer

    ''' <summary>
    ''' Action word taken from the Tag once and kept for the dialog's lifetime, because
    ''' subLesenStartwerte only assigns it while it is still empty.
    ''' </summary>
    Private strAktion As String = ""
    Private strGruppe As String
    Private intArtikelIdent As Integer
    Private intArtikelPreisStdIdent As Integer
    Private bolDelFlagArtikelIdent As Boolean

    ''' <summary>
    ''' Records which button closed the dialog. The "CANCEL" default also covers closing through the
    ''' window frame, so those closes take the cancel path in FormClosing.
    ''' </summary>
    Private strClose As String = "CANCEL"
    ''' <summary>
    ''' "N" lets the net box drive the gross box, "B" the reverse. The GotFocus handlers set it so
    ''' only the box being typed in recomputes the other one.
    ''' </summary>
    Dim strNettoBruttoToggle As String = "N"

    ''' <summary>
    ''' Set when reading the stored window settings failed, so that subSchreibenSettings writes
    ''' nothing back in this session.
    ''' </summary>
    Private bolSizeReset As Boolean = False
    Private bolSperre As Boolean = False
    Private ResetTable As Boolean = False
    ''' <summary>
    ''' Stays 0 while Load binds and fills the price boxes, so their TextChanged handlers do no
    ''' net/gross recomputation until it becomes 1.
    ''' </summary>
    Private intStart As Integer = 0
    ''' <summary>
    ''' Unit ident that a NEW row receives as MeIdent and that Shown compares with the record's own
    ''' unit.
    ''' </summary>
    Public Property ArtikelPreiseStdSng_VKMe As Int16
    ''' <summary>
    ''' Percentage written into the VAT box and used by both the net-to-gross and the gross-to-net
    ''' formula.
    ''' </summary>
    Public Property ArtikelPreiseStdSng_MwstSatz As Decimal
    Public Property VariantenSperre As Boolean

    ''' <summary>
    ''' Unit ident of the loaded record before any change, captured in Load for every action except
    ''' NEW.
    ''' </summary>
    Private MeOrig As Integer = 0
    ''' <summary>
    ''' View over the unit table that feeds cbMe. It is kept as a field so Shown can later narrow it
    ''' with a RowFilter.
    ''' </summary>
    Private dvMe As DataView
    Private Sub frmArtikelPreiseStd_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        subLesenSettings()
        subLesenStartwerte()
        subDBZugriff()
        subDatenBindung()
        ' Read right after binding and before subDoAction, so MeOrig holds the stored unit rather
        ' than anything the action writes.
        If strAktion <> "NEW" AndAlso bsArtikelPreiseStdSng.Current IsNot Nothing Then MeOrig = bsArtikelPreiseStdSng.Current("MeIdent")
        ' This second call cannot change strAktion, because it is already set. It only re-reads
        ' the idents from the Tag and sets the caption again.
        subLesenStartwerte()
        subDoAction()
        'Gültigkeitsdatum richtig anzeigen
        If IsDate(dtxbGueltigVon.Text) Then
            dtpGueltigVon.Value = CDate(dtxbGueltigVon.DBValue)
        End If
        If IsDate(dtxbGueltigBis.Text) Then
            dtpGueltigBis.Value = CDate(dtxbGueltigBis.DBValue)
        End If

        lblQualID1.Text = fctReadString("StrgLagerQualID1Name", "S", Nothing)
        ' The Boolean read for "StrgLagerQualID1Aktiv" decides whether the variant selector panel
        ' is shown at all.
        scQualID1__VKMe.Panel1Collapsed = Not subReadBoolean("StrgLagerQualID1Aktiv", "S", Nothing)
        ' The controls become read-only when deleting or when bolSperre is set, so a record that
        ' is about to be deleted cannot be edited first.
        subControlStyle(Me, False, IIf(strAktion = "DEL", True, False) Or bolSperre)

        Me.Icon = My.Resources.Money2

        ' Gross is computed once here because intStart is still 0, so the net box's TextChanged
        ' handler did not compute it during binding.
        subCompBrutto()

        ' Both date settings off hides the whole validity split container; otherwise only the side
        ' whose setting is off is collapsed.
        If Not subReadBoolean("StrgGueltigVonAktivAPS", "S", Nothing) And Not subReadBoolean("StrgGueltigBisAktivAPS", "S", Nothing) Then
            scGueltigVon__GueltigBis.Visible = False
        Else
            If Not subReadBoolean("StrgGueltigVonAktivAPS", "S", Nothing) Then
                scGueltigVon__GueltigBis.Panel1Collapsed = True
            End If
            If Not subReadBoolean("StrgGueltigBisAktivAPS", "S", Nothing) Then
                scGueltigVon__GueltigBis.Panel2Collapsed = True
            End If
        End If

        ' From here on, edits in the net and gross boxes recompute each other.
        intStart = 1
        nbVKPreisNetto.Decimale = fctReadByte("DefAnzDezPreisNetto", "S", Nothing)
        nbVKPreisBrutto.Decimale = fctReadByte("DefAnzDezPreisBrutto", "S", Nothing)
        nbVKMwst.Decimale = fctReadByte("DefAnzDezMwst", "S", Nothing)
        ' The unit box starts as a plain, disabled box. Shown turns it into a two-entry list only
        ' when the record's unit differs from the one passed in.
        cbMe.DropDownStyle = ComboBoxStyle.Simple
        cbMe.Enabled = False
        ' Mono validates every child on close, also this hidden, unbound and empty box ("Eingabe fehlerhaft!")
        nbMengeBis.CausesValidation = False
    End Sub

    Private Sub frmArtikelPreiseStdSng_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Try
            ' With no record loaded for EDIT, DEL or COPY, or after a failed read (-1), there is
            ' nothing to show. Closing routes through FormClosing, which removes the overview row
            ' of a missing record only.
            If intAnzahlArtikelPreiseStd <= 0 And strAktion <> "NEW" Then
                ' A count of 0 means the record no longer exists; a count of -1 comes from a
                ' failed read and gets no such notice.
                If intAnzahlArtikelPreiseStd = 0 Then fctNoRecordMonitoring(0)
                Me.Close()
            End If

            ' Focusing the price boxes in this order runs their GotFocus handlers. Because net is
            ' focused last, strNettoBruttoToggle ends at "N" before the focus moves on to the
            ' variant box.
            nbVKPreisNetto.Focus()
            nbVKMwst.Focus()
            nbVKPreisBrutto.Focus()
            nbVKPreisNetto.Focus()
            cbQualID1.Focus()
            nbVKMwst.Enabled = False

            If strAktion = "DEL" Then
                btnAbbrechen.Focus()
            End If

            If strAktion <> "NEW" Then
                ' The list then offers exactly two units, the stored one and the passed one. It is
                ' sorted by ident, so the smaller ident comes first.
                If MeOrig <> ArtikelPreiseStdSng_VKMe Then
                    cbMe.DropDownStyle = ComboBoxStyle.DropDownList
                    cbMe.Enabled = True

                    dvMe.RowFilter = "MeIdent = " & MeOrig & " Or MeIdent = " & ArtikelPreiseStdSng_VKMe
                    dvMe.Sort = "MeIdent"

                    ' Picks the entry that is the stored unit. For example, with MeOrig 3 and VKMe
                    ' 5 the view lists 3 then 5, and index 0 selects 3. With MeOrig 7 and VKMe 5,
                    ' index 1 selects 7.
                    If MeOrig < ArtikelPreiseStdSng_VKMe Then
                        cbMe.SelectedIndex = 0
                    Else
                        cbMe.SelectedIndex = 1
                    End If
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Parses the Tag as "action;price ident;article ident", for example "EDIT;17;4". An empty
    ''' second field yields price ident 0, which is what a NEW dialog passes.
    ''' </summary>
    Public Sub subLesenStartwerte()
        Dim strForm As String
        Try
            'Startwerte übergeben und readonly setzen
            With Me.Tag
                Dim strStart() As String = .split(";"c)

                If strAktion.Length = 0 Then strAktion = UCase(strStart(0))

                ' This ident becomes the stored procedure parameter in subDBZugriff, so it must be
                ' set before that call.
                intArtikelPreisStdIdent = If(strStart(1) = "", 0, CInt(strStart(1)))
                intArtikelIdent = strStart(2)

                strForm = "Artikelpreis (Standard)"
                Select Case strAktion
                    Case "NEW"
                        Me.Text = strForm & " neu anlegen"
                    Case "DEL"
                        Me.Text = strForm & " - löschen"
                    Case "COPY"
                        Me.Text = strForm & " - kopieren"
                    Case "EDIT"
                        Me.Text = strForm & " - anzeigen / bearbeiten"
                    Case Else
                        Me.Text = strForm & " - anzeigen / bearbeiten"
                End Select
            End With
        Catch ex As Exception
            Dim strMCaption As String = "Start-Parameter"
            Dim strMessage() As String = {Me.Name, "subLesenStartwerte", Err.Number, Err.Description, _
                                          "Fehler bei der Startwert-Übergabe"}
            fctShowMessageError(strMessage, strMCaption, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Requires subDatenBindung to have created bsArtikelPreiseStdSng; EDIT and COPY leave the
    ''' loaded row exactly as it was read.
    ''' </summary>
    Public Sub subDoAction()
        Try
            nbVKMwst.Text = ArtikelPreiseStdSng_MwstSatz

            Select Case strAktion
                Case "EDIT"
                Case "NEW"
                    ' AddNew appends a row to the local table only; nothing reaches the database
                    ' until fctIncludeRecord runs while the dialog closes.
                    bsArtikelPreiseStdSng.AddNew()
                    bsArtikelPreiseStdSng.Current("MeIdent") = ArtikelPreiseStdSng_VKMe
                    cbMe.SelectedValue = ArtikelPreiseStdSng_VKMe

                    bsArtikelPreiseStdSng.Current("ArtikelIdent") = intArtikelIdent
                    nbVKPreisNetto.Text = "0"
                    bsArtikelPreiseStdSng.Current("VKPreisNetto") = 0
                    nbVKPreisBrutto.Text = "0"
                    bsArtikelPreiseStdSng.Current("DelFlag") = False
                    bsArtikelPreiseStdSng.Current("Sperre") = False

                    ' Selects the first variant in the view built by subDatenBindung, which drives
                    ' the new row's ArtikelvariantenIdent through the binding.
                    cbQualID1.SelectedIndex = 0

                Case "DEL"
                    ' The row is only flagged here, and EndEdit commits the flag into the table.
                    ' The actual write happens when fctDatenaktualisierung runs the adapter's
                    ' Update during closing.
                    If bsArtikelPreiseStdSng.Current IsNot Nothing Then bsArtikelPreiseStdSng.Current("DelFlag") = True
                    bsArtikelPreiseStdSng.EndEdit()
                Case "COPY"
            End Select
        Catch ex As Exception
            Dim strMeldungTitle As String = "Aktionen ausführen"
            Dim strMeldung() As String = {Me.Name, "subDoAction", Err.Number, Err.Description, _
                                          "Fehler bei der Startwert-Übergabe"}
            fctShowMessageError(strMeldung, strMeldungTitle, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' The SELECT procedure receives only the price ident, so the table holds at most the one row
    ''' the dialog works on; for NEW it is expected to come back empty.
    ''' </summary>
    Public Sub subDBZugriff()
        Dim strMcaption As String
        Try
            'Datenbankverbindung zur Tabelle herstellen

            con = New SqlClient.SqlConnection
            con.ConnectionString = strConnectionString

            'Dataset erzeugen
            dsArtikelPreiseStdSng = New DataSet

            'SELECT-Kommando erzeugen und ausführen
            cmd = New SqlClient.SqlCommand

            With cmd
                .Connection = con
                .CommandType = CommandType.StoredProcedure
                .CommandText = "usp_SelectArtikelPreiseStdSng"

                With .Parameters
                    .Add("@ArtikelPreisStdIdent", SqlDbType.Int).Value = intArtikelPreisStdIdent
                End With
            End With
            'Dataadapter erzeugen um in die Tabelle zu schreiben
            daArtikelPreiseStdSng = New SqlClient.SqlDataAdapter(cmd)
            ' AddWithKey loads the primary key, which the SqlCommandBuilder needs to generate the
            ' UPDATE and DELETE commands that fctDatenaktualisierung relies on.
            daArtikelPreiseStdSng.MissingSchemaAction = MissingSchemaAction.AddWithKey

            'Commandbuilder erzeugen um die Update- Kommandos des Dataadapters festzulegen
            cmb = New SqlClient.SqlCommandBuilder(daArtikelPreiseStdSng)

            ' Constraints are switched off during Fill and back on afterwards, the same way
            ' fctdsArtikelPreiseStdSngFill does it when it refills.
            dsArtikelPreiseStdSng.EnforceConstraints = False
            intAnzahlArtikelPreiseStd = daArtikelPreiseStdSng.Fill(dsArtikelPreiseStdSng, "ArtikelPreiseStd")
            dsArtikelPreiseStdSng.EnforceConstraints = True

            ' Columns that come in as read-only with the key schema are opened up, because
            ' fctIncludeRecord later writes the new ident into ArtikelPreisStdIdent.
            For Each c As DataColumn In dsArtikelPreiseStdSng.Tables("ArtikelPreiseStd").Columns
                c.ReadOnly = False
            Next

        Catch ex As Exception
            ' Only a failure before Fill returned leaves the count at 0. Turning that into -1
            ' tells Shown and FormClosing to close without treating the record as deleted.
            If intAnzahlArtikelPreiseStd = 0 Then intAnzahlArtikelPreiseStd = -1
            strMcaption = "Datenbankzugriff"
            Dim strMessage() As String = {Me.Name, "subDBZugriff", Err.Number, Err.Description, _
                                          "Fehler beim Datenbankzugriff"}
            fctShowMessageError(strMessage, strMcaption, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Public Sub subDatenBindung()
        Try
            bsArtikelPreiseStdSng = New BindingSource()
            bsArtikelPreiseStdSng.DataSource = dsArtikelPreiseStdSng
            bsArtikelPreiseStdSng.DataMember = "ArtikelPreiseStd"

            Dim dvVarianten As New DataView(frmArtikelSng.dsZusatzArtikelVarianten.Tables("ArtikelVarianten"))

            ' And binds tighter than Or, so this reads (NEW And VariantenSperre) Or Not
            ' VariantenSperre. Locked variants are therefore hidden unless VariantenSperre is set
            ' and an existing record is being shown.
            If strAktion = "NEW" And VariantenSperre Or Not VariantenSperre Then
                dvVarianten.RowFilter = "Sperre = False"
            End If

            With Me.cbQualID1
                .BeginUpdate()
                .DisplayMember = "QualID1"
                .ValueMember = "ArtikelvariantenIdent"
                .DataSource = dvVarianten
                .EndUpdate()
                ' Binding SelectedValue makes the chosen variant's ArtikelvariantenIdent flow
                ' straight into the bound row.
                .DataBindings.Add("SelectedValue", bsArtikelPreiseStdSng, "ArtikelvariantenIdent")
            End With

            dvMe = New DataView(dsCrossRefArtikel.Tables("MeVK"))

            With Me.cbMe
                .BeginUpdate()
                .DisplayMember = "MeBezeichnung"
                .ValueMember = "MeIdent"
                .DataSource = dvMe
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsArtikelPreiseStdSng, "MEIdent")
            End With

            ' When the bound unit is not in the view, the first unit is selected so the box is
            ' never empty.
            If cbMe.SelectedIndex = -1 Then
                cbMe.SelectedIndex = 0
            End If

            ' Formatting is enabled here, so the decimal column is converted to and from the box's
            ' text.
            nbVKPreisNetto.DataBindings.Add("Text", bsArtikelPreiseStdSng, "VKPreisNetto", True)
            dtxbGueltigVon.DataBindings.Add("DBValue", bsArtikelPreiseStdSng, "GueltigVon", True)
            dtxbGueltigBis.DataBindings.Add("DBValue", bsArtikelPreiseStdSng, "GueltigBis", True)
            chbSperre.DataBindings.Add("Checked", bsArtikelPreiseStdSng, "Sperre")

            _10txbBemerkung.DataBindings.Add("Text", bsArtikelPreiseStdSng, "Bemerkung")

        Catch ex As Exception
            Dim strMcaption As String = "Datenbindung"
            Dim strMessage() As String = {Me.Name, "subDatenbindung", Err.Number, Err.Description, _
                                          "Datenbindung nicht möglich"}
            fctShowMessageError(strMessage, strMcaption, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        strClose = "OK"
        Me.Close()
    End Sub

    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        strClose = "CANCEL"
        Me.Close()
    End Sub

    ''' <summary>
    ''' True means a check failed and the caller must keep the dialog open. It returns False when
    ''' every check passes, when the action is DEL, and also after an exception, because the Catch
    ''' only shows a message.
    ''' </summary>
    Public Function fctValidierung() As Boolean
        Try
            If strAktion <> "DEL" Then

                ' A SelectedValue of 0 counts as "no unit chosen" and stops the checks before
                ' anything else is tested.
                If cbMe.SelectedValue = 0 Then
                    Dim strMcaption As String = "Kontrolle Mengeneinheit"
                    Dim tmpStrg As String = "Die Mengeneinheit darf nicht leer sein!" & vbNewLine & vbNewLine _
                                            & "Bitte den Eintrag kontrollieren!"
                    MessageBox.Show(tmpStrg, strMcaption, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    cbMe.Focus()
                    Return True
                End If

                If CDbl(nbVKPreisNetto.Text) = 0 Then
                    Dim strMcaption As String = "Kontrolle Artikelpreis Standard"
                    Dim tmpStrg As String = "Artikelpreis darf nicht 0 sein!" & vbNewLine & vbNewLine _
                                            & "Bitte den Eintrag kontrollieren!"
                    MessageBox.Show(tmpStrg, strMcaption, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    nbVKPreisNetto.Focus()
                    Return True
                End If

                Dim dvArtikelPreisStdMulti As DataView

                Dim bolFound As Boolean = False
                Dim bolFoundPreisNetto As Boolean = False

                ' Read so that, for EDIT, the row's own copy in the overview is skipped instead of
                ' being reported as its own duplicate.
                Dim intStdPreisIdent As Integer = bsArtikelPreiseStdSng.Current("ArtikelPreisStdIdent")

                dvArtikelPreisStdMulti = New DataView(frmArtikelSng.dsArtikelPreiseStdMulti.Tables("ArtikelPreiseStd"))
                ' Scans frmArtikelSng's overview table for another row with the same variant,
                ' unit, validity range and lock flag. DBNull values are read as 0 or False so they
                ' compare with the form's values.
                For Each drv As DataRowView In dvArtikelPreisStdMulti
                    If strAktion = "EDIT" AndAlso intStdPreisIdent = drv("ArtikelPreisStdIdent") Then
                    Else
                        ' The overview stores the unit as its short text (see subUpdateMulti), so
                        ' the selected ident is converted to that text before comparing. Both
                        ' dates pass through the same fctCheckDateMin and fctCheckDateMax calls so
                        ' empty and filled dates compare alike.
                        If cbQualID1.SelectedValue = If(IsDBNull(drv("ArtikelvariantenIdent")), 0, drv("ArtikelvariantenIdent")) _
                            And fctMengeneinheitText(cbMe.SelectedValue, False) = If(IsDBNull(drv("Me")), 0, drv("Me")) _
                            And fctCheckDateMin(dtxbGueltigVon.Text) = fctCheckDateMin(drv("GueltigVon")) _
                            And fctCheckDateMax(dtxbGueltigBis.Text) = fctCheckDateMax(drv("GueltigBis")) _
                            And chbSperre.Checked = If(IsDBNull(drv("Sperre")), False, drv("Sperre")) Then
                            bolFound = True
                            ' The first matching row ends the scan; a price comparison against
                            ' that row only chooses which of the two messages to show.
                            If CDec(nbVKPreisNetto.Text) = drv("VKPreisNetto") Then
                                bolFoundPreisNetto = True
                                Exit For
                            Else
                                Exit For
                            End If
                        End If
                    End If
                Next

                If bolFound Then
                    Dim strMcaption As String = "Duplikat vorhanden"
                    If bolFoundPreisNetto Then
                        MessageBox.Show("Identischer Datensatz für Standardpreise schon vorhanden!" & vbNewLine & _
                                        "Preis ebenfalls identisch" & vbNewLine & vbNewLine & _
                                        "Bitte den Preis anpassen und einen Gültigkeits-Zeitraum setzen!", _
                                        strMcaption, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    Else
                        MessageBox.Show("Identischer Datensatz für Standardpreise schon vorhanden!" & vbNewLine & _
                                        vbNewLine & "Bei unterschiedlichen Preisen bitte" & vbNewLine & _
                                        "einen Gültigkeits-Zeitraum setzen", strMcaption, MessageBoxButtons.OK, _
                                        MessageBoxIcon.Asterisk)
                    End If

                    Return True
                End If

                ' Both bounds pass through the same helpers as in the duplicate check before the
                ' start date is compared with the end date.
                If fctCheckDateMin(dtxbGueltigVon.Text) > fctCheckDateMax(dtxbGueltigBis.Text) Then
                    Dim strMcaption As String = "Ungültige Zeitspanne"
                    MessageBox.Show("Das Datum für - Gültig von - ist größer" & vbNewLine & _
                    "als das Datum für - Gültig Bis -." & vbNewLine & vbNewLine & _
                    " Bitte Start oder Ende anpassen!", strMcaption, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    Return True
                End If

            End If

        Catch ex As Exception
            Dim strMcaption As String = "Validierung"
            Dim strMessage() As String = {Me.Name, "subValidierung", Err.Number, Err.Description, _
                                          "Fehler bei der Validierung"}
            fctShowMessageError(strMessage, strMcaption, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try

    End Function

    Private Sub frmArtikelPreisStdSng_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' The record vanished before the dialog could use it, so it is removed from the overview
        ' and the settings are not written. One whose read failed (-1) stays in the overview.
        If intAnzahlArtikelPreiseStd < 0 And strAktion <> "NEW" Then Exit Sub
        ' For a vanished record, the overview row is removed by forcing subUpdateMulti into "DEL"
        ' regardless of the dialog's own action.
        If intAnzahlArtikelPreiseStd = 0 And strAktion <> "NEW" Then
            fctNoRecordMonitoring(0)
            subUpdateMulti("DEL")
            Exit Sub
        Else
            Select Case strAktion
                Case "EDIT", "DEL"
                    ' On cancel, a "Yes" from the confirmation throws the changes away. Any other
                    ' answer saves them, just like OK, and a failed validation or save keeps the
                    ' form open through e.Cancel.
                    If strClose = "CANCEL" Then
                        bsArtikelPreiseStdSng.EndEdit()
                        ' EndEdit runs first so that pending control edits count as changes in
                        ' fctHatGeaendert.
                        If fctHatGeaendert(dsArtikelPreiseStdSng, "ArtikelPreiseStd", strAktion, "") Then
                            If fctCancelMonitoring(strAktion, False, False) = DialogResult.Yes Then
                                bsArtikelPreiseStdSng.CancelEdit()
                            Else
                                If fctValidierung() Then
                                    e.Cancel = True
                                    Exit Sub
                                Else
                                    If fctDatenaktualisierung() Then
                                        e.Cancel = True
                                        Exit Sub
                                    End If
                                End If
                            End If
                        End If
                    ElseIf strClose = "OK" Then
                        bsArtikelPreiseStdSng.EndEdit()
                        If fctHatGeaendert(dsArtikelPreiseStdSng, "ArtikelPreiseStd", strAktion, "") Then
                            ' On OK the meaning flips compared with the cancel path: "Yes" saves
                            ' and any other answer discards.
                            If fctOKMonitoring(strAktion, False, False) = DialogResult.Yes Then
                                If fctValidierung() Then
                                    e.Cancel = True
                                    Exit Sub
                                Else
                                    If fctDatenaktualisierung() Then
                                        e.Cancel = True
                                        Exit Sub
                                    End If
                                End If
                            Else
                                bsArtikelPreiseStdSng.CancelEdit()
                            End If
                        End If
                    End If
                ' New and copied rows are inserted through fctIncludeRecord, not the adapter. A
                ' failed insert keeps the dialog open after its error message.
                Case "NEW", "COPY"
                    If strClose = "CANCEL" Then
                        ' The added row exists only in the local table, so a confirmed cancel
                        ' simply lets the form close without inserting it.
                        If fctCancelMonitoring(strAktion, False, False) <> DialogResult.Yes Then
                            If fctValidierung() Then
                                e.Cancel = True
                                Exit Sub
                            Else
                                If Not fctIncludeRecord() Then e.Cancel = True : Exit Sub
                            End If
                        End If
                    ElseIf strClose = "OK" Then
                        If fctOKMonitoring(strAktion, False, False) = DialogResult.Yes Then
                            If fctValidierung() Then
                                e.Cancel = True
                                Exit Sub
                            Else
                                If Not fctIncludeRecord() Then e.Cancel = True : Exit Sub
                            End If
                        End If
                    End If
            End Select
        End If

        ' Reached only when the close goes ahead, so size and splitter positions are not stored
        ' for a close that was cancelled.
        subSchreibenSettings()
    End Sub

    ''' <summary>
    ''' This returns True when the user chose to keep the dialog open after a concurrency conflict,
    ''' or when the save fails; otherwise it returns the default False.
    ''' </summary>
    Public Function fctDatenaktualisierung() As Boolean
        ' The whole save runs only when fctHatGeaendert reports changes; otherwise the function
        ' returns False at once.
        Try
            If fctHatGeaendert(dsArtikelPreiseStdSng, "ArtikelPreiseStd", strAktion, "") Then
                ' The generated commands apply the row's state: a flagged DEL row is sent as an
                ' update, not removed as a DataRow.
                daArtikelPreiseStdSng.Update(dsArtikelPreiseStdSng, "ArtikelPreiseStd")

                ' After the save, the article's PreisText in dsDatenPool is rebuilt through
                ' fctDBFormatPreiseDC, found by a sorted DataView search on the article ident.
                Dim dv As New DataView(dsDatenPool.Tables("Artikel"))
                dv.Sort = "ArtikelIdent"

                Dim index As Integer = dv.Find(intArtikelIdent)
                If index <> -1 Then
                    dv(index).BeginEdit()
                    dv(index).Item("PreisText") = fctDBFormatPreiseDC(intArtikelIdent)
                    dv(index).EndEdit()
                End If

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
            Select Case strAktion
                Case "NEW"
                    fctNoIncludeMonitoring()
                Case "DEL"
                    ' With zero rows back, the record is gone, so the overview entry is cleared
                    ' through the DEL action.
                    If fctdsArtikelPreiseStdSngFill() = 0 Then
                        fctDeleteNoRecordMonitoring()
                        subUpdateMulti()
                    Else
                        ' The record was changed elsewhere. The overview takes the re-read values
                        ' as an EDIT in both branches, and "Yes" additionally keeps the dialog
                        ' open.
                        If fctDeleteChangeRecordMonitoring() = DialogResult.Yes Then
                            subUpdateMulti("EDIT")
                            Return True
                        Else
                            subUpdateMulti("EDIT")
                        End If
                    End If
                Case "EDIT"
                    ' A vanished record is removed from the overview with "DEL", even though the
                    ' dialog was editing it.
                    If fctdsArtikelPreiseStdSngFill() = 0 Then
                        fctEditNoRecordMonitoring()
                        subUpdateMulti("DEL")
                    Else
                        ' "Yes" keeps the dialog open on the freshly read row; any other answer
                        ' copies that row into the overview.
                        If fctEditChangeRecordMonitoring() = DialogResult.Yes Then
                            Return True
                        Else
                            subUpdateMulti()
                        End If
                    End If
            End Select

        Catch ex As Exception
            Dim strMcaption As String = "Datenaktualisierung"
            Dim strMessage() As String = {Me.Name, "subDatenaktualisierung", Err.Number, Err.Description, _
                                          "Probleme beim Aktualisieren der Daten"}
            fctShowMessageError(strMessage, strMcaption, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
            ' Any other failure keeps the dialog open so the entered data is not lost.
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Clears and refills the bound table, which also refreshes the controls, and stores the new
    ''' row count where FormClosing reads it.
    ''' </summary>
    Public Function fctdsArtikelPreiseStdSngFill() As Integer
        dsArtikelPreiseStdSng.Clear()

        dsArtikelPreiseStdSng.EnforceConstraints = False
        intAnzahlArtikelPreiseStd = daArtikelPreiseStdSng.Fill(dsArtikelPreiseStdSng, "ArtikelPreiseStd")
        dsArtikelPreiseStdSng.EnforceConstraints = True

        Return intAnzahlArtikelPreiseStd
    End Function

    ''' <summary>
    ''' Mirrors the dialog's row into frmArtikelSng's overview. strWert, when not empty, replaces
    ''' strAktion as the action to mirror, so callers can force "EDIT" or "DEL".
    ''' </summary>
    Public Sub subUpdateMulti(Optional strWert As String = "")
        Try
            Dim strLocalAktion As String = IIf(strWert.Length > 0, strWert, strAktion)
            Dim bsMe As New BindingSource
            bsMe.DataSource = dsCrossRefArtikel
            bsMe.DataMember = "MeAlle"
            ' Moves a second binding over the full unit table to the row's unit, so its short name
            ' can be written into the overview's ME column.
            If bsArtikelPreiseStdSng.Current IsNot Nothing Then bsMe.Position = bsMe.Find("MeIdent", bsArtikelPreiseStdSng.Current("MeIdent"))

            Select Case strLocalAktion
                Case "NEW", "COPY"
                    Dim dtArtikelPreisStdMulti As DataTable
                    dtArtikelPreisStdMulti = Nothing

                    dtArtikelPreisStdMulti = frmArtikelSng.dsArtikelPreiseStdMulti.Tables("ArtikelPreiseStd")
                    Dim drArtikelPreisStdMulti As DataRow

                    drArtikelPreisStdMulti = dtArtikelPreisStdMulti.NewRow

                    ' The new overview row takes its values from the bound row. QualID1 comes from
                    ' the combo's display text and Aktiv is derived by fctAktivPreiseRabatte from
                    ' the dates and the lock flag.
                    With drArtikelPreisStdMulti
                        .Item("ArtikelPreisStdIdent") = bsArtikelPreiseStdSng.Current("ArtikelPreisStdIdent")
                        .Item("ArtikelIdent") = bsArtikelPreiseStdSng.Current("ArtikelIdent")
                        .Item("ArtikelvariantenIdent") = bsArtikelPreiseStdSng.Current("ArtikelvariantenIdent")
                        .Item("QualID1") = cbQualID1.Text
                        .Item("ME") = bsMe.Current("MeBezeichnungKurz")
                        .Item("VKPreisNetto") = bsArtikelPreiseStdSng.Current("VKPreisNetto")
                        .Item("GueltigVon") = bsArtikelPreiseStdSng.Current("GueltigVon")
                        .Item("GueltigBis") = bsArtikelPreiseStdSng.Current("GueltigBis")
                        .Item("Sperre") = bsArtikelPreiseStdSng.Current("Sperre")
                        .Item("Aktiv") = fctAktivPreiseRabatte(bsArtikelPreiseStdSng.Current("GueltigVon"), bsArtikelPreiseStdSng.Current("GueltigBis"), bsArtikelPreiseStdSng.Current("Sperre"))
                        dtArtikelPreisStdMulti.Rows.Add(drArtikelPreisStdMulti)
                        .EndEdit()
                    End With
                Case "EDIT"
                    Dim drvArtikelPreiseStdMulti As DataRowView

                    drvArtikelPreiseStdMulti = Nothing

                    ' EDIT overwrites whatever row is current in frmArtikelSng.bsArtikelPreiseStd,
                    ' so that form's position has to be on the edited record.
                    drvArtikelPreiseStdMulti = frmArtikelSng.bsArtikelPreiseStd.Current

                    With drvArtikelPreiseStdMulti
                        .Item("ArtikelPreisStdIdent") = bsArtikelPreiseStdSng.Current("ArtikelPreisStdIdent")
                        .Item("ArtikelIdent") = bsArtikelPreiseStdSng.Current("ArtikelIdent")
                        .Item("ArtikelvariantenIdent") = bsArtikelPreiseStdSng.Current("ArtikelvariantenIdent")
                        .Item("QualID1") = cbQualID1.Text
                        .Item("ME") = bsMe.Current("MeBezeichnungKurz")
                        .Item("VKPreisNetto") = bsArtikelPreiseStdSng.Current("VKPreisNetto")
                        .Item("GueltigVon") = bsArtikelPreiseStdSng.Current("GueltigVon")
                        .Item("GueltigBis") = bsArtikelPreiseStdSng.Current("GueltigBis")
                        .Item("Sperre") = bsArtikelPreiseStdSng.Current("Sperre")
                        .Item("Aktiv") = fctAktivPreiseRabatte(bsArtikelPreiseStdSng.Current("GueltigVon"), _
                                                               bsArtikelPreiseStdSng.Current("GueltigBis"), _
                                                               bsArtikelPreiseStdSng.Current("Sperre"))
                        .EndEdit()
                    End With
                Case "DEL"
                    ' The current overview row is removed and the position steps back one row.
                    frmArtikelSng.bsArtikelPreiseStd.RemoveCurrent()
                    frmArtikelSng.bsArtikelPreiseStd.EndEdit()
                    frmArtikelSng.bsArtikelPreiseStd.MovePrevious()
            End Select
            ' This tests strAktion rather than strLocalAktion. The index Find returns for
            ' intArtikelPreisStdIdent, taken before the sort is set, becomes the overview's
            ' position.
            If strAktion <> "DEL" Then
                Dim intPosition As Double = frmArtikelSng.bsArtikelPreiseStd.Find("ArtikelPreisStdIdent", intArtikelPreisStdIdent)
                frmArtikelSng.bsArtikelPreiseStd.Sort = "ArtikelIdent Asc, Me Asc, QualID1 Asc, GueltigVon Asc, GueltigBis Asc"
                frmArtikelSng.bsArtikelPreiseStd.Position = intPosition
            End If

        Catch ex As Exception
            Dim strMcaption As String = "Update Übersicht"
            Dim strMessage() As String = {Me.Name, "subAktionUpdateMulti", Err.Number, Err.Description, _
                                          "Fehler beim Update der Records in Datenübersicht"}
            fctShowMessageError(strMessage, strMcaption, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True once the insert has succeeded and the overview and PreisText have been updated.
    ''' On any error it shows a message and returns False, which FormClosing turns into e.Cancel.
    ''' </summary>
    Public Function fctIncludeRecord() As Boolean
        Try
            con.ConnectionString = strConnectionString

            'Datensatz anlegen
            Dim tmpCMD As New SqlClient.SqlCommand

            With tmpCMD
                .Connection = con
                .CommandType = CommandType.StoredProcedure
                .CommandText = "usp_IdentityNewArtikelPreiseStd"

                .Parameters.Add("@ArtikelIdent", SqlDbType.Int).Value = bsArtikelPreiseStdSng.Current("ArtikelIdent")
                .Parameters.Add("@ArtikelvariantenIdent", SqlDbType.Int).Value = bsArtikelPreiseStdSng.Current("ArtikelvariantenIdent")
                .Parameters.Add("@VKPreisNetto", SqlDbType.Money).Value = bsArtikelPreiseStdSng.Current("VKPreisNetto")
                .Parameters.Add("@MEIdent", SqlDbType.SmallInt).Value = bsArtikelPreiseStdSng.Current("MEIdent")
                .Parameters.Add("@GueltigVon", SqlDbType.Date).Value = bsArtikelPreiseStdSng.Current("GueltigVon")
                .Parameters.Add("@GueltigBis", SqlDbType.Date).Value = bsArtikelPreiseStdSng.Current("GueltigBis")
                .Parameters.Add("@Sperre", SqlDbType.Bit).Value = bsArtikelPreiseStdSng.Current("Sperre")
                .Parameters.Add("@Bemerkung", SqlDbType.Text).Value = bsArtikelPreiseStdSng.Current("Bemerkung")
                ' The procedure hands the new row's ident back through this output parameter.
                .Parameters.Add("@identity", SqlDbType.Int).Direction = ParameterDirection.Output

            End With

            If con.State = ConnectionState.Closed Then
                con.Open()
            End If

            tmpCMD.ExecuteNonQuery()

            ' Storing the new ident in the bound row and in the field lets subUpdateMulti write it
            ' into the overview and position on it.
            bsArtikelPreiseStdSng.Current("ArtikelPreisStdIdent") = tmpCMD.Parameters("@identity").Value
            intArtikelPreisStdIdent = tmpCMD.Parameters("@identity").Value

            subUpdateMulti()

            Dim dv As New DataView(dsDatenPool.Tables("Artikel"))
            dv.Sort = "ArtikelIdent"

            Dim index As Integer = dv.Find(intArtikelIdent)
            If index <> -1 Then
                dv(index).BeginEdit()
                dv(index).Item("PreisText") = fctDBFormatPreiseDC(intArtikelIdent)
                dv(index).EndEdit()
            End If

            Return True

        Catch ex As Exception
            Dim strMessage() As String = {Me.Name, "fctIncludeRecord", Err.Number, Err.Description,
                                          "Anlegen eines Datensatzes nicht möglich"}
            fctShowMessageError(strMessage, "Neue Notiz", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return False
        Finally
            ' The connection is closed in every case, including after a failed insert.
            con.Close()
        End Try

    End Function

    Public Sub subLesenSettings()
        Try
            ' An empty stored size means no usable settings, so the designer layout is kept. A
            ' stored splitter distance of 0 keeps that splitter's designer value as well.
            If Not fctReadSize("frmArtikelPreiseStdSng_Size", "A", Nothing).IsEmpty Then
                Me.Size = fctReadSize("frmArtikelPreiseStdSng_Size", "A", Nothing)
                Me.Location = fctReadPoint("frmArtikelPreiseStdSng_Location", "A", Nothing)
                scVKNetto__Mwst.SplitterDistance = If(fctReadInt32("frmArtikelPreiseStdSng_scVKNetto__Mwst_SD", "A", Nothing) = 0, scVKNetto__Mwst.SplitterDistance, fctReadInt32("frmArtikelPreiseStdSng_scVKNetto__Mwst_SD", "A", Nothing))
                scMwst__VKBrutto.SplitterDistance = If(fctReadInt32("frmArtikelPreiseStdSng_scMwst__VKBrutto_SD", "A", Nothing) = 0, scMwst__VKBrutto.SplitterDistance, fctReadInt32("frmArtikelPreiseStdSng_scMwst__VKBrutto_SD", "A", Nothing))
                scQualID1__VKMe.SplitterDistance = If(fctReadInt32("frmArtikelPreiseStdSng_scQualID1__VKMe_SD", "A", Nothing) = 0, scQualID1__VKMe.SplitterDistance, fctReadInt32("frmArtikelPreiseStdSng_scQualID1__VKMe_SD", "A", Nothing))
                scGueltigVon__GueltigBis.SplitterDistance = If(fctReadInt32("frmArtikelPreiseStdSng_scGueltigVon__GueltigBis_SD", "A", Nothing) = 0, scGueltigVon__GueltigBis.SplitterDistance, fctReadInt32("frmArtikelPreiseStdSng_scGueltigVon__GueltigBis_SD", "A", Nothing))
            End If

        Catch ex As Exception
            Dim strMCaption As String = "Einstellungen"
            Dim strMeldungSettings() As String = {Me.Name, "subLesenSettings", Err.Number, Err.Description, _
                                                  "Einstellungen für das Frame lassen sich nicht lesen"}
            fctShowMessageError(strMeldungSettings, strMCaption, MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
            ' Writing an empty size makes the next Load skip these settings, and bolSizeReset
            ' stops this session from overwriting that reset.
            subWriteSize("frmArtikelPreiseStdSng_Size", New System.Drawing.Size(0, 0), "A", Nothing)
            bolSizeReset = True
        End Try
    End Sub

    Public Sub subSchreibenSettings()
        Try
            If bolSizeReset = True Then Exit Sub
            subWriteSize("frmArtikelPreiseStdSng_Size", Me.Size, "A", Nothing)
            subWritePoint("frmArtikelPreiseStdSng_Location", Me.Location, "A", Nothing)
            subWriteInt32("frmArtikelPreiseStdSng_scVKNetto__Mwst_SD", Me.scVKNetto__Mwst.SplitterDistance, "A", Nothing)
            subWriteInt32("frmArtikelPreiseStdSng_scMwst__VKBrutto_SD", Me.scMwst__VKBrutto.SplitterDistance, "A", Nothing)
            subWriteInt32("frmArtikelPreiseStdSng_scQualID1__VKMe_SD", Me.scQualID1__VKMe.SplitterDistance, "A", Nothing)
            subWriteInt32("frmArtikelPreiseStdSng_scGueltigVon__GueltigBis_SD", Me.scGueltigVon__GueltigBis.SplitterDistance, "A", Nothing)

        Catch ex As Exception
            Dim strMCaption As String = "Einstellungen"
            Dim strMeldungSettings() As String = {Me.Name, "subSchreibenSettings", Err.Number, Err.Description, _
                                                  "Einstellungen für das Frame lassen sich nicht schreiben"}
            fctShowMessageError(strMeldungSettings, strMCaption, MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Every picker change goes both into the text box and directly into the bound row's column.
    ''' </summary>
    Private Sub dtpGueltigVon_TextChanged(sender As Object, e As EventArgs) Handles dtpGueltigVon.ValueChanged
        dtxbGueltigVon.DBValue = dtpGueltigVon.Value
        bsArtikelPreiseStdSng.Current("GueltigVon") = dtpGueltigVon.Value
    End Sub

    Private Sub dtpGueltigbis_TextChanged(sender As Object, e As EventArgs) Handles dtpGueltigBis.ValueChanged
        dtxbGueltigBis.DBValue = dtpGueltigBis.Value
        bsArtikelPreiseStdSng.Current("GueltigBis") = dtpGueltigBis.Value

    End Sub

    ''' <summary>
    ''' Leaving the text box with a valid date moves it into the picker, whose ValueChanged handler
    ''' then writes it to the row.
    ''' </summary>
    Private Sub dtxbGueltigVon_LostFocus(sender As Object, e As EventArgs) Handles dtxbGueltigVon.LostFocus
        If IsDate(dtxbGueltigVon.Text) Then
            dtpGueltigVon.Value = CDate(dtxbGueltigVon.DBValue)
        End If
    End Sub

    Private Sub dtxbGueltigbis_LostFocus(sender As Object, e As EventArgs) Handles dtxbGueltigBis.LostFocus
        If IsDate(dtxbGueltigBis.Text) Then
            dtpGueltigBis.Value = CDate(dtxbGueltigBis.DBValue)
        End If
    End Sub

    Public Sub subCompBrutto()
        Try
            ' Gross is net × (100 + VAT) / 100, formatted with the gross box's decimal count. For
            ' example, net 10 at VAT 19 with 2 decimals gives "11.90". Text that does not convert
            ' leaves the gross box unchanged.
            nbVKPreisBrutto.Text = (CDbl(nbVKPreisNetto.Text) * (100 + CDbl(nbVKMwst.Text)) / 100).ToString("F" & nbVKPreisBrutto.Decimale)
        Catch ex As Exception
        End Try

    End Sub

    Private Sub nbVKPreisNetto_GotFocus(sender As Object, e As EventArgs) Handles nbVKPreisNetto.GotFocus
        strNettoBruttoToggle = "N"
    End Sub

    ''' <summary>
    ''' Recomputes gross only after Load has finished and only while net is the box being edited, so
    ''' writing gross does not feed back into net.
    ''' </summary>
    Private Sub nbVKPreisNetto_TextChanged(sender As Object, e As EventArgs) Handles nbVKPreisNetto.TextChanged
        Try
            If (intStart = 1) AndAlso (strNettoBruttoToggle = "N") Then
                subCompBrutto()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub nbVKPreisBrutto_GotFocus(sender As Object, e As EventArgs) Handles nbVKPreisBrutto.GotFocus
        strNettoBruttoToggle = "B"
    End Sub

    Private Sub nbVKPreisBrutto_TextChanged(sender As Object, e As EventArgs) Handles nbVKPreisBrutto.TextChanged
        Try
            If (intStart = 1) AndAlso (strNettoBruttoToggle = "B") Then
                ' Net is gross divided by (100 + VAT) / 100, formatted with the net box's
                ' decimals. For example, gross 11.90 at VAT 19 gives 11.90 / 1.19 = "10.00" with 2
                ' decimals.
                nbVKPreisNetto.Text = (CDbl(nbVKPreisBrutto.Text) / ((100 + CDbl(nbVKMwst.Text)) / 100)).ToString("F" & nbVKPreisNetto.Decimale)
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
