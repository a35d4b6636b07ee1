' Reads every value the settings form shows and hands it, in a fixed order, to typed write
' helpers, each call taking a key, a value, a letter "A" or "S" and Nothing. subSchreibenSettings
' is the one writer. It takes combo box SelectedValues as they are, check and radio states as
' Booleans, rich text as RTF, and converts the text of number boxes with CInt, CShort, CByte or
' CDec on the way. Two event handlers fill controls that this writer reads later. cbOrt sets
' postcode and country to the same key, and the address format box fills the preview, the range
' boxes and the start value. subSchreibenSettings stores that start value and the length of the
' range-from box. Option Compare Text makes string comparisons in this file ignore case.
Option Compare Text

Imports System.Data.OleDb
Imports System.Math

Partial Public Class frmEinstellungen_Kopie
    Inherits Form

#Region "Strukturen, private Member"

#End Region

#Region "Methoden"

#Region "Datenbindung"

    Public Sub subDatenBindung_Buchungen(ByVal strFeldname As String)
        Try

        Catch ex As Exception
            ' The error array follows the layout used across the form: form name, method name,
            ' error number, error text and a user message. The header, buttons, icon and default
            ' button are passed separately.
            fctShowMessageError({Me.Name, "subDatenbindung_Buchungen", Err.Number, Err.Description, "Datenbindung nicht möglich"},
                                "Datenbindung",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error,
                                MessageBoxDefaultButton.Button1)
        End Try
    End Sub

#End Region


#Region "Settings schreiben"

    ''' <summary>
    ''' Every setting is written in a fixed order inside one Try. A failing conversion ends the
    ''' method at that line, for example CInt or CShort on an empty or non-numeric box. The keys
    ''' after it are not written, and only one error message is shown.
    ''' </summary>
    Public Sub subSchreibenSettings()
        ' Every argument is built before its helper runs, so a conversion that throws stops the
        ' method before that key's helper is called. No helper runs for any key after it.
        Try
            '* DB-Einstellungen schreiben
            subWriteInt32("DefAdresseAdressstatusIdent", Me.cbAdressStatus.SelectedValue, "A", Nothing)
            subWriteInt32("DefAdresseAdressgruppenIdent", Me.cbAdressGruppe.SelectedValue, "A", Nothing)
            subWriteInt32("DefAdresseFENBETOIdent", Me.cbFENBETO.SelectedValue, "A", Nothing)
            subWriteInt32("DefAdresseAnredeIdent", Me.cbAnrede.SelectedValue, "A", Nothing)
            subWriteInt32("DefAdresseTitelIdent", Me.cbTitel.SelectedValue, "A", Nothing)
            ' Postleitzahl, Ort and Land all pass the key DefAdresseOrtIdent, in that order.
            ' cbOrt_SelectedValueChanged sets all three to one ident, but a postcode or country
            ' picked directly afterwards makes the three calls carry different values for the same
            ' key.
            subWriteInt32("DefAdresseOrtIdent", Me.cbPostleitzahl.SelectedValue, "A", Nothing)
            subWriteInt32("DefAdresseOrtIdent", Me.cbOrt.SelectedValue, "A", Nothing)
            subWriteInt32("DefAdresseOrtIdent", Me.cbLand.SelectedValue, "A", Nothing)
            ' The post-box postcode has a key of its own and is not linked to cbOrt.
            subWriteInt32("DefAdressePFOrtIdent", Me.cbPFPostleitzahl.SelectedValue, "A", Nothing)
            subWriteInt32("DefAdresseBriefanredeIdent", Me.cbBriefanrede.SelectedValue, "A", Nothing)
            subWriteInt32("DefAdresseBriefgrussIdent", Me.cbBriefgruss.SelectedValue, "A", Nothing)
            subWriteInt32("DefArtikelVKMeIdent", Me.cbVKMe.SelectedValue, "A", Nothing)
            subWriteInt32("DefArtikelEKMeIdent", Me.cbEKMe.SelectedValue, "A", Nothing)
            subWriteInt32("DefArtikelLagerMeIdent", Me.cbLagerMe.SelectedValue, "A", Nothing)
            subWriteInt32("DefArtikelArtikelstatusIdent", Me.cbArtikelStatus.SelectedValue, "A", Nothing)
            subWriteInt32("DefArtikelWarengruppenIdent", Me.cbArtikelWarengruppe.SelectedValue, "A", Nothing)
            subWriteInt32("DefArtikelFENBETOIdent", Me.cbArtikelFENBETO.SelectedValue, "A", Nothing)
            ' Some ident combos go to subWriteByte and others to subWriteInt32. Which helper a
            ' combo uses sets the numeric type its value is written as.
            subWriteByte("DefBuchungsstatusIdent", Me.cbBuchungsStatus.SelectedValue, "A", Nothing)
            subWriteByte("DefAdresseSkontoIdent", Me.cbSkonto.SelectedValue, "A", Nothing)
            subWriteByte("DefAdresseBuchungsbasisIdent", Me.cbBuchungsBasis.SelectedValue, "A", Nothing)
            subWriteInt32("DefAdresseSkontobasisIdent", Me.cbSkontoBasis.SelectedValue, "A", Nothing)
            subWriteByte("DefSummenrabattartIdent", Me.cbSummenRabattart.SelectedValue, "A", Nothing)
            ' The monitoring and quick-info flags are plain Checked states, so this block cannot
            ' throw a conversion error.
            subWriteBoolean("SysOKEditMonitoring", Me.chbOKEditMonitoring.Checked, "A", Nothing)
            subWriteBoolean("SysOKDeleteMonitoring", Me.chbOKDeleteMonitoring.Checked, "A", Nothing)
            subWriteBoolean("SysOKCopyMonitoring", Me.chbOKCopyMonitoring.Checked, "A", Nothing)
            subWriteBoolean("SysOKNewMonitoring", Me.chbOKNewMonitoring.Checked, "A", Nothing)
            subWriteBoolean("SysCancelEditMonitoring", Me.chbCancelEditMonitoring.Checked, "A", Nothing)
            subWriteBoolean("SysCancelDeleteMonitoring", Me.chbCancelDeleteMonitoring.Checked, "A", Nothing)
            subWriteBoolean("SysCancelCopyMonitoring", Me.chbCancelCopyMonitoring.Checked, "A", Nothing)
            subWriteBoolean("SysCancelNewMonitoring", Me.chbCancelNewMonitoring.Checked, "A", Nothing)
            subWriteBoolean("SysCrossIncludeMonitoring", Me.chbCrossIncludeMonitoring.Checked, "A", Nothing)
            subWriteBoolean("SysCrossDeleteMonitoring", Me.chbCrossDeleteMonitoring.Checked, "A", Nothing)
            subWriteBoolean("SysCrossChangeMonitoring", Me.chbCrossChangeMonitoring.Checked, "A", Nothing)
            subWriteBoolean("SysCrossCloseMonitoring", Me.chbCrossCloseMonitoring.Checked, "A", Nothing)
            subWriteBoolean("SysCrossCancelMonitoring", Me.chbCrossCancelMonitoring.Checked, "A", Nothing)
            subWriteBoolean("SysQuickInfo", Me.chbQuickInfo.Checked, "A", Nothing)
            subWriteBoolean("SysQuickInfoFENBETO", Me.chbQuickInfoFENBETO.Checked, "A", Nothing)

            '* DB-Strukturen schreiben
            'Refresh Start/Takt  
            subWriteBoolean("StrgRefreshAktiv", Me.chbRefreshAktiv.Checked, "S", Nothing)
            ' CShort accepts only -32768 to 32767 and parses with the current culture. Empty or
            ' non-numeric text throws, so a blank refresh cycle box skips every write below this
            ' line.
            subWriteInt16("StrgRefreshZyklus", CShort(Me.nupRefreshZyklus.Text), "S", Nothing)

            '* Nummernkreise
            subWriteBoolean("StrgNumKreisAdressenAutogenerate", Me.chbAktivAdressen.Checked, "S", Nothing)
            ' The format text is written exactly as typed, with no check here.
            ' fctCheckNummernFormat is only run from the TextChanged handler.
            subWriteString("StrgNumKreisAdressenFormat", Me.txbFormatAdressen.Text, "S", Nothing)
            ' CInt throws on empty or non-numeric text and on values beyond the Integer range, and
            ' every write after this line is then skipped. The same holds for each start value
            ' below.
            subWriteInt32("StrgNumKreisAdressenStartwert", CInt(Me.txbStartwertAdressen.Text), "S", Nothing)

            ' Each number range writes the same three keys, in the same order as Adressen: the
            ' autogenerate flag, the format text and the start value converted with CInt.
            subWriteBoolean("StrgNumKreisArtikelAutogenerate", Me.chbAktivArtikel.Checked, "S", Nothing)
            subWriteString("StrgNumKreisArtikelFormat", Me.txbFormatArtikel.Text, "S", Nothing)
            subWriteInt32("StrgNumKreisArtikelStartwert", CInt(Me.txbStartwertArtikel.Text), "S", Nothing)

            subWriteBoolean("StrgNumKreisLieferantenAutogenerate", Me.chbAktivLieferanten.Checked, "S", Nothing)
            subWriteString("StrgNumKreisLieferantenFormat", Me.txbFormatLieferanten.Text, "S", Nothing)
            subWriteInt32("StrgNumKreisLieferantenStartwert", CInt(Me.txbStartwertLieferanten.Text), "S", Nothing)

            ' These ranges run in order, so a blank or non-numeric start value stops the writes at
            ' that range. For example, an empty Rechnungen start value leaves Adressen, Artikel
            ' and Lieferanten written and Gutschriften onward unwritten.
            subWriteBoolean("StrgNumKreisRechnungenAutogenerate", Me.chbAktivRechnungen.Checked, "S", Nothing)
            subWriteString("StrgNumKreisRechnungenFormat", Me.txbFormatRechnungen.Text, "S", Nothing)
            subWriteInt32("StrgNumKreisRechnungenStartwert", CInt(Me.txbStartwertRechnungen.Text), "S", Nothing)

            subWriteBoolean("StrgNumKreisGutschriftenAutogenerate", Me.chbAktivGutschriften.Checked, "S", Nothing)
            subWriteString("StrgNumKreisGutschriftenFormat", Me.txbFormatGutschriften.Text, "S", Nothing)
            subWriteInt32("StrgNumKreisGutschriftenStartwert", CInt(Me.txbStartwertGutschriften.Text), "S", Nothing)

            subWriteBoolean("StrgNumKreisAngeboteAutogenerate", Me.chbAktivAngebote.Checked, "S", Nothing)
            subWriteString("StrgNumKreisAngeboteFormat", Me.txbFormatAngebote.Text, "S", Nothing)
            subWriteInt32("StrgNumKreisAngeboteStartwert", CInt(Me.txbStartwertAngebote.Text), "S", Nothing)

            subWriteBoolean("StrgNumKreisLScheineAutogenerate", Me.chbAktivLScheine.Checked, "S", Nothing)
            subWriteString("StrgNumKreisLScheineFormat", Me.txbFormatLScheine.Text, "S", Nothing)
            subWriteInt32("StrgNumKreisLScheineStartwert", CInt(Me.txbStartwertLScheine.Text), "S", Nothing)

            subWriteBoolean("StrgNumKreisBestellungenAutogenerate", Me.chbAktivBestellungen.Checked, "S", Nothing)
            subWriteString("StrgNumKreisBestellungenFormat", Me.txbFormatBestellungen.Text, "S", Nothing)
            subWriteInt32("StrgNumKreisBestellungenStartwert", CInt(Me.txbStartwertBestellungen.Text), "S", Nothing)

            subWriteBoolean("StrgNumKreisAuftBestAutogenerate", Me.chbAktivAuftBest.Checked, "S", Nothing)
            subWriteString("StrgNumKreisAuftBestFormat", Me.txbFormatAuftBest.Text, "S", Nothing)
            subWriteInt32("StrgNumKreisAuftBestStartwert", CInt(Me.txbStartwertAuftBest.Text), "S", Nothing)

            '* Lager IDs und QualID1 und 2 
            subWriteString("StrgLagerLID1Name", Me.txbLID1Name.Text, "S", Nothing)
            ' When a user clicks, the Click handlers keep the active storage names as one run from
            ' name 1 upward. The five Aktiv flags are therefore normally written in that shape,
            ' such as True, True, True, False, False.
            subWriteBoolean("StrgLagerLID1Aktiv", Me.chbLID1Aktiv.Checked, "S", Nothing)

            subWriteString("StrgLagerLID2Name", Me.txbLID2Name.Text, "S", Nothing)
            subWriteBoolean("StrgLagerLID2Aktiv", Me.chbLID2Aktiv.Checked, "S", Nothing)

            subWriteString("StrgLagerLID3Name", Me.txbLID3Name.Text, "S", Nothing)
            subWriteBoolean("StrgLagerLID3Aktiv", Me.chbLID3Aktiv.Checked, "S", Nothing)

            subWriteString("StrgLagerLID4Name", Me.txbLID4Name.Text, "S", Nothing)
            subWriteBoolean("StrgLagerLID4Aktiv", Me.chbLID4Aktiv.Checked, "S", Nothing)

            subWriteString("StrgLagerLID5Name", Me.txbLID5Name.Text, "S", Nothing)
            subWriteBoolean("StrgLagerLID5Aktiv", Me.chbLID5Aktiv.Checked, "S", Nothing)

            ' Each quality field writes a name, a default value text and an active flag. No Click
            ' rule in this form chains QualID1 and QualID2 the way the storage names are chained.
            subWriteString("StrgLagerQualID1Name", Me.txbQualID1Name.Text, "S", Nothing)
            subWriteString("DefLagerQualID1", Me.txbQualID1DefWert.Text, "S", Nothing)
            subWriteBoolean("StrgLagerQualID1Aktiv", Me.chbQualID1Aktiv.Checked, "S", Nothing)

            subWriteString("StrgLagerQualID2Name", Me.txbQualID2Name.Text, "S", Nothing)
            subWriteString("DefLagerQualID2", Me.txbQualID2DefWert.Text, "S", Nothing)
            subWriteBoolean("StrgLagerQualID2Aktiv", Me.chbQualID2Aktiv.Checked, "S", Nothing)

            ' Both placeholder texts are stored as typed, and empty text is written as it is.
            subWriteString("DefPositionOhneAngabeText", Me.txbPositionOhneAngabeText.Text, "S", Nothing)
            subWriteString("DefQualitaetOhneAngabeText", Me.txbQualitaetOhneAngabeText.Text, "S", Nothing)

            '* Gültigkeiten-Aktiv Ja / Nein
            subWriteBoolean("StrgGueltigVonAktivAPS", Me.chbGueltigVonAktivAPS.Checked, "S", Nothing)
            ' The validity flags come in Von and Bis pairs, one pair for each short code in the
            ' key. Each flag is written on its own, so one of a pair can be on while the other is
            ' off.
            subWriteBoolean("StrgGueltigBisAktivAPS", Me.chbGueltigBisAktivAPS.Checked, "S", Nothing)
            subWriteBoolean("StrgGueltigVonAktivAR", Me.chbGueltigVonAktivAR.Checked, "S", Nothing)
            subWriteBoolean("StrgGueltigBisAktivAR", Me.chbGueltigBisAktivAR.Checked, "S", Nothing)
            subWriteBoolean("StrgGueltigVonAktivKP", Me.chbGueltigVonAktivKP.Checked, "S", Nothing)
            subWriteBoolean("StrgGueltigBisAktivKP", Me.chbGueltigBisAktivKP.Checked, "S", Nothing)
            subWriteBoolean("StrgGueltigVonAktivKR", Me.chbGueltigVonAktivKR.Checked, "S", Nothing)
            subWriteBoolean("StrgGueltigBisAktivKR", Me.chbGueltigBisAktivKR.Checked, "S", Nothing)
            subWriteBoolean("StrgGueltigVonAktivSP", Me.chbGueltigVonAktivSP.Checked, "S", Nothing)
            subWriteBoolean("StrgGueltigBisAktivSP", Me.chbGueltigBisAktivSP.Checked, "S", Nothing)
            subWriteBoolean("StrgGueltigVonAktivKAP", Me.chbGueltigVonAktivKAP.Checked, "S", Nothing)
            subWriteBoolean("StrgGueltigBisAktivKAP", Me.chbGueltigBisAktivKAP.Checked, "S", Nothing)
            subWriteBoolean("StrgGueltigVonAktivKAR", Me.chbGueltigVonAktivKAR.Checked, "S", Nothing)
            subWriteBoolean("StrgGueltigBisAktivKAR", Me.chbGueltigBisAktivKAR.Checked, "S", Nothing)

            '* Kaufmännische Default-Festlegung
            subWriteByte("DefAnzDezPreisNetto", CByte(Me.nupPreisNetto.Text), "S", Nothing)
            ' CDec parses with the current culture, so the decimal separator in the box must match
            ' it.
            subWriteDecimal("DefAnzDezPreisNettoWert", CDec(Me.nbPreisNetto.Text), "S", Nothing)

            ' CByte on the up-down's Text accepts only 0 to 255 and rounds fractions half to even.
            ' Text that does not parse aborts the remaining writes, just as for the start values.
            subWriteByte("DefAnzDezPreisBrutto", CByte(Me.nupPreisBrutto.Text), "S", Nothing)
            ' The Wert key stores the number box's content as a Decimal. The number of places that
            ' box shows was set from the matching up-down by subSettingsDezimalstellen.
            subWriteDecimal("DefAnzDezPreisBruttoWert", CDec(Me.nbPreisBrutto.Text), "S", Nothing)

            subWriteByte("DefAnzDezSumPreisNetto", CByte(Me.nupSumPreisNetto.Text), "S", Nothing)
            subWriteDecimal("DefAnzDezSumPreisNettoWert", CDec(Me.nbSumPreisNetto.Text), "S", Nothing)

            subWriteByte("DefAnzDezSumPreisBrutto", CByte(Me.nupSumPreisBrutto.Text), "S", Nothing)
            subWriteDecimal("DefAnzDezSumPreisBruttoWert", CDec(Me.nbSumPreisBrutto.Text), "S", Nothing)

            ' Rabatt writes both place counts first and both values after. A failing CByte on
            ' RabattEuro therefore leaves both Rabatt values unwritten.
            subWriteByte("DefAnzDezRabattProzent", CByte(Me.nupRabattProzent.Text), "S", Nothing)
            subWriteByte("DefAnzDezRabattEuro", CByte(Me.nupRabattEuro.Text), "S", Nothing)
            subWriteDecimal("DefAnzDezRabattProzentWert", CDec(Me.nbRabattProzent.Text), "S", Nothing)
            subWriteDecimal("DefAnzDezRabattEuroWert", CDec(Me.nbRabattEuro.Text), "S", Nothing)
            ' The two texts for prices and discounts without a quantity are written unconverted
            ' and cannot fail.
            subWriteString("DefPreiseOhneMengeText", Me.txbPreisOhneMengeText.Text, "S", Nothing)
            subWriteString("DefRabatteOhneMengeText", Me.txbRabattOhneMengeText.Text, "S", Nothing)

            ' The VAT place count and value come from the UStProzent controls but are stored under
            ' Mwst keys.
            subWriteByte("DefAnzDezMwst", CByte(Me.nupUStProzent.Text), "S", Nothing)
            subWriteDecimal("DefAnzDezMwstWert", CDec(Me.nbUStProzent.Text), "S", Nothing)
            ' The quantity controls nupMenge and nbMenge are stored under the BestandMenge keys.
            subWriteByte("DefAnzDezBestandMenge", CByte(Me.nupMenge.Text), "S", Nothing)
            subWriteDecimal("DefAnzDezBestandMengeWert", CDec(Me.nbMenge.Text), "S", Nothing)
            subWriteByte("DefAnzDezSkontoSatz", CByte(Me.nupSkontoProzent.Text), "S", Nothing)
            subWriteDecimal("DefAnzDezSkontoSatzWert", CDec(Me.nbSkontoProzent.Text), "S", Nothing)

            '* Artikel Eigenschaften
            subWriteBoolean("StrgMeVariabel", Me.chbStrgMeVariabel.Checked, "A", Nothing)
            ' This block switches back to the letter "A" and again passes the SelectedValues
            ' unconverted.
            subWriteInt32("DefArtikelRabattbasisIdent", Me.cbRabattBasis.SelectedValue, "A", Nothing)
            subWriteInt32("DefArtikelRabattverfahrenIdent", Me.cbRabattVerfahren.SelectedValue, "A", Nothing)
            subWriteInt32("DefArtikelRabattartIdent", Me.cbRabattArt.SelectedValue, "A", Nothing)
            subWriteByte("DefUmsatzsteuerNummer", Me.cbUmsatzsteuerNummer.SelectedValue, "A", Nothing)
            ' The article defaults are Checked states, which always convert cleanly.
            subWriteBoolean("DefArtikelAutoBestellung", Me.chbAutoBestellung.Checked, "A", Nothing)
            subWriteBoolean("DefArtikelAutoBestandsanpassung", Me.chbAutoBestandsanpassung.Checked, "A", Nothing)
            subWriteBoolean("DefArtikelBuchungUnterbestand", Me.chbBuchungUnterbestand.Checked, "A", Nothing)
            subWriteBoolean("DefArtikelLagerhaltig", Me.chbLagerhaltig.Checked, "A", Nothing)
            subWriteBoolean("DefArtikelProvisionierbar", Me.chbProvisionierbar.Checked, "A", Nothing)
            subWriteBoolean("DefArtikelSkontierbar", Me.chbSkontierbar.Checked, "A", Nothing)
            subWriteBoolean("DefArtikelRabatttierbar", Me.chbRabatttierbar.Checked, "A", Nothing)

            '* Sachbearbeiter
            subWriteInt16("DefSachbearbeiterIdent", Me.cbSachbearbeiter.SelectedValue, "A", Nothing)

            '* Sonstiges
            subWriteBoolean("DefAdresseUmsatzsteuerBefreit", Me.chbUmsatzsteuerbefreit.Checked, "A", Nothing)

            '* Positionszahlenartikel
            subWriteBoolean("DefSummenBild", Me.chbSummenBild.Checked, "A", Nothing)
            ' DefPosSpalteDrucken is read from a check box here. DefDruckPosSpalteDrucken is
            ' written separately further down from a radio button.
            subWriteBoolean("DefPosSpalteDrucken", Me.chbPosSpalteDrucken.Checked, "A", Nothing)

            ' From here the position-number settings use the letter "S". DefPosTZ is free text
            ' stored as typed.
            subWriteBoolean("DefPosMitHG", Me.chbDefPosMitHG.Checked, "S", Nothing)
            subWriteString("DefPosTZ", Me.txbDefPosTZ.Text, "S", Nothing)
            ' This converts the Text of the combo box, not SelectedValue, so typed text is
            ' converted as well. Anything that is not numeric or falls outside 0 to 255 aborts the
            ' remaining writes.
            subWriteByte("DefPosStellen", CByte(Me.cbDefPosStellen.Text), "S", Nothing)
            '... Nur numerisch, nur Großbuchstaben
            subWriteBoolean("DefPosNumericOnly", Me.rbNumerisch.Checked, "S", Nothing)
            ' Leading zero and auto numbering are independent Booleans. No rule in this method
            ' ties them to DefPosNumericOnly.
            subWriteBoolean("DefPosLeadingZero", Me.chbDefPosLeadingZero.Checked, "S", Nothing)
            subWriteBoolean("DefPosAutoNum", Me.chbDefPosAutoNum.Checked, "S", Nothing)
            ' Like DefPosStellen, this converts the combo's Text with CByte, so typed text outside
            ' 0 to 255 stops the remaining writes.
            subWriteByte("DefPosNumericStufung", CByte(Me.cbDefPosStufung.Text), "S", Nothing)
            ' CShort limits the position start value to -32768 to 32767.
            subWriteInt16("DefPosStartwert", CShort(Me.txbDefPosStartwert.Text), "S", Nothing)
            ' DefPosCapitalsOnly comes from a check box, while DefPosNumericOnly comes from a
            ' radio button. Both can therefore be True at once.
            subWriteBoolean("DefPosCapitalsOnly", Me.chbDefPosCapitalsOnly.Checked, "S", Nothing)

            '* DB-Felder
            subWriteBoolean("DefAdresseTyp", Me.rbTypAdressenPrivat.Checked, "A", Nothing)
            ' Only one option of each radio group is stored. DefAdresseTyp is True when Privat is
            ' checked, and any other choice in that group writes False.
            subWriteBoolean("DefArtikelInfobasis", Me.rbInfobasisArtikelOriginal.Checked, "A", Nothing)
            subWriteBoolean("DefArtikelEinheiten", Me.rbEinheitenArtikelStandard.Checked, "A", Nothing)

            '* Settings Druck schreiben
            subWriteString("DefDruckRTFInformationsblock", Me.rtbInformationsBlock.Rtf, "S", Nothing)
            ' The Rtf property returns the formatted RTF markup, not plain text, so fonts and
            ' embedded pictures travel inside the string.
            subWriteString("DefDruckRTFKopfgrafikErsteSeite", Me.rtbKopfgrafikErsteSeite.Rtf, "S", Nothing)
            subWriteString("DefDruckRTFKopfgrafikFolgeseiten", Me.rtbKopfgrafikFolgeseiten.Rtf, "S", Nothing)
            subWriteString("DefDruckRTFFussgrafik", Me.rtbFussGrafik.Rtf, "S", Nothing)
            ' The return address and the separator text are stored unchanged, including line
            ' breaks.
            subWriteString("DefDruckRuecksendeAdresse", Me.txbDefDruckRuecksendeAdresse.Text, "S", Nothing)
            subWriteString("DefDruckTrennerGueteTon", Me.txbDefTrennerGueteTon.Text, "S", Nothing)

            '* Nur Bool, nur Vorschläge für Rest
            subWriteBoolean("DefDruckRSADrucken", Me.rbRSAJa.Checked, "S", Nothing)
            ' Each "Ja" radio button is stored as True when it is checked. Choosing the other
            ' button of its pair writes False.
            subWriteBoolean("DefDruckAdresseDrucken", Me.rbAdresseJa.Checked, "S", Nothing)
            subWriteBoolean("DefDruckPosSpalteDruckenSys", Me.rbSysPosSpalteJa.Checked, "S", Nothing)
            subWriteBoolean("DefDruckPosSpalteDruckenChgSys", Me.rbSysPosSpalteChgJa.Checked, "S", Nothing)

            ' These two print choices use the letter "A", unlike the "S" print keys around them.
            subWriteBoolean("DefDruckPosSpalteDrucken", Me.rbPosSpalteJa.Checked, "A", Nothing)
            subWriteBoolean("DefDruckVorschau", Me.rbVorschauJa.Checked, "A", Nothing)

            '* Vorschläge übernehmen
            subWriteBoolean("DefDruck1SeiteIntern", Me.chb1SeiteIntern.Checked, "S", Nothing)
            ' Internal and external variants are separate flags for the first page, the following
            ' pages and the footer, six writes in all.
            subWriteBoolean("DefDruck1SeiteExtern", Me.chb1SeiteExtern.Checked, "S", Nothing)
            subWriteBoolean("DefDruckFolgeseitenIntern", Me.chbFolgeseitenIntern.Checked, "S", Nothing)
            subWriteBoolean("DefDruckFolgeseitenExtern", Me.chbFolgeseitenExtern.Checked, "S", Nothing)
            subWriteBoolean("DefDruckFussIntern", Me.chbFussIntern.Checked, "S", Nothing)
            subWriteBoolean("DefDruckFussExtern", Me.chbFussExtern.Checked, "S", Nothing)

            '* nur Bool; Nur Belegdruck wichtig
            subWriteBoolean("DefDruck1SeiteDrucken", Me.rb1SeiteDruckenJa.Checked, "S", Nothing)
            ' Only the "Ja" state of each print radio group is stored, as above.
            subWriteBoolean("DefDruckFolgeseitenDrucken", Me.rbFolgeseitenDruckenJa.Checked, "S", Nothing)
            subWriteBoolean("DefDruckFussDrucken", Me.rbFussDruckenJa.Checked, "S", Nothing)
            subWriteBoolean("DefDruckInfoblockDrucken", Me.rbInfoblockDruckenJa.Checked, "S", Nothing)

            '* Nummernkreise Längen speichern (global für IstVonBis)
            subWriteInt32("StrgNumKreisAdressenFormatLang", Me.txbNKVonAdressen.Text.Length, "S", Nothing)
            ' Each stored length is the character count of the range-from box, which the format
            ' handler fills from element 2. For example, "000100" stores 6. These lines cannot
            ' throw, but they run last, so any earlier conversion failure leaves every length
            ' unwritten.
            subWriteInt32("StrgNumKreisArtikelFormatLang", Me.txbNKVonArtikel.Text.Length, "S", Nothing)
            subWriteInt32("StrgNumKreisLieferantenFormatLang", Me.txbNKVonLieferanten.Text.Length, "S", Nothing)
            subWriteInt32("StrgNumKreisRechnungenFormatLang", Me.txbNKVonRechnungen.Text.Length, "S", Nothing)
            subWriteInt32("StrgNumKreisGutschriftenFormatLang", Me.txbNKVonGutschriften.Text.Length, "S", Nothing)
            subWriteInt32("StrgNumKreisAuftBestFormatLang", Me.txbNKVonAuftBest.Text.Length, "S", Nothing)
            subWriteInt32("StrgNumKreisAngeboteFormatLang", Me.txbNKVonAngebote.Text.Length, "S", Nothing)
            subWriteInt32("StrgNumKreisBestellungenFormatLang", Me.txbNKVonBestellungen.Text.Length, "S", Nothing)
            subWriteInt32("StrgNumKreisLScheineFormatLang", Me.txbNKVonLScheine.Text.Length, "S", Nothing)

        Catch ex As Exception
            ' Only the first failure is reported. Keys written before it stay written, and nothing
            ' here undoes them.
            fctShowMessageError({Me.Name, "subSchreibenSettings", Err.Number, Err.Description, "Schreiben der Settings in DB nicht möglich"},
                                "Settings schreiben",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error,
                                MessageBoxDefaultButton.Button1)
        End Try
    End Sub

#End Region


#End Region

    ''' <summary>
    ''' Ort, Postleitzahl and Land are all set to the same key, so the three lists must share one
    ''' ident per place. Picking a place then shows its postcode and its country. The IsNumeric
    ''' check skips values that are not keys, such as a DataRowView or Nothing, which SelectedValue
    ''' can hold while a list is still being bound.
    ''' </summary>
    Private Sub cbOrt_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbOrt.SelectedValueChanged
        ' IsNumeric also accepts numeric strings, so a key held as text such as "12" still passes
        ' and CInt turns it into 12.
        If IsNumeric(cbOrt.SelectedValue) Then
            ' A fractional numeric value would be rounded half to even by CInt, and one beyond the
            ' Integer range throws. With no Try here, that exception leaves the event handler.
            Dim intKey As Integer = CInt(cbOrt.SelectedValue)
            ' The postcode box is set before the country box. If either list has no item with this
            ' ident, that box does not show the place's postcode or country.
            cbPostleitzahl.SelectedValue = intKey
            cbLand.SelectedValue = intKey
        End If
    End Sub

    ''' <summary>
    ''' fctCheckNummernFormat returns an indexed result. Element 1 fills the preview, elements 2 and
    ''' 3 fill the from and to boxes, and a non-empty element 0 replaces the preview. The access is
    ''' late bound under Option Strict Off, and this handler has no Try, so a missing index throws
    ''' straight out of the event.
    ''' </summary>
    Private Sub txbFormatAdressen_TextChanged(sender As Object, e As EventArgs) Handles txbFormatAdressen.TextChanged
        ' This handler writes only the preview, range and start boxes, never txbFormatAdressen, so
        ' setting them does not raise this TextChanged again.
        Dim objNK As Object = fctCheckNummernFormat(txbFormatAdressen.Text)
        txbVorschauAdressen.Text = objNK(1)
        ' subSchreibenSettings stores the length of this box as StrgNumKreisAdressenFormatLang.
        ' Element 2 therefore sets both the start value and that stored length.
        txbNKVonAdressen.Text = objNK(2)
        txbNKBisAdressen.Text = objNK(3)
        ' Element 0 must be a string, because Nothing makes the late-bound Length call throw. The
        ' order matters: the preview gets element 1 first and is replaced only when element 0 has
        ' text.
        If objNK(0).length > 0 Then
            txbVorschauAdressen.Text = objNK(0)
        End If
        ' Every format change resets the start value to the first number of the range, so a start
        ' value typed by hand is discarded. subSchreibenSettings converts this box with CInt, so
        ' element 2 must be numeric text that fits an Integer.
        txbStartwertAdressen.Text = objNK(2)

    End Sub

End Class
