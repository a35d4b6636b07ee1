' Edits one article discount row in a dialog and mirrors the result into the discount list held by
' frmArtikelSng. The Tag string supplies the action, the row key, the article and the discount
' kind. The row is then read through a stored procedure into a one-table DataSet and bound to the
' controls through bsArtikelRabatteSng. On closing, the user's choice and fctValidierung decide
' what is written. EDIT and DEL go back through the data adapter, while NEW and COPY are inserted
' by a second stored procedure that returns the new key. Load must run settings, start values,
' database read, binding and action in that order, because each step uses what the previous one
' set up.
Option Compare Text

Public Class frmArtikelRabatteSng

    ''' <summary>
    ''' The command builder created in subDBZugriff derives update statements for this adapter from
    ''' its select. fctdsArtikelRabatteSngFill reuses the adapter with the same key parameter to
    ''' reload the row.
    ''' </summary>
    Private daArtikelRabatteSng As SqlClient.SqlDataAdapter
    Private dsArtikelRabatteSng As DataSet
    Private cmd As SqlClient.SqlCommand
    Private cmb As SqlClient.SqlCommandBuilder
    Private con As SqlClient.SqlConnection
    Private bsArtikelRabatteSng As BindingSource

    ''' <summary>
    ''' Holds the row count of the last Fill. It is -1 when the first read threw before any row
    ''' arrived. Shown closes the dialog when the count is zero or less, and FormClosing then tells
    ''' a missing row (0) apart from a failed read (-1).
    ''' </summary>
    Private intAnzahlArtikelRabatte As Integer

    ''' <summary>
    ''' Upper-cased first Tag field, one of NEW, EDIT, DEL or COPY. Any other text gets the edit
    ''' caption but matches no action branch in subDoAction or FormClosing.
    ''' </summary>
    Private strAktion As String
    Private strGruppe As String
    Private intArtikelIdent As Integer

    ''' <summary>
    ''' Stays 0 when the Tag leaves the key empty. fctIncludeRecord replaces it with the new
    ''' identity, and subUpdateMulti uses it to find the row again in the parent list.
    ''' </summary>
    Private intArtikelRabattIdent As Integer
    Private bolDelFlagArtikelIdent As Boolean

    ''' <summary>
    ''' Defaults to CANCEL, so closing through the window frame is treated like the cancel button.
    ''' </summary>
    Private strClose As String = "CANCEL"

    ''' <summary>
    ''' 1 selects percent and 2 selects euro for the discount label and decimals. Any other value
    ''' gets the neutral label with percent decimals.
    ''' </summary>
    Private intRabattArt As Integer = 0

    ''' <summary>
    ''' Set when reading the stored layout fails. It stops subSchreibenSettings from overwriting the
    ''' reset size on close, so the next start uses the designer layout.
    ''' </summary>
    Private bolSizeReset As Boolean = False

    ''' <summary>
    ''' Unit key the stored row had before subDoAction overwrites MeIdent. Shown compares it with
    ''' the sales unit.
    ''' </summary>
    Private MeOrig As Integer = 0
    Private dvMe As DataView

    ''' <summary>
    ''' Supplied by the caller before the form loads. VKMe is the sales unit key. RabattBasis 1, 2
    ''' or 3 selects quantity, price or turnover as the upper bound, as the labels set in Load show.
    ''' </summary>
    Public Property ArtikelRabatteSng_VKMe() As Short
    Public Property ArtikelRabatteSng_RabattBasis() As Short
    Public Property VariantenSperre() As Boolean

#Region "Tabellendatenbindung"
    ''' <summary>
    ''' The four set-up calls depend on each other. subDBZugriff needs the key parsed by
    ''' subLesenStartwerte, and subDatenBindung creates the BindingSource that subDoAction and
    ''' everything after it use.
    ''' </summary>
    Private Sub frmArtikelRabatte_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.Percent1

        'Formularbezogene Einstellungen
        subLesenSettings()

        'laufzeitspezifische Vorgaben
        subLesenStartwerte()

        'Datenbankseitige Vorgaben
        subDBZugriff()

        'Elementspezifische Vorgaben
        subDatenBindung()

        ' This must run before subDoAction, because that call replaces MeIdent on existing rows.
        If strAktion <> "NEW" AndAlso bsArtikelRabatteSng.Current IsNot Nothing Then
            MeOrig = bsArtikelRabatteSng.Current("MeIdent")
        End If

        subDoAction()

        ' The pickers are only moved when the bound text is a valid date. An empty GueltigVon or
        ' GueltigBis leaves the picker at its current value.
        If IsDate(dtxbGueltigVon.Text) Then dtpGueltigVon.Value = dtxbGueltigVon.DBValue
        If IsDate(dtxbGueltigBis.Text) Then dtpGueltigBis.Value = dtxbGueltigBis.DBValue

        ' Both quality flags are read even when the first is already False, since And does not
        ' short-circuit. The panel stays visible when either flag is on, and only the first half
        ' collapses when ID1 is off.
        If subReadBoolean("StrgLagerQualID1Aktiv", "S") = False And subReadBoolean("StrgLagerQualID2Aktiv", "S") = False Then
            panQualID.Visible = False
        Else
            lblQualID1.Text = fctReadString("StrgLagerQualID1Name", "S")
            scQualID1__QualID2.Panel1Collapsed = Not subReadBoolean("StrgLagerQualID1Aktiv", "S")
        End If

        ' A RabattBasis outside 1 to 3 keeps the designer label and the designer decimal count.
        If ArtikelRabatteSng_RabattBasis = 1 Then
            lblWertBis.Text = "Menge bis"
            nbWertBis.Decimale = fctReadByte("DefAnzDezBestandMenge", "S")

        ElseIf ArtikelRabatteSng_RabattBasis = 2 Then
            lblWertBis.Text = "Preis bis"
            nbWertBis.Decimale = fctReadByte("DefAnzDezPreisNetto", "S")

        ElseIf ArtikelRabatteSng_RabattBasis = 3 Then
            lblWertBis.Text = "Umsatz bis"
            nbWertBis.Decimale = fctReadByte("DefAnzDezSumPreisNetto", "S")
        End If

        If intRabattArt = 1 Then
            lblArtikelrabatt.Text = "Artikelrabatt in %"
            nbArtikelRabatt.Decimale = fctReadByte("DefAnzDezRabattProzent", "S")

        ElseIf intRabattArt = 2 Then
            lblArtikelrabatt.Text = "Artikelrabatt in €"
            nbArtikelRabatt.Decimale = fctReadByte("DefAnzDezRabattEuro", "S")

        Else
            lblArtikelrabatt.Text = "Artikelrabatt"
            nbArtikelRabatt.Decimale = fctReadByte("DefAnzDezRabattProzent", "S")

        End If

        nbArtikelRabatt.Focus()
        ' The third argument is True only for DEL.
        subControlStyle(Me, False, IIf(strAktion = "DEL", True, False))

        Me.Icon = My.Resources.Percent1

        ' By default the unit is shown as a plain, disabled box. Shown turns it into a selectable
        ' list only when the stored unit differs from the sales unit.
        cbMe.DropDownStyle = ComboBoxStyle.Simple
        cbMe.Enabled = False

        ' Hides the whole date area when both validity flags are off. Otherwise only the half
        ' whose flag is off collapses.
        If subReadBoolean("StrgGueltigVonAktivAR", "S") = False And subReadBoolean("StrgGueltigBisAktivAR", "S") = False Then
            scGueltigVon__GueltigBis.Visible = False
        Else
            If subReadBoolean("StrgGueltigVonAktivAR", "S") = False Then
                scGueltigVon__GueltigBis.Panel1Collapsed = True
            End If

            If subReadBoolean("StrgGueltigBisAktivAR", "S") = False Then
                scGueltigVon__GueltigBis.Panel2Collapsed = True
            End If
        End If

    End Sub

    Private Sub frmArtikelRabatteSng_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' A missing record, or a failed read (-1), closes the dialog at once, and FormClosing then
        ' drops a missing one from the list.
        If intAnzahlArtikelRabatte <= 0 And strAktion <> "NEW" Then
            Me.Close()
        End If

        nbWertBis.Focus()
        nbArtikelRabatt.Focus()
        nbWertBis.Focus()

        cbQualID1.Focus()

        ' In a delete, focus ends on the cancel button rather than on a field.
        If strAktion = "DEL" Then
            btnAbbrechen.Focus()
        End If

        ' The list is reduced to the stored unit, the sales unit and 255, sorted by key. The
        ' chosen index always lands on the stored unit. For example, MeOrig 3 and VKMe 5 give 3,
        ' 5, 255, and index 0 is 3. MeOrig 7 and VKMe 5 give 5, 7, 255, and index 1 is 7. This
        ' holds only while both units exist in MeVK.
        If strAktion <> "NEW" Then
            If MeOrig <> ArtikelRabatteSng_VKMe Then
                cbMe.DropDownStyle = ComboBoxStyle.DropDownList
                cbMe.Enabled = True

                dvMe.RowFilter = "MeIdent = " & MeOrig & " Or MeIdent = " & ArtikelRabatteSng_VKMe & " Or MeIdent = 255"
                dvMe.Sort = "MeIdent"

                If MeOrig < ArtikelRabatteSng_VKMe Then
                    cbMe.SelectedIndex = 0
                Else
                    cbMe.SelectedIndex = 1
                End If


            End If
        End If

    End Sub

    ''' <summary>
    ''' Expects the Tag as Aktion;ArtikelRabattIdent;ArtikelIdent;RabattArt. For example,
    ''' "edit;42;7;1" gives EDIT, key 42, article 7, percent. A missing or non-numeric field throws
    ''' into the catch. Fields parsed before the failure keep their values, and the rest stay at
    ''' their defaults.
    ''' </summary>
    Public Sub subLesenStartwerte()
        Dim strStartwerte() As String

        Try
            'Startparameter auswerten
            strStartwerte = Me.Tag.split(";"c)
            strAktion = UCase(strStartwerte(0))

            ' An empty key field, as used for NEW, becomes 0 instead of failing in CInt.
            intArtikelRabattIdent = If(strStartwerte(1) = "", 0, CInt(strStartwerte(1)))
            intArtikelIdent = CInt(strStartwerte(2))
            intRabattArt = CInt(strStartwerte(3))

            Dim strMeldung As String = "Artikelrabatte"

            Select Case strAktion
                Case "NEW"
                    Me.Text = strMeldung & " neu anlegen"

                Case "DEL"
                    Me.Text = strMeldung & " - löschen"

                Case "COPY"
                    Me.Text = strMeldung & " - kopieren"

                Case "EDIT"
                    Me.Text = strMeldung & " - anzeigen / bearbeiten"

                Case Else
                    Me.Text = strMeldung & " - anzeigen / bearbeiten"

            End Select

        Catch ex As Exception
            Dim strExceptionMessage(4) As String
            strExceptionMessage(0) = Me.Name
            strExceptionMessage(1) = "subLesenStartwerte"
            strExceptionMessage(2) = Err.Number
            strExceptionMessage(3) = Err.Description
            strExceptionMessage(4) = "Fehler bei der Startwert-Übergabe"

            fctShowMessageError(strExceptionMessage, "Start-Parameter", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try

    End Sub

    Public Sub subDoAction()
        Try
            ' On a loaded row the unit is forced. It becomes 255 unless the basis is quantity, and
            ' the sales unit when it is. This changes the row, which the later change check in
            ' FormClosing sees.
            If strAktion <> "NEW" AndAlso bsArtikelRabatteSng.Current IsNot Nothing Then
                If ArtikelRabatteSng_RabattBasis <> 1 Then
                    lblMe.Text = ""
                    bsArtikelRabatteSng.Current("MeIdent") = 255
                    cbMe.SelectedValue = 255
                Else
                    bsArtikelRabatteSng.Current("MeIdent") = ArtikelRabatteSng_VKMe
                    cbMe.SelectedValue = ArtikelRabatteSng_VKMe
                End If
            End If

            Select Case strAktion
                Case "EDIT" 'Datensatz bearbeiten

                Case "NEW" 'Datensatz anlegen
                    ' AddNew creates the row that all later writes in this branch and
                    ' fctIncludeRecord read through Current.
                    bsArtikelRabatteSng.AddNew()

                    If ArtikelRabatteSng_RabattBasis <> 1 Then
                        lblMe.Text = ""
                        bsArtikelRabatteSng.Current("MeIdent") = 255
                        cbMe.SelectedValue = 255
                    Else
                        bsArtikelRabatteSng.Current("MeIdent") = ArtikelRabatteSng_VKMe
                        cbMe.SelectedValue = ArtikelRabatteSng_VKMe
                    End If

                    bsArtikelRabatteSng.Current("ArtikelIdent") = intArtikelIdent
                    ' The display text uses a comma as decimal separator. The bound column is also
                    ' set to 0, so the row does not depend on the text being parsed back.
                    nbArtikelRabatt.Text = "0,0"
                    bsArtikelRabatteSng.Current("ArtikelRabatt") = 0
                    nbWertBis.Text = "0,0000"
                    bsArtikelRabatteSng.Current("MengeBis") = 0
                    bsArtikelRabatteSng.Current("DelFlag") = False
                    bsArtikelRabatteSng.Current("Sperre") = False

                    cbQualID1.SelectedIndex = 0

                Case "DEL" 'Datensatz löschen
                    ' A delete is stored as DelFlag = True. The adapter's Update therefore sends
                    ' it as a modified row, not a deleted one. EndEdit commits the flag to the
                    ' DataRow.
                    If bsArtikelRabatteSng.Current IsNot Nothing Then bsArtikelRabatteSng.Current("DelFlag") = True
                    bsArtikelRabatteSng.EndEdit()

                Case "COPY" 'Datensatz kopieren
            End Select

        Catch ex As Exception
            Dim strExceptionMessage(4) As String
            strExceptionMessage(0) = Me.Name
            strExceptionMessage(1) = "subDoAction"
            strExceptionMessage(2) = Err.Number
            strExceptionMessage(3) = Err.Description
            strExceptionMessage(4) = "Fehler bei der Startwert-Übergabe"

            fctShowMessageError(strExceptionMessage, "Aktionen ausführen", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try

    End Sub

    ''' <summary>
    ''' Reads at most the row matching intArtikelRabattIdent. No rows means the record is gone, or,
    ''' for NEW, that the key 0 matched nothing and only the schema is loaded for AddNew.
    ''' </summary>
    Public Sub subDBZugriff()
        Try
            con = New SqlClient.SqlConnection()
            con.ConnectionString = modDB.strConnectionString

            dsArtikelRabatteSng = New DataSet

            cmd = New System.Data.SqlClient.SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "usp_SelectArtikelRabatteSng"

            With cmd.Parameters
                .Add("@ArtikelRabattIdent", SqlDbType.Int).Value = intArtikelRabattIdent
            End With

            daArtikelRabatteSng = New SqlClient.SqlDataAdapter(cmd)
            ' AddWithKey loads the primary key, which the command builder needs to generate update
            ' and delete commands.
            daArtikelRabatteSng.MissingSchemaAction = MissingSchemaAction.AddWithKey

            cmb = New SqlClient.SqlCommandBuilder(daArtikelRabatteSng)
            ' Constraints are off only while filling and are switched back on right after.
            dsArtikelRabatteSng.EnforceConstraints = False

            intAnzahlArtikelRabatte = daArtikelRabatteSng.Fill(dsArtikelRabatteSng, "ArtikelRabatte")

            dsArtikelRabatteSng.EnforceConstraints = True

            ' Key and other columns may come back read-only from the schema. fctIncludeRecord and
            ' subDoAction write into them, so every column is made writable.
            For Each dClm As DataColumn In dsArtikelRabatteSng.Tables("ArtikelRabatte").Columns
                dClm.ReadOnly = False
            Next

        Catch ex As Exception
            ' A throw before the Fill returned leaves the count at 0. Turning that into -1 makes
            ' Shown close the dialog and FormClosing skip all database work.
            If intAnzahlArtikelRabatte = 0 Then intAnzahlArtikelRabatte = -1
            Dim strExceptionMessage(4) As String
            strExceptionMessage(0) = Me.Name
            strExceptionMessage(1) = "subDBZugriff"
            strExceptionMessage(2) = Err.Number
            strExceptionMessage(3) = Err.Description
            strExceptionMessage(4) = "Fehler beim Datenbankzugriff"

            fctShowMessageError(strExceptionMessage, "Datenbankzugriff", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try

    End Sub

    Public Sub subDatenBindung()
        Try
            Dim dvQualID1 As DataView

            bsArtikelRabatteSng = New BindingSource
            bsArtikelRabatteSng.DataSource = dsArtikelRabatteSng
            bsArtikelRabatteSng.DataMember = "ArtikelRabatte"

            ' The variants come from frmArtikelSng, so that form must already hold its variant
            ' table. Locked variants are left out of the choice.
            dvQualID1 = New DataView(frmArtikelSng.dsZusatzArtikelVarianten.Tables("ArtikelVarianten"))
            dvQualID1.RowFilter = "Sperre = False"

            'Qualitätsbindung 1
            With cbQualID1
                .BeginUpdate()
                .DisplayMember = "QualID1"
                .ValueMember = "ArtikelvariantenIdent"
                .DataSource = dvQualID1
                .EndUpdate()

                .DataBindings.Add("SelectedValue", bsArtikelRabatteSng, "ArtikelvariantenIdent")
            End With

            'Menge
            nbWertBis.DataBindings.Add("Text", bsArtikelRabatteSng, "MengeBis", True)

            'Mengeneinheit

            dvMe = New DataView(dsCrossRefArtikel.Tables("MeVK"))

            With cbMe
                .BeginUpdate()
                .DisplayMember = "MeBezeichnung"
                .ValueMember = "MeIdent"
                .DataSource = dvMe
                .EndUpdate()

                .DataBindings.Add("SelectedValue", bsArtikelRabatteSng, "MEIdent")

            End With

            ' When the row's unit key is not in MeVK, or no row exists, the first unit is
            ' selected.
            If cbMe.SelectedIndex = -1 Then
                cbMe.SelectedIndex = 0
            End If

            'Artikelrabatt
            nbArtikelRabatt.DataBindings.Add("Text", bsArtikelRabatteSng, "ArtikelRabatt", True)

            'Gültigkeitsdatum von
            dtxbGueltigVon.DataBindings.Add("DBValue", bsArtikelRabatteSng, "GueltigVon", True)

            'Gültigkeitsdatum bis
            dtxbGueltigBis.DataBindings.Add("DBValue", bsArtikelRabatteSng, "GueltigBis", True)

            'Artikelrabatt sperren
            chbSperre.DataBindings.Add("Checked", bsArtikelRabatteSng, "Sperre")

            'Bemerkung
            _10txbBemerkung.DataBindings.Add("Text", bsArtikelRabatteSng, "Bemerkung")

        Catch ex As Exception
            Dim strExceptionMessage(4) As String
            strExceptionMessage(0) = Me.Name
            strExceptionMessage(1) = "subDatenbindung"
            strExceptionMessage(2) = Err.Number
            strExceptionMessage(3) = Err.Description
            strExceptionMessage(4) = "Datenbindung nicht möglich"

            fctShowMessageError(strExceptionMessage, "Datenbindung", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try

    End Sub

#End Region '------------------------------------------------------------------------------------------

#Region "ButtonsSteuerung"
    ''' <summary>
    ''' Only records the button. The save decision happens in FormClosing, which Close raises.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        strClose = "OK"
        Me.Close()
    End Sub

    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        strClose = "CANCEL"
        Me.Close()

    End Sub
#End Region '------------------------------------------------------------------------------------------

    ''' <summary>
    ''' Returns True when a check fails and the form must stay open, and False when everything
    ''' passes. A DEL, or an exception after its message, also returns the default False, so the
    ''' close goes ahead.
    ''' </summary>
    Public Function fctValidierung() As Boolean

        Try
            If strAktion <> "DEL" Then

                ' Unit key 0 counts as empty.
                If cbMe.SelectedValue = 0 Then
                    MessageBox.Show("Die Mengeneinheit darf nicht leer sein!" & vbCrLf & vbCrLf &
                                    "Bitte den Eintrag kontrollieren!",
                                    "Kontrolle Mengeneinheit",
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Information)

                    cbMe.Focus()
                    Return True
                End If

                ' A zero discount needs confirmation. No is the default button, and it keeps the
                ' form open.
                If nbArtikelRabatt.Text = 0 Then
                    If MessageBox.Show("Der Artikel-Rabatt hat den Wert 0 !" & vbCrLf & vbCrLf &
                                       "Soll der Wert übernommen werden?",
                                       "Kontrolle Artikelrabatt",
                                       MessageBoxButtons.YesNo,
                                       MessageBoxIcon.Information,
                                       MessageBoxDefaultButton.Button2) = DialogResult.No Then

                        nbArtikelRabatt.Focus()
                        Return True

                    End If
                End If

                Dim bolDoppelterSatz As Boolean = False
                Dim bolIdenticalRabatt As Boolean = False

                ' In EDIT the row with this key is skipped so a row does not match itself. COPY
                ' keeps the source row's key and skips nothing, so an unchanged copy is reported
                ' as a duplicate of its source.
                Dim intRabattIdentCurrent As Integer = bsArtikelRabatteSng.Current("ArtikelRabattIdent")
                Dim dvtemp As DataView = New DataView(frmArtikelSng.dsArtikelRabatteMulti.Tables("ArtikelRabatte"))
                For Each dRowView As DataRowView In dvtemp
                    If strAktion = "EDIT" Then
                        If intRabattIdentCurrent = dRowView("ArtikelRabattIdent") Then
                            Continue For
                        End If
                    End If

                    ' Two rows are duplicates when variant, unit text, upper bound, both dates and
                    ' lock flag all agree. DBNull counts as 0 or False. Empty dates are compared
                    ' through the min and max substitutes, so two open-ended ranges match. And
                    ' does not short-circuit, so every comparison runs for each row.
                    If cbQualID1.SelectedValue = IIf(IsDBNull(dRowView("ArtikelvariantenIdent")), 0, dRowView("ArtikelvariantenIdent")) And
                        fctMengeneinheitText(cbMe.SelectedValue, False) = IIf(IsDBNull(dRowView("Me")), 0, dRowView("Me")) And
                        CDec(nbWertBis.Text) = IIf(IsDBNull(dRowView("MengeBis")), 0, dRowView("MengeBis")) And
                        fctCheckDateMin(dtxbGueltigVon.Text) = fctCheckDateMin(dRowView("GueltigVon")) And
                        fctCheckDateMax(dtxbGueltigBis.Text) = fctCheckDateMax(dRowView("GueltigBis")) And
                        chbSperre.Checked = IIf(IsDBNull(dRowView("Sperre")), False, dRowView("Sperre")) Then

                        bolDoppelterSatz = True
                        ' The first match ends the search. The only difference is which message
                        ' follows, depending on whether the discount value is also equal.
                        If CDec(nbArtikelRabatt.Text) <> dRowView("ArtikelRabatt") Then
                            Exit For
                        Else
                            bolIdenticalRabatt = True
                            Exit For
                        End If
                    End If
                Next

                If bolDoppelterSatz = True Then
                    If bolIdenticalRabatt = True Then
                        MessageBox.Show("Identischer Datensatz für Rabatte schon vorhanden!" & vbCrLf &
                                        "Rabatt ebenfalls identisch" & vbCrLf & vbCrLf &
                                        "Bitte den Rabatt anpassen und einen Gültigkeits-Zeitraum setzen!",
                                       "Duplikat vorhanden",
                                       MessageBoxButtons.OK,
                                       MessageBoxIcon.Information)

                    Else
                        MessageBox.Show("Identischer Datensatz für Rabatte schon vorhanden!" & vbCrLf & vbCrLf &
                                        "Bei unterschiedlichen Rabatt-Werten bitte" & vbCrLf &
                                        "einen Gültigkeits-Zeitraum setzen",
                                       "Duplikat vorhanden",
                                       MessageBoxButtons.OK,
                                       MessageBoxIcon.Information)
                    End If

                    Return True
                End If

                ' Through the substitutes, an empty start or end never fails this check. For
                ' example, an empty GueltigBis becomes the maximum date.
                If fctCheckDateMin(dtxbGueltigVon.Text) > fctCheckDateMax(dtxbGueltigBis.Text) Then
                    MessageBox.Show("Das Datum für - Gültig von - ist größer" & vbCrLf &
                                    "als das Datum für - Gültig Bis -." & vbCrLf & vbCrLf &
                                    " Bitte Start oder Ende anpassen!",
                                    "Ungültige Zeitspanne",
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Information)

                    dtxbGueltigVon.Focus()
                    Return True
                End If

            End If

        Catch ex As Exception
            Dim strExceptionMessage(4) As String
            strExceptionMessage(0) = Me.Name
            strExceptionMessage(1) = "subValidierung"
            strExceptionMessage(2) = Err.Number
            strExceptionMessage(3) = Err.Description
            strExceptionMessage(4) = "Fehler bei der Validierung"

            fctShowMessageError(strExceptionMessage, "Validierung", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

        End Try

    End Function

#Region "Datenaktualisierung"
    ''' <summary>
    ''' e.Cancel = True keeps the dialog open after a failed check or save. Layout settings are only
    ''' written when the close goes through to the end.
    ''' </summary>
    Private Sub frmArtikelRabatteSng_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        'Aktualisierung der Datenbank: Akttualisieren, Neuanlegen, Löschen
        If intAnzahlArtikelRabatte < 0 And strAktion <> "NEW" Then Exit Sub
        ' The row vanished after the list was opened. The user is told, and it is removed from the
        ' parent list without touching the database.
        If intAnzahlArtikelRabatte = 0 And strAktion <> "NEW" Then
            fctNoRecordMonitoring()
            subUpdateMulti("DEL")
            Exit Sub
        Else
            Select Case strAktion
                Case "EDIT", "DEL" 'Datensatz anzeigen, Datensatz bearbeiten, Datensatz löschen
                    If strClose = "CANCEL" Then
                        ' EndEdit pushes pending binding edits into the DataRow before the change
                        ' check. Without it, edits still in the controls would go unnoticed.
                        bsArtikelRabatteSng.EndEdit()
                        If fctHatGeaendert(dsArtikelRabatteSng, "ArtikelRabatte", strAktion) = True Then
                            ' Cancelling with changes asks first. Yes discards them, and any other
                            ' answer validates and saves anyway.
                            If fctCancelMonitoring(strAktion) = System.Windows.Forms.DialogResult.Yes Then
                                bsArtikelRabatteSng.CancelEdit()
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
                        bsArtikelRabatteSng.EndEdit()
                        If fctHatGeaendert(dsArtikelRabatteSng, "ArtikelRabatte", strAktion) = True Then
                            If fctOKMonitoring(strAktion) = DialogResult.Yes Then
                                If fctValidierung() = True Then
                                    e.Cancel = True
                                    Exit Sub
                                End If

                                If fctDatenaktualisierung() = True Then
                                    e.Cancel = True
                                    Exit Sub
                                End If
                            Else
                                bsArtikelRabatteSng.CancelEdit()
                            End If
                        End If

                    End If

                ' New and copied rows skip the change check and the adapter. They are written only
                ' by fctIncludeRecord, and a failed insert keeps the dialog open.
                Case "NEW", "COPY"
                    If strClose = "CANCEL" Then
                        If fctCancelMonitoring(strAktion) <> DialogResult.Yes Then

                            If fctValidierung() = True Then
                                e.Cancel = True
                                Exit Sub
                            End If

                            If Not fctIncludeRecord() Then e.Cancel = True : Exit Sub
                        End If

                    ElseIf strClose = "OK" Then
                        If fctOKMonitoring(strAktion) = DialogResult.Yes Then
                            If fctValidierung() = True Then
                                e.Cancel = True
                                Exit Sub
                            End If

                            If Not fctIncludeRecord() Then e.Cancel = True : Exit Sub
                        End If
                    End If

            End Select
        End If

        subSchreibenSettings()

    End Sub

    ''' <summary>
    ''' Returns True when the form must stay open. Only DBConcurrencyException is handled here, and
    ''' any other exception reaches FormClosing.
    ''' </summary>
    Public Function fctDatenaktualisierung() As Boolean
        Try
            If fctHatGeaendert(dsArtikelRabatteSng, "ArtikelRabatte", strAktion) = True Then
                ' The command builder's update only succeeds while the database row still matches
                ' the originally read values. If it no longer matches, zero affected rows raise
                ' DBConcurrencyException.
                daArtikelRabatteSng.Update(dsArtikelRabatteSng, "ArtikelRabatte")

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
                    ' Reloading tells a deleted row (0 rows) apart from one changed by someone
                    ' else. In the changed case the list is refreshed with the reloaded values.
                    ' Yes then keeps the dialog open on them, while No lets it close.
                    If fctdsArtikelRabatteSngFill() = 0 Then
                        fctDeleteNoRecordMonitoring()
                        subUpdateMulti()
                    Else
                        If fctDeleteChangeRecordMonitoring() = DialogResult.Yes Then
                            subUpdateMulti("EDIT")
                            Return True
                        Else
                            subUpdateMulti("EDIT")
                        End If
                    End If

                Case "EDIT"
                    ' For an edited row that vanished, it is removed from the list. If it was
                    ' changed elsewhere, Yes keeps the dialog open on the reloaded values without
                    ' refreshing the list, and No refreshes the list with them.
                    If fctdsArtikelRabatteSngFill() = 0 Then
                        fctEditNoRecordMonitoring()
                        subUpdateMulti("DEL")
                    Else
                        If fctEditChangeRecordMonitoring() = DialogResult.Yes Then
                            Return True
                        Else
                            subUpdateMulti()
                        End If
                    End If

            End Select
        End Try

    End Function

    ''' <summary>
    ''' Clears the table and refills it with the same key. It updates intAnzahlArtikelRabatte and
    ''' returns the count, which is 0 when the row no longer exists.
    ''' </summary>
    Public Function fctdsArtikelRabatteSngFill() As Integer

        dsArtikelRabatteSng.Clear()

        dsArtikelRabatteSng.EnforceConstraints = False
        intAnzahlArtikelRabatte = daArtikelRabatteSng.Fill(dsArtikelRabatteSng, "ArtikelRabatte")
        dsArtikelRabatteSng.EnforceConstraints = True

        Return intAnzahlArtikelRabatte

    End Function

#End Region '------------------------------------------------------------------------------------------

    ''' <summary>
    ''' Copies the edited row into frmArtikelSng's discount list. strWert overrides the action for
    ''' this call only, and the local strAktion shadows the field. The repositioning at the end
    ''' still tests the field.
    ''' </summary>
    Public Sub subUpdateMulti(Optional ByVal strWert As String = "")
        Dim strAktion As String = IIf(strWert.Length > 0, strWert, Me.strAktion)

        Dim bsUpdateMulti As New BindingSource

        bsUpdateMulti.DataSource = dsCrossRefArtikel
        bsUpdateMulti.DataMember = "MeAlle"
        ' Finds the unit in MeAlle so its short name can fill the list's ME column.
        If bsArtikelRabatteSng.Current IsNot Nothing Then bsUpdateMulti.Position = bsUpdateMulti.Find("MeIdent", bsArtikelRabatteSng.Current("MeIdent"))

        Select Case strAktion
            Case "NEW", "COPY"
                Dim dtTemp As DataTable = Nothing
                dtTemp = frmArtikelSng.dsArtikelRabatteMulti.Tables("ArtikelRabatte")
                Dim drRow As DataRow = dtTemp.NewRow

                With drRow
                    .Item("ArtikelRabattIdent") = bsArtikelRabatteSng.Current("ArtikelRabattIdent")
                    .Item("ArtikelIdent") = bsArtikelRabatteSng.Current("ArtikelIdent")

                    .Item("ArtikelvariantenIdent") = bsArtikelRabatteSng.Current("ArtikelvariantenIdent")

                    .Item("QualID1") = cbQualID1.Text

                    ' An upper bound of 0, below 0 or null is stored as DBNull and shown as the
                    ' open-ended text. Other values are zero-padded, so the text sorts like the
                    ' number. For example, 25.5 becomes 0000000025 followed by the culture's
                    ' separator and 500.
                    .Item("MengeBis") = IIf(IsDBNull(bsArtikelRabatteSng.Current("MengeBis")) OrElse bsArtikelRabatteSng.Current("MengeBis") <= 0, System.DBNull.Value, bsArtikelRabatteSng.Current("MengeBis"))
                    .Item("MengeBisString") = IIf(IsDBNull(bsArtikelRabatteSng.Current("MengeBis")) OrElse bsArtikelRabatteSng.Current("MengeBis") <= 0, "für alle weiteren", String.Format("{0:0000000000.000}", bsArtikelRabatteSng.Current("MengeBis")))

                    .Item("ME") = bsUpdateMulti.Current("MeBezeichnungKurz")
                    .Item("MeIdent") = bsArtikelRabatteSng.Current("MeIdent")
                    .Item("ArtikelRabatt") = bsArtikelRabatteSng.Current("ArtikelRabatt")
                    .Item("GueltigVon") = bsArtikelRabatteSng.Current("GueltigVon")
                    .Item("GueltigBis") = bsArtikelRabatteSng.Current("GueltigBis")
                    .Item("Sperre") = bsArtikelRabatteSng.Current("Sperre")
                    .Item("Aktiv") = fctAktivPreiseRabatte(bsArtikelRabatteSng.Current("GueltigVon"), bsArtikelRabatteSng.Current("GueltigBis"), bsArtikelRabatteSng.Current("Sperre"))
                End With
                dtTemp.Rows.Add(drRow)
                drRow.EndEdit()
                drRow = Nothing

            Case "EDIT"
                Dim drView As DataRowView = Nothing
                ' Writes into whatever row is current in the parent list. The caller must have
                ' positioned it on the edited discount.
                drView = frmArtikelSng.bsArtikelRabatteMulti.Current

                With drView
                    .Item("ArtikelRabattIdent") = bsArtikelRabatteSng.Current("ArtikelRabattIdent")
                    .Item("ArtikelIdent") = bsArtikelRabatteSng.Current("ArtikelIdent")

                    .Item("ArtikelvariantenIdent") = bsArtikelRabatteSng.Current("ArtikelvariantenIdent")

                    .Item("QualID1") = cbQualID1.Text

                    ' Unlike the NEW/COPY branch, only exactly 0 becomes DBNull here. A negative
                    ' value is kept and formatted.
                    .Item("MengeBis") = IIf(IsDBNull(bsArtikelRabatteSng.Current("MengeBis")) OrElse bsArtikelRabatteSng.Current("MengeBis") = 0, System.DBNull.Value, bsArtikelRabatteSng.Current("MengeBis"))
                    .Item("MengeBisString") = IIf(IsDBNull(bsArtikelRabatteSng.Current("MengeBis")) OrElse bsArtikelRabatteSng.Current("MengeBis") = 0, "für alle weiteren", String.Format("{0:0000000000.000}", bsArtikelRabatteSng.Current("MengeBis")))
                    .Item("ME") = bsUpdateMulti.Current("MeBezeichnungKurz")
                    .Item("MeIdent") = bsArtikelRabatteSng.Current("MeIdent")
                    .Item("ArtikelRabatt") = bsArtikelRabatteSng.Current("ArtikelRabatt")
                    .Item("GueltigVon") = bsArtikelRabatteSng.Current("GueltigVon")
                    .Item("GueltigBis") = bsArtikelRabatteSng.Current("GueltigBis")
                    .Item("Sperre") = bsArtikelRabatteSng.Current("Sperre")
                    .Item("Aktiv") = fctAktivPreiseRabatte(bsArtikelRabatteSng.Current("GueltigVon"), bsArtikelRabatteSng.Current("GueltigBis"), bsArtikelRabatteSng.Current("Sperre"))
                End With
                drView.EndEdit()
                drView = Nothing

            Case "DEL"
                ' Removes the parent's current row and steps the list back one position.
                frmArtikelSng.bsArtikelRabatteMulti.RemoveCurrent()
                frmArtikelSng.bsArtikelRabatteMulti.EndEdit()
                frmArtikelSng.bsArtikelRabatteMulti.MovePrevious()

        End Select

        If Me.strAktion <> "DEL" Then
            Dim intPos As Double = frmArtikelSng.bsArtikelRabatteMulti.Find("ArtikelRabattIdent", intArtikelRabattIdent)
            ' The sort keys include the padded MengeBisString, so quantity tiers list in ascending
            ' numeric order within each variant and unit.
            frmArtikelSng.bsArtikelRabatteMulti.Sort = "ArtikelIdent Asc, QualID1 Asc, Me Asc, MengeBisString Asc, GueltigVon Asc, GueltigBis Asc"
            frmArtikelSng.bsArtikelRabatteMulti.Position = intPos
        End If

    End Sub

#Region "Datensatz anlegen"
    Public Function fctIncludeRecord() As Boolean
        Try
            con.ConnectionString = strConnectionString

            Dim cmdNew As New SqlClient.SqlCommand
            cmdNew.Connection = con
            cmdNew.CommandType = CommandType.StoredProcedure

            cmdNew.CommandText = "usp_IdentityNewArtikelRabatte"

            With cmdNew.Parameters
                .Add("@ArtikelIdent", SqlDbType.Int).Value = bsArtikelRabatteSng.Current("ArtikelIdent")
                .Add("@ArtikelvariantenIdent", SqlDbType.Int).Value = bsArtikelRabatteSng.Current("ArtikelvariantenIdent")
                ' An empty or non-positive upper bound is sent as 0.
                .Add("@MengeBis", SqlDbType.Decimal, 9).Value = IIf(IsDBNull(bsArtikelRabatteSng.Current("MengeBis")) OrElse bsArtikelRabatteSng.Current("MengeBis") <= 0, 0, bsArtikelRabatteSng.Current("MengeBis"))
                .Add("@MEIdent", SqlDbType.SmallInt).Value = bsArtikelRabatteSng.Current("MEIdent")
                .Add("@Artikelrabatt", SqlDbType.Money).Value = bsArtikelRabatteSng.Current("ArtikelRabatt")
                .Add("@GueltigVon", SqlDbType.Date).Value = bsArtikelRabatteSng.Current("GueltigVon")
                .Add("@GueltigBis", SqlDbType.Date).Value = bsArtikelRabatteSng.Current("GueltigBis")
                .Add("@Sperre", SqlDbType.Bit).Value = bsArtikelRabatteSng.Current("Sperre")
                .Add("@Bemerkung", SqlDbType.Text).Value = bsArtikelRabatteSng.Current("Bemerkung")

                .Add("@identity", SqlDbType.Int).Direction = ParameterDirection.Output

            End With

            ' The connection is opened only when closed, and Finally closes it whether the insert
            ' succeeds or throws.
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            cmdNew.ExecuteNonQuery()

            ' The new key goes into the row (writable thanks to subDBZugriff) and into the field.
            ' subUpdateMulti copies the first and searches for the second.
            bsArtikelRabatteSng.Current("ArtikelRabattIdent") = cmdNew.Parameters("@identity").Value
            intArtikelRabattIdent = CInt(cmdNew.Parameters("@identity").Value)

            subUpdateMulti()

            Return True

        Catch ex As Exception
            Dim strExceptionMessage(4) As String
            strExceptionMessage(0) = Me.Name
            strExceptionMessage(1) = "fctIncludeRecord"
            strExceptionMessage(2) = Err.Number
            strExceptionMessage(3) = Err.Description
            strExceptionMessage(4) = "Anlegen eines Datensatzes nicht möglich"

            fctShowMessageError(strExceptionMessage, "Neue Notiz", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)

            Return False

        Finally
            con.Close()

        End Try

    End Function

#End Region '------------------------------------------------------------------------------------------

#Region "Fenster-Positionierung"
    ''' <summary>
    ''' An empty stored size means nothing was saved yet, so the designer layout stays. A stored
    ''' splitter distance of 0 also keeps the designer value.
    ''' </summary>
    Public Sub subLesenSettings()
        Dim strExceptionMessage(4) As String
        Try
            Dim sizGespeichert As Size = fctReadSize("frmArtikelRabatteSng_Size", "A")

            If sizGespeichert.IsEmpty = False Then
                Me.Size = fctReadSize("frmArtikelRabatteSng_Size", "A")
                Me.Location = fctReadPoint("frmArtikelRabatteSng_Location", "A")

                scMe__Preis.SplitterDistance = If(fctReadInt32("frmArtikelRabatteSng_scMe__Preis_SD", "A") = 0, scMe__Preis.SplitterDistance, fctReadInt32("frmArtikelRabatteSng_scMe__Preis_SD", "A"))
                scGueltigVon__GueltigBis.SplitterDistance = If(fctReadInt32("frmArtikelRabatteSng_scGueltigVon__GueltigBis_SD", "A") = 0, scGueltigVon__GueltigBis.SplitterDistance, fctReadInt32("frmArtikelRabatteSng_scGueltigVon__GueltigBis_SD", "A"))
                scMenge__Me_Preis.SplitterDistance = If(fctReadInt32("frmArtikelRabatteSng_scMenge__Me_Preis_SD", "A") = 0, scMenge__Me_Preis.SplitterDistance, fctReadInt32("frmArtikelRabatteSng_scMenge__Me_Preis_SD", "A"))
            End If
        Catch ex As Exception
            strExceptionMessage(0) = Me.Name
            strExceptionMessage(1) = "subLesenSettings"
            strExceptionMessage(2) = Err.Number
            strExceptionMessage(3) = Err.Description
            strExceptionMessage(4) = "Einstellungen für das Frame lassen sich nicht lesen"

            fctShowMessageError(strExceptionMessage, "Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

            ' The stored size is reset to empty so the next start uses the designer layout.
            ' bolSizeReset keeps this close from writing the current layout over it.
            subWriteSize("frmArtikelRabatteSng_Size", New Size(0, 0))
            Me.bolSizeReset = True
            Exit Sub

        End Try
    End Sub

    ''' <summary>
    ''' Runs only from the end of FormClosing, so early exits there store no layout.
    ''' </summary>
    Public Sub subSchreibenSettings()
        Try
            If Me.bolSizeReset = True Then
                Exit Sub
            End If

            subWriteSize("frmArtikelRabatteSng_Size", Me.Size)
            subWritePoint("frmArtikelRabatteSng_Location", Me.Location)
            subWriteInt32("frmArtikelRabatteSng_scMe__Preis_SD", Me.scMe__Preis.SplitterDistance)
            subWriteInt32("frmArtikelRabatteSng_scGueltigVon__GueltigBis_SD", Me.scGueltigVon__GueltigBis.SplitterDistance)
            subWriteInt32("frmArtikelRabatteSng_scMenge__Me_Preis_SD", Me.scMenge__Me_Preis.SplitterDistance)

        Catch ex As Exception
            Dim strExceptionMessage(4) As String
            strExceptionMessage(0) = Me.Name
            strExceptionMessage(1) = "subSchreibenSettings"
            strExceptionMessage(2) = Err.Number
            strExceptionMessage(3) = Err.Description
            strExceptionMessage(4) = "Einstellungen für das Frame lassen sich nicht schreiben"

            fctShowMessageError(strExceptionMessage, "Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

#End Region '------------------------------------------------------------------------------------------

    ''' <summary>
    ''' Each picker change goes straight into both the text box and the row's column, without
    ''' waiting for binding validation.
    ''' </summary>
    Private Sub dtpGueltigVon_TextChanged(sender As Object, e As EventArgs) Handles dtpGueltigVon.ValueChanged
        dtxbGueltigVon.DBValue = dtpGueltigVon.Value
        bsArtikelRabatteSng.Current("GueltigVon") = dtpGueltigVon.Value
    End Sub

    Private Sub dtpGueltigbis_TextChanged(sender As Object, e As EventArgs) Handles dtpGueltigBis.ValueChanged
        dtxbGueltigBis.DBValue = dtpGueltigBis.Value
        bsArtikelRabatteSng.Current("GueltigBis") = dtpGueltigBis.Value
    End Sub

    ''' <summary>
    ''' Text typed into the box reaches the picker only when it is a valid date. The picker's
    ''' ValueChanged then writes it to the row. Invalid text leaves the picker and the row as they
    ''' were.
    ''' </summary>
    Private Sub dtxbGueltigVon_LostFocus(sender As Object, e As EventArgs) Handles dtxbGueltigVon.LostFocus
        If IsDate(dtxbGueltigVon.Text) Then dtpGueltigVon.Value = dtxbGueltigVon.DBValue
    End Sub

    Private Sub dtxbGueltigbis_LostFocus(sender As Object, e As EventArgs) Handles dtxbGueltigBis.LostFocus
        If IsDate(dtxbGueltigBis.Text) Then dtpGueltigBis.Value = dtxbGueltigBis.DBValue
    End Sub

End Class
