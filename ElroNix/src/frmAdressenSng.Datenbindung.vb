' Binds the single-address form's controls to the Adressen table of dsAdressenSng, fills its
' lookup combo boxes from dsCrossRefAdressen and dsCrossRefZusatz, and saves the form's layout.
' subDatenBindung creates a fresh BindingSource and then binds either every control or, when given
' a known field name, just the section for that field. Option Compare Text makes all string
' comparisons here case-insensitive, including the exit checks that compare strFeldname without
' ToUpper. subSchreibenSettings writes size, location, splitter distances and grid column layouts
' through the subWrite helpers. Both methods catch any exception and report it through
' fctShowMessageError rather than rethrowing it.
Option Compare Text

Imports ElroNix.modDB
Imports ElroNix.modConst
Imports System.Text
Imports ElroNix.modCommons

Partial Public Class frmAdressenSng
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The GoTo labels split the method into consecutive sections, one per lookup combo. A call
    ''' enters at the section chosen by strFeldname and falls through the sections that follow. It
    ''' stops at the first "If strFeldname = ... Then Exit Sub" that matches its own name.
    ''' </summary>
    Public Sub subDatenBindung(ByVal strFeldname As String)

        Try
            ' A new BindingSource is created on every call. Controls bound during this call follow
            ' the new one; any bindings from earlier calls stay attached to the BindingSource that
            ' was current when they were added.
            bsAdressen = New BindingSource
            bsAdressen.DataMember = "Adressen"
            bsAdressen.DataSource = dsAdressenSng

            ' Worked example: "Ort" becomes "ORT" and jumps to lblOrt. It binds cbOrt and then
            ' leaves at the ORT check. "ADRESSSTATUS" has an empty case, so execution drops
            ' straight into the status section below the Select.
            Select Case strFeldname.ToUpper
                Case "ADRESSSTATUS"
                Case "ADRESSGRUPPE"
                    GoTo lblAdressgruppe
                ' SMLADRESSEN enters at the Anrede section, but no exit check names it. It
                ' therefore binds every section from Anrede to the end of the method, including
                ' the name, street and contact text boxes.
                Case "SMLADRESSEN", "ANREDE"
                    GoTo lblAnrede
                Case "BB"
                    GoTo lblBB
                Case "TITEL"
                    GoTo lblTitel
                Case "POSTLEITZAHL"
                    GoTo lblPostleitzahl
                Case "ORT"
                    GoTo lblOrt
                Case "LAND"
                    GoTo lblLand
                Case "PFPOSTLEITZAHL"
                    GoTo lblPFPostleitzahl
                Case "BRIEFANREDE"
                    GoTo lblBriefanrede
                Case "BRIEFGRUSS"
                    GoTo lblBriefgruss
                Case "SKONTO"
                    GoTo lblSkonto
                ' An empty or unrecognised name binds the header controls and then runs every
                ' section, because none of the exit checks can match it.
                Case Else
                    _01txbAdressennummer.DataBindings.Add("Text", bsAdressen, "Adressennummer")
                    ' For a new record, the text shown in the address number box is blanked after
                    ' binding.
                    If strAktion = "NEW" Then _01txbAdressennummer.Text = ""
                    _01txbMatchcode.DataBindings.Add("Text", bsAdressen, "Matchcode")
                    rbPrivat.DataBindings.Add("Checked", bsAdressen, "Adresstyp")
            End Select
            ' DisplayMember and ValueMember are set before DataSource, and the SelectedValue
            ' binding is added last. This way the bound row value is looked up in an already
            ' filled list. BeginUpdate/EndUpdate suspend repainting while the list is loaded.
            With cbAdressStatus
                .BeginUpdate()
                .DisplayMember = "Adressstatus"
                .ValueMember = "AdressstatusIdent"
                .DataSource = dsCrossRefAdressen.Tables("Adressstatus")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsAdressen, "AdressstatusIdent")
            End With
            ' SelectedIndex is -1 when the bound value matches no list entry, for example a null
            ' in a new row. The first entry is then shown as the default. Every other combo
            ' repeats this pattern.
            If cbAdressStatus.SelectedIndex = -1 Then cbAdressStatus.SelectedIndex = 0
            ' Because of Option Compare Text, "adressstatus" or any other casing also ends the
            ' method here.
            If strFeldname = "ADRESSSTATUS" Then Exit Sub

lblAdressgruppe:
            With cbAdressGruppe
                .BeginUpdate()
                .DisplayMember = "AdressgruppenBezeichnung"
                .ValueMember = "AdressgruppenIdent"
                .DataSource = dsCrossRefAdressen.Tables("Adressgruppen")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsAdressen, "AdressGruppenIdent")
            End With
            If cbAdressGruppe.SelectedIndex = -1 Then cbAdressGruppe.SelectedIndex = 0
            If strFeldname = "ADRESSGRUPPE" Then Exit Sub

lblAnrede:
            With cbAnrede
                .BeginUpdate()
                .DisplayMember = "Anrede"
                .ValueMember = "AnredeIdent"
                .DataSource = dsCrossRefAdressen.Tables("Anreden")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsAdressen, "AnredeIdent")
            End With
            If cbAnrede.SelectedIndex = -1 Then cbAnrede.SelectedIndex = 0
            If strFeldname = "ANREDE" Then Exit Sub

lblBB:
            dvBB = New DataView(dsCrossRefAdressen.Tables("Berufsbezeichnungen"))
            ' The same Adresstyp column drives rbPrivat. When the current row's Adresstyp is True,
            ' only professions with ident below 255 are listed; otherwise the view is unfiltered.
            ' The filter is decided once, from the row that is current at binding time.
            If bsAdressen.Current("Adresstyp") = True Then dvBB.RowFilter = "BerufsbezeichnungsIdent < 255" Else dvBB.RowFilter = Nothing
            With cbBB
                .BeginUpdate()
                .DisplayMember = "Berufsbezeichnung"
                .ValueMember = "BerufsbezeichnungsIdent"
                .DataSource = dvBB
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsAdressen, "BerufsbezeichnungsIdent")
            End With
            If cbBB.SelectedIndex = -1 Then cbBB.SelectedIndex = 0
            If strFeldname = "BB" Then Exit Sub

lblTitel:
            dvTitel = New DataView(dsCrossRefAdressen.Tables("Titel"))
            If bsAdressen.Current("Adresstyp") = True Then dvTitel.RowFilter = "TitelIdent < 255" Else dvTitel.RowFilter = Nothing
            With cbTitel
                .BeginUpdate()
                .DisplayMember = "Titel"
                .ValueMember = "TitelIdent"
                .DataSource = dvTitel
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsAdressen, "TitelIdent")
            End With
            If cbTitel.SelectedIndex = -1 Then cbTitel.SelectedIndex = 0
            If strFeldname = "TITEL" Then Exit Sub

            ' Only the SMLADRESSEN and Case Else paths reach these bindings, since every earlier
            ' entry point exits at or before the TITEL check.
            txbName.DataBindings.Add("Text", bsAdressen, "Adresse")
            txbName2.DataBindings.Add("Text", bsAdressen, "Adresse2")
            txbAdressenzusatz.DataBindings.Add("Text", bsAdressen, "Adressenzusatz")
            txbStrasse.DataBindings.Add("Text", bsAdressen, "Strasse")

lblPostleitzahl:
            ' cbPostleitzahl, cbOrt and _05cbLand all bind their SelectedValue to the same
            ' OrtIdent column. A value chosen in one combo is therefore what the others look up in
            ' their own lists.
            With cbPostleitzahl
                .BeginUpdate()
                .DisplayMember = "Postleitzahl"
                .ValueMember = "OrtIdent"
                .DataSource = dsCrossRefAdressen.Tables("Postleitzahlen")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsAdressen, "OrtIdent")
            End With
            If cbPostleitzahl.SelectedIndex = -1 Then cbPostleitzahl.SelectedIndex = 0
            If strFeldname = "POSTLEITZAHL" Then Exit Sub

lblOrt:
            ' cbOrt and _05cbLand use the same Orte DataTable as their DataSource, so they share
            ' one currency manager from the form's binding context and move together. They differ
            ' only in the displayed column.
            With cbOrt
                .BeginUpdate()
                .DisplayMember = "LongOrt"
                .ValueMember = "OrtIdent"
                .DataSource = dsCrossRefAdressen.Tables("Orte")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsAdressen, "OrtIdent")
            End With
            If cbOrt.SelectedIndex = -1 Then cbOrt.SelectedIndex = 0
            If strFeldname = "ORT" Then Exit Sub

lblLand:
            With _05cbLand
                .BeginUpdate()
                .DisplayMember = "Land"
                .ValueMember = "OrtIdent"
                .DataSource = dsCrossRefAdressen.Tables("Orte")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsAdressen, "OrtIdent")
            End With
            ' Unlike the other combos, this test uses "< 1". It still maps the no-match case -1 to
            ' the first entry, and index 0 simply stays 0.
            If _05cbLand.SelectedIndex < 1 Then _05cbLand.SelectedIndex = 0
            If strFeldname = "LAND" Then Exit Sub

lblPFPostleitzahl:
            ' The post office box postcode uses its own PFPostleitzahlen list and writes to
            ' PFOrtIdent, keeping it independent of the street address's OrtIdent.
            With cbPFPostleitzahl
                .BeginUpdate()
                .DisplayMember = "Postleitzahl"
                .ValueMember = "OrtIdent"
                .DataSource = dsCrossRefAdressen.Tables("PFPostleitzahlen")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsAdressen, "PFOrtIdent")
            End With
            If cbPFPostleitzahl.SelectedIndex = -1 Then cbPFPostleitzahl.SelectedIndex = 0
            If strFeldname = "PFPOSTLEITZAHL" Then Exit Sub

lblBriefanrede:
            With cbBriefanrede
                .BeginUpdate()
                .DisplayMember = "Briefanrede"
                .ValueMember = "BriefanredeIdent"
                .DataSource = dsCrossRefAdressen.Tables("CopyOfBriefanreden")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsAdressen, "BriefanredeIdent")
            End With
            If cbBriefanrede.SelectedIndex = -1 Then cbBriefanrede.SelectedIndex = 0
            If strFeldname = "BRIEFANREDE" Then Exit Sub

lblBriefgruss:
            With cbBriefgruss
                .BeginUpdate()
                .DisplayMember = "Briefgruss"
                .ValueMember = "BriefgrussIdent"
                .DataSource = dsCrossRefAdressen.Tables("CopyOfBriefgruesse")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsAdressen, "BriefgrussIdent")
            End With
            If cbBriefgruss.SelectedIndex = -1 Then cbBriefgruss.SelectedIndex = 0
            If strFeldname = "BRIEFGRUSS" Then Exit Sub

lblSkonto:
            ' A local DataView lets this combo filter the Skontos table (idents below 99) without
            ' changing the table or other views of it.
            Dim dvSkonto As New DataView(dsCrossRefZusatz.Tables("Skontos"))
            dvSkonto.RowFilter = "SkontoIdent < 99"
            With cbSkonto
                .BeginUpdate()
                .DisplayMember = "SkontoBezeichnung"
                .ValueMember = "SkontoIdent"
                .DataSource = dvSkonto
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsAdressen, "SkontoIdent")
            End With
            If cbSkonto.SelectedIndex = -1 Then cbSkonto.SelectedIndex = 0
            If strFeldname = "SKONTO" Then Exit Sub

            ' Like the name fields, these simple bindings and the two price-basis combos below are
            ' only reached on the SMLADRESSEN and Case Else paths.
            txbPostfach.DataBindings.Add("Text", bsAdressen, "Postfach")
            chbPFPrivileg.DataBindings.Add("Checked", bsAdressen, "PFPrivileg")
            txbTelefon.DataBindings.Add("Text", bsAdressen, "Telefon")
            txbTelefon2.DataBindings.Add("Text", bsAdressen, "Telefon2")
            txbMobilTelefon.DataBindings.Add("Text", bsAdressen, "MobilTelefon")
            txbMobilTelefon2.DataBindings.Add("Text", bsAdressen, "MobilTelefon2")
            txbFax.DataBindings.Add("Text", bsAdressen, "Fax")
            txbFax2.DataBindings.Add("Text", bsAdressen, "Fax2")
            txbeMailAdresse.DataBindings.Add("Text", bsAdressen, "eMailAdresse")
            txbWebAdresse.DataBindings.Add("Text", bsAdressen, "WebAdresse")
            _10txbBemerkung.DataBindings.Add("Text", bsAdressen, "Bemerkung")
            chbUmsatzsteuerbefreit.DataBindings.Add("Checked", bsAdressen, "UmsatzsteuerBefreit")
            chbSonderpreis.DataBindings.Add("Checked", bsAdressen, "Sonderpreis")
            dtxbSonderpreisVon.DataBindings.Add("DBValue", bsAdressen, "SonderpreisVon")
            dtxbSonderpreisBis.DataBindings.Add("DBValue", bsAdressen, "SonderpreisBis")
            chbKundenpreis.DataBindings.Add("Checked", bsAdressen, "Kundenpreis")
            dtxbKundenpreisVon.DataBindings.Add("DBValue", bsAdressen, "KundenpreisVon")
            dtxbKundenpreisBis.DataBindings.Add("DBValue", bsAdressen, "KundenpreisBis")
            chbMahnsperre.DataBindings.Add("Checked", bsAdressen, "Mahnsperre")
            dtxbMahnsperreVon.DataBindings.Add("DBValue", bsAdressen, "MahnsperreVon")
            dtxbMahnsperreBis.DataBindings.Add("DBValue", bsAdressen, "MahnsperreBis")

            ' Two separate DataViews over the same PreisBasen table give the two combos
            ' independent filters and independent positions. Binding both to the table directly
            ' would make them share one currency manager. For example, an ident of 1 or 255
            ' appears in neither list here, while 2 through 98 appears in both lists.
            Dim dvSkontoBasis As New DataView(dsCrossRefZusatz.Tables("PreisBasen"))
            dvSkontoBasis.RowFilter = "PreisbasisIdent < 255 AND PreisbasisIdent > 1"
            With cbSkontoBasis
                .BeginUpdate()
                .DisplayMember = "PreisBasis"
                .ValueMember = "PreisbasisIdent"
                .DataSource = dvSkontoBasis
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsAdressen, "SkontobasisIdent")
            End With
            If cbSkontoBasis.SelectedIndex = -1 Then cbSkontoBasis.SelectedIndex = 0


            Dim dvBuchungsBasis As New DataView(dsCrossRefZusatz.Tables("PreisBasen"))
            dvBuchungsBasis.RowFilter = "PreisbasisIdent < 99"
            With cbBuchungsBasis
                .BeginUpdate()
                .DisplayMember = "PreisBasis"
                .ValueMember = "PreisbasisIdent"
                .DataSource = dvBuchungsBasis
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsAdressen, "BuchungsbasisIdent")
            End With
            If cbBuchungsBasis.SelectedIndex = -1 Then cbBuchungsBasis.SelectedIndex = 0

        Catch ex As Exception
            ' Binding a control property that already has a binding makes DataBindings.Add throw,
            ' which also ends up here. Whatever was bound before the failure stays bound; the
            ' remaining sections are skipped.
            Dim strTitel As String = "Datenbindung"
            Dim strMeldung() As String = {"frmAdressenSng", "subDatenbindung", Err.Number, Err.Description, "Datenbindung nicht möglich"}
            fctShowMessageError(strMeldung, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Persists window geometry, splitter positions and grid column layouts under keys prefixed
    ''' "frmAdressenSng_". The writes run in order, so an exception in one write skips all the
    ''' writes after it.
    ''' </summary>
    Public Sub subSchreibenSettings()
        Dim intZaehler As Integer

        Try
            ' While bolSizeReset is True nothing is saved at all, so the stored values are left as
            ' they were.
            If bolSizeReset = True Then Exit Sub

            subWriteSize("frmAdressenSng_Size", Size, "A"c, Nothing)
            subWritePoint("frmAdressenSng_Location", Location, "A"c, Nothing)

            subWriteInt32("frmAdressenSng_scSkonto__Leer_SD", scSkonto__Leer.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmAdressenSng_scSonderpreis__Kundenpreis_SD", scSonderpreis__Kundenpreis.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmAdressenSng_scBuchungen__Leer_SD", scBuchungen__Leer.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmAdressenSng_scPlzOrt_SD", scPlzOrt.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmAdressenSng_scTelMobilFax_SD", scTelMobilFax.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmAdressenSng_scAnrede__BB_SD", scAnrede__BB.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmAdressenSng_scBB__Titel_SD", scBB__Titel.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmAdressenSng_scHorAdresseBemerkung_SD", scHorAdresseBemerkung.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmAdressenSng_scKlassifizierung_SD", scKlassifizierung.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmAdressenSng_scKlassGruppenFelder_SD", scKlassGruppenFelder.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmAdressenSng_scKlassifizierungSteuerung_SD", scKlassifizierungSteuerung.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmAdressenSng_scAdresseTabcontrols_SD", scAdresseTabcontrols.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmAdressenSng_scAdressnrMatchcode_SD", scAdressnrMatchcode.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmAdressenSng_scKopfdaten_SD", scKopfdaten.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmAdressenSng_scBasisdaten_SD", scBasisdaten.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmAdressenSng_scGroupedArtikel__KdPreise_SD", scGroupedArtikel__KdPreise.SplitterDistance, "A"c, Nothing)

            intZaehler = 0
            ' Each grid produces "Name:DisplayIndex:Width" entries separated by semicolons. For
            ' example, columns colName at display index 0 with width 120 and colTel at index 1
            ' with width 80 give "colName:0:120;colTel:1:80". A grid with no columns yields an
            ' empty string. The 2000 is only the builder's starting capacity.
            Dim siAnsprechpartner As New System.Text.StringBuilder(2000)
            intZaehler = 0
            For Each dgvColumn As DataGridViewColumn In dgvAnsprechpartner.Columns
                intZaehler += 1
                ' The counter places a separator before the second and each later entry, so the
                ' string has no leading or trailing semicolon.
                If intZaehler <> 1 Then
                    siAnsprechpartner.Append(";")
                End If
                siAnsprechpartner.Append(dgvColumn.Name.ToString & ":" & dgvColumn.DisplayIndex.ToString & ":" & dgvColumn.Width.ToString)
            Next
            subWriteString("frmAdressenSng_dgvAnsprechpartner_SI", siAnsprechpartner.ToString, "A"c, Nothing)

            Dim siNotizen As New System.Text.StringBuilder(2000)
            intZaehler = 0
            ' The notes, alternative addresses and customer prices grids repeat the same
            ' counter-and-separator loop, each with its counter reset to 0 first.
            For Each dgvColumn As DataGridViewColumn In dgvNotizen.Columns
                intZaehler += 1
                If intZaehler <> 1 Then
                    siNotizen.Append(";")
                End If
                siNotizen.Append(dgvColumn.Name.ToString & ":" & dgvColumn.DisplayIndex.ToString & ":" & dgvColumn.Width.ToString)
            Next
            subWriteString("frmAdressenSng_dgvNotizen_SI", siNotizen.ToString, "A"c, Nothing)

            Dim siAlternativAdressen As New System.Text.StringBuilder(2000)
            intZaehler = 0
            For Each dgvColumn As DataGridViewColumn In dgvAlternativAdressen.Columns
                intZaehler += 1
                If intZaehler <> 1 Then
                    siAlternativAdressen.Append(";")
                End If
                siAlternativAdressen.Append(dgvColumn.Name.ToString & ":" & dgvColumn.DisplayIndex.ToString & ":" & dgvColumn.Width.ToString)
            Next
            subWriteString("frmAdressenSng_dgvAlternativAdressen_SI", siAlternativAdressen.ToString, "A"c, Nothing)

            Dim siKundenpreise As New System.Text.StringBuilder(2000)
            intZaehler = 0
            For Each dgvColumn As DataGridViewColumn In dgvKundenPreise.Columns
                intZaehler += 1
                If intZaehler <> 1 Then
                    siKundenpreise.Append(";")
                End If
                siKundenpreise.Append(dgvColumn.Name.ToString & ":" & dgvColumn.DisplayIndex.ToString & ":" & dgvColumn.Width.ToString)
            Next
            subWriteString("frmAdressenSng_dgvKundenpreise_SI", siKundenpreise.ToString, "A"c, Nothing)

        Catch ex As Exception
            ' The form's Name property identifies the source of the error in the message array,
            ' while subDatenBindung uses a fixed form name string.
            Dim strTitel As String = "Schreiben Einstellungen"
            Dim strMeldung() As String = {Me.Name, "subSchreibenSettings", Err.Number, Err.Description, "Fehler beim Schreiben der Einstellungen"}
            fctShowMessageError(strMeldung, strTitel, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
End Class
