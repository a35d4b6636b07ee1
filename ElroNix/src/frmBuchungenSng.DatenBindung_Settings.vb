' Binds the booking form's lookup combo boxes and detail controls to bsBuchungenSng, and saves and
' restores the window size, location, splitter distances and the position grid's column layout
' under string keys. subDatenBindung fills each combo box from its own DataView over a
' cross-reference table, and the booking type in byteBuchungsArt decides which rows each view
' shows. subLesenSettings reads back what subSchreibenSettings writes, using the same keys, and a
' failed read sets bolSizeReset so that the following write is skipped. Option Compare Text makes
' plain string comparisons such as strFeldname = "STATUS" ignore case. The two
' SelectedValueChanged handlers keep cbAdressenIdent and cbMatchCode on the same value while
' intStart is 1.
Option Compare Text

Partial Public Class frmBuchungenSng
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works as a fall-through chain of binding groups: status, Skonto, booking basis, Skonto
    ''' basis, then all remaining bindings. A known field name jumps to its group and leaves right
    ''' after it, while any other name (including "") runs every group. Each call adds new Binding
    ''' objects, and WinForms rejects a second binding to the same property of a control, so a group
    ''' can be bound only once unless the old binding is removed first. A Nothing strFeldname fails
    ''' at ToUpper and ends up in the Catch.
    ''' </summary>
    Public Sub subDatenBindung(strFeldname As String)
        Try

            ' "STATUS" has an empty case, so it falls out of the Select and runs the status block,
            ' which comes first anyway. Names that match no case take the same path and run
            ' everything.
            Select Case strFeldname.ToUpper
                Case "STATUS"

                Case "BUCHBASIS"
                    GoTo ZuLaden__BuchungsBasis

                Case "SKONTO"
                    GoTo ZuLaden__Skonto

                Case "SKONTOBASIS"
                    GoTo ZuLaden__SkontoBasis

            End Select

            ' Viewfilters initialisieren
            Dim dvStatus As New DataView(dsCrossRefZusatz.Tables("BuchungsStatus"))
            ' Invoices list the status idents 1 to 254, and every other booking type lists only
            ' idents of 255 and up. Ident 0 is never offered.
            If byteBuchungsArt = eSysBuchart.Rechnung Then
                dvStatus.RowFilter = "BuchungsStatusIdent > 0 AND BuchungsStatusIdent < 255"
            Else
                dvStatus.RowFilter = "BuchungsStatusIdent >= 255"
            End If
            With cbBuchungsStatus
                .BeginUpdate()
                .DisplayMember = "BuchungsStatus"
                .ValueMember = "BuchungsstatusIdent"
                .DataSource = dvStatus
                .EndUpdate()
                ' Added after DataSource and ValueMember are set, so SelectedValue already maps to
                ' the BuchungsstatusIdent of the current bsBuchungenSng row.
                .DataBindings.Add(New Binding("SelectedValue", bsBuchungenSng, "BuchungsstatusIdent"))
            End With
            ' An index of -1 means the bound value is not in the filtered view, or there is no
            ' current row, so the first entry is preselected. If the view is empty, setting index
            ' 0 throws, and the remaining groups are skipped through the Catch.
            If cbBuchungsStatus.SelectedIndex = -1 Then cbBuchungsStatus.SelectedIndex = 0
            ' With Option Compare Text, "status" in any case also stops here.
            If strFeldname = "STATUS" Then Exit Sub

ZuLaden__Skonto:
            Dim dvSkonto As New DataView(dsCrossRefZusatz.Tables("Skontos"))
            ' Invoices, quotes and order confirmations get Skonto idents 0 to 254. All other types
            ' see only ident 255.
            If byteBuchungsArt = eSysBuchart.Rechnung Or byteBuchungsArt = eSysBuchart.Angebot Or byteBuchungsArt = eSysBuchart.Auftragsbestaetigung Then
                dvSkonto.RowFilter = "SkontoIdent >= 0 AND SkontoIdent < 255"
            Else
                dvSkonto.RowFilter = "SkontoIdent = 255"
            End If
            With cbSkonto
                .BeginUpdate()
                .DisplayMember = "SkontoBezeichnung"
                .ValueMember = "SkontoIdent"
                .DataSource = dvSkonto
                .EndUpdate()
                ' Uses the Add overload that builds the Binding itself, so the effect is the same
                ' as the New Binding form used in the other groups.
                .DataBindings.Add("SelectedValue", bsBuchungenSng, "SkontoIdent")
            End With
            If cbSkonto.SelectedIndex = -1 Then cbSkonto.SelectedIndex = 0
            If strFeldname = "SKONTO" Then Exit Sub

ZuLaden__BuchungsBasis:
            Dim dvBuchungsBasis As New DataView(dsCrossRefZusatz.Tables("PreisBasen"))
            ' Delivery notes and purchase orders see only price basis 255. Every other type sees
            ' all idents below 255, including 0 and 1.
            If Not (byteBuchungsArt = eSysBuchart.Lieferschein Or byteBuchungsArt = eSysBuchart.Bestellung) Then
                dvBuchungsBasis.RowFilter = "PreisbasisIdent < 255"
            Else
                dvBuchungsBasis.RowFilter = "PreisbasisIdent = 255"
            End If
            With cbBuchungsBasis
                .BeginUpdate()
                .DataSource = dvBuchungsBasis
                .DisplayMember = "PreisBasis"
                .ValueMember = "PreisbasisIdent"
                .EndUpdate()
                .DataBindings.Add(New Binding("SelectedValue", bsBuchungenSng, "BuchungsbasisIdent"))
            End With
            If cbBuchungsBasis.SelectedIndex = -1 Then cbBuchungsBasis.SelectedIndex = 0
            If strFeldname = "BUCHBASIS" Then Exit Sub

ZuLaden__SkontoBasis:
            ' Datasets zuweisen
            Dim dvSkontoBasis As New DataView(dsCrossRefZusatz.Tables("PreisBasen"))
            ' Credit notes join delivery notes and purchase orders on ident 255. Otherwise the
            ' range is 2 to 254, so a basis with ident 1 shows in cbBuchungsBasis for an invoice
            ' but not here.
            If byteBuchungsArt = eSysBuchart.Lieferschein Or byteBuchungsArt = eSysBuchart.Gutschrift Or byteBuchungsArt = eSysBuchart.Bestellung Then
                dvSkontoBasis.RowFilter = "PreisbasisIdent = 255"
            Else
                dvSkontoBasis.RowFilter = "PreisbasisIdent < 255 AND PreisbasisIdent > 1"
            End If
            With cbSkontoBasis
                .BeginUpdate()
                .DataSource = dvSkontoBasis
                .DisplayMember = "PreisBasis"
                .ValueMember = "PreisbasisIdent"
                .EndUpdate()
                .DataBindings.Add(New Binding("SelectedValue", bsBuchungenSng, "SkontobasisIdent"))
            End With
            If cbSkontoBasis.SelectedIndex = -1 Then cbSkontoBasis.SelectedIndex = 0
            ' No field name reaches past this point, so the rest runs only on a full binding call.
            If strFeldname = "SKONTOBASIS" Then Exit Sub

            ' Ident 0 is excluded, so the first remaining discount type becomes the default when
            ' the row has none in the list.
            Dim dvRabattArten As New DataView(dsCrossRefZusatz.Tables("RabattArten"))
            dvRabattArten.RowFilter = "RabattartIdent > 0"
            With cbRabattArt
                .BeginUpdate()
                .DataSource = dvRabattArten
                .DisplayMember = "RabattArt"
                .ValueMember = "RabattartIdent"
                .EndUpdate()
                .DataBindings.Add(New Binding("SelectedValue", bsBuchungenSng, "RabattartIdent"))
            End With
            If cbRabattArt.SelectedIndex = -1 Then cbRabattArt.SelectedIndex = 0

            Dim dvSachbearbeiter As New DataView(dsCrossRefZusatz.Tables("AnwenderDetails"))
            ' Staff entries with ident 255 or above are left out of the selectable clerks.
            dvSachbearbeiter.RowFilter = "AnwenderdetailsIdent < 255"
            With cbSachbearbeiter
                .BeginUpdate()
                .DataSource = dvSachbearbeiter
                .DisplayMember = "Name"
                .ValueMember = "AnwenderdetailsIdent"
                .EndUpdate()
                .DataBindings.Add(New Binding("SelectedValue", bsBuchungenSng, "SachbearbeiterIdent"))
            End With
            If cbSachbearbeiter.SelectedIndex = -1 Then cbSachbearbeiter.SelectedIndex = 0

            ' Three views share the Zustellungsvermerke table, each showing one Gruppe ('VF',
            ' 'SA', 'VV') plus the row with ident 0. That row appears in all three lists and can
            ' serve as each one's neutral choice.
            Dim dvZustellungsvermerk1 As New DataView(dsCrossRefAdressen.Tables("Zustellungsvermerke"))
            dvZustellungsvermerk1.RowFilter = "Gruppe = 'VF' OR ZustellungsvermerkIdent = 0"
            With cbZustellungsvermerk1
                .BeginUpdate()
                .DataSource = dvZustellungsvermerk1
                .DisplayMember = "Zustellungsvermerk"
                .ValueMember = "ZustellungsvermerkIdent"
                .EndUpdate()
                ' Each of the three lists writes to its own column: VersendungsformIdent,
                ' SendungsartIdent and VorausverfuegungsIdent.
                .DataBindings.Add(New Binding("SelectedValue", bsBuchungenSng, "VersendungsformIdent"))
            End With
            If cbZustellungsvermerk1.SelectedIndex = -1 Then cbZustellungsvermerk1.SelectedIndex = 0

            Dim dvZustellungsvermerk2 As New DataView(dsCrossRefAdressen.Tables("Zustellungsvermerke"))
            dvZustellungsvermerk2.RowFilter = "Gruppe = 'SA' OR ZustellungsvermerkIdent = 0"
            With cbZustellungsvermerk2
                .BeginUpdate()
                .DataSource = dvZustellungsvermerk2
                .DisplayMember = "Zustellungsvermerk"
                .ValueMember = "ZustellungsvermerkIdent"
                .EndUpdate()
                .DataBindings.Add(New Binding("SelectedValue", bsBuchungenSng, "SendungsartIdent"))
            End With
            If cbZustellungsvermerk2.SelectedIndex = -1 Then cbZustellungsvermerk2.SelectedIndex = 0

            Dim dvZustellungsvermerk3 As New DataView(dsCrossRefAdressen.Tables("Zustellungsvermerke"))
            dvZustellungsvermerk3.RowFilter = "Gruppe = 'VV' OR ZustellungsvermerkIdent = 0"
            With cbZustellungsvermerk3
                .BeginUpdate()
                .DataSource = dvZustellungsvermerk3
                .DisplayMember = "Zustellungsvermerk"
                .ValueMember = "ZustellungsvermerkIdent"
                .EndUpdate()
                .DataBindings.Add(New Binding("SelectedValue", bsBuchungenSng, "VorausverfuegungsIdent"))
            End With
            If cbZustellungsvermerk3.SelectedIndex = -1 Then cbZustellungsvermerk3.SelectedIndex = 0

            ' Simple one-to-one bindings follow. Unlike the combo boxes, they need no filter or
            ' index default.
            _01txbBuchungsNummer.DataBindings.Add(New Binding("Text", bsBuchungenSng, "BuchungsNummer"))
            _01txbMatchCode.DataBindings.Add(New Binding("Text", bsBuchungenSng, "MatchCode"))
            chbUmsatzsteuerBefreit.DataBindings.Add(New Binding("Checked", bsBuchungenSng, "Umsatzsteuerbefreit"))
            chbPosDrucken.DataBindings.Add(New Binding("Checked", bsBuchungenSng, "PosSpalteDrucken"))
            chbSummenBild.DataBindings.Add(New Binding("Checked", bsBuchungenSng, "Summenbild"))
            ' The date box binds through its DBValue property rather than Text.
            dtxbBuchungsDatum.DataBindings.Add(New Binding("DBValue", bsBuchungenSng, "BuchungsDatum"))
            _03nbUmsatzsteuerES.DataBindings.Add(New Binding("Text", bsBuchungenSng, "UmsatzsteuerES"))
            _03nbUmsatzsteuerNS.DataBindings.Add(New Binding("Text", bsBuchungenSng, "UmsatzsteuerNS"))
            _04nbGesamtUmsatz.DataBindings.Add(New Binding("Text", bsBuchungenSng, "GesamtUmsatz"))
            _03nbSummenRabatt.DataBindings.Add(New Binding("Text", bsBuchungenSng, "SummenRabatt"))
            ' The three rich text boxes bind Rtf, so the columns hold formatted RTF text rather
            ' than plain strings.
            rtbKopfinfo.DataBindings.Add(New Binding("Rtf", bsBuchungenSng, "KopfInfo"))
            rtbFussInfo.DataBindings.Add(New Binding("Rtf", bsBuchungenSng, "FussInfo"))
            rtbProjektZusatzinfo.DataBindings.Add(New Binding("Rtf", bsBuchungenSng, "ProjektZusatzinfo"))
            _10txbBemerkung.DataBindings.Add(New Binding("Text", bsBuchungenSng, "Bemerkung"))

        Catch ex As Exception
            Dim strFehler As String = "Datenbindung"
            ' Err.Number and Err.Description are filled from the caught exception by the VB
            ' runtime. The array passes form name, method, error and message text to
            ' fctShowMessageError.
            Dim strArrFehlermeldung() As String = {Me.Name, "subDatenbindung", Err.Number, Err.Description, "Datenbindung nicht möglich"}

            Call fctShowMessageError(strArrFehlermeldung, strFehler, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Restores the layout only when a non-empty size is stored. An empty size (nothing stored, or
    ''' reset to 0,0 after an earlier failure) leaves the designer layout as it is. The location key
    ''' must stay identical to the one subSchreibenSettings writes.
    ''' </summary>
    Public Sub subLesenSettings()
        Try
            Dim strArr() As String
            Dim strBez() As String
            Dim sizeFenster As Size = fctReadSize("frmBuchungenSng_Size", "A"c, Nothing)
            If Not sizeFenster.IsEmpty Then

                Me.Size = fctReadSize("frmBuchungenSng_Size", "A"c, Nothing)
                Me.Location = fctReadPoint("frmDokumenteSng_Location", "A"c, Nothing)

                ' A stored 0 keeps the current splitter distance, and anything else replaces it.
                ' For example, a stored 0 leaves a designer value of 250 unchanged, while a stored
                ' 320 sets 320. Each key is read twice, once for the test and once for the value.
                Me.scKopf__Links_Rechts.SplitterDistance = If(fctReadInt32("frmBuchungenSng_scKopf__Links_Rechts_SD", "A"c, Nothing) = 0, Me.scKopf__Links_Rechts.SplitterDistance, fctReadInt32("frmBuchungenSng_scKopf__Links_Rechts_SD", "A"c, Nothing))
                Me.scKopf__DokNr_MatchCode.SplitterDistance = If(fctReadInt32("frmBuchungenSng_scKopf__DokNr_MatchCode_SD", "A"c, Nothing) = 0, Me.scKopf__DokNr_MatchCode.SplitterDistance, fctReadInt32("frmBuchungenSng_scKopf__DokNr_MatchCode_SD", "A"c, Nothing))
                Me.scKopf__Summenbild_Frei.SplitterDistance = If(fctReadInt32("frmBuchungenSng_scKopf__Summenbild_Frei_SD", "A"c, Nothing) = 0, Me.scKopf__Summenbild_Frei.SplitterDistance, fctReadInt32("frmBuchungenSng_scKopf__Summenbild_Frei_SD", "A"c, Nothing))
                Me.scKopf__JaNein_Status.SplitterDistance = If(fctReadInt32("frmBuchungenSng_scKopf__JaNein_Status_SD", "A"c, Nothing) = 0, Me.scKopf__JaNein_Status.SplitterDistance, fctReadInt32("frmBuchungenSng_scKopf__JaNein_Status_SD", "A"c, Nothing))

                Me.scDaten__Links_Rechts.SplitterDistance = If(fctReadInt32("frmBuchungenSng_scDaten__Links_Rechts_SD", "A"c, Nothing) = 0, Me.scDaten__Links_Rechts.SplitterDistance, fctReadInt32("frmBuchungenSng_scDaten__Links_Rechts_SD", "A"c, Nothing))
                Me.scDaten__Mitte_Rechts.SplitterDistance = If(fctReadInt32("frmBuchungenSng_scDaten__Mitte_Rechts_SD", "A"c, Nothing) = 0, Me.scDaten__Mitte_Rechts.SplitterDistance, fctReadInt32("frmBuchungenSng_scDaten__Mitte_Rechts_SD", "A"c, Nothing))
                Me.scDaten__Adresse_Tabs.SplitterDistance = If(fctReadInt32("frmBuchungenSng_scDaten__Adresse_Tabs_SD", "A"c, Nothing) = 0, Me.scDaten__Adresse_Tabs.SplitterDistance, fctReadInt32("frmBuchungenSng_scDaten__Adresse_Tabs_SD", "A"c, Nothing))

                Me.scPreise__Links_Rechts.SplitterDistance = If(fctReadInt32("frmBuchungenSng_scPreise__Links_Rechts_SD", "A"c, Nothing) = 0, Me.scPreise__Links_Rechts.SplitterDistance, fctReadInt32("frmBuchungenSng_scPreise__Links_Rechts_SD", "A"c, Nothing))
                Me.scPreise__Leer_HalbeSteuer.SplitterDistance = If(fctReadInt32("frmBuchungenSng_scPreise__Leer_HalbeSteuer_SD", "A"c, Nothing) = 0, Me.scPreise__Leer_HalbeSteuer.SplitterDistance, fctReadInt32("frmBuchungenSng_scPreise__Leer_HalbeSteuer_SD", "A"c, Nothing))
                Me.scPreise__VolleSteuer_Gesamtbetrag.SplitterDistance = If(fctReadInt32("frmBuchungenSng_scPreise__VolleSteuer_Gesamtbetrag_SD", "A"c, Nothing) = 0, Me.scPreise__VolleSteuer_Gesamtbetrag.SplitterDistance, fctReadInt32("frmBuchungenSng_scPreise__VolleSteuer_Gesamtbetrag_SD", "A"c, Nothing))
                Me.scPreise__Umsatz_HalbeSteuer.SplitterDistance = If(fctReadInt32("frmBuchungenSng_scPreise__Umsatz_HalbeSteuer_SD", "A"c, Nothing) = 0, Me.scPreise__Umsatz_HalbeSteuer.SplitterDistance, fctReadInt32("frmBuchungenSng_scPreise__Umsatz_HalbeSteuer_SD", "A"c, Nothing))
                Me.scPreise__VolleSteuer_SummenRabatt.SplitterDistance = If(fctReadInt32("frmBuchungenSng_scPreise__VolleSteuer_Summenrabatt_SD", "A"c, Nothing) = 0, Me.scPreise__VolleSteuer_SummenRabatt.SplitterDistance, fctReadInt32("frmBuchungenSng_scPreise__VolleSteuer_Summenrabatt_SD", "A"c, Nothing))
                Me.scPreise__RA_GesamtSumme.SplitterDistance = If(fctReadInt32("frmBuchungenSng_scPreise__RA_Gesamtsumme_SD", "A"c, Nothing) = 0, Me.scPreise__RA_GesamtSumme.SplitterDistance, fctReadInt32("frmBuchungenSng_scPreise__RA_Gesamtsumme_SD", "A"c, Nothing))

                Me.scHA__Adresse_Zusatz.SplitterDistance = If(fctReadInt32("frmBuchungenSng_scHA__Adresse_Zusatz_SD", "A"c, Nothing) = 0, Me.scHA__Adresse_Zusatz.SplitterDistance, fctReadInt32("frmBuchungenSng_scHA__Adresse_Zusatz_SD", "A"c, Nothing))
                Me.scHA__Anrede_Titel.SplitterDistance = If(fctReadInt32("frmBuchungenSng_scHA__Anrede_Titel_SD", "A"c, Nothing) = 0, Me.scHA__Anrede_Titel.SplitterDistance, fctReadInt32("frmBuchungenSng_scHA__Anrede_Titel_SD", "A"c, Nothing))

                ' Kept in a field instead of being applied to a splitter here, and a stored 0 is
                ' copied as 0, without the fallback used above.
                Me.intscDokTexte__Kopf_Fuss = fctReadInt32("frmBuchungenSng_scDokTexte__Kopf_Fuss_SD", "A"c, Nothing)

                ' Positionen da eine Tabelle werden diese gehandelt
                strArr = Nothing
                ' Types 3 and 6 keep a separate column layout. The key must match the one chosen
                ' when writing; the other kind's layout may not be stored yet.
                If byteBuchungsArt = eSysBuchart.Bestellung Or byteBuchungsArt = eSysBuchart.Lieferschein Then
                    ' Splitting with RemoveEmptyEntries turns an empty stored string into zero
                    ' entries, so the loop below does nothing for a layout that was never saved.
                    strArr = fctReadString("frmBuchungenSng_dgvPositionenOP_SI", "A"c, Nothing).Split({";"c}, StringSplitOptions.RemoveEmptyEntries)
                Else
                    strArr = fctReadString("frmBuchungenSng_dgvPositionen_SI", "A"c, Nothing).Split({";"c}, StringSplitOptions.RemoveEmptyEntries)
                End If
                ' Each entry has the form name:displayIndex:width. For example, "colMenge:2:80"
                ' moves column colMenge to display position 2 and sets its width to 80.
                For Each strWert In strArr
                    strBez = strWert.Split(":"c)
                    ' A name that is not among the grid's columns, or an entry with fewer than
                    ' three parts, throws. The remaining entries are then skipped, and the Catch
                    ' resets the stored size.
                    With dgvPositionen.Columns(strBez(0))
                        .DisplayIndex = CInt(strBez(1))
                        ' DisplayIndex is always applied, but the stored width only for columns
                        ' without an auto-size mode, so auto-sized columns keep their computed
                        ' width.
                        If .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet OrElse .AutoSizeMode = DataGridViewAutoSizeColumnMode.None Then .Width = CInt(strBez(2))
                    End With
                Next
            End If

        Catch ex As Exception
            Dim strArrFehlermeldung() As String = {Me.Name, "subLesenSettings", Err.Number, Err.Description, "Fehler beim Lesen der Einstellungen"}
            Call fctShowMessageError(strArrFehlermeldung, "Lesen Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

            ' Storing a 0,0 size makes the next subLesenSettings skip restoring entirely.
            ' bolSizeReset stops subSchreibenSettings in this session from overwriting that with
            ' the current layout, so the layout is saved again only after a later session.
            Dim sizeFenster As New Size(0, 0)
            subWriteSize("frmBuchungenSng_Size", sizeFenster, "A"c, Nothing)
            bolSizeReset = True
        End Try
    End Sub

    ''' <summary>
    ''' Does nothing after a failed read in this session. Otherwise it stores the size, the
    ''' location, every splitter distance and the grid column layout, under the keys
    ''' subLesenSettings expects.
    ''' </summary>
    Public Sub subSchreibenSettings()
        Try
            If bolSizeReset Then Exit Sub

            subWriteSize("frmBuchungenSng_Size", Me.Size, "A"c, Nothing)
            subWritePoint("frmDokumenteSng_Location", Me.Location, "A"c, Nothing)

            subWriteInt32("frmBuchungenSng_scProjekt__Adresse_Zusatz_SD", Me.scProjekt__Adresse_Zusatz.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmBuchungenSng_scProjekt__Adresse_Beschreibung_SD", Me.scProjekt__Adresse_Beschreibung.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmBuchungenSng_scKopf__JaNein_Status_SD", Me.scKopf__JaNein_Status.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmBuchungenSng_scKopf__Summenbild_Frei_SD", Me.scKopf__Summenbild_Frei.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmBuchungenSng_scKopf__DokNr_MatchCode_SD", Me.scKopf__DokNr_MatchCode.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmBuchungenSng_scKopf__Links_Rechts_SD", Me.scKopf__Links_Rechts.SplitterDistance, "A"c, Nothing)

            subWriteInt32("frmBuchungenSng_scDaten__Adresse_Tabs_SD", Me.scDaten__Adresse_Tabs.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmBuchungenSng_scDaten__Mitte_Rechts_SD", Me.scDaten__Mitte_Rechts.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmBuchungenSng_scDaten__Links_Rechts_SD", Me.scDaten__Links_Rechts.SplitterDistance, "A"c, Nothing)

            subWriteInt32("frmBuchungenSng_scPreise__RA_Gesamtsumme_SD", Me.scPreise__RA_GesamtSumme.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmBuchungenSng_scPreise__VolleSteuer_Summenrabatt_SD", Me.scPreise__VolleSteuer_SummenRabatt.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmBuchungenSng_scPreise__Umsatz_HalbeSteuer_SD", Me.scPreise__Umsatz_HalbeSteuer.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmBuchungenSng_scPreise__VolleSteuer_Gesamtbetrag_SD", Me.scPreise__VolleSteuer_Gesamtbetrag.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmBuchungenSng_scPreise__Leer_HalbeSteuer_SD", Me.scPreise__Leer_HalbeSteuer.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmBuchungenSng_scPreise__Links_Rechts_SD", Me.scPreise__Links_Rechts.SplitterDistance, "A"c, Nothing)

            subWriteInt32("frmBuchungenSng_scHA__Anrede_Titel_SD", Me.scHA__Anrede_Titel.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmBuchungenSng_scHA__Adresse_Zusatz_SD", Me.scHA__Adresse_Zusatz.SplitterDistance, "A"c, Nothing)

            subWriteInt32("frmBuchungenSng_scDokTexte__Kopf_Fuss_SD", Me.scDokTexte__Kopf_Fuss.SplitterDistance, "A"c, Nothing)

            ' 2000 is only the initial capacity, and the builder grows when there are more or
            ' longer column entries.
            Dim sbSpaltenbreite As New System.Text.StringBuilder(2000)
            Dim intAnzahl As Integer = 0

            ' Produces the format parsed in subLesenSettings. intAnzahl only puts ";" before every
            ' entry except the first, so two columns give "a:0:100;b:1:80".
            For Each Spalte As DataGridViewColumn In Me.dgvPositionen.Columns
                intAnzahl += 1
                If intAnzahl <> 1 Then sbSpaltenbreite.Append(";")
                sbSpaltenbreite.Append(String.Concat(Spalte.Name.ToString(), ":", Spalte.DisplayIndex.ToString(), ":", Spalte.Width.ToString()))
            Next

            ' Picks the key the same way as subLesenSettings, so purchase orders and delivery
            ' notes keep a column layout apart from all other booking types.
            If byteBuchungsArt = eSysBuchart.Bestellung Or byteBuchungsArt = eSysBuchart.Lieferschein Then
                subWriteString("frmBuchungenSng_dgvPositionenOP_SI", sbSpaltenbreite.ToString, "A"c, Nothing)
            Else
                subWriteString("frmBuchungenSng_dgvPositionen_SI", sbSpaltenbreite.ToString, "A"c, Nothing)
            End If

        Catch ex As Exception
            Dim strArrFehlermeldung() As String = {Me.Name, "subSchreibenSettings", Err.Number, Err.Description, "Fehler beim Schreiben der Einstellungen"}
            Call fctShowMessageError(strArrFehlermeldung, "Schreiben Einstellungen", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' While intStart is 1, picking an address by ident selects the same value in the match-code
    ''' list. The assignment raises the other handler in turn, and it sets back the value already
    ''' selected. Any exception is swallowed without a message.
    ''' </summary>
    Private Sub cbAdressenIdent_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbAdressenIdent.SelectedValueChanged
        Try
            If intStart = 1 Then Me.cbMatchCode.SelectedValue = Me.cbAdressenIdent.SelectedValue
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of cbAdressenIdent_SelectedValueChanged in the other direction, also active only
    ''' while intStart is 1 and also ignoring errors.
    ''' </summary>
    Private Sub cbMatchCode_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbMatchCode.SelectedValueChanged
        Try
            If intStart = 1 Then Me.cbAdressenIdent.SelectedValue = Me.cbMatchCode.SelectedValue
        Catch ex As Exception
        End Try
    End Sub

End Class
