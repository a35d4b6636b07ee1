' Loads the stored settings into the settings form's controls. Lookup combo boxes are rebound to
' tables of dsCrossRefAdressen, dsCrossRefArtikel and dsCrossRefZusatz and set to their stored
' default ident. Check boxes, text fields, radio pairs and the document group are then filled from
' the fctRead… readers and subReadBoolean. The combo blocks form one chain of labels: the field
' name passed in picks where the chain starts, and the exit check after the matching block jumps
' to the shared tail at lblMonitoring, so a listed name reloads one combo while any other name
' runs the whole chain. The tail runs after every path, so every call also refreshes the non-combo
' settings and the last few combos. Option Compare Text makes the exit checks case-insensitive,
' matching the ToUpper used by the Select Case.
Option Compare Text

Partial Public Class frmEinstellungen
    Inherits Form

#Region "Funktionen"

    ''' <summary>
    ''' Worked case: "Titel" becomes "TITEL" and jumps to lblTitel, which rebinds cbTitel. The check
    ''' after that block sends control to lblMonitoring, skipping every combo from cbPostleitzahl to
    ''' cbSummenRabattart. A Nothing argument makes ToUpper throw, so the Catch reports it and no
    ''' control is touched.
    ''' </summary>
    Public Sub subLesenSettings(ByVal strFeldname As String)

        ' Every step sits in this one Try, so the first failing step stops all later ones.
        ' Controls loaded before it keep their new values; the rest keep their old ones.
        Try
            ' These views are locals, but each one stays reachable through the DataSource of the
            ' combo it is bound to.
            Dim dvBuchungBasis As DataView
            Dim dvSkonto As DataView
            Dim dvSkontoBasis As DataView
            Dim dvVK As DataView

            ' Each case jumps to the label of the block for that combo. Names not listed fall out
            ' of the Select and start at the first block, so they reload every combo in order.
            ' Case strings and label names differ in places, e.g. "ADRESSENSML" leads to
            ' lblFENBETO and "BSTATUS" to lblBuchungsStatus.
            Select Case strFeldname.ToUpper
                ' No jump is needed because falling out of the Select already starts at the
                ' cbAdressStatus block, and that block's exit check ends the chain there.
                Case "ADRESSSTATUS"
                Case "ADRESSGRUPPE"
                    GoTo lblAdressGruppe
                Case "ADRESSENSML"
                    GoTo lblFENBETO
                Case "ANREDE"
                    GoTo lblAnrede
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
                Case "EKME"
                    GoTo lblEKMe
                Case "VKME"
                    GoTo lblVKMe
                Case "LAGERME"
                    GoTo lblLagerMe
                Case "ARTIKELSTATUS"
                    GoTo lblArtikelStatus
                Case "ARTIKELWARENGRUPPE"
                    GoTo lblArtikelWarengruppe
                Case "ARTIKELSML"
                    GoTo lblArtikelFENBETO
                Case "BSTATUS"
                    GoTo lblBuchungsStatus
                Case "BBASIS"
                    GoTo lblBuchungsBasis
                Case "SBASIS"
                    GoTo lblSkontoBasis
                Case "RART"
                    GoTo lblSummenRabattart
                Case "SKONTO"
                    GoTo lblSkonto
            End Select

            ' Combos neu laden
            With cbAdressStatus
                ' BeginUpdate and EndUpdate bracket the rebinding so the list repaints once; the
                ' same bracket repeats for every combo below.
                .BeginUpdate()
                ' DisplayMember and ValueMember are set before DataSource, so the combo binds
                ' straight to the named columns.
                .DisplayMember = "Adressstatus"
                .ValueMember = "AdressstatusIdent"
                .DataSource = dsCrossRefAdressen.Tables("Adressstatus")
                .EndUpdate()
            End With
            ' Selects the row whose AdressstatusIdent equals the stored default; when no row
            ' matches, SelectedIndex becomes -1 and the check below falls back.
            cbAdressStatus.SelectedValue = fctReadInt32("DefAdresseAdressstatusIdent", "A"c, Nothing)
            ' Fallback used by nearly every combo block: an unmatched default shows the first row.
            ' With an empty table, setting SelectedIndex to 0 throws ArgumentOutOfRangeException,
            ' which lands in the Catch and skips everything after it.
            If cbAdressStatus.SelectedIndex = -1 Then
                cbAdressStatus.SelectedIndex = 0 ' Select first entry
            End If
            ' Exit check of the chain. Under Option Compare Text this = ignores case, so
            ' "adressstatus" stops here just as the upper-cased Select matched it. Each later
            ' block ends with the same check for its own name.
            If strFeldname = "ADRESSSTATUS" Then GoTo lblMonitoring

' Entry for "ADRESSGRUPPE", also reached by fall-through during a full reload.
lblAdressGruppe:
            With cbAdressGruppe
                .BeginUpdate()
                .DisplayMember = "AdressgruppenBezeichnung"
                .ValueMember = "AdressgruppenIdent"
                .DataSource = dsCrossRefAdressen.Tables("Adressgruppen")
                .EndUpdate()
            End With
            cbAdressGruppe.SelectedValue = fctReadInt32("DefAdresseAdressgruppenIdent", "A"c, Nothing)
            If cbAdressGruppe.SelectedIndex = -1 Then
                cbAdressGruppe.SelectedIndex = 0 ' Select first entry
            End If
            If strFeldname = "ADRESSGRUPPE" Then GoTo lblMonitoring

' Entry for "ADRESSENSML"; the exit check below tests that same string, not a name containing
' FENBETO.
lblFENBETO:
            With cbFENBETO
                .BeginUpdate()
                .DisplayMember = "Bezeichnung"
                .ValueMember = "FENBETOIdent"
                .DataSource = dsCrossRefAdressen.Tables("FENBETOAdressen")
                .EndUpdate()
            End With
            ' Uses the FENBETOAdressen table and its own default key, separate from
            ' cbArtikelFENBETO, which reads FENBETOArtikel and DefArtikelFENBETOIdent.
            cbFENBETO.SelectedValue = fctReadInt32("DefAdresseFENBETOIdent", "A"c, Nothing)
            If cbFENBETO.SelectedIndex = -1 Then
                cbFENBETO.SelectedIndex = 0 ' Select first entry
            End If
            If strFeldname = "ADRESSENSML" Then GoTo lblMonitoring

lblAnrede:
            With cbAnrede
                .BeginUpdate()
                .DisplayMember = "Anrede"
                .ValueMember = "AnredeIdent"
                .DataSource = dsCrossRefAdressen.Tables("Anreden")
                .EndUpdate()
            End With
            cbAnrede.SelectedValue = fctReadInt32("DefAdresseAnredeIdent", "A"c, Nothing)
            If cbAnrede.SelectedIndex = -1 Then
                cbAnrede.SelectedIndex = 0 ' Select first entry
            End If
            If strFeldname = "ANREDE" Then GoTo lblMonitoring

lblTitel:
            With cbTitel
                .BeginUpdate()
                .DisplayMember = "Titel"
                .ValueMember = "TitelIdent"
                .DataSource = dsCrossRefAdressen.Tables("Titel")
                .EndUpdate()
            End With
            cbTitel.SelectedValue = fctReadInt32("DefAdresseTitelIdent", "A"c, Nothing)
            If cbTitel.SelectedIndex = -1 Then
                cbTitel.SelectedIndex = 0 ' Select first entry
            End If
            If strFeldname = "TITEL" Then GoTo lblMonitoring

lblPostleitzahl:
            With cbPostleitzahl
                .BeginUpdate()
                .DisplayMember = "Postleitzahl"
                .ValueMember = "OrtIdent"
                .DataSource = dsCrossRefAdressen.Tables("Postleitzahlen")
                .EndUpdate()
            End With
            ' cbPostleitzahl, cbOrt and cbLand all take their default from DefAdresseOrtIdent and
            ' use OrtIdent as value. A stored ident of 17 selects OrtIdent 17 in Postleitzahlen
            ' here and in Orte for the other two.
            cbPostleitzahl.SelectedValue = fctReadInt32("DefAdresseOrtIdent", "A"c, Nothing)
            If cbPostleitzahl.SelectedIndex = -1 Then
                cbPostleitzahl.SelectedIndex = 0 ' Select first entry
            End If
            If strFeldname = "POSTLEITZAHL" Then GoTo lblMonitoring

lblOrt:
            With cbOrt
                .BeginUpdate()
                .DisplayMember = "Ort"
                .ValueMember = "OrtIdent"
                ' cbOrt and cbLand bind the same Orte table, showing its Ort and Land columns of
                ' the same rows.
                .DataSource = dsCrossRefAdressen.Tables("Orte")
                .EndUpdate()
            End With
            cbOrt.SelectedValue = fctReadInt32("DefAdresseOrtIdent", "A"c, Nothing)
            If cbOrt.SelectedIndex = -1 Then
                cbOrt.SelectedIndex = 0 ' Select first entry
            End If
            If strFeldname = "ORT" Then GoTo lblMonitoring

lblLand:
            With cbLand
                .BeginUpdate()
                .DisplayMember = "Land"
                .ValueMember = "OrtIdent"
                .DataSource = dsCrossRefAdressen.Tables("Orte")
                .EndUpdate()
            End With
            cbLand.SelectedValue = fctReadInt32("DefAdresseOrtIdent", "A"c, Nothing)
            ' Tests < 1 instead of = -1; a match at index 0 is simply reassigned 0, so the outcome
            ' matches the other blocks.
            If cbLand.SelectedIndex < 1 Then
                cbLand.SelectedIndex = 0 ' Select first entry
            End If
            If strFeldname = "LAND" Then GoTo lblMonitoring

lblPFPostleitzahl:
            With cbPFPostleitzahl
                .BeginUpdate()
                .DisplayMember = "Postleitzahl"
                .ValueMember = "OrtIdent"
                .DataSource = dsCrossRefAdressen.Tables("PFPostleitzahlen")
                .EndUpdate()
            End With
            ' Reads its own table PFPostleitzahlen and its own key DefAdressePFOrtIdent, so it
            ' does not follow cbPostleitzahl.
            cbPFPostleitzahl.SelectedValue = fctReadInt32("DefAdressePFOrtIdent", "A"c, Nothing)
            If cbPFPostleitzahl.SelectedIndex = -1 Then
                cbPFPostleitzahl.SelectedIndex = 0 ' Select first entry
            End If
            If strFeldname = "PFPOSTLEITZAHL" Then GoTo lblMonitoring

lblBriefanrede:
            With cbBriefanrede
                .BeginUpdate()
                .DisplayMember = "Briefanrede"
                .ValueMember = "BriefanredeIdent"
                .DataSource = dsCrossRefAdressen.Tables("Briefanreden")
                .EndUpdate()
            End With
            cbBriefanrede.SelectedValue = fctReadInt32("DefAdresseBriefanredeIdent", "A"c, Nothing)
            If cbBriefanrede.SelectedIndex = -1 Then
                cbBriefanrede.SelectedIndex = 0 ' Select first entry
            End If
            If strFeldname = "BRIEFANREDE" Then GoTo lblMonitoring

lblBriefgruss:
            With cbBriefgruss
                .BeginUpdate()
                .DisplayMember = "Briefgruss"
                .ValueMember = "BriefgrussIdent"
                .DataSource = dsCrossRefAdressen.Tables("Briefgruesse")
                .EndUpdate()
            End With
            cbBriefgruss.SelectedValue = fctReadInt32("DefAdresseBriefgrussIdent", "A"c, Nothing)
            If cbBriefgruss.SelectedIndex = -1 Then
                cbBriefgruss.SelectedIndex = 0 ' Select first entry
            End If
            If strFeldname = "BRIEFGRUSS" Then GoTo lblMonitoring

            '' MengeneinheitenCombos
lblVKMe:
            ' The unit blocks run VK, EK, Lager in this order; only label position decides which
            ' blocks a full reload passes, not the order of the Case lines. A new DataView on each
            ' call gives the combo its own filtered view, leaving the MeVK table unfiltered.
            dvVK = New DataView(dsCrossRefArtikel.Tables("MeVK"))
            ' Hides every unit whose MeGruppe is 'Sonstige' or 'Anzahl'. A stored default in one
            ' of those groups finds no row and falls back to the first visible unit.
            dvVK.RowFilter = "Not (MeGruppe = 'Sonstige' OR MeGruppe = 'Anzahl')"
            With cbVKMe
                .BeginUpdate()
                .DisplayMember = "MeBezeichnung"
                .ValueMember = "MeIdent"
                .DataSource = dvVK
                .EndUpdate()
            End With
            cbVKMe.SelectedValue = fctReadInt32("DefArtikelVKMeIdent", "A"c, Nothing)
            If cbVKMe.SelectedIndex = -1 Then
                cbVKMe.SelectedIndex = 0 ' Select first entry
            End If
            If strFeldname = "VKME" Then GoTo lblMonitoring

lblEKMe:
            ' dvEK and dvLager are not declared in this method, so each call replaces the view
            ' they held with a fresh filtered one.
            dvEK = New DataView(dsCrossRefArtikel.Tables("MeEK"))
            dvEK.RowFilter = "Not (MeGruppe = 'Sonstige' OR MeGruppe = 'Anzahl')"
            With cbEKMe
                .BeginUpdate()
                .DisplayMember = "MeBezeichnung"
                .ValueMember = "MeIdent"
                .DataSource = dvEK
                .EndUpdate()
            End With
            cbEKMe.SelectedValue = fctReadInt32("DefArtikelEKMeIdent", "A"c, Nothing)
            If cbEKMe.SelectedIndex = -1 Then
                cbEKMe.SelectedIndex = 0 ' Select first entry
            End If
            If strFeldname = "EKME" Then GoTo lblMonitoring

lblLagerMe:
            ' Same filter as the VK and EK units; the three unit combos differ only in source
            ' table and default key.
            dvLager = New DataView(dsCrossRefArtikel.Tables("MeLager"))
            dvLager.RowFilter = "Not (MeGruppe = 'Sonstige' OR MeGruppe = 'Anzahl')"
            With cbLagerMe
                .BeginUpdate()
                .DisplayMember = "MeBezeichnung"
                .ValueMember = "MeIdent"
                .DataSource = dvLager
                .EndUpdate()
            End With
            cbLagerMe.SelectedValue = fctReadInt32("DefArtikelLagerMeIdent", "A"c, Nothing)
            If cbLagerMe.SelectedIndex = -1 Then
                cbLagerMe.SelectedIndex = 0 ' Select first entry
            End If
            If strFeldname = "LAGERME" Then GoTo lblMonitoring

' The article combos from here on bind dsCrossRefArtikel tables directly, without a filter.
lblArtikelStatus:
            With cbArtikelStatus
                .BeginUpdate()
                .DisplayMember = "Artikelstatus"
                .ValueMember = "ArtikelstatusIdent"
                .DataSource = dsCrossRefArtikel.Tables("Artikelstatus")
                .EndUpdate()
            End With
            cbArtikelStatus.SelectedValue = fctReadInt32("DefArtikelArtikelstatusIdent", "A"c, Nothing)
            If cbArtikelStatus.SelectedIndex = -1 Then
                cbArtikelStatus.SelectedIndex = 0 ' Select first entry
            End If
            If strFeldname = "ARTIKELSTATUS" Then GoTo lblMonitoring

lblArtikelWarengruppe:
            With cbArtikelWarengruppe
                .BeginUpdate()
                .DisplayMember = "WarenGruppe"
                .ValueMember = "WarenGruppenIdent"
                .DataSource = dsCrossRefArtikel.Tables("Warengruppen")
                .EndUpdate()
            End With
            cbArtikelWarengruppe.SelectedValue = fctReadInt32("DefArtikelWarengruppenIdent", "A"c, Nothing)
            If cbArtikelWarengruppe.SelectedIndex = -1 Then
                cbArtikelWarengruppe.SelectedIndex = 0 ' Select first entry
            End If
            If strFeldname = "ARTIKELWARENGRUPPE" Then GoTo lblMonitoring

' Entry for "ARTIKELSML", mirroring "ADRESSENSML" for the address list.
lblArtikelFENBETO:
            With cbArtikelFENBETO
                .BeginUpdate()
                .DisplayMember = "Bezeichnung"
                .ValueMember = "FENBETOIdent"
                .DataSource = dsCrossRefArtikel.Tables("FENBETOArtikel")
                .EndUpdate()
            End With
            cbArtikelFENBETO.SelectedValue = fctReadInt32("DefArtikelFENBETOIdent", "A"c, Nothing)
            If cbArtikelFENBETO.SelectedIndex = -1 Then
                cbArtikelFENBETO.SelectedIndex = 0 ' Select first entry
            End If
            If strFeldname = "ARTIKELSML" Then GoTo lblMonitoring

            ' Buchungen Combos
lblBuchungsStatus:
            ' The booking combos read dsCrossRefZusatz. Their defaults come from fctReadByte,
            ' except cbSkontoBasis, which uses fctReadInt32.
            With cbBuchungsStatus
                .BeginUpdate()
                .DisplayMember = "BuchungsStatus"
                .ValueMember = "BuchungsstatusIdent"
                .DataSource = dsCrossRefZusatz.Tables("BuchungsStatus")
                .EndUpdate()
            End With
            cbBuchungsStatus.SelectedValue = fctReadByte("DefBuchungsstatusIdent", "A"c, Nothing)
            If cbBuchungsStatus.SelectedIndex = -1 Then
                cbBuchungsStatus.SelectedIndex = 0 ' Select first entry
            End If
            If strFeldname = "BSTATUS" Then GoTo lblMonitoring

' Entry for "SKONTO". A "BSTATUS" call never reaches this block because it exits right after
' cbBuchungsStatus.
lblSkonto:
            dvSkonto = New DataView(dsCrossRefZusatz.Tables("Skontos"))
            ' Lists only SkontoIdent below 99; idents 1, 2 and 99 give two entries, and a stored
            ' default of 99 falls back to the first listed row.
            dvSkonto.RowFilter = "SkontoIdent < 99"
            With cbSkonto
                .BeginUpdate()
                .DisplayMember = "SkontoBezeichnung"
                .ValueMember = "SkontoIdent"
                .DataSource = dvSkonto
                .EndUpdate()
            End With
            ' The default is read from DefAdresseSkontoIdent, a key with the DefAdresse prefix.
            cbSkonto.SelectedValue = fctReadByte("DefAdresseSkontoIdent", "A"c, Nothing)
            If cbSkonto.SelectedIndex = -1 Then
                cbSkonto.SelectedIndex = 0 ' Select first entry
            End If
            If strFeldname = "SKONTO" Then GoTo lblMonitoring

lblBuchungsBasis:
            ' cbBuchungsBasis and cbSkontoBasis each get their own DataView over PreisBasen, so
            ' each keeps its own filter.
            dvBuchungBasis = New DataView(dsCrossRefZusatz.Tables("PreisBasen"))
            dvBuchungBasis.RowFilter = "PreisbasisIdent < 255"
            With cbBuchungsBasis
                .BeginUpdate()
                .DisplayMember = "PreisBasis"
                .ValueMember = "PreisbasisIdent"
                .DataSource = dvBuchungBasis
                .EndUpdate()
            End With
            cbBuchungsBasis.SelectedValue = fctReadByte("DefAdresseBuchungsbasisIdent", "A"c, Nothing)
            If cbBuchungsBasis.SelectedIndex = -1 Then
                cbBuchungsBasis.SelectedIndex = 0 ' Select first entry
            End If
            If strFeldname = "BBASIS" Then GoTo lblMonitoring

lblSkontoBasis:
            dvSkontoBasis = New DataView(dsCrossRefZusatz.Tables("PreisBasen"))
            ' Narrows to idents 2 through 254. With idents 0, 1, 2, 3 and 255, cbBuchungsBasis
            ' lists 0 to 3 while this combo lists 2 and 3, so a stored 0 or 1 falls back to the
            ' first listed row.
            dvSkontoBasis.RowFilter = "PreisbasisIdent < 255 AND PreisbasisIdent > 1"
            With cbSkontoBasis
                .BeginUpdate()
                .DisplayMember = "PreisBasis"
                .ValueMember = "PreisbasisIdent"
                .DataSource = dvSkontoBasis
                .EndUpdate()
            End With
            cbSkontoBasis.SelectedValue = fctReadInt32("DefAdresseSkontobasisIdent", "A"c, Nothing)
            If cbSkontoBasis.SelectedIndex = -1 Then
                cbSkontoBasis.SelectedIndex = 0 ' Select first entry
            End If
            If strFeldname = "SBASIS" Then GoTo lblMonitoring

lblSummenRabattart:
            With cbSummenRabattart
                .BeginUpdate()
                .DisplayMember = "RabattArt"
                .ValueMember = "RabattartIdent"
                .DataSource = dsCrossRefZusatz.Tables("RabattArten")
                .EndUpdate()
            End With
            cbSummenRabattart.SelectedValue = fctReadByte("DefSummenrabattartIdent", "A"c, Nothing)
            If cbSummenRabattart.SelectedIndex = -1 Then
                cbSummenRabattart.SelectedIndex = 0 ' Select first entry
            End If
            If strFeldname = "RART" Then GoTo lblMonitoring

' Shared tail reached on every path that does not throw; it reloads all settings below on every
' call, whatever field was requested.
lblMonitoring:
            ' Zurücksetzen SysMonitoring
            chbOKEditMonitoring.Checked = subReadBoolean("SysOKEditMonitoring", "A"c, Nothing)
            ' All monitoring flags are read with "A"c as second argument, while the refresh,
            ' number range, storage and quality settings below pass "S"c.
            chbOKDeleteMonitoring.Checked = subReadBoolean("SysOKDeleteMonitoring", "A"c, Nothing)
            chbOKCopyMonitoring.Checked = subReadBoolean("SysOKCopyMonitoring", "A"c, Nothing)
            chbOKNewMonitoring.Checked = subReadBoolean("SysOKNewMonitoring", "A"c, Nothing)
            chbCancelEditMonitoring.Checked = subReadBoolean("SysCancelEditMonitoring", "A"c, Nothing)
            chbCancelDeleteMonitoring.Checked = subReadBoolean("SysCancelDeleteMonitoring", "A"c, Nothing)
            chbCancelCopyMonitoring.Checked = subReadBoolean("SysCancelCopyMonitoring", "A"c, Nothing)
            chbCancelNewMonitoring.Checked = subReadBoolean("SysCancelNewMonitoring", "A"c, Nothing)
            chbCrossIncludeMonitoring.Checked = subReadBoolean("SysCrossIncludeMonitoring", "A"c, Nothing)
            chbCrossDeleteMonitoring.Checked = subReadBoolean("SysCrossDeleteMonitoring", "A"c, Nothing)
            chbCrossChangeMonitoring.Checked = subReadBoolean("SysCrossChangeMonitoring", "A"c, Nothing)
            chbCrossCloseMonitoring.Checked = subReadBoolean("SysCrossCloseMonitoring", "A"c, Nothing)
            chbCrossCancelMonitoring.Checked = subReadBoolean("SysCrossCancelMonitoring", "A"c, Nothing)
            chbQuickInfo.Checked = subReadBoolean("SysQuickInfo", "A"c, Nothing)
            chbQuickInfoFENBETO.Checked = subReadBoolean("SysQuickInfoFENBETO", "A"c, Nothing)

            ' Zurücksetzen Refreshstegie
            chbRefreshAktiv.Checked = subReadBoolean("StrgRefreshAktiv", "S"c, Nothing)
            ' The stored Int16 reaches the control as text via CStr, e.g. 30 becomes "30"; the
            ' numeric fields below are filled the same way.
            nupRefreshZyklus.Text = CStr(fctReadInt16("StrgRefreshZyklus", "S"c, Nothing))

            ' Reset Strg Numerischer Kreis
            chbAktivAdressen.Checked = subReadBoolean("StrgNumKreisAdressenAutogenerate", "S"c, Nothing)
            ' Each number range loads three settings: its Autogenerate flag, its format string and
            ' its start value as text. The triple repeats for Artikel, Lieferanten, Rechnungen,
            ' Gutschriften, Angebote, LScheine, Bestellungen and AuftBest.
            txbFormatAdressen.Text = fctReadString("StrgNumKreisAdressenFormat", "S"c, Nothing)
            txbStartwertAdressen.Text = CStr(fctReadInt32("StrgNumKreisAdressenStartwert", "S"c, Nothing))
            chbAktivArtikel.Checked = subReadBoolean("StrgNumKreisArtikelAutogenerate", "S"c, Nothing)
            txbFormatArtikel.Text = fctReadString("StrgNumKreisArtikelFormat", "S"c, Nothing)
            txbStartwertArtikel.Text = CStr(fctReadInt32("StrgNumKreisArtikelStartwert", "S"c, Nothing))
            chbAktivLieferanten.Checked = subReadBoolean("StrgNumKreisLieferantenAutogenerate", "S"c, Nothing)
            txbFormatLieferanten.Text = fctReadString("StrgNumKreisLieferantenFormat", "S"c, Nothing)
            txbStartwertLieferanten.Text = CStr(fctReadInt32("StrgNumKreisLieferantenStartwert", "S"c, Nothing))

            chbAktivRechnungen.Checked = subReadBoolean("StrgNumKreisRechnungenAutogenerate", "S"c, Nothing)
            txbFormatRechnungen.Text = fctReadString("StrgNumKreisRechnungenFormat", "S"c, Nothing)
            txbStartwertRechnungen.Text = CStr(fctReadInt32("StrgNumKreisRechnungenStartwert", "S"c, Nothing))
            chbAktivGutschriften.Checked = subReadBoolean("StrgNumKreisGutschriftenAutogenerate", "S"c, Nothing)
            txbFormatGutschriften.Text = fctReadString("StrgNumKreisGutschriftenFormat", "S"c, Nothing)
            txbStartwertGutschriften.Text = CStr(fctReadInt32("StrgNumKreisGutschriftenStartwert", "S"c, Nothing))
            chbAktivAngebote.Checked = subReadBoolean("StrgNumKreisAngeboteAutogenerate", "S"c, Nothing)
            txbFormatAngebote.Text = fctReadString("StrgNumKreisAngeboteFormat", "S"c, Nothing)
            txbStartwertAngebote.Text = CStr(fctReadInt32("StrgNumKreisAngeboteStartwert", "S"c, Nothing))
            chbAktivLScheine.Checked = subReadBoolean("StrgNumKreisLScheineAutogenerate", "S"c, Nothing)
            txbFormatLScheine.Text = fctReadString("StrgNumKreisLScheineFormat", "S"c, Nothing)
            txbStartwertLScheine.Text = CStr(fctReadInt32("StrgNumKreisLScheineStartwert", "S"c, Nothing))

            chbAktivBestellungen.Checked = subReadBoolean("StrgNumKreisBestellungenAutogenerate", "S"c, Nothing)
            txbFormatBestellungen.Text = fctReadString("StrgNumKreisBestellungenFormat", "S"c, Nothing)
            txbStartwertBestellungen.Text = CStr(fctReadInt32("StrgNumKreisBestellungenStartwert", "S"c, Nothing))
            chbAktivAuftBest.Checked = subReadBoolean("StrgNumKreisAuftBestAutogenerate", "S"c, Nothing)
            txbFormatAuftBest.Text = fctReadString("StrgNumKreisAuftBestFormat", "S"c, Nothing)
            txbStartwertAuftBest.Text = CStr(fctReadInt32("StrgNumKreisAuftBestStartwert", "S"c, Nothing))

            ' Reset Str zweite Lagerbezeichnung
            txbLID1Name.Text = fctReadString("StrgLagerLID1Name", "S"c, Nothing)
            ' The five storage slots LID1 to LID5 each get a name and an active flag; a slot's
            ' name is loaded even when its flag is off.
            chbLID1Aktiv.Checked = subReadBoolean("StrgLagerLID1Aktiv", "S"c, Nothing)
            txbLID2Name.Text = fctReadString("StrgLagerLID2Name", "S"c, Nothing)
            chbLID2Aktiv.Checked = subReadBoolean("StrgLagerLID2Aktiv", "S"c, Nothing)
            txbLID3Name.Text = fctReadString("StrgLagerLID3Name", "S"c, Nothing)
            chbLID3Aktiv.Checked = subReadBoolean("StrgLagerLID3Aktiv", "S"c, Nothing)
            txbLID4Name.Text = fctReadString("StrgLagerLID4Name", "S"c, Nothing)
            chbLID4Aktiv.Checked = subReadBoolean("StrgLagerLID4Aktiv", "S"c, Nothing)
            txbLID5Name.Text = fctReadString("StrgLagerLID5Name", "S"c, Nothing)
            chbLID5Aktiv.Checked = subReadBoolean("StrgLagerLID5Aktiv", "S"c, Nothing)

            ' Qualitähtsdefaults zurücksetzen
            txbQualID1Name.Text = fctReadString("StrgLagerQualID1Name", "S"c, Nothing)
            ' Each quality slot reads its name and flag from StrgLager… keys but its default value
            ' from a DefLagerQualID key.
            txbQualID1DefWert.Text = fctReadString("DefLagerQualID1", "S"c, Nothing)
            chbQualID1Aktiv.Checked = subReadBoolean("StrgLagerQualID1Aktiv", "S"c, Nothing)
            txbQualID2Name.Text = fctReadString("StrgLagerQualID2Name", "S"c, Nothing)
            txbQualID2DefWert.Text = fctReadString("DefLagerQualID2", "S"c, Nothing)
            chbQualID2Aktiv.Checked = subReadBoolean("StrgLagerQualID2Aktiv", "S"c, Nothing)
            txbPositionOhneAngabeText.Text = fctReadString("DefPositionOhneAngabeText", "S"c, Nothing)
            txbQualitaetOhneAngabeText.Text = fctReadString("DefQualitaetOhneAngabeText", "S"c, Nothing)

            ' Reset Einstellungen Gueltigkeit
            chbGueltigVonAktivAPS.Checked = subReadBoolean("StrgGueltigVonAktivAPS", "S"c, Nothing)
            ' One Von flag and one Bis flag per suffix (APS, AR, KP, KR, SP, KAP, KAR), fourteen
            ' flags in all.
            chbGueltigBisAktivAPS.Checked = subReadBoolean("StrgGueltigBisAktivAPS", "S"c, Nothing)
            chbGueltigVonAktivAR.Checked = subReadBoolean("StrgGueltigVonAktivAR", "S"c, Nothing)
            chbGueltigBisAktivAR.Checked = subReadBoolean("StrgGueltigBisAktivAR", "S"c, Nothing)
            chbGueltigVonAktivKP.Checked = subReadBoolean("StrgGueltigVonAktivKP", "S"c, Nothing)
            chbGueltigBisAktivKP.Checked = subReadBoolean("StrgGueltigBisAktivKP", "S"c, Nothing)
            chbGueltigVonAktivKR.Checked = subReadBoolean("StrgGueltigVonAktivKR", "S"c, Nothing)
            chbGueltigBisAktivKR.Checked = subReadBoolean("StrgGueltigBisAktivKR", "S"c, Nothing)
            chbGueltigVonAktivSP.Checked = subReadBoolean("StrgGueltigVonAktivSP", "S"c, Nothing)
            chbGueltigBisAktivSP.Checked = subReadBoolean("StrgGueltigBisAktivSP", "S"c, Nothing)
            chbGueltigVonAktivKAP.Checked = subReadBoolean("StrgGueltigVonAktivKAP", "S"c, Nothing)
            chbGueltigBisAktivKAP.Checked = subReadBoolean("StrgGueltigBisAktivKAP", "S"c, Nothing)
            chbGueltigVonAktivKAR.Checked = subReadBoolean("StrgGueltigVonAktivKAR", "S"c, Nothing)
            chbGueltigBisAktivKAR.Checked = subReadBoolean("StrgGueltigBisAktivKAR", "S"c, Nothing)

            ' Anzahl der Dezimalstellen
            nupPreisNetto.Text = CStr(fctReadByte("DefAnzDezPreisNetto", "S"c, Nothing))
            ' Each decimal setting is a pair: a Byte count for the nup control and a Decimal for
            ' the nb control. CStr formats the Decimal with the current culture, so 0.01 shows as
            ' "0,01" under German and "0.01" under English settings.
            nbPreisNetto.Text = CStr(fctReadDecimal("DefAnzDezPreisNettoWert", "S"c, Nothing))
            nupPreisBrutto.Text = CStr(fctReadByte("DefAnzDezPreisBrutto", "S"c, Nothing))
            nbPreisBrutto.Text = CStr(fctReadDecimal("DefAnzDezPreisBruttoWert", "S"c, Nothing))
            nupSumPreisNetto.Text = CStr(fctReadByte("DefAnzDezSumPreisNetto", "S"c, Nothing))
            nbSumPreisNetto.Text = CStr(fctReadDecimal("DefAnzDezSumPreisNettoWert", "S"c, Nothing))
            nupSumPreisBrutto.Text = CStr(fctReadByte("DefAnzDezSumPreisBrutto", "S"c, Nothing))
            nbSumPreisBrutto.Text = CStr(fctReadDecimal("DefAnzDezSumPreisBruttoWert", "S"c, Nothing))
            nupRabattProzent.Text = CStr(fctReadByte("DefAnzDezRabattProzent", "S"c, Nothing))
            nupRabattEuro.Text = CStr(fctReadByte("DefAnzDezRabattEuro", "S"c, Nothing))
            nbRabattProzent.Text = CStr(fctReadDecimal("DefAnzDezRabattProzentWert", "S"c, Nothing))
            nbRabattEuro.Text = CStr(fctReadDecimal("DefAnzDezRabattEuroWert", "S"c, Nothing))

            ' Standardbilder für Mengenrabatt
            txbPreisOhneMengeText.Text = fctReadString("DefPreiseOhneMengeText", "S"c, Nothing)
            txbRabattOhneMengeText.Text = fctReadString("DefRabatteOhneMengeText", "S"c, Nothing)

            ' The UStProzent, Menge and SkontoProzent pairs follow the same Byte-plus-Decimal
            ' pattern as the price fields.
            nupUStProzent.Text = CStr(fctReadByte("DefAnzDezMwst", "S"c, Nothing))
            nbUStProzent.Text = CStr(fctReadDecimal("DefAnzDezMwstWert", "S"c, Nothing))
            nupMenge.Text = CStr(fctReadByte("DefAnzDezBestandMenge", "S"c, Nothing))
            nbMenge.Text = CStr(fctReadDecimal("DefAnzDezBestandMengeWert", "S"c, Nothing))
            nupSkontoProzent.Text = CStr(fctReadByte("DefAnzDezSkontoSatz", "S"c, Nothing))
            nbSkontoProzent.Text = CStr(fctReadDecimal("DefAnzDezSkontoSatzWert", "S"c, Nothing))

            chbStrgMeVariabel.Checked = subReadBoolean("StrgMeVariabel", "A"c, Nothing)

            ' cbRabattBasis, cbRabattVerfahren, cbRabattArt, cbUmsatzsteuerNummer and
            ' cbSachbearbeiter lie after lblMonitoring and have no Case. They are rebound on every
            ' call, including single-field refreshes.
            With cbRabattBasis
                .BeginUpdate()
                .DisplayMember = "RabattBasis"
                .ValueMember = "RabattBasisIdent"
                .DataSource = dsCrossRefZusatz.Tables("RabattBasen")
                .EndUpdate()
            End With
            cbRabattBasis.SelectedValue = fctReadInt32("DefArtikelRabattbasisIdent", "A"c, Nothing)
            If cbRabattBasis.SelectedIndex = -1 Then
                cbRabattBasis.SelectedIndex = 0 ' Select first entry
            End If

            With cbRabattVerfahren
                .BeginUpdate()
                .DisplayMember = "RabattVerfahren"
                .ValueMember = "RabattVerfahrenIdent"
                .DataSource = dsCrossRefZusatz.Tables("RabattVerfahren")
                .EndUpdate()
            End With
            cbRabattVerfahren.SelectedValue = fctReadInt32("DefArtikelRabattverfahrenIdent", "A"c, Nothing)
            If cbRabattVerfahren.SelectedIndex = -1 Then
                cbRabattVerfahren.SelectedIndex = 0 ' Select first entry
            End If

            ' Binds the same RabattArten table as cbSummenRabattart but takes its default from
            ' DefArtikelRabattartIdent.
            With cbRabattArt
                .BeginUpdate()
                .DisplayMember = "RabattArt"
                .ValueMember = "RabattArtIdent"
                .DataSource = dsCrossRefZusatz.Tables("RabattArten")
                .EndUpdate()
            End With
            cbRabattArt.SelectedValue = fctReadInt32("DefArtikelRabattartIdent", "A"c, Nothing)
            If cbRabattArt.SelectedIndex = -1 Then
                cbRabattArt.SelectedIndex = 0 ' Select first entry
            End If

            ' Umsatzsteuer
            With cbUmsatzsteuerNummer
                .BeginUpdate()
                .DisplayMember = "UmsatzsteuerSatz"
                .ValueMember = "UmsatzsteuerNummer"
                .DataSource = dsCrossRefArtikel.Tables("Umsatzsteuer")
                .EndUpdate()
            End With
            cbUmsatzsteuerNummer.SelectedValue = fctReadByte("DefUmsatzsteuerNummer", "A"c, Nothing)
            If cbUmsatzsteuerNummer.SelectedIndex = -1 Then
                ' An unmatched default selects index 1, the second row, not the first. The table
                ' needs at least two rows, or this assignment throws into the Catch.
                cbUmsatzsteuerNummer.SelectedIndex = 1
            End If

            ' Seven article default flags each map one stored boolean to one check box.
            chbAutoBestellung.Checked = subReadBoolean("DefArtikelAutoBestellung", "A"c, Nothing)
            chbAutoBestandsanpassung.Checked = subReadBoolean("DefArtikelAutoBestandsanpassung", "A"c, Nothing)
            chbBuchungUnterbestand.Checked = subReadBoolean("DefArtikelBuchungUnterbestand", "A"c, Nothing)
            chbLagerhaltig.Checked = subReadBoolean("DefArtikelLagerhaltig", "A"c, Nothing)
            chbProvisionierbar.Checked = subReadBoolean("DefArtikelProvisionierbar", "A"c, Nothing)
            chbSkontierbar.Checked = subReadBoolean("DefArtikelSkontierbar", "A"c, Nothing)
            chbRabatttierbar.Checked = subReadBoolean("DefArtikelRabatttierbar", "A"c, Nothing)

            With cbSachbearbeiter
                .BeginUpdate()
                .DisplayMember = "Name"
                .ValueMember = "AnwenderdetailsIdent"
                .DataSource = dsCrossRefZusatz.Tables("AnwenderDetails")
                .EndUpdate()
            End With
            ' The default is read as Int16 and matched against AnwenderdetailsIdent.
            cbSachbearbeiter.SelectedValue = fctReadInt16("DefSachbearbeiterIdent", "A"c, Nothing)
            If cbSachbearbeiter.SelectedIndex = -1 Then
                cbSachbearbeiter.SelectedIndex = 0 ' Select first entry
            End If

            chbUmsatzsteuerbefreit.Checked = subReadBoolean("DefAdresseUmsatzsteuerBefreit", "A"c, Nothing)
            chbSummenBild.Checked = subReadBoolean("DefSummenBild", "A"c, Nothing)

            chbPosSpalteDrucken.Checked = subReadBoolean("DefPosSpalteDrucken", "A"c, Nothing)
            nupZahlungsfrist.Text = CStr(fctReadInt32("DefZahlungsfrist", "S"c, Nothing))

            ' AutoPositionen
            chbDefPosMitHG.Checked = subReadBoolean("DefPosMitHG", "S"c, Nothing)
            txbDefPosTZ.Text = fctReadString("DefPosTZ", "S"c, Nothing)

            ' Defaults für Positionsnummer zurücksetzen
            cbDefPosStellen.Text = CStr(fctReadByte("DefPosStellen", "S"c, Nothing))
            ' One stored boolean drives both buttons: True checks rbNumerisch and clears rbAlpha,
            ' False does the reverse. The setting is read once per button, and the same pairing
            ' repeats for type, info basis, units and print options below.
            rbNumerisch.Checked = subReadBoolean("DefPosNumericOnly", "S"c, Nothing)
            rbAlpha.Checked = Not subReadBoolean("DefPosNumericOnly", "S"c, Nothing)
            chbDefPosLeadingZero.Checked = subReadBoolean("DefPosLeadingZero", "S"c, Nothing)
            chbDefPosAutoNum.Checked = subReadBoolean("DefPosAutoNum", "S"c, Nothing)
            ' cbDefPosStellen and cbDefPosStufung are set through Text from a Byte, so 3 shows as
            ' "3".
            cbDefPosStufung.Text = CStr(fctReadByte("DefPosNumericStufung", "S"c, Nothing))
            txbDefPosStartwert.Text = CStr(fctReadInt16("DefPosStartwert", "S"c, Nothing))
            chbDefPosCapitalsOnly.Checked = subReadBoolean("DefPosCapitalsOnly", "S"c, Nothing)

            ' Zurücksetzen Typ
            rbTypAdressenPrivat.Checked = subReadBoolean("DefAdresseTyp", "A"c, Nothing)
            ' DefAdresseTyp True checks rbTypAdressenPrivat, False checks rbTypAdressenFirma.
            rbTypAdressenFirma.Checked = Not subReadBoolean("DefAdresseTyp", "A"c, Nothing)

            ' Zurücksetzen Infobasis
            rbInfobasisArtikelOriginal.Checked = subReadBoolean("DefArtikelInfobasis", "A"c, Nothing)
            rbInfobasisArtikelIntern.Checked = Not subReadBoolean("DefArtikelInfobasis", "A"c, Nothing)

            ' Zurücksetzen Einheiten
            rbEinheitenArtikelStandard.Checked = subReadBoolean("DefArtikelEinheiten", "A"c, Nothing)
            rbEinheitenArtikelStaffel.Checked = Not subReadBoolean("DefArtikelEinheiten", "A"c, Nothing)

            ' Zurücksetzen Drucken pos Spalte
            rbSysPosSpalteJa.Checked = subReadBoolean("DefDruckPosSpalteDruckenSys", "S"c, Nothing)
            ' Each print option has its own Ja/Nein pair. The two Sys pairs read "S"c keys; the
            ' Drucken and Vorschau pairs read "A"c keys.
            rbSysPosSpalteNein.Checked = Not subReadBoolean("DefDruckPosSpalteDruckenSys", "S"c, Nothing)
            rbSysPosSpalteChgJa.Checked = subReadBoolean("DefDruckPosSpalteDruckenChgSys", "S"c, Nothing)
            rbSysPosSpalteChgNein.Checked = Not subReadBoolean("DefDruckPosSpalteDruckenChgSys", "S"c, Nothing)
            rbPosSpalteJa.Checked = subReadBoolean("DefDruckPosSpalteDrucken", "A"c, Nothing)
            rbPosSpalteNein.Checked = Not subReadBoolean("DefDruckPosSpalteDrucken", "A"c, Nothing)
            rbVorschauJa.Checked = subReadBoolean("DefDruckVorschau", "A"c, Nothing)
            rbVorschauNein.Checked = Not subReadBoolean("DefDruckVorschau", "A"c, Nothing)

            ' Dok Gruppe & Co neu laden
            DokumentenGruppe = fctReadString("DefDruck_ALL_DokuGruppe", "S"c, Nothing)
            ' The same stored group is read twice, so DokumentenGruppe and DokumentenGruppeOld
            ' start out equal after every load.
            DokumentenGruppeOld = fctReadString("DefDruck_ALL_DokuGruppe", "S"c, Nothing)
            ' SelectedItem matches by equality, so the combo's items must already hold this string
            ' for it to show as selected.
            ALL_cbDokumentenGruppe.SelectedItem = DokumentenGruppe
            ' Loads the group-specific settings, passing the short form that
            ' fctDokumentenGruppe_LangInKurz returns for the stored group name.
            subLesenSettingsDokuGruppe(fctDokumentenGruppe_LangInKurz(DokumentenGruppe))
        Catch ex As Exception
            ' Reports the failure with the form name, the method name, and Err.Number and
            ' Err.Description, which VB fills from the caught exception. Nothing is rethrown, so
            ' the caller continues and the form keeps whatever was loaded before the failure.
            fctShowMessageError({Me.Name, "subLesenSettings", CStr(Err.Number), Err.Description, "Lesen der Settings von der DB nicht möglich"}, "Datenbindung", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
#End Region


End Class
