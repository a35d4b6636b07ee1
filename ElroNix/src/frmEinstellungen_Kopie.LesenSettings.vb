' Loads stored settings into the controls of a settings form. Each call binds at most one lookup
' combo box, chosen by a field name, to a table or filtered DataView from dsCrossRefAdressen,
' dsCrossRefArtikel or dsCrossRefZusatz. It then fills every other checkbox, text box, numeric
' field, radio pair and RTF box from the settings readers, and rebinds five more lookup lists.
' Each list follows the same order: bind it, assign the stored default id to SelectedValue, then
' fall back to a fixed row when no row matches. All steps share one Try, so the first failure
' stops the load and shows one error message. Option Compare Text makes this file's string
' comparisons, including the Select Case on the field name, textual rather than binary.
Option Compare Text

Partial Public Class frmEinstellungen_Kopie
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Binds only the combo box named by strFeldname, but every call then reloads all the other
    ''' settings into the form. Unsaved edits in those controls are overwritten each time. The name
    ''' is matched without regard to case. An unknown name binds no combo but still loads the rest.
    ''' A Nothing name throws at ToUpper, so only the error message appears and nothing is loaded.
    ''' </summary>
    Public Sub subLesenSettings(ByVal strFeldname As String)
        '-----------------------
        '- Eigenschaften der Felder aus der Tabelle lesen
        '- einlesen der Werte für ComboBoxen
        '- letzte gelesen Werte als Default vorgeben
        '-----------------------

        Try

            ' ToUpper turns for example "Ort" into "ORT", which equals the Case label, and under
            ' Option Compare Text the labels would also match mixed case. Only the first matching
            ' Case runs, so one call binds at most one of the lists below.
            Select Case strFeldname.ToUpper
                Case "ADRESSSTATUS"
                    With cbAdressStatus
                        .BeginUpdate()
                        ' DisplayMember and ValueMember are set before DataSource, so the binding
                        ' uses the right columns as soon as the source is attached. BeginUpdate
                        ' and EndUpdate hold off repainting meanwhile. Every list below follows
                        ' the same pattern.
                        .DisplayMember = "Adressstatus"
                        .ValueMember = "AdressstatusIdent"
                        .DataSource = dsCrossRefAdressen.Tables("Adressstatus")
                        .EndUpdate()
                    End With
                    ' SelectedValue looks for the row whose AdressstatusIdent equals the stored id
                    ' and moves the selection there. For example, a stored 3 selects the row with
                    ' AdressstatusIdent 3, wherever that row sits in the list.
                    cbAdressStatus.SelectedValue = fctReadInt32("DefAdresseAdressstatusIdent")
                    ' A stored id that is not in the list leaves SelectedIndex at -1, so the first
                    ' row becomes the default. If the table is empty, setting index 0 throws, and
                    ' the Catch skips every setting that follows.
                    If cbAdressStatus.SelectedIndex = -1 Then cbAdressStatus.SelectedIndex = 0

                ' The fallback picks whatever row comes first in the Adressgruppen table, because
                ' the table is bound as it stands, with no sort applied here.
                Case "ADRESSGRUPPE"
                    With cbAdressGruppe
                        .BeginUpdate()
                        .DisplayMember = "AdressgruppenBezeichnung"
                        .ValueMember = "AdressgruppenIdent"
                        .DataSource = dsCrossRefAdressen.Tables("Adressgruppen")
                        .EndUpdate()
                    End With
                    cbAdressGruppe.SelectedValue = fctReadInt32("DefAdresseAdressgruppenIdent")
                    If cbAdressGruppe.SelectedIndex = -1 Then cbAdressGruppe.SelectedIndex = 0

                ' The case label ADRESSENSML binds cbFENBETO. Label and control names differ, so a
                ' caller must pass ADRESSENSML to bind this list.
                Case "ADRESSENSML"
                    With cbFENBETO
                        .BeginUpdate()
                        .DisplayMember = "Bezeichnung"
                        .ValueMember = "FENBETOIdent"
                        .DataSource = dsCrossRefAdressen.Tables("FENBETOAdressen")
                        .EndUpdate()
                    End With
                    cbFENBETO.SelectedValue = fctReadInt32("DefAdresseFENBETOIdent")
                    If cbFENBETO.SelectedIndex = -1 Then cbFENBETO.SelectedIndex = 0

                Case "ANREDE"
                    With cbAnrede
                        .BeginUpdate()
                        .DisplayMember = "Anrede"
                        .ValueMember = "AnredeIdent"
                        .DataSource = dsCrossRefAdressen.Tables("Anreden")
                        .EndUpdate()
                    End With
                    cbAnrede.SelectedValue = fctReadInt32("DefAdresseAnredeIdent")
                    If cbAnrede.SelectedIndex = -1 Then cbAnrede.SelectedIndex = 0

                Case "TITEL"
                    With cbTitel
                        .BeginUpdate()
                        .DisplayMember = "Titel"
                        .ValueMember = "TitelIdent"
                        .DataSource = dsCrossRefAdressen.Tables("Titel")
                        .EndUpdate()
                    End With
                    cbTitel.SelectedValue = fctReadInt32("DefAdresseTitelIdent")
                    If cbTitel.SelectedIndex = -1 Then cbTitel.SelectedIndex = 0

                ' The postcode list shows Postleitzahl text, but its value is OrtIdent. Selecting
                ' a postcode therefore yields a town id, not the postcode itself.
                Case "POSTLEITZAHL"
                    With cbPostleitzahl
                        .BeginUpdate()
                        .DisplayMember = "Postleitzahl"
                        .ValueMember = "OrtIdent"
                        .DataSource = dsCrossRefAdressen.Tables("Postleitzahlen")
                        .EndUpdate()
                    End With
                    cbPostleitzahl.SelectedValue = fctReadInt32("DefAdresseOrtIdent")
                    If cbPostleitzahl.SelectedIndex = -1 Then cbPostleitzahl.SelectedIndex = 0

                Case "ORT"
                    With cbOrt
                        .BeginUpdate()
                        .DisplayMember = "Ort"
                        .ValueMember = "OrtIdent"
                        ' cbOrt and cbLand are bound to the same Orte table, so within the form's
                        ' BindingContext they share one CurrencyManager and moving one moves the
                        ' other. cbPostleitzahl, cbOrt and cbLand are all preselected from
                        ' DefAdresseOrtIdent.
                        .DataSource = dsCrossRefAdressen.Tables("Orte")
                        .EndUpdate()
                    End With
                    ' Setting cbOrt's SelectedValue moves the shared Orte position. If cbLand was
                    ' bound by an earlier LAND call, it then shows the country of the same row.
                    cbOrt.SelectedValue = fctReadInt32("DefAdresseOrtIdent")
                    If cbOrt.SelectedIndex = -1 Then cbOrt.SelectedIndex = 0

                ' A LAND call rebinds cbLand to the same Orte table and joins the position that
                ' cbOrt may already use. The stored OrtIdent then positions both combos.
                Case "LAND"
                    With cbLand
                        .BeginUpdate()
                        .DisplayMember = "Land"
                        .ValueMember = "OrtIdent"
                        .DataSource = dsCrossRefAdressen.Tables("Orte")
                        .EndUpdate()
                    End With
                    cbLand.SelectedValue = fctReadInt32("DefAdresseOrtIdent")
                    ' The test also catches index 0, where it only reassigns the same row, so the
                    ' result matches the -1 test of the other lists.
                    If cbLand.SelectedIndex < 1 Then cbLand.SelectedIndex = 0

                Case "PFPOSTLEITZAHL"
                    With cbPFPostleitzahl
                        .BeginUpdate()
                        .DisplayMember = "Postleitzahl"
                        .ValueMember = "OrtIdent"
                        .DataSource = dsCrossRefAdressen.Tables("PFPostleitzahlen")
                        .EndUpdate()
                    End With
                    ' The PF postcode list uses its own table and DefAdressePFOrtIdent,
                    ' independent of the address postcode and town.
                    cbPFPostleitzahl.SelectedValue = fctReadInt32("DefAdressePFOrtIdent")
                    If cbPFPostleitzahl.SelectedIndex = -1 Then cbPFPostleitzahl.SelectedIndex = 0

                ' BRIEFANREDE and BRIEFGRUSS each bind their own table and default key, and
                ' nothing here ties them to the Anrede or Titel selection above.
                Case "BRIEFANREDE"
                    With cbBriefanrede
                        .BeginUpdate()
                        .DisplayMember = "Briefanrede"
                        .ValueMember = "BriefanredeIdent"
                        .DataSource = dsCrossRefAdressen.Tables("Briefanreden")
                        .EndUpdate()
                    End With
                    cbBriefanrede.SelectedValue = fctReadInt32("DefAdresseBriefanredeIdent")
                    If cbBriefanrede.SelectedIndex = -1 Then cbBriefanrede.SelectedIndex = 0

                Case "BRIEFGRUSS"
                    With cbBriefgruss
                        .BeginUpdate()
                        .DisplayMember = "Briefgruss"
                        .ValueMember = "BriefgrussIdent"
                        .DataSource = dsCrossRefAdressen.Tables("Briefgruesse")
                        .EndUpdate()
                    End With
                    cbBriefgruss.SelectedValue = fctReadInt32("DefAdresseBriefgrussIdent")
                    If cbBriefgruss.SelectedIndex = -1 Then cbBriefgruss.SelectedIndex = 0

                Case "EKME"
                    ' The DataView filters rows without changing the table. Its own view also
                    ' gives this combo its own CurrencyManager, independent of other controls
                    ' bound to the table itself. dvEK and dvLager are form-level fields; dvVK and
                    ' the other views are local to their case.
                    dvEK = New DataView(dsCrossRefArtikel.Tables("MeEK")) 'Tabelle kopieren / mit View arbeiten
                    ' Units in the groups 'Sonstige' and 'Anzahl' are left out of the list. VK and
                    ' Lager units use the same filter.
                    dvEK.RowFilter = "Not (MeGruppe = 'Sonstige' OR MeGruppe = 'Anzahl')"

                    ' The RowFilter above compares MeGruppe according to the table's CaseSensitive
                    ' setting, not Option Compare Text. So a value 'sonstige' is excluded only
                    ' when the table compares without case.
                    With cbEKMe
                        .BeginUpdate()
                        .DisplayMember = "MeBezeichnung"
                        .ValueMember = "MeIdent"
                        .DataSource = dvEK
                        .EndUpdate()
                    End With
                    ' Because the combo shows the filtered view, SelectedValue can only find units
                    ' that passed the filter. If DefArtikelEKMeIdent names a unit in group
                    ' 'Anzahl', that row is missing, SelectedIndex stays -1, and the first visible
                    ' unit becomes the default.
                    cbEKMe.SelectedValue = fctReadInt32("DefArtikelEKMeIdent")
                    If cbEKMe.SelectedIndex = -1 Then cbEKMe.SelectedIndex = 0

                Case "VKME"
                    ' dvVK is local, but the combo keeps it as its DataSource, so the view stays
                    ' in use after the method returns. Each VKME call replaces it with a new view.
                    Dim dvVK As DataView = New DataView(dsCrossRefArtikel.Tables("MeVK")) 'Tabelle kopieren / mit View arbeiten
                    dvVK.RowFilter = "Not (MeGruppe = 'Sonstige' OR MeGruppe = 'Anzahl')"

                    With cbVKMe
                        .BeginUpdate()
                        .DisplayMember = "MeBezeichnung"
                        .ValueMember = "MeIdent"
                        .DataSource = dvVK
                        .EndUpdate()
                    End With
                    cbVKMe.SelectedValue = fctReadInt32("DefArtikelVKMeIdent")
                    If cbVKMe.SelectedIndex = -1 Then cbVKMe.SelectedIndex = 0

                Case "LAGERME"
                    ' dvLager is a form field like dvEK, so other code in the class can reach the
                    ' view this combo shows. Each LAGERME call replaces it with a new view over
                    ' MeLager and starts again from the stored default.
                    dvLager = New DataView(dsCrossRefArtikel.Tables("MeLager")) 'Tabelle kopieren / mit View arbeiten
                    dvLager.RowFilter = "Not (MeGruppe = 'Sonstige' OR MeGruppe = 'Anzahl')"

                    With cbLagerMe
                        .BeginUpdate()
                        .DisplayMember = "MeBezeichnung"
                        .ValueMember = "MeIdent"
                        .DataSource = dvLager
                        .EndUpdate()
                    End With
                    cbLagerMe.SelectedValue = fctReadInt32("DefArtikelLagerMeIdent")
                    If cbLagerMe.SelectedIndex = -1 Then cbLagerMe.SelectedIndex = 0

                Case "ARTIKELSTATUS"
                    With cbArtikelStatus
                        .BeginUpdate()
                        .DisplayMember = "Artikelstatus"
                        .ValueMember = "ArtikelstatusIdent"
                        .DataSource = dsCrossRefArtikel.Tables("Artikelstatus")
                        .EndUpdate()
                    End With
                    cbArtikelStatus.SelectedValue = fctReadInt32("DefArtikelArtikelstatusIdent")
                    If cbArtikelStatus.SelectedIndex = -1 Then cbArtikelStatus.SelectedIndex = 0

                Case "ARTIKELWARENGRUPPE"
                    With cbArtikelWarengruppe
                        .BeginUpdate()
                        .DisplayMember = "WarenGruppe"
                        .ValueMember = "WarenGruppenIdent"
                        .DataSource = dsCrossRefArtikel.Tables("Warengruppen")
                        .EndUpdate()
                    End With
                    cbArtikelWarengruppe.SelectedValue = fctReadInt32("DefArtikelWarengruppenIdent")
                    If cbArtikelWarengruppe.SelectedIndex = -1 Then cbArtikelWarengruppe.SelectedIndex = 0

                ' ARTIKELSML binds cbArtikelFENBETO to FENBETOArtikel, which is separate from
                ' cbFENBETO under ADRESSENSML. Both use FENBETOIdent as value, but with different
                ' tables and different default keys.
                Case "ARTIKELSML"
                    With cbArtikelFENBETO
                        .BeginUpdate()
                        .DisplayMember = "Bezeichnung"
                        .ValueMember = "FENBETOIdent"
                        .DataSource = dsCrossRefArtikel.Tables("FENBETOArtikel")
                        .EndUpdate()
                    End With
                    cbArtikelFENBETO.SelectedValue = fctReadInt32("DefArtikelFENBETOIdent")
                    If cbArtikelFENBETO.SelectedIndex = -1 Then cbArtikelFENBETO.SelectedIndex = 0

                Case "BSTATUS"
                    With cbBuchungsStatus
                        .BeginUpdate()
                        .DisplayMember = "BuchungsStatus"
                        .ValueMember = "BuchungsstatusIdent"
                        .DataSource = dsCrossRefZusatz.Tables("BuchungsStatus")
                        .EndUpdate()
                    End With
                    ' The status default is read with fctReadByte rather than fctReadInt32. The
                    ' fallback is the same: if no row has that BuchungsstatusIdent, the first row
                    ' is taken.
                    cbBuchungsStatus.SelectedValue = fctReadByte("DefBuchungsstatusIdent")
                    If cbBuchungsStatus.SelectedIndex = -1 Then cbBuchungsStatus.SelectedIndex = 0

                Case "SKONTO"
                    Dim dvSkonto As New DataView(dsCrossRefZusatz.Tables("Skontos")) 'Tabelle kopieren / mit View arbeiten
                    ' Only rows with SkontoIdent below 99 are offered. A stored default of 99 or
                    ' more finds no row and falls back to the first entry.
                    dvSkonto.RowFilter = "SkontoIdent < 99"

                    With cbSkonto
                        .BeginUpdate()
                        .DisplayMember = "SkontoBezeichnung"
                        .ValueMember = "SkontoIdent"
                        .DataSource = dvSkonto
                        .EndUpdate()
                    End With
                    ' Only the view's rows count. If Skontos held idents 0, 2 and 99, the view
                    ' keeps 0 and 2, and a stored 2 selects index 1.
                    cbSkonto.SelectedValue = fctReadByte("DefAdresseSkontoIdent")
                    If cbSkonto.SelectedIndex = -1 Then cbSkonto.SelectedIndex = 0

                Case "BBASIS"
                    ' BBASIS and SBASIS each build their own view over PreisBasen with different
                    ' filters. Each combo therefore has its own position and its own subset, even
                    ' though both read the same table.
                    Dim dvBasis As New DataView(dsCrossRefZusatz.Tables("PreisBasen")) 'Tabelle kopieren / mit View arbeiten
                    ' Ident 255 is excluded, so a stored default of 255 falls back to the first
                    ' entry.
                    dvBasis.RowFilter = "PreisbasisIdent < 255"

                    With cbBuchungsBasis
                        .BeginUpdate()
                        .DisplayMember = "PreisBasis"
                        .ValueMember = "PreisbasisIdent"
                        .DataSource = dvBasis
                        .EndUpdate()
                    End With
                    cbBuchungsBasis.SelectedValue = fctReadByte("DefAdresseBuchungsbasisIdent")
                    If cbBuchungsBasis.SelectedIndex = -1 Then cbBuchungsBasis.SelectedIndex = 0

                Case "SBASIS"
                    Dim dvSBasis As New DataView(dsCrossRefZusatz.Tables("PreisBasen")) 'Tabelle kopieren / mit View arbeiten
                    ' Idents 0, 1 and 255 are excluded here, leaving for example 2 to 254. A
                    ' stored default of 1 falls back to the first remaining entry.
                    dvSBasis.RowFilter = "PreisbasisIdent < 255 AND PreisbasisIdent > 1"

                    With cbSkontoBasis
                        .BeginUpdate()
                        .DisplayMember = "PreisBasis"
                        .ValueMember = "PreisbasisIdent"
                        .DataSource = dvSBasis
                        .EndUpdate()
                    End With
                    cbSkontoBasis.SelectedValue = fctReadInt32("DefAdresseSkontobasisIdent")
                    If cbSkontoBasis.SelectedIndex = -1 Then cbSkontoBasis.SelectedIndex = 0

                ' RART binds cbSummenRabattart with DefSummenrabattartIdent. The cbRabattArt list
                ' further down reads the same RabattArten table but uses its own default key,
                ' DefArtikelRabattartIdent.
                Case "RART"
                    With cbSummenRabattart
                        .BeginUpdate()
                        .DisplayMember = "RabattArt"
                        .ValueMember = "RabattartIdent"
                        .DataSource = dsCrossRefZusatz.Tables("RabattArten")
                        .EndUpdate()
                    End With
                    cbSummenRabattart.SelectedValue = fctReadByte("DefSummenrabattartIdent")
                    If cbSummenRabattart.SelectedIndex = -1 Then cbSummenRabattart.SelectedIndex = 0

            End Select

            ' ****** im RAM   ******
            ' --- Monitoring
            chbOKEditMonitoring.Checked = subReadBoolean("SysOKEditMonitoring")
            chbOKDeleteMonitoring.Checked = subReadBoolean("SysOKDeleteMonitoring")
            chbOKCopyMonitoring.Checked = subReadBoolean("SysOKCopyMonitoring")
            chbOKNewMonitoring.Checked = subReadBoolean("SysOKNewMonitoring")
            chbCancelEditMonitoring.Checked = subReadBoolean("SysCancelEditMonitoring")
            chbCancelDeleteMonitoring.Checked = subReadBoolean("SysCancelDeleteMonitoring")
            chbCancelCopyMonitoring.Checked = subReadBoolean("SysCancelCopyMonitoring")
            chbCancelNewMonitoring.Checked = subReadBoolean("SysCancelNewMonitoring")
            ' The Cross flags cover Include, Delete, Change, Close and Cancel. They are separate
            ' from the OK and Cancel flags above, which each cover Edit, Delete, Copy and New, and
            ' every flag has its own key.
            chbCrossIncludeMonitoring.Checked = subReadBoolean("SysCrossIncludeMonitoring")
            chbCrossDeleteMonitoring.Checked = subReadBoolean("SysCrossDeleteMonitoring")
            chbCrossChangeMonitoring.Checked = subReadBoolean("SysCrossChangeMonitoring")
            chbCrossCloseMonitoring.Checked = subReadBoolean("SysCrossCloseMonitoring")
            chbCrossCancelMonitoring.Checked = subReadBoolean("SysCrossCancelMonitoring")

            chbQuickInfo.Checked = subReadBoolean("SysQuickInfo")
            chbQuickInfoFENBETO.Checked = subReadBoolean("SysQuickInfoFENBETO")

            ' --- Strings
            chbRefreshAktiv.Checked = subReadBoolean("StrgRefreshAktiv", "S")
            ' Numeric results are assigned to Text through implicit conversion to their text form.
            nupRefreshZyklus.Text = fctReadInt16("StrgRefreshZyklus", "S")

            ' Each number range reads three keys with one stem, for example StrgNumKreisAdressen
            ' plus Autogenerate, Format and Startwert. The values go into a checkbox, a format
            ' text box and a start value text box, so a new range needs all three controls and
            ' keys here.
            chbAktivAdressen.Checked = subReadBoolean("StrgNumKreisAdressenAutogenerate", "S")
            txbFormatAdressen.Text = fctReadstring("StrgNumKreisAdressenFormat", "S")
            txbStartwertAdressen.Text = fctReadInt32("StrgNumKreisAdressenStartwert", "S")
            chbAktivArtikel.Checked = subReadBoolean("StrgNumKreisArtikelAutogenerate", "S")
            txbFormatArtikel.Text = fctReadstring("StrgNumKreisArtikelFormat", "S")
            txbStartwertArtikel.Text = fctReadInt32("StrgNumKreisArtikelStartwert", "S")
            chbAktivLieferanten.Checked = subReadBoolean("StrgNumKreisLieferantenAutogenerate", "S")
            txbFormatLieferanten.Text = fctReadstring("StrgNumKreisLieferantenFormat", "S")
            txbStartwertLieferanten.Text = fctReadInt32("StrgNumKreisLieferantenStartwert", "S")

            ' Rechnungen, Gutschriften, Angebote, LScheine, Bestellungen and AuftBest follow the
            ' same three-key pattern. The start value is read with fctReadInt32 and shown as its
            ' number text, apart from the format string read just before it.
            chbAktivRechnungen.Checked = subReadBoolean("StrgNumKreisRechnungenAutogenerate", "S")
            txbFormatRechnungen.Text = fctReadstring("StrgNumKreisRechnungenFormat", "S")
            txbStartwertRechnungen.Text = fctReadInt32("StrgNumKreisRechnungenStartwert", "S")
            chbAktivGutschriften.Checked = subReadBoolean("StrgNumKreisGutschriftenAutogenerate", "S")
            txbFormatGutschriften.Text = fctReadstring("StrgNumKreisGutschriftenFormat", "S")
            txbStartwertGutschriften.Text = fctReadInt32("StrgNumKreisGutschriftenStartwert", "S")
            chbAktivAngebote.Checked = subReadBoolean("StrgNumKreisAngeboteAutogenerate", "S")
            txbFormatAngebote.Text = fctReadstring("StrgNumKreisAngeboteFormat", "S")
            txbStartwertAngebote.Text = fctReadInt32("StrgNumKreisAngeboteStartwert", "S")
            chbAktivLScheine.Checked = subReadBoolean("StrgNumKreisLScheineAutogenerate", "S")
            txbFormatLScheine.Text = fctReadstring("StrgNumKreisLScheineFormat", "S")
            txbStartwertLScheine.Text = fctReadInt32("StrgNumKreisLScheineStartwert", "S")
            chbAktivBestellungen.Checked = subReadBoolean("StrgNumKreisBestellungenAutogenerate", "S")
            txbFormatBestellungen.Text = fctReadstring("StrgNumKreisBestellungenFormat", "S")
            txbStartwertBestellungen.Text = fctReadInt32("StrgNumKreisBestellungenStartwert", "S")
            chbAktivAuftBest.Checked = subReadBoolean("StrgNumKreisAuftBestAutogenerate", "S")
            txbFormatAuftBest.Text = fctReadstring("StrgNumKreisAuftBestFormat", "S")
            txbStartwertAuftBest.Text = fctReadInt32("StrgNumKreisAuftBestStartwert", "S")

            ' The Lager slots LID1 to LID5 each read a name text and an active flag by the same
            ' key pattern. Apart from the blank lines, all five slots are handled alike.
            txbLID1Name.Text = fctReadstring("StrgLagerLID1Name", "S")
            chbLID1Aktiv.Checked = subReadBoolean("StrgLagerLID1Aktiv", "S")

            txbLID2Name.Text = fctReadstring("StrgLagerLID2Name", "S")
            chbLID2Aktiv.Checked = subReadBoolean("StrgLagerLID2Aktiv", "S")

            txbLID3Name.Text = fctReadstring("StrgLagerLID3Name", "S")
            chbLID3Aktiv.Checked = subReadBoolean("StrgLagerLID3Aktiv", "S")
            txbLID4Name.Text = fctReadstring("StrgLagerLID4Name", "S")
            chbLID4Aktiv.Checked = subReadBoolean("StrgLagerLID4Aktiv", "S")
            txbLID5Name.Text = fctReadstring("StrgLagerLID5Name", "S")
            chbLID5Aktiv.Checked = subReadBoolean("StrgLagerLID5Aktiv", "S")

            ' The two QualID slots read a third key, DefLagerQualID1 or DefLagerQualID2, into a
            ' default value text box beside the name and the active flag.
            txbQualID1Name.Text = fctReadstring("StrgLagerQualID1Name", "S")
            txbQualID1DefWert.Text = fctReadstring("DefLagerQualID1", "S")
            chbQualID1Aktiv.Checked = subReadBoolean("StrgLagerQualID1Aktiv", "S")

            txbQualID2Name.Text = fctReadstring("StrgLagerQualID2Name", "S")
            txbQualID2DefWert.Text = fctReadstring("DefLagerQualID2", "S")
            chbQualID2Aktiv.Checked = subReadBoolean("StrgLagerQualID2Aktiv", "S")

            txbPositionOhneAngabeText.Text = fctReadstring("DefPositionOhneAngabeText", "S")
            txbQualitaetOhneAngabeText.Text = fctReadstring("DefQualitaetOhneAngabeText", "S")

            'gültig von-bis
            chbGueltigVonAktivAPS.Checked = subReadBoolean("StrgGueltigVonAktivAPS", "S")
            chbGueltigBisAktivAPS.Checked = subReadBoolean("StrgGueltigBisAktivAPS", "S")
            ' Each suffix from here on, AR, KP, KR, SP, KAP and KAR, repeats the APS pair above
            ' with its own Von and Bis keys. The two flags of a pair are set independently, so Bis
            ' can be on while Von is off.
            chbGueltigVonAktivAR.Checked = subReadBoolean("StrgGueltigVonAktivAR", "S")
            chbGueltigBisAktivAR.Checked = subReadBoolean("StrgGueltigBisAktivAR", "S")
            chbGueltigVonAktivKP.Checked = subReadBoolean("StrgGueltigVonAktivKP", "S")
            chbGueltigBisAktivKP.Checked = subReadBoolean("StrgGueltigBisAktivKP", "S")
            chbGueltigVonAktivKR.Checked = subReadBoolean("StrgGueltigVonAktivKR", "S")
            chbGueltigBisAktivKR.Checked = subReadBoolean("StrgGueltigBisAktivKR", "S")
            chbGueltigVonAktivSP.Checked = subReadBoolean("StrgGueltigVonAktivSP", "S")
            chbGueltigBisAktivSP.Checked = subReadBoolean("StrgGueltigBisAktivSP", "S")
            chbGueltigVonAktivKAP.Checked = subReadBoolean("StrgGueltigVonAktivKAP", "S")
            chbGueltigBisAktivKAP.Checked = subReadBoolean("StrgGueltigBisAktivKAP", "S")
            chbGueltigVonAktivKAR.Checked = subReadBoolean("StrgGueltigVonAktivKAR", "S")
            chbGueltigBisAktivKAR.Checked = subReadBoolean("StrgGueltigBisAktivKAR", "S")

            ' --- decimals ---
            nupPreisNetto.Text = fctReadByte("DefAnzDezPreisNetto", "S")
            ' The decimal is turned into text with the current culture, e.g. 0.05 shows as "0,05"
            ' under a German culture.
            nbPreisNetto.Text = fctReadDecimal("DefAnzDezPreisNettoWert", "S")

            ' Every decimals pair reads a digit count with fctReadByte into a nup control and a
            ' value with fctReadDecimal into an nb control, from a key of the same name plus Wert.
            ' For example, DefAnzDezPreisBrutto pairs with DefAnzDezPreisBruttoWert.
            nupPreisBrutto.Text = fctReadByte("DefAnzDezPreisBrutto", "S")
            nbPreisBrutto.Text = fctReadDecimal("DefAnzDezPreisBruttoWert", "S")

            nupSumPreisNetto.Text = fctReadByte("DefAnzDezSumPreisNetto", "S")
            nbSumPreisNetto.Text = fctReadDecimal("DefAnzDezSumPreisNettoWert", "S")

            nupSumPreisBrutto.Text = fctReadByte("DefAnzDezSumPreisBrutto", "S")
            nbSumPreisBrutto.Text = fctReadDecimal("DefAnzDezSumPreisBruttoWert", "S")

            ' The Rabatt digit counts for Prozent and Euro are read first and their two values
            ' after. The order makes no difference, because each assignment targets its own
            ' control.
            nupRabattProzent.Text = fctReadByte("DefAnzDezRabattProzent", "S")
            nupRabattEuro.Text = fctReadByte("DefAnzDezRabattEuro", "S")

            nbRabattProzent.Text = fctReadDecimal("DefAnzDezRabattProzentWert", "S")
            nbRabattEuro.Text = fctReadDecimal("DefAnzDezRabattEuroWert", "S")

            txbPreisOhneMengeText.Text = fctReadstring("DefPreiseOhneMengeText", "S")
            txbRabattOhneMengeText.Text = fctReadstring("DefRabatteOhneMengeText", "S")

            ' The Mwst keys feed nupUStProzent and nbUSTProzent, so here the key names and control
            ' names do not match.
            nupUStProzent.Text = fctReadByte("DefAnzDezMwst", "S")
            nbUSTProzent.Text = fctReadDecimal("DefAnzDezMwstWert", "S")

            nupMenge.Text = fctReadByte("DefAnzDezBestandMenge", "S")
            nbMenge.Text = fctReadDecimal("DefAnzDezBestandMengeWert", "S")

            nupSkontoProzent.Text = fctReadByte("DefAnzDezSkontoSatz", "S")
            nbSkontoProzent.Text = fctReadDecimal("DefAnzDezSkontoSatzWert", "S")

            chbStrgMeVariabel.Checked = subReadBoolean("StrgMeVariabel")

            With cbRabattBasis
                .BeginUpdate()
                .DisplayMember = "RabattBasis"
                .ValueMember = "RabattBasisIdent"
                .DataSource = dsCrossRefZusatz.Tables("RabattBasen")
                .EndUpdate()
            End With
            ' The discount, VAT and clerk lists below are bound on every call, whatever
            ' strFeldname was.
            cbRabattBasis.SelectedValue = fctReadInt32("DefArtikelRabattbasisIdent", "A")
            If cbRabattBasis.SelectedIndex = -1 Then cbRabattBasis.SelectedIndex = 0


            ' RabattVerfahren and RabattArten are bound as whole tables with no RowFilter, so
            ' every row is offered. The units and price bases above are filtered.
            With cbRabattVerfahren
                .BeginUpdate()
                .DisplayMember = "RabattVerfahren"
                .ValueMember = "RabattVerfahrenIdent"
                .DataSource = dsCrossRefZusatz.Tables("RabattVerfahren")
                .EndUpdate()
            End With
            cbRabattVerfahren.SelectedValue = fctReadInt32("DefArtikelRabattverfahrenIdent", "A")
            If cbRabattVerfahren.SelectedIndex = -1 Then cbRabattVerfahren.SelectedIndex = 0

            With cbRabattArt
                .BeginUpdate()
                .DisplayMember = "RabattArt"
                .ValueMember = "RabattArtIdent"
                .DataSource = dsCrossRefZusatz.Tables("RabattArten")
                .EndUpdate()
            End With
            cbRabattArt.SelectedValue = fctReadInt32("DefArtikelRabattartIdent", "A")
            If cbRabattArt.SelectedIndex = -1 Then cbRabattArt.SelectedIndex = 0

            ' The Umsatzsteuer list shows UmsatzsteuerSatz but keeps UmsatzsteuerNummer as its
            ' value, so the stored default is a number key, not a rate. For example, a stored 1
            ' selects the row whose UmsatzsteuerNummer is 1, whatever rate it shows.
            With cbUmsatzsteuerNummer
                .BeginUpdate()
                .DisplayMember = "UmsatzsteuerSatz"
                .ValueMember = "UmsatzsteuerNummer"
                .DataSource = dsCrossRefArtikel.Tables("Umsatzsteuer")
                .EndUpdate()
            End With
            cbUmsatzsteuerNummer.SelectedValue = fctReadByte("DefUmsatzsteuerNummer", "A")
            ' Here the fallback is the second row, not the first. The table needs at least two
            ' rows, otherwise the assignment throws and the remaining settings stay unloaded.
            If cbUmsatzsteuerNummer.SelectedIndex = -1 Then cbUmsatzsteuerNummer.SelectedIndex = 1

            ' --- FLAGS ---
            chbAutoBestellung.Checked = subReadBoolean("DefArtikelAutoBestellung")
            chbAutoBestandsanpassung.Checked = subReadBoolean("DefArtikelAutoBestandsanpassung")
            chbBuchungUnterbestand.Checked = subReadBoolean("DefArtikelBuchungUnterbestand")

            chbLagerhaltig.Checked = subReadBoolean("DefArtikelLagerhaltig")
            chbProvisionierbar.Checked = subReadBoolean("DefArtikelProvisionierbar")
            chbSkontierbar.Checked = subReadBoolean("DefArtikelSkontierbar")
            chbRabatttierbar.Checked = subReadBoolean("DefArtikelRabatttierbar")

            ' The Sachbearbeiter list shows Name from AnwenderDetails, and its default is read
            ' with fctReadInt16. If no row has a matching AnwenderdetailsIdent, the first row is
            ' taken.
            With cbSachbearbeiter
                .BeginUpdate()
                .DisplayMember = "Name"
                .ValueMember = "AnwenderdetailsIdent"
                .DataSource = dsCrossRefZusatz.Tables("AnwenderDetails")
                .EndUpdate()
            End With
            cbSachbearbeiter.SelectedValue = fctReadInt16("DefSachbearbeiterIdent")
            If cbSachbearbeiter.SelectedIndex = -1 Then cbSachbearbeiter.SelectedIndex = 0

            ' chbUmsatzsteuerbefreit is a plain flag with its own key, and nothing here links it
            ' to the Umsatzsteuer combo above.
            chbUmsatzsteuerbefreit.Checked = subReadBoolean("DefAdresseUmsatzsteuerBefreit")

            ' --- Summen aller Summen ---
            chbSummenBild.Checked = subReadBoolean("DefSummenBild")

            ' --- ZUSATZ ---
            chbPosSpalteDrucken.Checked = subReadBoolean("DefPosSpalteDrucken")
            chbDefPosMitHG.Checked = subReadBoolean("DefPosMitHG", "S")
            txbDefPosTZ.Text = fctReadstring("DefPosTZ", "S")
            ' Setting Text on a combo box selects the list item whose text matches exactly. For
            ' example, a stored 2 becomes "2" and selects an item "2" if the list has one.
            cbDefPosStellen.Text = fctReadByte("DefPosStellen", "S")

            ' Both buttons come from the same key, so exactly one of them ends up checked: True
            ' selects Numerisch, False selects Alpha. Every Ja/Nein pair below works the same way.
            rbNumerisch.Checked = subReadBoolean("DefPosNumericOnly", "S")
            rbAlpha.Checked = Not subReadBoolean("DefPosNumericOnly", "S")
            chbDefPosLeadingZero.Checked = subReadBoolean("DefPosLeadingZero", "S")
            chbDefPosAutoNum.Checked = subReadBoolean("DefPosAutoNum", "S")
            ' cbDefPosStufung is set through Text in the same way, so the stored byte selects the
            ' item with the same text.
            cbDefPosStufung.Text = fctReadByte("DefPosNumericStufung", "S")
            txbDefPosStartwert.Text = fctReadInt16("DefPosStartwert", "S")
            chbDefPosCapitalsOnly.Checked = subReadBoolean("DefPosCapitalsOnly", "S")

            ' True in DefAdresseTyp selects Privat, False selects Firma.
            rbTypAdressenPrivat.Checked = subReadBoolean("DefAdresseTyp")
            rbTypAdressenFirma.Checked = Not subReadBoolean("DefAdresseTyp")

            ' True in DefArtikelInfobasis selects Original, False selects Intern.
            rbInfobasisArtikelOriginal.Checked = subReadBoolean("DefArtikelInfobasis")
            rbInfobasisArtikelIntern.Checked = Not subReadBoolean("DefArtikelInfobasis")
            ' True in DefArtikelEinheiten selects Standard, False selects Staffel.
            rbEinheitenArtikelStandard.Checked = subReadBoolean("DefArtikelEinheiten")
            rbEinheitenArtikelStaffel.Checked = Not subReadBoolean("DefArtikelEinheiten")

            'DEFAULT DRUCK
            txbDefDruckRuecksendeAdresse.Text = fctReadString("DefDruckRuecksendeAdresse", "S")

            ' Text that is not valid RTF makes the Rtf setter throw, and the Catch then skips all
            ' remaining print settings.
            rtbInformationsBlock.Rtf = fctReadString("DefDruckRTFInformationsblock", "S")
            rtbKopfgrafikErsteSeite.Rtf = fctReadString("DefDruckRTFKopfgrafikErsteSeite", "S")
            rtbKopfgrafikFolgeseiten.Rtf = fctReadString("DefDruckRTFKopfgrafikFolgeseiten", "S")
            rtbFussGrafik.Rtf = fctReadString("DefDruckRTFFussgrafik", "S")
            txbDefTrennerGueteTon.Text = fctReadString("DefDruckTrennerGueteTon", "S")

            rbRSAJa.Checked = subReadBoolean("DefDruckRSADrucken", "S")
            rbRSANein.Checked = Not subReadBoolean("DefDruckRSADrucken", "S")

            rbAdresseJa.Checked = subReadBoolean("DefDruckAdresseDrucken", "S")
            rbAdresseNein.Checked = Not subReadBoolean("DefDruckAdresseDrucken", "S")

            ' The Sys pairs and the plain PosSpalte pair below read three different keys:
            ' DefDruckPosSpalteDruckenSys, DefDruckPosSpalteDruckenChgSys and
            ' DefDruckPosSpalteDrucken. None of them is the DefPosSpalteDrucken key used for
            ' chbPosSpalteDrucken in the ZUSATZ block.
            rbSysPosSpalteJa.Checked = subReadBoolean("DefDruckPosSpalteDruckenSys", "S")
            rbSysPosSpalteNein.Checked = Not subReadBoolean("DefDruckPosSpalteDruckenSys", "S")

            rbSysPosSpalteChgJa.Checked = subReadBoolean("DefDruckPosSpalteDruckenChgSys", "S")
            rbSysPosSpalteChgNein.Checked = Not subReadBoolean("DefDruckPosSpalteDruckenChgSys", "S")

            rbPosSpalteJa.Checked = subReadBoolean("DefDruckPosSpalteDrucken")
            rbPosSpalteNein.Checked = Not subReadBoolean("DefDruckPosSpalteDrucken")

            rbVorschauJa.Checked = subReadBoolean("DefDruckVorschau")
            rbVorschauNein.Checked = Not subReadBoolean("DefDruckVorschau")

            ' The Intern and Extern checkboxes for the first page, following pages and footer come
            ' from six separate keys. They do not depend on the Drucken Ja/Nein pairs below, which
            ' read keys of their own.
            chb1SeiteIntern.Checked = subReadBoolean("DefDruck1SeiteIntern", "S")
            chb1SeiteExtern.Checked = subReadBoolean("DefDruck1SeiteExtern", "S")
            chbFolgeseitenIntern.Checked = subReadBoolean("DefDruckFolgeseitenIntern", "S")
            chbFolgeseitenExtern.Checked = subReadBoolean("DefDruckFolgeseitenExtern", "S")
            chbFussIntern.Checked = subReadBoolean("DefDruckFussIntern", "S")
            chbFussExtern.Checked = subReadBoolean("DefDruckFussExtern", "S")

            ' Each Drucken pair reads its key twice, once per button. Exactly one button ends up
            ' checked only when both reads return the same value.
            rb1SeiteDruckenJa.Checked = subReadBoolean("DefDruck1SeiteDrucken", "S")
            rb1SeiteDruckenNein.Checked = Not subReadBoolean("DefDruck1SeiteDrucken", "S")
            rbFolgeseitenDruckenJa.Checked = subReadBoolean("DefDruckFolgeseitenDrucken", "S")
            rbFolgeseitenDruckenNein.Checked = Not subReadBoolean("DefDruckFolgeseitenDrucken", "S")
            rbFussDruckenJa.Checked = subReadBoolean("DefDruckFussDrucken", "S")
            rbFussDruckenNein.Checked = Not subReadBoolean("DefDruckFussDrucken", "S")
            ' The Infoblock pair is the last step inside the Try. Reaching it means every earlier
            ' setting and list was loaded without an exception.
            rbInfoblockDruckenJa.Checked = subReadBoolean("DefDruckInfoblockDrucken", "S")
            rbInfoblockDruckenNein.Checked = Not subReadBoolean("DefDruckInfoblockDrucken", "S")

        Catch ex As Exception
            ' Any failure in the Try block lands here. Controls before the failing line already
            ' hold the new values; controls after it keep their previous contents. Inside the
            ' Catch, Err.Number and Err.Description describe the caught exception.
            fctShowMessageError({Name, "subLesenSettings", CStr(Err.Number), Err.Description, _
                                 "Lesen der Settings von der DB nicht möglich"}, _
                 "Datenbindung", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                 MessageBoxDefaultButton.Button1)
        End Try

    End Sub

End Class
