' Moves print and default settings between this form's controls and stored settings, always
' through helper calls that take a key string, a value, a scope letter ("A" or "S") and Nothing.
' subLesenSettingsDokuGruppe fills the print controls for one document group by building each key
' from "DefDruck_", the group string and a fixed suffix. subSchreibenSettings writes the form's
' general defaults back field by field, and only as its final step hands the selected document
' group, in short form, to subSchreibenSettingsDokuGruppe. Any exception during writing stops the
' remaining writes and ends in one error dialog. Option Compare Text makes string comparisons in
' this file case-insensitive, and Option Infer Off requires explicit types on locals.
Option Compare Text
Option Explicit On
Option Infer Off

Imports Microsoft.VisualBasic

Partial Public Class frmEinstellungen
    Inherits System.Windows.Forms.Form

    Public Sub subDatenBindung_Buchungen(ByVal strFeldname As String)
        Try

        Catch ex As Exception
            Dim strFehlerArray() As String = {Me.Name, "subDatenbindung_Buchungen", Err.Number, Err.Description, "Datenbindung nicht möglich"}
            Call fctShowMessageError(strFehlerArray, "Datenbindung", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    '***** Laden der Dokugruppen-Einstellungen (Fall "S")
    Public Sub subLesenSettingsDokuGruppe(ByVal Gruppe As String)

        '*** Details zum Druck
        ALL_txbDefTrennerGueteTon.Text = fctReadString("DefDruck_" & Gruppe & "_TrennerGueteTon", "S", Nothing)
        ' Each key has the form "DefDruck_" & Gruppe & suffix, so with Gruppe "X" this reads
        ' "DefDruck_X_RSA"; reading another group only changes the middle part.
        ALL_txbDefDruckRSA.Text = fctReadString("DefDruck_" & Gruppe & "_RSA", "S", Nothing)

        ' Yes/No radio pairs are loaded from a single stored Boolean: the Ja button takes the
        ' value and the Nein button is then set to its opposite.
        ALL_rbRSADruckenJa.Checked = subReadBoolean("DefDruck_" & Gruppe & "_RSADrucken", "S", Nothing)
        ' Needed explicitly because setting a radio button's Checked to False does not check its
        ' partner in WinForms; without this line both buttons of the pair could end up unchecked.
        ALL_rbRSADruckenNein.Checked = Not ALL_rbRSADruckenJa.Checked

        '*** Kopf
        ALL_rbAdresseDruckenJa.Checked = subReadBoolean("DefDruck_" & Gruppe & "_AdresseDrucken", "S", Nothing)
        ' Same pairing rule as for the RSA buttons: exactly one of Adresse Ja/Nein is checked
        ' after loading.
        ALL_rbAdresseDruckenNein.Checked = Not ALL_rbAdresseDruckenJa.Checked

        ' Unlike the radio pairs, the intern and extern checkboxes are independent flags, so each
        ' one reads its own key and no opposite value is derived.
        ALL_chb1SeiteIntern.Checked = subReadBoolean("DefDruck_" & Gruppe & "_1SeiteIntern", "S", Nothing)
        ' Extern flag for the first page, stored separately from the intern flag above it.
        ALL_chb1SeiteExtern.Checked = subReadBoolean("DefDruck_" & Gruppe & "_1SeiteExtern", "S", Nothing)

        ' Intern flag for the follow-up pages; same independent-checkbox pattern.
        ALL_chbFolgeseitenIntern.Checked = subReadBoolean("DefDruck_" & Gruppe & "_FolgeseitenIntern", "S", Nothing)
        ' Extern flag for the follow-up pages.
        ALL_chbFolgeseitenExtern.Checked = subReadBoolean("DefDruck_" & Gruppe & "_FolgeseitenExtern", "S", Nothing)

        ' Intern flag for the footer.
        ALL_chbFussIntern.Checked = subReadBoolean("DefDruck_" & Gruppe & "_FussIntern", "S", Nothing)
        ' Extern flag for the footer.
        ALL_chbFussExtern.Checked = subReadBoolean("DefDruck_" & Gruppe & "_FussExtern", "S", Nothing)

        ' Whether the first page is printed at all, as another Ja/Nein radio pair driven by one
        ' Boolean.
        ALL_rb1SeiteDruckenJa.Checked = subReadBoolean("DefDruck_" & Gruppe & "_1SeiteDrucken", "S", Nothing)
        ' Keeps the pair consistent, as with the other Nein buttons.
        ALL_rb1SeiteDruckenNein.Checked = Not ALL_rb1SeiteDruckenJa.Checked

        ' Same radio-pair pattern for printing the follow-up pages.
        ALL_rbFolgeseitenDruckenJa.Checked = subReadBoolean("DefDruck_" & Gruppe & "_FolgeseitenDrucken", "S", Nothing)
        ' Opposite of the Ja button so one of the two is always selected.
        ALL_rbFolgeseitenDruckenNein.Checked = Not ALL_rbFolgeseitenDruckenJa.Checked

        ' Same radio-pair pattern for printing the footer.
        ALL_rbFussDruckenJa.Checked = subReadBoolean("DefDruck_" & Gruppe & "_FussDrucken", "S", Nothing)
        ' Opposite of the footer Ja button.
        ALL_rbFussDruckenNein.Checked = Not ALL_rbFussDruckenJa.Checked

        '*** Informationsblock
        ALL_rbInfoblockDruckenJa.Checked = subReadBoolean("DefDruck_" & Gruppe & "_InfoblockDrucken", "S", Nothing)
        ' Opposite of the info block Ja button, completing the pair.
        ALL_rbInfoblockDruckenNein.Checked = Not ALL_rbInfoblockDruckenJa.Checked

        ' The stored string is assigned as RTF markup, not as plain text, so it has to be RTF as
        ' the RichTextBox produces it; this method has no Try, so an exception from any read or
        ' assignment here goes straight to the caller.
        ALL_rtbInformationsblock.Rtf = fctReadString("DefDruck_" & Gruppe & "_RTFInformationsblock", "S", Nothing)

        '*** Grafiken
        ALL_rtbKopfgrafikErsteSeite.Rtf = fctReadString("DefDruck_" & Gruppe & "_RTFKopfgrafikErsteSeite", "S", Nothing)

        ' Follow-up page header graphic, also stored as RTF so the image is kept inside the
        ' markup.
        ALL_rtbKopfgrafikFolgeseiten.Rtf = fctReadString("DefDruck_" & Gruppe & "_RTFKopfgrafikFolgeseiten", "S", Nothing)

        ' Footer graphic, loaded the same way as the two header graphics.
        ALL_rtbFussgrafik.Rtf = fctReadString("DefDruck_" & Gruppe & "_RTFFussgrafik", "S", Nothing)

        ' Only one graphic name is shown, chosen by priority: first-page header, then follow-up
        ' header, then footer. The first key with a non-empty value wins. For example, if the
        ' first-page key is empty and the follow-up key holds a name, the combo shows "Kopfgrafik,
        ' Folgeseiten". If all three are empty, cbGrafik and txbBildName keep whatever they held
        ' before.
        If fctReadString("DefDruck_" & Gruppe & "_KopfgrafikErsteSeite", "S", Nothing).Length > 0 Then
            ' The caption written here selects which graphic the name box refers to; it has to
            ' match the texts used for that combo elsewhere on the form.
            ALL_cbGrafik.Text = "Kopfgrafik, 1. Seite"
            ' The key is read a second time to fill the name box with the same value that passed
            ' the length test.
            ALL_txbBildName.Text = fctReadString("DefDruck_" & Gruppe & "_KopfgrafikErsteSeite", "S", Nothing)
        ElseIf fctReadString("DefDruck_" & Gruppe & "_KopfgrafikFolgeseiten", "S", Nothing).Length > 0 Then
            ' Reached only when the first-page header key is empty.
            ALL_cbGrafik.Text = "Kopfgrafik, Folgeseiten"
            ' Shows the stored file name for the follow-up page header.
            ALL_txbBildName.Text = fctReadString("DefDruck_" & Gruppe & "_KopfgrafikFolgeseiten", "S", Nothing)
        ElseIf fctReadString("DefDruck_" & Gruppe & "_Fussgrafik", "S", Nothing).Length > 0 Then
            ' Reached only when both header keys are empty and the footer key has a value.
            ALL_cbGrafik.Text = "Fußgrafik"
            ' Shows the stored file name for the footer graphic.
            ALL_txbBildName.Text = fctReadString("DefDruck_" & Gruppe & "_Fussgrafik", "S", Nothing)
        End If

    End Sub

    '***** Schreiben der Settings in die DB
    Public Sub subSchreibenSettings()

        ' One Try covers every write in order, so a failure in any write leaves the keys before it
        ' saved and skips all later ones, including the document group settings at the end.
        Try
            '*** Defaultwert für Adressstatus
            subWriteInt32("DefAdresseAdressstatusIdent", cbAdressStatus.SelectedValue, "A", Nothing)
            '*** Defaultwert für Adressgruppe
            subWriteInt32("DefAdresseAdressgruppenIdent", cbAdressGruppe.SelectedValue, "A", Nothing)
            '*** Defaultwert für FENBETO
            subWriteInt32("DefAdresseFENBETOIdent", cbFENBETO.SelectedValue, "A", Nothing)
            '*** Defaultwert für Anrede
            subWriteInt32("DefAdresseAnredeIdent", cbAnrede.SelectedValue, "A", Nothing)
            '*** Defaultwert für Titel
            subWriteInt32("DefAdresseTitelIdent", cbTitel.SelectedValue, "A", Nothing)
            '*** Defaultwert für Ort

            subWriteInt32("DefAdresseOrtIdent", cbPostleitzahl.SelectedValue, "A", Nothing)
            subWriteInt32("DefAdresseOrtIdent", cbOrt.SelectedValue, "A", Nothing)
            subWriteInt32("DefAdresseOrtIdent", cbLand.SelectedValue, "A", Nothing)
            '*** Defaultwert für Ort Postfach
            subWriteInt32("DefAdressePFOrtIdent", cbPFPostleitzahl.SelectedValue, "A", Nothing)
            '*** Defaultwert für Briefanrede
            subWriteInt32("DefAdresseBriefanredeIdent", cbBriefanrede.SelectedValue, "A", Nothing)
            '*** Defaultwert für Grußformel
            subWriteInt32("DefAdresseBriefgrussIdent", cbBriefgruss.SelectedValue, "A", Nothing)

            '*** Defaultwert für VK-Preismengeneinheit
            subWriteInt32("DefArtikelVKMeIdent", cbVKMe.SelectedValue, "A", Nothing)
            '*** Defaultwert für EK-Preismengeneinheit
            subWriteInt32("DefArtikelEKMeIdent", cbEKMe.SelectedValue, "A", Nothing)
            '*** Defaultwert für Lagermengeneinheit
            subWriteInt32("DefArtikelLagerMeIdent", cbLagerMe.SelectedValue, "A", Nothing)
            '*** Defaultwert für Artikelstatus
            subWriteInt32("DefArtikelArtikelstatusIdent", cbArtikelStatus.SelectedValue, "A", Nothing)

            '*** Defaultwert für Warengruppe
            subWriteInt32("DefArtikelWarengruppenIdent", cbArtikelWarengruppe.SelectedValue, "A", Nothing)
            '*** Defaultwert für Artikel-FENBETO
            subWriteInt32("DefArtikelFENBETOIdent", cbArtikelFENBETO.SelectedValue, "A", Nothing)

            '*** Defaultwert für Buchungsstatus
            subWriteByte("DefBuchungsstatusIdent", cbBuchungsStatus.SelectedValue, "A", Nothing)

            '*** Defaultwert für Skontosatz-Art
            subWriteByte("DefAdresseSkontoIdent", cbSkonto.SelectedValue, "A", Nothing)
            '*** Defaultwert für Buchungsbasis
            subWriteByte("DefAdresseBuchungsbasisIdent", cbBuchungsBasis.SelectedValue, "A", Nothing)
            '*** Defaultwert für Skontobasis
            subWriteInt32("DefAdresseSkontobasisIdent", cbSkontoBasis.SelectedValue, "A", Nothing)
            '*** Defaultwert für Summenrabattart-Ident
            subWriteByte("DefSummenrabattartIdent", cbSummenRabattart.SelectedValue, "A", Nothing)

            '*** Sys-Monitoring beim Editieren und Schließen ****
            subWriteBoolean("SysOKEditMonitoring", chbOKEditMonitoring.Checked, "A", Nothing)
            ' Delete, copy and new flags are saved beside the edit flag, each as its own Boolean
            ' key.
            subWriteBoolean("SysOKDeleteMonitoring", chbOKDeleteMonitoring.Checked, "A", Nothing)
            ' Monitoring flag for copying when closing with OK.
            subWriteBoolean("SysOKCopyMonitoring", chbOKCopyMonitoring.Checked, "A", Nothing)
            ' Monitoring flag for new records when closing with OK.
            subWriteBoolean("SysOKNewMonitoring", chbOKNewMonitoring.Checked, "A", Nothing)
            '*** Sys-Monitoring beim Editieren und Abbruch ****
            subWriteBoolean("SysCancelEditMonitoring", chbCancelEditMonitoring.Checked, "A", Nothing)
            ' Cancel-side counterpart of the delete monitoring flag.
            subWriteBoolean("SysCancelDeleteMonitoring", chbCancelDeleteMonitoring.Checked, "A", Nothing)
            ' Cancel-side counterpart of the copy monitoring flag.
            subWriteBoolean("SysCancelCopyMonitoring", chbCancelCopyMonitoring.Checked, "A", Nothing)
            ' Cancel-side counterpart of the new-record monitoring flag.
            subWriteBoolean("SysCancelNewMonitoring", chbCancelNewMonitoring.Checked, "A", Nothing)
            '*** Sys-Monitoring vom Querformular ****
            subWriteBoolean("SysCrossIncludeMonitoring", chbCrossIncludeMonitoring.Checked, "A", Nothing)
            ' Monitoring flags for the cross form, one key per action.
            subWriteBoolean("SysCrossDeleteMonitoring", chbCrossDeleteMonitoring.Checked, "A", Nothing)
            ' Change action on the cross form.
            subWriteBoolean("SysCrossChangeMonitoring", chbCrossChangeMonitoring.Checked, "A", Nothing)
            ' Close action on the cross form.
            subWriteBoolean("SysCrossCloseMonitoring", chbCrossCloseMonitoring.Checked, "A", Nothing)
            ' Cancel action on the cross form.
            subWriteBoolean("SysCrossCancelMonitoring", chbCrossCancelMonitoring.Checked, "A", Nothing)
            '*** Quick-Info Sys-Tabellen *** Anzeige bei Autoincrement
            subWriteBoolean("SysQuickInfo", chbQuickInfo.Checked, "A", Nothing)
            ' Separate quick-info switch for FENBETO, independent of the general SysQuickInfo
            ' flag.
            subWriteBoolean("SysQuickInfoFENBETO", chbQuickInfoFENBETO.Checked, "A", Nothing)

            '*** Daten-Refresh
            subWriteBoolean("StrgRefreshAktiv", chbRefreshAktiv.Checked, "S", Nothing)
            ' The control's displayed Text is handed to the Int16 writer, so the refresh cycle is
            ' saved as the control shows it.
            subWriteInt16("StrgRefreshZyklus", nupRefreshZyklus.Text, "S", Nothing)

            '********* Nummerkreise
            subWriteBoolean("StrgNumKreisAdressenAutogenerate", chbAktivAdressen.Checked, "S", Nothing)
            ' Each number range is saved as a trio of keys: Autogenerate flag, Format string and
            ' Startwert. Adding a range means adding all three here plus its FormatLang key
            ' further down.
            subWriteString("StrgNumKreisAdressenFormat", txbFormatAdressen.Text, "S", Nothing)
            ' The start value comes from the text box as typed and is passed to the Int32 writer.
            subWriteInt32("StrgNumKreisAdressenStartwert", txbStartwertAdressen.Text, "S", Nothing)

            ' Same trio for articles.
            subWriteBoolean("StrgNumKreisArtikelAutogenerate", chbAktivArtikel.Checked, "S", Nothing)
            subWriteString("StrgNumKreisArtikelFormat", txbFormatArtikel.Text, "S", Nothing)
            subWriteInt32("StrgNumKreisArtikelStartwert", txbStartwertArtikel.Text, "S", Nothing)

            ' Same trio for suppliers.
            subWriteBoolean("StrgNumKreisLieferantenAutogenerate", chbAktivLieferanten.Checked, "S", Nothing)
            subWriteString("StrgNumKreisLieferantenFormat", txbFormatLieferanten.Text, "S", Nothing)
            subWriteInt32("StrgNumKreisLieferantenStartwert", txbStartwertLieferanten.Text, "S", Nothing)

            ' Same trio for invoices.
            subWriteBoolean("StrgNumKreisRechnungenAutogenerate", chbAktivRechnungen.Checked, "S", Nothing)
            subWriteString("StrgNumKreisRechnungenFormat", txbFormatRechnungen.Text, "S", Nothing)
            subWriteInt32("StrgNumKreisRechnungenStartwert", txbStartwertRechnungen.Text, "S", Nothing)

            ' Same trio for credit notes.
            subWriteBoolean("StrgNumKreisGutschriftenAutogenerate", chbAktivGutschriften.Checked, "S", Nothing)
            subWriteString("StrgNumKreisGutschriftenFormat", txbFormatGutschriften.Text, "S", Nothing)
            subWriteInt32("StrgNumKreisGutschriftenStartwert", txbStartwertGutschriften.Text, "S", Nothing)

            ' Same trio for quotes.
            subWriteBoolean("StrgNumKreisAngeboteAutogenerate", chbAktivAngebote.Checked, "S", Nothing)
            subWriteString("StrgNumKreisAngeboteFormat", txbFormatAngebote.Text, "S", Nothing)
            subWriteInt32("StrgNumKreisAngeboteStartwert", txbStartwertAngebote.Text, "S", Nothing)

            ' Same trio for delivery notes.
            subWriteBoolean("StrgNumKreisLScheineAutogenerate", chbAktivLScheine.Checked, "S", Nothing)
            subWriteString("StrgNumKreisLScheineFormat", txbFormatLScheine.Text, "S", Nothing)
            subWriteInt32("StrgNumKreisLScheineStartwert", txbStartwertLScheine.Text, "S", Nothing)

            ' Same trio for orders.
            subWriteBoolean("StrgNumKreisBestellungenAutogenerate", chbAktivBestellungen.Checked, "S", Nothing)
            subWriteString("StrgNumKreisBestellungenFormat", txbFormatBestellungen.Text, "S", Nothing)
            subWriteInt32("StrgNumKreisBestellungenStartwert", txbStartwertBestellungen.Text, "S", Nothing)

            ' Same trio for AuftBest.
            subWriteBoolean("StrgNumKreisAuftBestAutogenerate", chbAktivAuftBest.Checked, "S", Nothing)
            subWriteString("StrgNumKreisAuftBestFormat", txbFormatAuftBest.Text, "S", Nothing)
            subWriteInt32("StrgNumKreisAuftBestStartwert", txbStartwertAuftBest.Text, "S", Nothing)

            '****** Einstellung Lager mit Chargen
            subWriteString("StrgLagerLID1Name", txbLID1Name.Text, "S", Nothing)
            ' Five storage ID slots are saved, each as a name key and an active flag; slot numbers
            ' 1 to 5 appear directly in the key strings.
            subWriteBoolean("StrgLagerLID1Aktiv", chbLID1Aktiv.Checked, "S", Nothing)
            subWriteString("StrgLagerLID2Name", txbLID2Name.Text, "S", Nothing)
            ' Active flag for slot 2.
            subWriteBoolean("StrgLagerLID2Aktiv", chbLID2Aktiv.Checked, "S", Nothing)
            subWriteString("StrgLagerLID3Name", txbLID3Name.Text, "S", Nothing)
            ' Active flag for slot 3.
            subWriteBoolean("StrgLagerLID3Aktiv", chbLID3Aktiv.Checked, "S", Nothing)
            subWriteString("StrgLagerLID4Name", txbLID4Name.Text, "S", Nothing)
            ' Active flag for slot 4.
            subWriteBoolean("StrgLagerLID4Aktiv", chbLID4Aktiv.Checked, "S", Nothing)
            subWriteString("StrgLagerLID5Name", txbLID5Name.Text, "S", Nothing)
            ' Active flag for slot 5.
            subWriteBoolean("StrgLagerLID5Aktiv", chbLID5Aktiv.Checked, "S", Nothing)

            '****** Einstellung Lager Qualitäten
            subWriteString("StrgLagerQualID1Name", txbQualID1Name.Text, "S", Nothing)
            ' Quality slots have three keys each: name, a default value under a "DefLager" key,
            ' and an active flag.
            subWriteString("DefLagerQualID1", txbQualID1DefWert.Text, "S", Nothing)
            subWriteBoolean("StrgLagerQualID1Aktiv", chbQualID1Aktiv.Checked, "S", Nothing)
            subWriteString("StrgLagerQualID2Name", txbQualID2Name.Text, "S", Nothing)
            ' Default value for quality slot 2.
            subWriteString("DefLagerQualID2", txbQualID2DefWert.Text, "S", Nothing)
            subWriteBoolean("StrgLagerQualID2Aktiv", chbQualID2Aktiv.Checked, "S", Nothing)
            ' Texts for entries with no position or no quality are stored as plain strings.
            subWriteString("DefPositionOhneAngabeText", txbPositionOhneAngabeText.Text, "S", Nothing)
            subWriteString("DefQualitaetOhneAngabeText", txbQualitaetOhneAngabeText.Text, "S", Nothing)

            '*** Gültigkeitsdaten aktivieren
            subWriteBoolean("StrgGueltigVonAktivAPS", chbGueltigVonAktivAPS.Checked, "S", Nothing)
            ' Validity dates are switched on per area suffix (APS, AR, KP, KR, SP, KAP, KAR),
            ' always as a Von and a Bis flag.
            subWriteBoolean("StrgGueltigBisAktivAPS", chbGueltigBisAktivAPS.Checked, "S", Nothing)

            ' Von/Bis pair for AR.
            subWriteBoolean("StrgGueltigVonAktivAR", chbGueltigVonAktivAR.Checked, "S", Nothing)
            subWriteBoolean("StrgGueltigBisAktivAR", chbGueltigBisAktivAR.Checked, "S", Nothing)

            ' Von/Bis pair for KP.
            subWriteBoolean("StrgGueltigVonAktivKP", chbGueltigVonAktivKP.Checked, "S", Nothing)
            subWriteBoolean("StrgGueltigBisAktivKP", chbGueltigBisAktivKP.Checked, "S", Nothing)

            ' Von/Bis pair for KR.
            subWriteBoolean("StrgGueltigVonAktivKR", chbGueltigVonAktivKR.Checked, "S", Nothing)
            subWriteBoolean("StrgGueltigBisAktivKR", chbGueltigBisAktivKR.Checked, "S", Nothing)

            ' Von/Bis pair for SP.
            subWriteBoolean("StrgGueltigVonAktivSP", chbGueltigVonAktivSP.Checked, "S", Nothing)
            subWriteBoolean("StrgGueltigBisAktivSP", chbGueltigBisAktivSP.Checked, "S", Nothing)

            ' Von/Bis pair for KAP.
            subWriteBoolean("StrgGueltigVonAktivKAP", chbGueltigVonAktivKAP.Checked, "S", Nothing)
            subWriteBoolean("StrgGueltigBisAktivKAP", chbGueltigBisAktivKAP.Checked, "S", Nothing)

            ' Von/Bis pair for KAR.
            subWriteBoolean("StrgGueltigVonAktivKAR", chbGueltigVonAktivKAR.Checked, "S", Nothing)
            subWriteBoolean("StrgGueltigBisAktivKAR", chbGueltigBisAktivKAR.Checked, "S", Nothing)

            '*** Anzahl Stellen für Preise, Mengen
            subWriteByte("DefAnzDezPreisNetto", nupPreisNetto.Text, "S", Nothing)
            ' For each price or quantity kind, a Byte key holds the count from the nup control and
            ' a matching "Wert" key holds a Decimal taken from the nb control's text.
            subWriteDecimal("DefAnzDezPreisNettoWert", nbPreisNetto.Text, "S", Nothing)
            subWriteByte("DefAnzDezPreisBrutto", nupPreisBrutto.Text, "S", Nothing)
            subWriteDecimal("DefAnzDezPreisBruttoWert", nbPreisBrutto.Text, "S", Nothing)

            ' Same Byte/Decimal pairing for sum prices.
            subWriteByte("DefAnzDezSumPreisNetto", nupSumPreisNetto.Text, "S", Nothing)
            subWriteDecimal("DefAnzDezSumPreisNettoWert", nbSumPreisNetto.Text, "S", Nothing)
            subWriteByte("DefAnzDezSumPreisBrutto", nupSumPreisBrutto.Text, "S", Nothing)
            subWriteDecimal("DefAnzDezSumPreisBruttoWert", nbSumPreisBrutto.Text, "S", Nothing)

            ' Both discount Byte keys are written before their two Decimal keys, but each key is
            ' stored independently, so this order only matters if a write fails partway.
            subWriteByte("DefAnzDezRabattProzent", nupRabattProzent.Text, "S", Nothing)
            subWriteByte("DefAnzDezRabattEuro", nupRabattEuro.Text, "S", Nothing)
            subWriteDecimal("DefAnzDezRabattProzentWert", nbRabattProzent.Text, "S", Nothing)
            subWriteDecimal("DefAnzDezRabattEuroWert", nbRabattEuro.Text, "S", Nothing)

            ' Texts used for prices and discounts that have no quantity.
            subWriteString("DefPreiseOhneMengeText", txbPreisOhneMengeText.Text, "S", Nothing)
            subWriteString("DefRabatteOhneMengeText", txbRabattOhneMengeText.Text, "S", Nothing)

            ' The VAT, stock quantity and cash discount rate each follow the same Byte count and
            ' Decimal value pairing.
            subWriteByte("DefAnzDezMwst", nupUStProzent.Text, "S", Nothing)
            subWriteDecimal("DefAnzDezMwstWert", nbUStProzent.Text, "S", Nothing)
            ' Byte/Decimal pair for stock quantity.
            subWriteByte("DefAnzDezBestandMenge", nupMenge.Text, "S", Nothing)
            subWriteDecimal("DefAnzDezBestandMengeWert", nbMenge.Text, "S", Nothing)
            ' Byte/Decimal pair for the cash discount rate.
            subWriteByte("DefAnzDezSkontoSatz", nupSkontoProzent.Text, "S", Nothing)
            subWriteDecimal("DefAnzDezSkontoSatzWert", nbSkontoProzent.Text, "S", Nothing)

            '**** Strg-Me Variabel aktivieren bzw. deaktivieren
            subWriteBoolean("StrgMeVariabel", chbStrgMeVariabel.Checked, "A", Nothing)

            '*** Defaultwerte symoblisch
            subWriteInt32("DefArtikelRabattbasisIdent", cbRabattBasis.SelectedValue, "A", Nothing)
            ' Discount procedure and type are combo SelectedValues written as Int32 idents, like
            ' the discount basis above.
            subWriteInt32("DefArtikelRabattverfahrenIdent", cbRabattVerfahren.SelectedValue, "A", Nothing)
            subWriteInt32("DefArtikelRabattartIdent", cbRabattArt.SelectedValue, "A", Nothing)
            '*** Defaultwert für Umsatzsteuernummer
            subWriteByte("DefUmsatzsteuerNummer", cbUmsatzsteuerNummer.SelectedValue, "A", Nothing)

            '*** Defaultwert für Status_Artikel
            subWriteBoolean("DefArtikelAutoBestellung", chbAutoBestellung.Checked, "A", Nothing)
            ' Article status defaults are stored as one Boolean key per checkbox.
            subWriteBoolean("DefArtikelAutoBestandsanpassung", chbAutoBestandsanpassung.Checked, "A", Nothing)
            subWriteBoolean("DefArtikelBuchungUnterbestand", chbBuchungUnterbestand.Checked, "A", Nothing)
            subWriteBoolean("DefArtikelLagerhaltig", chbLagerhaltig.Checked, "A", Nothing)
            subWriteBoolean("DefArtikelProvisionierbar", chbProvisionierbar.Checked, "A", Nothing)
            subWriteBoolean("DefArtikelSkontierbar", chbSkontierbar.Checked, "A", Nothing)
            subWriteBoolean("DefArtikelRabatttierbar", chbRabatttierbar.Checked, "A", Nothing)

            '*** Defaultwert für Sachbearbeiter-Ident
            subWriteInt16("DefSachbearbeiterIdent", cbSachbearbeiter.SelectedValue, "A", Nothing)

            '*** Defaultwert für Status_Adresse
            subWriteBoolean("DefAdresseUmsatzsteuerBefreit", chbUmsatzsteuerbefreit.Checked, "A", Nothing)

            '*** Defaultwert für Sonderdruck
            subWriteBoolean("DefSummenBild", chbSummenBild.Checked, "A", Nothing)
            ' Print default for the position column, saved next to the sum picture flag.
            subWriteBoolean("DefPosSpalteDrucken", chbPosSpalteDrucken.Checked, "A", Nothing)

            '*** Defaultwert für Zahlungsfrist
            subWriteInt32("DefZahlungsfrist", nupZahlungsfrist.Text, "S", Nothing)

            '*** Defaultwert für Positionsnummer
            subWriteBoolean("DefPosMitHG", chbDefPosMitHG.Checked, "S", Nothing)
            ' Position numbering settings: combo boxes contribute their displayed Text, not a
            ' SelectedValue, to the Byte keys below.
            subWriteString("DefPosTZ", txbDefPosTZ.Text, "S", Nothing)
            subWriteByte("DefPosStellen", cbDefPosStellen.Text, "S", Nothing)
            ' Only rbNumerisch is stored; the other numbering option is implied when this key is
            ' False.
            subWriteBoolean("DefPosNumericOnly", rbNumerisch.Checked, "S", Nothing)
            subWriteBoolean("DefPosLeadingZero", chbDefPosLeadingZero.Checked, "S", Nothing)
            subWriteBoolean("DefPosAutoNum", chbDefPosAutoNum.Checked, "S", Nothing)
            ' Step width is taken from the combo's text.
            subWriteByte("DefPosNumericStufung", cbDefPosStufung.Text, "S", Nothing)
            ' Start value is taken from the text box's text.
            subWriteInt16("DefPosStartwert", txbDefPosStartwert.Text, "S", Nothing)
            subWriteBoolean("DefPosCapitalsOnly", chbDefPosCapitalsOnly.Checked, "S", Nothing)

            '*** Defaultwert für Adresstyp
            subWriteBoolean("DefAdresseTyp", rbTypAdressenPrivat.Checked, "A", Nothing)
            '*** Defaultwert für Artikel-Infobasis
            subWriteBoolean("DefArtikelInfobasis", rbInfobasisArtikelOriginal.Checked, "A", Nothing)
            '*** Defaultwert für Artikel-Einheiten
            subWriteBoolean("DefArtikelEinheiten", rbEinheitenArtikelStandard.Checked, "A", Nothing)
            '*** Defaultwert für System-Posspalte-Drucken
            subWriteBoolean("DefDruckPosSpalteDruckenSys", rbSysPosSpalteJa.Checked, "S", Nothing)
            ' System print defaults store only the Ja radio button of each pair, so False means
            ' the Nein button was selected.
            subWriteBoolean("DefDruckPosSpalteDruckenChgSys", rbSysPosSpalteChgJa.Checked, "S", Nothing)
            '*** Defaultwert für Information "Posspalte-Drucken"
            subWriteBoolean("DefDruckPosSpalteDrucken", rbPosSpalteJa.Checked, "A", Nothing)
            '*** Defaultwert Vorschau
            subWriteBoolean("DefDruckVorschau", rbVorschauJa.Checked, "A", Nothing)

            '*** Länge des Nummerkreises
            subWriteInt32("StrgNumKreisAdressenFormatLang", txbNKVonAdressen.Text.Length, "S", Nothing)
            subWriteInt32("StrgNumKreisArtikelFormatLang", txbNKVonArtikel.Text.Length, "S", Nothing)
            subWriteInt32("StrgNumKreisLieferantenFormatLang", txbNKVonLieferanten.Text.Length, "S", Nothing)
            subWriteInt32("StrgNumKreisRechnungenFormatLang", txbNKVonRechnungen.Text.Length, "S", Nothing)
            subWriteInt32("StrgNumKreisGutschriftenFormatLang", txbNKVonGutschriften.Text.Length, "S", Nothing)
            subWriteInt32("StrgNumKreisAuftBestFormatLang", txbNKVonAuftBest.Text.Length, "S", Nothing)
            subWriteInt32("StrgNumKreisAngeboteFormatLang", txbNKVonAngebote.Text.Length, "S", Nothing)
            subWriteInt32("StrgNumKreisBestellungenFormatLang", txbNKVonBestellungen.Text.Length, "S", Nothing)
            subWriteInt32("StrgNumKreisLScheineFormatLang", txbNKVonLScheine.Text.Length, "S", Nothing)

            ' Runs last and only if every write above succeeded. The combo's long group name is
            ' turned into its short form by fctDokumentenGruppe_LangInKurz before being passed on,
            ' and any exception from it is caught by the same handler.
            Call subSchreibenSettingsDokuGruppe(fctDokumentenGruppe_LangInKurz(ALL_cbDokumentenGruppe.Text))

        Catch ex As Exception
            ' The array holds the form name, this method's name, Err.Number and Err.Description of
            ' the caught exception, and a fixed message. The number is turned into text to fit the
            ' String array.
            Dim strFehlerArray() As String = {Me.Name, "subSchreibenSettings", Err.Number, Err.Description, "Schreiben der Settings in DB nicht möglich"}
            ' The exception is not rethrown, so subSchreibenSettings returns normally after the
            ' dialog even though some keys may be left unwritten.
            Call fctShowMessageError(strFehlerArray, "Settings schreiben", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

End Class
