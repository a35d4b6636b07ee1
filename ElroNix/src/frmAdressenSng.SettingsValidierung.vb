' Restores the saved layout of the address form (window, splitters, grid columns), keeps a
' one-line summary label and the letter salutation and greeting in step with the name fields, and
' switches the form between private and company mode. It also writes the edited address into the
' shared Adressen table and validates the input before saving. The methods share form-level state:
' strAktion selects NEW, COPY, EDIT or DEL; intAdressenIdent is the row key; strLastClickedField
' and the int…Old fields carry the private-mode selections across mode switches. fctValidierung
' returns True on a problem, so a caller saves only when it returns False. Option Compare Text
' makes every string comparison here case-insensitive, including the Select Case on the action and
' the mode guards.
Option Compare Text

Partial Public Class frmAdressenSng
    Inherits System.Windows.Forms.Form

    ' Variablen für die Speicherung der Adressnummer (vor eventuellen Adressnummermodifikationen) und der Kontrolle der Eindeutigkeit

    Public Property AdressenIdent As Integer
        Get
            ' The backing field intAdressenIdent is the key that subUpdateAdressenMulti writes
            ' into a new row for NEW and COPY, and looks up for EDIT and DEL.
            Return intAdressenIdent
        End Get
        Set(ByVal value As Integer)
            intAdressenIdent = value
        End Set
    End Property

    ''' <summary>
    ''' Stored grid layouts have the form "Column:DisplayIndex:Width" joined by ";". For example,
    ''' "colName:2:150;colOrt:0:80" moves colName to position 2 with width 150, and colOrt to
    ''' position 0 with width 80. The string parts are converted implicitly when they are assigned
    ''' to the Integer properties. Any failure during the restore, such as an unknown column or an
    ''' entry with too few parts, jumps to the Catch, which disables the restore for the next load.
    ''' </summary>
    Public Sub subLesenSettings()
        Dim Wert As String
        Dim teile1() As String
        Dim teile2() As String
        Dim teiledgvAnsprechpartner As String
        Dim teileAnsprechpartnerEinstellung() As String
        Dim teiledgvAlternativAdressen As String
        Dim teileAlternativAdressenEinstellung() As String
        Dim teiledgvKundenpreise As String
        Dim teileKundenpreiseEinstellung() As String
        Dim teiledgvNotizen As String
        Dim teileNotizenEinstellung() As String
        Try
            ' An empty size (0,0) means no layout is stored, or it was reset by the Catch below.
            ' In that case the designer layout is kept and none of the other settings are read.
            If Not fctReadSize("frmAdressenSng_Size", "A"c, Nothing).IsEmpty Then
                Me.Size = fctReadSize("frmAdressenSng_Size", "A"c, Nothing)
                Me.Location = fctReadPoint("frmAdressenSng_Location", "A"c, Nothing)
                ' A stored distance of 0 counts as "not saved", so the splitter keeps its designer
                ' value. For example, a stored 0 leaves it at its design-time distance, while a
                ' stored 240 moves it to 240. The same rule applies to every splitter below.
                Me.scKopfdaten.SplitterDistance = If(fctReadInt32("frmAdressenSng_scKopfdaten_SD", "A"c, Nothing) = 0, Me.scKopfdaten.SplitterDistance, fctReadInt32("frmAdressenSng_scKopfdaten_SD", "A"c, Nothing))
                Me.scAdressnrMatchcode.SplitterDistance = If(fctReadInt32("frmAdressenSng_scAdressnrMatchcode_SD", "A"c, Nothing) = 0, Me.scAdressnrMatchcode.SplitterDistance, fctReadInt32("frmAdressenSng_scAdressnrMatchcode_SD", "A"c, Nothing))

                Me.scKlassifizierung.SplitterDistance = If(fctReadInt32("frmAdressenSng_scKlassifizierung_SD", "A"c, Nothing) = 0, Me.scKlassifizierung.SplitterDistance, fctReadInt32("frmAdressenSng_scKlassifizierung_SD", "A"c, Nothing))
                Me.scKlassGruppenFelder.SplitterDistance = If(fctReadInt32("frmAdressenSng_scKlassGruppenFelder_SD", "A"c, Nothing) = 0, Me.scKlassGruppenFelder.SplitterDistance, fctReadInt32("frmAdressenSng_scKlassGruppenFelder_SD", "A"c, Nothing))
                Me.scHorAdresseBemerkung.SplitterDistance = If(fctReadInt32("frmAdressenSng_scHorAdresseBemerkung_SD", "A"c, Nothing) = 0, Me.scHorAdresseBemerkung.SplitterDistance, fctReadInt32("frmAdressenSng_scHorAdresseBemerkung_SD", "A"c, Nothing))
                Me.scKlassifizierungSteuerung.SplitterDistance = If(fctReadInt32("frmAdressenSng_scKlassifizierungSteuerung_SD", "A"c, Nothing) = 0, Me.scKlassifizierungSteuerung.SplitterDistance, fctReadInt32("frmAdressenSng_scKlassifizierungSteuerung_SD", "A"c, Nothing))
                Me.scAdresseTabcontrols.SplitterDistance = If(fctReadInt32("frmAdressenSng_scAdresseTabcontrols_SD", "A"c, Nothing) = 0, Me.scAdresseTabcontrols.SplitterDistance, fctReadInt32("frmAdressenSng_scAdresseTabcontrols_SD", "A"c, Nothing))

                Me.scBasisdaten.SplitterDistance = If(fctReadInt32("frmAdressenSng_scBasisdaten_SD", "A"c, Nothing) = 0, Me.scBasisdaten.SplitterDistance, fctReadInt32("frmAdressenSng_scBasisdaten_SD", "A"c, Nothing))
                Me.scPlzOrt.SplitterDistance = If(fctReadInt32("frmAdressenSng_scPlzOrt_SD", "A"c, Nothing) = 0, Me.scPlzOrt.SplitterDistance, fctReadInt32("frmAdressenSng_scPlzOrt_SD", "A"c, Nothing))
                Me.scTelMobilFax.SplitterDistance = If(fctReadInt32("frmAdressenSng_scTelMobilFax_SD", "A"c, Nothing) = 0, Me.scTelMobilFax.SplitterDistance, fctReadInt32("frmAdressenSng_scTelMobilFax_SD", "A"c, Nothing))

                Me.scAnrede__BB.SplitterDistance = If(fctReadInt32("frmAdressenSng_scAnrede__BB_SD", "A"c, Nothing) = 0, Me.scAnrede__BB.SplitterDistance, fctReadInt32("frmAdressenSng_scAnrede__BB_SD", "A"c, Nothing))
                Me.scBB__Titel.SplitterDistance = If(fctReadInt32("frmAdressenSng_scBB__Titel_SD", "A"c, Nothing) = 0, Me.scBB__Titel.SplitterDistance, fctReadInt32("frmAdressenSng_scBB__Titel_SD", "A"c, Nothing))
                Me.scGroupedArtikel__KdPreise.SplitterDistance = If(fctReadInt32("frmAdressenSng_scGroupedArtikel__KdPreise_SD", "A"c, Nothing) = 0, Me.scGroupedArtikel__KdPreise.SplitterDistance, fctReadInt32("frmAdressenSng_scGroupedArtikel__KdPreise_SD", "A"c, Nothing))
                Me.scSkonto__Leer.SplitterDistance = If(fctReadInt32("frmAdressenSng_scSkonto__Leer_SD", "A"c, Nothing) = 0, Me.scSkonto__Leer.SplitterDistance, fctReadInt32("frmAdressenSng_scSkonto__Leer_SD", "A"c, Nothing))
                Me.scSonderpreis__Kundenpreis.SplitterDistance = If(fctReadInt32("frmAdressenSng_scSonderpreis__Kundenpreis_SD", "A"c, Nothing) = 0, Me.scSonderpreis__Kundenpreis.SplitterDistance, fctReadInt32("frmAdressenSng_scSonderpreis__Kundenpreis_SD", "A"c, Nothing))
                Me.scBuchungen__Leer.SplitterDistance = If(fctReadInt32("frmAdressenSng_scBuchungen__Leer_SD", "A"c, Nothing) = 0, Me.scBuchungen__Leer.SplitterDistance, fctReadInt32("frmAdressenSng_scBuchungen__Leer_SD", "A"c, Nothing))

                Wert = Nothing
                Wert = fctReadString("frmAdressenSng_dgvAnsprechpartner_SI", "A"c, Nothing)
                teile2 = Wert.Split(";")
                For Each teiledgvAnsprechpartner In teile2
                    teileAnsprechpartnerEinstellung = teiledgvAnsprechpartner.Split(":")
                    ' In this grid the stored width is applied to every listed column, whatever
                    ' its AutoSizeMode. The three grids below skip that for auto-sized columns.
                    Me.dgvAnsprechpartner.Columns(teileAnsprechpartnerEinstellung(0)).DisplayIndex = teileAnsprechpartnerEinstellung(1)
                    Me.dgvAnsprechpartner.Columns(teileAnsprechpartnerEinstellung(0)).Width = teileAnsprechpartnerEinstellung(2)
                Next

                Wert = fctReadString("frmAdressenSng_dgvAlternativAdressen_SI", "A"c, Nothing)
                teile1 = Wert.Split(";")
                For Each teiledgvAlternativAdressen In teile1
                    teileAlternativAdressenEinstellung = teiledgvAlternativAdressen.Split(":")
                    With Me.dgvAlternativAdressen.Columns(teileAlternativAdressenEinstellung(0))
                        .DisplayIndex = teileAlternativAdressenEinstellung(1)
                        ' The stored width is applied only to columns that the grid does not size
                        ' itself. Columns with another AutoSizeMode keep their computed width but
                        ' still get their stored position.
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                            .Width = teileAlternativAdressenEinstellung(2)
                        End If
                    End With
                Next

                Wert = fctReadString("frmAdressenSng_dgvNotizen_SI", "A"c, Nothing)
                teile2 = Wert.Split(";")
                For Each teiledgvNotizen In teile2
                    teileNotizenEinstellung = teiledgvNotizen.Split(":")
                    With Me.dgvNotizen.Columns(teileNotizenEinstellung(0))
                        .DisplayIndex = teileNotizenEinstellung(1)
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                            .Width = teileNotizenEinstellung(2)
                        End If
                    End With
                Next

                Wert = fctReadString("frmAdressenSng_dgvKundenpreise_SI", "A"c, Nothing)
                teile2 = Wert.Split(";")
                For Each teiledgvKundenpreise In teile2
                    teileKundenpreiseEinstellung = teiledgvKundenpreise.Split(":")
                    With Me.dgvKundenPreise.Columns(teileKundenpreiseEinstellung(0))
                        .DisplayIndex = teileKundenpreiseEinstellung(1)
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then
                            .Width = teileKundenpreiseEinstellung(2)
                        End If
                    End With
                Next

            End If

        Catch ex As Exception
            Dim strTitel As String
            Dim strText() As String

            strTitel = "Lesen Einstellungen"
            strText = {Me.Name, "subLesenSettings", Err.Number, Err.Description, "Fehler beim Lesen der Einstellungen"}
            fctShowMessageError(strText, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

            ' Writing a zero size makes the IsEmpty check fail on the next load, so a broken
            ' stored layout is skipped entirely instead of raising the same error again.
            subWriteSize("frmAdressenSng_Size", New Size(0, 0), "A"c, Nothing)
            ' The flag is set after the stored size is cleared.
            bolSizeReset = True
        End Try
    End Sub      ' subLesenSettings

    ' Drop-down lists: Mono raises no TextChanged when the choice changes, so SelectedIndexChanged
    ' Drop-down lists: Mono raises no TextChanged when the choice changes, so SelectedIndexChanged
    Public Sub subGrossschrift()
        ' Builds the summary from the parts that are present: Name, " Titel," only when the title
        ' value is neither 0 nor 255, " Name2", ", Strasse", ", PLZ" and " Ort", where PLZ and Ort
        ' are used only when their value is not 0. For example, Name "Muster", title "Dr.", Name2
        ' "Hans", street "Weg 1", PLZ "8000" and Ort "Zürich" give "Muster Dr., Hans, Weg 1, 8000
        ' Zürich". IIf and And evaluate all of their operands, so every SelectedValue comparison
        ' runs even when the text is empty.
        lblGrossschrift.Text = IIf(txbName.Text.Length > 0, txbName.Text, "") _
                                & IIf(cbTitel.Text.Length > 0 _
                                        And Not (cbTitel.SelectedValue = 0 Or cbTitel.SelectedValue = 255),
                                    " " & cbTitel.Text & ",", "") _
                                & IIf(txbName2.Text.Length > 0, " " & txbName2.Text, "") _
                                & IIf(txbStrasse.Text.Length > 0, ", " & txbStrasse.Text, "") _
                                & IIf(cbPostleitzahl.Text.Length > 0 _
                                        And Not (cbPostleitzahl.SelectedValue = 0),
                                    ", " & cbPostleitzahl.Text, "") _
                                & IIf(cbOrt.Text.Length > 0 _
                                        And Not (cbOrt.SelectedValue = 0),
                                    " " & cbOrt.Text, "")
    End Sub

    ' Drop-down lists: Mono raises no TextChanged when the choice changes, so SelectedIndexChanged
    ' Drop-down lists: Mono raises no TextChanged when the choice changes, so SelectedIndexChanged
    Private Sub Grossschrift_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbBB.SelectedIndexChanged, _
                                                                                                                cbOrt.SelectedIndexChanged, _
                                                                                                                cbPostleitzahl.SelectedIndexChanged, _
                                                                                                                cbTitel.SelectedIndexChanged, _
                                                                                                                txbName.TextChanged, _
                                                                                                                txbName2.TextChanged
        ' The summary is rebuilt only once both combo boxes show their bound display columns.
        ' Events raised while the combos are still being bound therefore do not build the label
        ' from incomplete data.
        If cbOrt.DisplayMember = "Ort" And cbPostleitzahl.DisplayMember = "Postleitzahl" Then
            Call subGrossschrift()
        End If

        ' The salutation and the greeting are rebuilt on every change. A title or job title with
        ' value 0 or 255, which is the company placeholder set in subTypSteuerung, is passed as
        ' empty text. The greeting receives the place as its last argument, while the salutation
        ' receives an empty string there.
        Call subBriefanredenChange(True,
                                    "Adresse",
                                    txbName.Text.ToString,
                                    txbName2.Text.ToString,
                                    If(cbTitel.SelectedValue = 0 Or cbTitel.SelectedValue = 255, "", cbTitel.Text.ToString),
                                    If(cbBB.SelectedValue = 0 Or cbBB.SelectedValue = 255, "", cbBB.Text.ToString),
                                    "")

        Call subBriefgruesseChange(True,
                                    "Adresse",
                                    txbName.Text.ToString,
                                    txbName2.Text.ToString,
                                    If(cbTitel.SelectedValue = 0 Or cbTitel.SelectedValue = 255, "", cbTitel.Text.ToString),
                                    If(cbBB.SelectedValue = 0 Or cbBB.SelectedValue = 255, "", cbBB.Text.ToString),
                                    cbOrt.Text.ToString)
    End Sub

    ''' <summary>
    ''' A radio click passes True, so switching to company mode remembers the private selections,
    ''' and switching back to private mode restores them.
    ''' </summary>
    Private Sub rbTyp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFirma.Click, rbPrivat.Click
        Call subTypSteuerung(True)
    End Sub

    ''' <summary>
    ''' Sets labels, selections and filters for the checked mode. The strLastClickedField guard
    ''' makes a repeated call for the same mode return early, after the radio state is set. Without
    ''' it, a second company-mode call would save the 255 placeholders as the "old" private
    ''' selections. For example, in private mode with title index 2, a click on Firma saves 2 and
    ''' selects 255. A second click on Firma returns early. A click on Privat then restores index 2.
    ''' Callers passing False keep the current selections and save nothing.
    ''' </summary>
    Public Sub subTypSteuerung(ByVal bolWert As Boolean)
        Try
            If rbPrivat.Checked Then
                rbFirma.Checked = False

                If strLastClickedField = "Privat" Then
                    Return
                End If

                lblName.Text = "Nachname"
                lblName2.Text = "Vorname"

                If bolWert Then
                    ' The saved indices are restored before the "< 255" filters are set again, so
                    ' the indices refer to the unfiltered lists.
                    cbTitel.SelectedIndex = intTitelOld
                    cbAnrede.SelectedIndex = intAnredeOld
                    cbBB.SelectedIndex = intBBOld
                End If

                cbTitel.Enabled = True
                ' The filter hides the company placeholder (255), so it cannot be chosen for a
                ' private address.
                dvTitel.RowFilter = "TitelIdent < 255"
                btnTitel.Enabled = True

                dvBB.RowFilter = "BerufsbezeichnungsIdent < 255"
                cbBB.Enabled = True
                btnBB.Enabled = True

                strLastClickedField = "Privat"
            Else
                rbFirma.Checked = True

                If strLastClickedField = "Firma" Then
                    Return
                End If

                lblName.Text = "Firmenname"
                lblName2.Text = "Firmenname 2"

                If bolWert Then
                    ' The current private selections are saved before they are replaced by the
                    ' company placeholders below.
                    intTitelOld = cbTitel.SelectedIndex
                    intAnredeOld = cbAnrede.SelectedIndex
                    intBBOld = cbBB.SelectedIndex
                End If

                ' The filter must be removed before SelectedValue is set to 255. The "< 255"
                ' filter from the Privat branch hides that entry, and a combo box cannot select a
                ' value missing from its list. Mono finds it only as the list's type (tinyint: Byte,
                ' smallint: Short).
                dvTitel.RowFilter = Nothing
                cbTitel.SelectedValue = CByte(255)
                cbTitel.Enabled = False
                ' The salutation is fixed to the list entry at index 1 in company mode.
                cbAnrede.SelectedIndex = 1
                btnTitel.Enabled = False

                dvBB.RowFilter = Nothing
                cbBB.SelectedValue = CShort(255)
                cbBB.Enabled = False
                btnBB.Enabled = False

                strLastClickedField = "Firma"
            End If

        Catch ex As Exception
            ' Any error here is shown only as the exception text, and the remaining steps of the
            ' switch are skipped.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Public Sub subBriefanredeSteuerung()
        Dim dtbl As DataTable
        Dim dtblKopie As DataTable

        Dim intZaehler As Integer

        Try
            dtbl = dsCrossRefAdressen.Tables("Briefanreden")
            dtblKopie = dsCrossRefAdressen.Tables("CopyOfBriefanreden")

            For intZaehler = 0 To dtbl.Rows.Count - 1
            Next

        Catch ex As Exception
        End Try
    End Sub

    Public Sub subUpdateAdressenMulti(Optional ByVal strWert As String = "") ' Sub wird aufgerufen vor Speicherung im frmSteuerung zwecks Adressenanpassung in Übersicht
        Dim dvuAdressstatus As DataView
        Dim strAktionTemp As String
        Dim strPostleitzahl As String
        Dim strOrt As String
        Dim strMatchcode As String
        Dim strAdresse As String
        Dim strAdresse2 As String
        Dim strStrasse As String
        Dim strTelefon As String
        Dim strFax As String
        Dim strSoundexID As String
        Dim strAdressstatus As String

        Dim drwuAdressstatus As DataRowView

        Dim dvuAdressen As DataView

        Dim drwuNew As DataRowView

        Dim dvuEdit As DataView
        Dim intEdit As Integer

        Dim dvuDel As DataView
        Dim intDel As Integer

        Dim strTitle As String
        Dim strText() As String
        Try
            ' A non-empty argument overrides the form's current action. Because comparisons ignore
            ' case, "edit" is handled like "EDIT".
            strAktionTemp = If(strWert.Length > 0, strWert, strAktion)

            ' A place or postcode selection with value 0 is stored as an empty string, not as the
            ' combo text.
            strPostleitzahl = If(cbPostleitzahl.SelectedValue = 0, "", cbPostleitzahl.Text)
            strOrt = If(cbOrt.SelectedValue = 0, "", cbOrt.Text)

            ' This assigns the form-level strAdressenNummer field, so the number stays available
            ' to other members after this call.
            strAdressenNummer = _01txbAdressennummer.Text
            strMatchcode = _01txbMatchcode.Text
            strAdresse = txbName.Text
            strAdresse2 = txbName2.Text
            strStrasse = txbStrasse.Text
            strTelefon = txbTelefon.Text
            strFax = txbFax.Text
            ' The Soundex key is derived from the name field (Adresse) only, not from the street
            ' or the place.
            strSoundexID = fctSoundexServer(strAdresse)

            strAdressstatus = ""
            dvuAdressstatus = New DataView(dsCrossRefAdressen.Tables("Adressstatus"))
            ' With no matching row, Status stays ""; with several, the last one wins.
            dvuAdressstatus.RowFilter = "AdressstatusIdent = " & CInt(cbAdressStatus.SelectedValue)
            For Each drwuAdressstatus In dvuAdressstatus
                strAdressstatus = drwuAdressstatus("Adressstatus")
            Next

            ' An action other than NEW, COPY, EDIT or DEL leaves the table unchanged.
            Select Case strAktionTemp
                Case "NEW", "COPY"
                    ' Abhängige oder untergeordnete Tabellen sind nicht von dieser Aktion betroffen, daher nur Tabelle Adressen updaten
                    dvuAdressen = New DataView(dsDatenPool.Tables("Adressen"))
                    ' AddNew on a DataView creates a pending row, and EndEdit adds it to the
                    ' underlying Adressen table.
                    drwuNew = dvuAdressen.AddNew

                    drwuNew("AdressenIdent") = intAdressenIdent
                    drwuNew("Adressennummer") = strAdressenNummer
                    drwuNew("DelFlag") = False
                    drwuNew("Matchcode") = strMatchcode
                    drwuNew("Adresse") = strAdresse
                    drwuNew("Adresse2") = strAdresse2
                    drwuNew("Postleitzahl") = strPostleitzahl
                    drwuNew("Ort") = strOrt
                    drwuNew("Strasse") = strStrasse
                    drwuNew("Telefon") = strTelefon
                    drwuNew("Fax") = strFax
                    drwuNew("SoundexID") = strSoundexID
                    drwuNew("Status") = strAdressstatus

                    drwuNew.EndEdit()

                    ' AcceptChanges marks every row of the Adressen table as unchanged, not only
                    ' the new one. This clears any pending changes still held in that table.
                    dsDatenPool.Tables("Adressen").AcceptChanges()
                    ' The lists of customers (customer prices of an article) come from the Zusatz pool.
                    subCrossRefZusatz()

                Case "EDIT"
                    dvuEdit = New DataView(dsDatenPool.Tables("Adressen"))
                    dvuEdit.Sort = "AdressenIdent"
                    ' Find works only because the view is sorted by AdressenIdent; it returns the
                    ' row position or -1. If the address is not in the table, nothing is changed.
                    intEdit = dvuEdit.Find(intAdressenIdent)
                    If intEdit <> -1 Then
                        dvuEdit(intEdit).BeginEdit()

                        dvuEdit(intEdit)("Adressennummer") = strAdressenNummer
                        dvuEdit(intEdit)("Matchcode") = strMatchcode
                        dvuEdit(intEdit)("Adresse") = strAdresse
                        dvuEdit(intEdit)("Adresse2") = strAdresse2
                        dvuEdit(intEdit)("Strasse") = strStrasse
                        dvuEdit(intEdit)("Postleitzahl") = strPostleitzahl
                        dvuEdit(intEdit)("Ort") = strOrt
                        dvuEdit(intEdit)("Telefon") = strTelefon
                        dvuEdit(intEdit)("Fax") = strFax
                        dvuEdit(intEdit)("Status") = strAdressstatus
                        dvuEdit(intEdit)("SoundexID") = strSoundexID

                        ' Unlike the NEW and COPY branch, the edited row is not accepted, so it
                        ' keeps a Modified state in the table.
                        dvuEdit(intEdit).EndEdit()
                    End If

                Case "DEL"
                    dvuDel = New DataView(dsDatenPool.Tables("Adressen"))
                    dvuDel.Sort = "AdressenIdent"
                    intDel = dvuDel.Find(intAdressenIdent)
                    If intDel <> -1 Then
                        ' Delete marks the row as Deleted, which removes it from the default views
                        ' of the table.
                        dvuDel(intDel).Delete()
                    End If

            End Select

        Catch ex As Exception
            strTitle = "Update Übersicht"
            strText = {Me.Name, "subAktionUpdateMulti", Err.Number, Err.Description, "Fehler beim Update der Records in Datenübersicht"}
            fctShowMessageError(strText, strTitle, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try
    End Sub

    ''' <summary>
    ''' Returns True when a check fails and False when all checks pass. The first failing check
    ''' shows its message, puts the focus on the field concerned and stops. The checks run in this
    ''' order: address number present, number unique, name present, then the special-price and
    ''' customer-price date ranges.
    ''' </summary>
    Public Function fctValidierung() As Boolean
        Dim strText() As String
        Dim strTitle As String
        Try
            ' Trim means a number made only of spaces also counts as empty.
            If _01txbAdressennummer.Text.Trim.Length = 0 Then
                MessageBox.Show("Die Adressennummer hat keinen Inhalt!" & vbNewLine & vbNewLine & _
                                "Bitte den Eintrag kontrollieren!", "Kontrolle Adressennummer", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                _01txbAdressennummer.Focus()
                Return True
            End If

            ' The uniqueness search runs only for a new record or when the number differs from
            ' strAdressennummerOld; AndAlso skips the search otherwise. For example, editing
            ' address "1000" without changing its number does not count the record itself as a
            ' duplicate. A search result greater than 0 is treated as "number already exists".
            If (Not strAdressennummerOld = _01txbAdressennummer.Text _
              Or strAktion = "NEW") AndAlso fctSearchAdressenNummer(_01txbAdressennummer.Text) > 0 Then
                MessageBox.Show("Die Adressennummer ist nicht eindeutig!" & vbNewLine & vbNewLine & _
                                "Bitte den Eintrag überprüfen!", "Kontrolle Adressennummer", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                _01txbAdressennummer.Focus()
                Return True
            End If

            ' Only the name check is skipped for a deletion. The number checks above and the date
            ' checks below still run for DEL.
            If strAktion <> "DEL" Then
                If txbName.Text.Trim.Length = 0 Then
                    MessageBox.Show("Das Feld Nachname bzw. Firmenname hat keinen Inhalt!" & vbNewLine & vbNewLine & _
                                    "Bitte den Eintrag kontrollieren!", "Kontrolle Nachname / Firmenname", _
                                        MessageBoxButtons.OK, MessageBoxIcon.Information)
                    txbName.Focus()
                    Return True
                End If
            End If

            ' Kontrolle dtxbSonderpreisVon muss kleiner oder gleichgroß wie dtxbSonderpreisBis
            If fctCheckDateMin(Me.dtxbSonderpreisVon.Text) > fctCheckDateMax(Me.dtxbSonderpreisBis.Text) Then
                MessageBox.Show("Das Sonderpreis-Datum für - Gültig von - ist größer" & vbNewLine & _
                                "als das Datum für - Gültig Bis -." & vbNewLine & vbNewLine & _
                                " Bitte Start oder Ende anpassen!", "Ungültige Zeitspanne", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.dtxbSonderpreisVon.Focus()
                Return True
            End If

            ' Kontrolle dtxbKundenpreisVon muss kleiner oder gleichgroß wie dtxbKundenpreisBis
            If fctCheckDateMin(Me.dtxbKundenpreisVon.Text) > fctCheckDateMax(Me.dtxbKundenpreisBis.Text) Then
                MessageBox.Show("Das Kundenpreis-Datum für - Gültig von - ist größer" & vbNewLine & _
                                "als das Datum für - Gültig Bis -." & vbNewLine & vbNewLine & _
                                " Bitte Start oder Ende anpassen!", "Ungültige Zeitspanne", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.dtxbKundenpreisVon.Focus()
                Return True
            End If

            Return False

        Catch ex As Exception
            strTitle = "Validierung"
            strText = {Me.Name, "subValidierung", Err.Number, Err.Description, "Fehler bei der Validierung"}
            fctShowMessageError(strText, strTitle, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            ' An unexpected error counts as a failed validation, so the caller does not go on to
            ' save.
            Return True

        End Try

    End Function ' fctValidierung
End Class
