' Binds the single-article form's controls to the current article row and its unit rows, and saves
' the form's layout to settings. subDatenBindung runs either as a full pass or as a partial pass.
' A full pass falls through every block, from the header fields to the unit flags. A partial pass
' jumps to one lookup combo box, rebuilds its list and binding, and returns. Header, discount,
' cash-discount and commission fields follow bsArtikel over the Artikel table of dsArtikelSng,
' while the quantity, unit and unit-flag controls follow bsMeStaffel, and the lookup lists come
' from dsCrossRefArtikel and dsCrossRefZusatz. subSchreibenSettings writes size, location,
' splitter distances and grid column layouts under keys prefixed with frmArtikelSng_. Option
' Compare Text makes the plain = tests on the field name case-insensitive, so they agree with the
' upper-cased Select Case, and both methods report any exception through fctShowMessageError
' instead of passing it on.
Option Compare Text
Option Explicit On
Option Infer Off

Imports NullDate = System.DateTime
Imports NullString = System.String
Imports NullBoolean = System.Boolean
Imports NullLong = System.Int32
Imports System.Text
Imports NumericBox
Imports DataGridViewNullableDateTimePickerColumn
Imports myDateTextbox
Imports NullableDateTimePicker
Imports ElroNix.modDB
Imports ElroNix.modFunktionen
Imports ElroNix.modTexte
Imports ElroNix.modVariablen
Imports ElroNix.modDialoge
Imports ElroNix.modErrorHandler
Imports ElroNix.modSettings
Imports ElroNix.modSqlStatements_Artikel


Partial Public Class frmArtikelSng
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Binds controls either for one field name or, with an empty name, for the whole form. A name
    ''' matching a case picks the label where its block starts. The blocks then run top to bottom,
    ''' each ending with a test on the name, so a partial call stops after its own block while an
    ''' empty or unknown name passes through all of them. An unknown non-empty name keeps the
    ''' existing bsArtikel but still takes the full path.
    ''' </summary>
    Public Sub subDatenBindung(ByVal strFeldname As String)
        Try
            ' The full binding (empty name, from Load) creates a new BindingSource for this form; a
            ' rebind of one list reuses it, so the list refers to the same instance as the other
            ' controls. A control property that is already bound throws on a second Add, which ends
            ' up in the Catch below.
            If Me.bsArtikel Is Nothing OrElse strFeldname.Length = 0 Then Me.bsArtikel = New BindingSource()
            ' DataMember is set before DataSource; the BindingSource resolves the Artikel table
            ' once the DataSet is assigned, and on a rebind both are set again on the reused
            ' instance.
            Me.bsArtikel.DataMember = "Artikel"
            Me.bsArtikel.DataSource = dsArtikelSng
            ' A Nothing name fails in the Length test above or, when bsArtikel is still Nothing,
            ' here, and is reported by the Catch; upper-casing makes the case labels match any
            ' spelling.
            Select Case strFeldname.ToUpper()
                ' ARTIKELSTATUS needs no jump because its block directly follows the Select, so it
                ' drops into it and leaves after it.
                Case "ARTIKELSTATUS"
                Case "WARENGRUPPE"
                    ' Each jump rebinds one lookup list and exits right after it.
                    GoTo lblWarengruppe
                Case "SMLARTIKEL"
                    GoTo lblFENBETOArtikel
                Case "VKME"
                    GoTo lblVKMe
                Case "EKME"
                    GoTo lblEKMe
                Case "LAGERME"
                    GoTo lblLagerMe
                Case "FLAECHEME"
                    GoTo lblFlaecheMe
                Case "GEWICHTME"
                    GoTo lblGewichtMe
                Case "VOLUMENME"
                    GoTo lblVolumenMe
                Case "ANZAHLME"
                    GoTo lblAnzahlMe
                Case "ANZAHLMEPRO"
                    GoTo lblAnzahlMePro
                Case "UMSATZSTEUER"
                    GoTo lblUmsatzsteuer
                Case Else
                    'Artikeldaten eintragen
                    Me._01txbArtikelnummer.DataBindings.Add("Text", Me.bsArtikel, "Artikelnummer")

                    ' The number box is cleared after its binding is added, because adding the
                    ' binding copies the current row's value into the box and would overwrite an
                    ' earlier clear. The "NEW" test ignores case under Option Compare Text.
                    If Me.strAktion = "NEW" Then
                        Me._01txbArtikelnummer.Text = ""
                    End If
                    Me._01txbMatchcode.DataBindings.Add("Text", Me.bsArtikel, "Matchcode")
                    Me.rbOriginal.DataBindings.Add("Checked", Me.bsArtikel, "InfoBasis")
                    ' Unlike InfoBasis above, this binding has formatting enabled, so the column
                    ' value goes through the binding's type conversion on its way to Checked.
                    Me.rbMeStaffelAktiv_Staffel.DataBindings.Add("Checked", Me.bsArtikel, "MeStaffelAktiv", True)
            End Select

            ' Every lookup combo box below is filled the same way. DisplayMember and ValueMember
            ' are set before DataSource, so the list is built with the right columns, and
            ' BeginUpdate/EndUpdate hold off repainting meanwhile. Only then is SelectedValue
            ' bound, so the selection follows the ident in the current row.
            With Me.cbArtikelStatus
                .BeginUpdate()
                .DisplayMember = "Artikelstatus"
                .ValueMember = "ArtikelstatusIdent"
                .DataSource = modDB.dsCrossRefArtikel.Tables("Artikelstatus")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", Me.bsArtikel, "ArtikelstatusIdent")
            End With
            ' When the row's ident matches no list entry, for example a null ident, the box shows
            ' nothing (-1) and the first lookup row is selected instead. With an empty lookup
            ' table this assignment throws, and the Catch skips every later binding.
            If Me.cbArtikelStatus.SelectedIndex = -1 Then
                Me.cbArtikelStatus.SelectedIndex = 0
            End If
            ' This test and the matching ones after each block accept the name in any case, so
            ' "artikelstatus" stops here just as the Select matched it.
            If strFeldname = "ARTIKELSTATUS" Then Exit Sub

' Jump target for WARENGRUPPE; a full pass reaches it by falling through from the status block.
lblWarengruppe:
            'Warengruppen
            With Me.cbWarenGruppe
                .BeginUpdate()
                .DisplayMember = "WarenGruppe"
                .ValueMember = "WarenGruppenIdent"
                .DataSource = modDB.dsCrossRefArtikel.Tables("Warengruppen")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", Me.bsArtikel, "WarenGruppenIdent")
            End With
            If Me.cbWarenGruppe.SelectedIndex = -1 Then
                Me.cbWarenGruppe.SelectedIndex = 0
            End If
            If strFeldname = "WARENGRUPPE" Then Exit Sub

' The SMLARTIKEL case jumps here, so that name is the one that rebinds the FENBETO list.
lblFENBETOArtikel:
            'FENBETO Artikel 
            With Me.cbFENBETO
                .BeginUpdate()
                .DisplayMember = "Bezeichnung"
                .ValueMember = "FENBETOIdent"
                .DataSource = modDB.dsCrossRefArtikel.Tables("FENBETOArtikel")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", Me.bsArtikel, "FENBETOIdent")
            End With
            If Me.cbFENBETO.SelectedIndex = -1 Then
                Me.cbFENBETO.SelectedIndex = 0
            End If
            ' From here to lblVKMe the code runs only in a full pass, since every partial case
            ' that can reach this line stops at this test or earlier.
            If strFeldname = "SMLARTIKEL" Then Exit Sub

            'Infos
            Me.txbArtikelbezeichnung1.DataBindings.Add("Text", Me.bsArtikel, "Artikelbezeichnung1")
            Me.txbArtikelbezeichnung2.DataBindings.Add("Text", Me.bsArtikel, "Artikelbezeichnung2")
            Me.txbSerienbezeichnung.DataBindings.Add("Text", Me.bsArtikel, "Serienbezeichnung")
            ' Both rich text boxes bind Rtf, not Text, so their columns hold RTF markup and
            ' formatting survives the round trip.
            Me.rtbArtBeschreibung.DataBindings.Add("Rtf", Me.bsArtikel, "Beschreibung")
            Me.txbInterneArtikelbezeichnung1.DataBindings.Add("Text", Me.bsArtikel, "InterneArtikelbezeichnung1")
            Me.txbInterneArtikelbezeichnung2.DataBindings.Add("Text", Me.bsArtikel, "InterneArtikelbezeichnung2")
            Me.rtbInterneArtBeschreibung.DataBindings.Add("Rtf", Me.bsArtikel, "InterneBeschreibung")
            Me.chbDrucken.DataBindings.Add("Checked", Me.bsArtikel, "DruckenBeschreibung")
            Me.chbDruckenIntern.DataBindings.Add("Checked", Me.bsArtikel, "DruckenBeschreibungIntern")
            Me.chbAutoBestellung.DataBindings.Add("Checked", Me.bsArtikel, "AutoBestellung")
            Me.chbBuchungUnterbestand.DataBindings.Add("Checked", Me.bsArtikel, "BuchungUnterbestand")
            Me.chbAutoBestandsanpassung.DataBindings.Add("Checked", Me.bsArtikel, "AutoBestandsanpassung")
            ' Bemerkung names its update mode explicitly. Formatting is off, and the value is
            ' written back to the row when the box validates.
            Me._10txbBemerkung.DataBindings.Add("Text", Me.bsArtikel, "Bemerkung",
                    False, System.Windows.Forms.DataSourceUpdateMode.OnValidation)

            'Artikelrabatte
            Me.chbRabatt.DataBindings.Add("Checked", Me.bsArtikel, "Artikelrabatt")
            ' The date boxes bind DBValue, with formatting enabled like the MeStaffelAktiv radio
            ' button above.
            Me.dtxbRabattVon.DataBindings.Add("DBValue", Me.bsArtikel, "ArtikelrabattVon", True)
            Me.dtxbRabattBis.DataBindings.Add("DBValue", Me.bsArtikel, "ArtikelrabattBis", True)

            'Skonto
            Me.chbSkonto.DataBindings.Add("Checked", Me.bsArtikel, "Skonto")
            Me.dtxbSkontoVon.DataBindings.Add("DBValue", Me.bsArtikel, "SkontoVon", True)
            Me.dtxbSkontoBis.DataBindings.Add("DBValue", Me.bsArtikel, "SkontoBis", True)

            'Provision
            Me.chbProvision.DataBindings.Add("Checked", Me.bsArtikel, "Provision")
            Me.dtxbProvisionVon.DataBindings.Add("DBValue", Me.bsArtikel, "ProvisionVon", True)
            Me.dtxbProvisionBis.DataBindings.Add("DBValue", Me.bsArtikel, "ProvisionBis", True)

            'Lagerdaten
            Me.chbLagerhaltig.DataBindings.Add("Checked", Me.bsArtikel, "Lagerhaltig")

' Jump target for VKME; in a full pass this and the following lookup blocks run right after the
' Lagerdaten binding.
lblVKMe:
            'VK ME
            Dim dv As New DataView(modDB.dsCrossRefArtikel.Tables("MeVK"))
            ' The filter hides units whose MeGruppe is 'Sonstige'. EK and Lager use the same
            ' filter; the Flaeche, Gewicht, Volumen, Anzahl and AnzahlPro lists do not.
            dv.RowFilter = "Not (MeGruppe = 'Sonstige')"
            With Me.cbVKMe
                .BeginUpdate()
                .DisplayMember = "MeBezeichnung"
                .ValueMember = "MeIdent"
                .DataSource = dv
                .EndUpdate()
                .DataBindings.Add("SelectedValue", Me.bsArtikel, "VKMeIdent")
            End With
            If Me.cbVKMe.SelectedIndex = -1 Then
                Me.cbVKMe.SelectedIndex = 0
            End If
            If strFeldname = "VKME" Then Exit Sub

lblEKMe:
            'EK ME
            Me.dvEK = New DataView(modDB.dsCrossRefArtikel.Tables("MeEK"))
            Me.dvEK.RowFilter = "Not (MeGruppe = 'Sonstige')"
            With Me.cbEKMe
                .BeginUpdate()
                .DisplayMember = "MeBezeichnung"
                .ValueMember = "MeIdent"
                .DataSource = Me.dvEK
                .EndUpdate()
                .DataBindings.Add("SelectedValue", Me.bsArtikel, "EKMeIdent")
            End With
            If Me.cbEKMe.SelectedIndex = -1 Then
                Me.cbEKMe.SelectedIndex = 0
            End If
            If strFeldname = "EKME" Then Exit Sub

lblLagerMe:
            'Lager ME
            Me.dvLager = New DataView(modDB.dsCrossRefArtikel.Tables("MeLager"))
            Me.dvLager.RowFilter = "Not (MeGruppe = 'Sonstige')"
            With Me.cbLagerMe
                .BeginUpdate()
                .DisplayMember = "MeBezeichnung"
                .ValueMember = "MeIdent"
                .DataSource = Me.dvLager
                .EndUpdate()
                .DataBindings.Add("SelectedValue", Me.bsArtikel, "LagerMeIdent")
            End With
            If Me.cbLagerMe.SelectedIndex = -1 Then
                Me.cbLagerMe.SelectedIndex = 0
            End If
            If strFeldname = "LAGERME" Then Exit Sub

' Jump target for FLAECHEME. From here through AnzahlMePro, SelectedValue binds to bsMeStaffel,
' not bsArtikel. This method never creates bsMeStaffel, so these bindings use whatever instance
' the form holds at call time.
lblFlaecheMe:
            'Flaeche ME
            With Me.cbFlaecheMeIdent
                .BeginUpdate()
                ' These unit lists display MeBezeichnungKurz, whereas the VK, EK and Lager lists
                ' display MeBezeichnung.
                .DisplayMember = "MeBezeichnungKurz"
                .ValueMember = "MeIdent"
                .DataSource = modDB.dsCrossRefArtikel.Tables("MeFlaeche")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", Me.bsMeStaffel, "FlaecheMeIdent")
            End With
            If Me.cbFlaecheMeIdent.SelectedIndex = -1 Then
                Me.cbFlaecheMeIdent.SelectedIndex = 0
            End If
            If strFeldname = "FLAECHEME" Then Exit Sub

lblGewichtMe:
            'Gewicht ME
            With Me.cbGewichtMeIdent
                .BeginUpdate()
                .DisplayMember = "MeBezeichnungKurz"
                .ValueMember = "MeIdent"
                .DataSource = modDB.dsCrossRefArtikel.Tables("MeGewicht")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", Me.bsMeStaffel, "GewichtMeIdent")
            End With
            If Me.cbGewichtMeIdent.SelectedIndex = -1 Then
                Me.cbGewichtMeIdent.SelectedIndex = 0
            End If
            If strFeldname = "GEWICHTME" Then Exit Sub

lblVolumenMe:
            'Volumen ME
            With Me.cbVolumenMeIdent
                .BeginUpdate()
                .DisplayMember = "MeBezeichnungKurz"
                .ValueMember = "MeIdent"
                .DataSource = modDB.dsCrossRefArtikel.Tables("MeVolumen")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", Me.bsMeStaffel, "VolumenMeIdent")
            End With
            If Me.cbVolumenMeIdent.SelectedIndex = -1 Then
                Me.cbVolumenMeIdent.SelectedIndex = 0
            End If
            If strFeldname = "VOLUMENME" Then Exit Sub

lblAnzahlMe:
            'Anzahl ME
            Me.dvAnzMeIdent = New DataView(modDB.dsCrossRefArtikel.Tables("MeAlle"))
            With Me.cbAnzahlMeIdent
                .BeginUpdate()
                .DisplayMember = "MeBezeichnungKurz"
                .ValueMember = "MeIdent"
                .DataSource = Me.dvAnzMeIdent
                .EndUpdate()
                .DataBindings.Add("SelectedValue", Me.bsMeStaffel, "AnzahlMeIdent")
            End With
            If Me.cbAnzahlMeIdent.SelectedIndex = -1 Then
                Me.cbAnzahlMeIdent.SelectedIndex = 0
            End If
            If strFeldname = "ANZAHLME" Then Exit Sub

lblAnzahlMePro:
            'Anzahl ME pro
            With Me.cbAnzahlMeIdentPro
                .BeginUpdate()
                .DisplayMember = "MeBezeichnungKurz"
                .ValueMember = "MeIdent"
                .DataSource = modDB.dsCrossRefArtikel.Tables("MeAnzahlPro")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", Me.bsMeStaffel, "AnzahlMeIdentPro")
            End With
            If Me.cbAnzahlMeIdentPro.SelectedIndex = -1 Then
                Me.cbAnzahlMeIdentPro.SelectedIndex = 0
            End If
            If strFeldname = "ANZAHLMEPRO" Then Exit Sub

' Umsatzsteuer is the last block a partial pass can reach, and it binds against bsArtikel again.
lblUmsatzsteuer:
            'Umsatzsteuer
            With Me.cbUmsatzsteuer
                .BeginUpdate()
                .DisplayMember = "Umsatzsteuersatz"
                .ValueMember = "UmsatzsteuerNummer"
                .DataSource = modDB.dsCrossRefArtikel.Tables("Umsatzsteuer")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", Me.bsArtikel, "UmsatzsteuerNummer")
            End With
            If Me.cbUmsatzsteuer.SelectedIndex = -1 Then
                Me.cbUmsatzsteuer.SelectedIndex = 0
            End If
            ' Past this test only a full pass continues, binding the three discount lookups and
            ' the bsMeStaffel fields.
            If strFeldname = "UMSATZSTEUER" Then Exit Sub

            'Rabattbasis
            With Me.cbRabattBasis
                .BeginUpdate()
                .DisplayMember = "RabattBasis"
                .ValueMember = "RabattBasisIdent"
                ' The discount lookups read from dsCrossRefZusatz rather than dsCrossRefArtikel,
                ' and their selected values go into the Artikelrabatt columns of the article row.
                .DataSource = modDB.dsCrossRefZusatz.Tables("RabattBasen")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", Me.bsArtikel, "ArtikelrabattBasis")
            End With
            If Me.cbRabattBasis.SelectedIndex = -1 Then
                Me.cbRabattBasis.SelectedIndex = 0
            End If

            'Rabattverfahren
            With Me.cbRabattVerfahren
                .BeginUpdate()
                .DisplayMember = "RabattVerfahren"
                .ValueMember = "RabattVerfahrenIdent"
                .DataSource = modDB.dsCrossRefZusatz.Tables("RabattVerfahren")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", Me.bsArtikel, "ArtikelrabattVerfahren")
            End With
            If Me.cbRabattVerfahren.SelectedIndex = -1 Then
                Me.cbRabattVerfahren.SelectedIndex = 0
            End If

            'Rabattart
            With Me.cbRabattArt
                .BeginUpdate()
                .DisplayMember = "RabattArt"
                .ValueMember = "RabattArtIdent"
                .DataSource = modDB.dsCrossRefZusatz.Tables("RabattArten")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", Me.bsArtikel, "ArtikelrabattArt")
            End With
            If Me.cbRabattArt.SelectedIndex = -1 Then
                Me.cbRabattArt.SelectedIndex = 0
            End If

            'NumericBoxe
            Me._03nbFlaeche.DataBindings.Add("Text", Me.bsMeStaffel, "Flaeche")
            ' These numeric boxes bind Text, with formatting off, to the current bsMeStaffel row,
            ' so Flaeche, Gewicht, Volumen and Anzahl change with that source's position, not the
            ' article's.
            Me._03nbGewicht.DataBindings.Add("Text", Me.bsMeStaffel, "Gewicht")
            Me._03nbVolumen.DataBindings.Add("Text", Me.bsMeStaffel, "Volumen")
            Me._03nbAnzahl.DataBindings.Add("Text", Me.bsMeStaffel, "Anzahl")

            'ME-Kennzeichen
            Me.chbVKMe.DataBindings.Add("Checked", Me.bsMeStaffel, "VKMe")
            ' The VKMe, EKMe and LagerMe check boxes also follow bsMeStaffel and are the last
            ' bindings of a full pass.
            Me.chbEKMe.DataBindings.Add("Checked", Me.bsMeStaffel, "EKMe")
            Me.chbLagerMe.DataBindings.Add("Checked", Me.bsMeStaffel, "LagerMe")
 
        Catch ex As Exception
            ' Err is filled from the caught exception, so Err.Number and Err.Description describe
            ' ex. The array holds form name, method name, number, description and a fixed text for
            ' fctShowMessageError. Bindings added before the failure stay in place.
            Dim strErrMsg(4) As String
            strErrMsg(0) = Me.Name
            strErrMsg(1) = "subDatenbindung"
            strErrMsg(2) = Err.Number
            strErrMsg(3) = Err.Description
            strErrMsg(4) = "Datenbindung nicht möglich"
            fctShowMessageError(strErrMsg, "Datenbindung", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub
    ''' <summary>
    ''' Saves the form's current layout. Size and location are written first, then splitter
    ''' distances, then one string per grid describing its columns. Every write passes "A"c and
    ''' Nothing as its last two arguments.
    ''' </summary>
    Public Sub subSchreibenSettings()
        Dim strKey, strKeyColSI As String
        Dim e As Integer
        Dim strbDGSI, strbDGSILager, strbDGSILagerAusnahmen, strbDGSINotizen, strbDGSISonderPreise As StringBuilder
        Dim strbDGSIKundenPreise, strbDGSIArtikelPreiseStd, strbDGSIArtikelRabatte, strbDGSIArtikelVarianten As StringBuilder
        Dim strKeyMEMM_SD, strKeyHMM_MEMM_SD, strKeyHMM_MEMM_Panel2MinSize As String
        Dim intSplitterdistance As Integer
        Dim strErrMsg(4) As String
        Dim strErrCapt As String

        ' While bolSizeReset is True the method returns before writing, so the stored values stay
        ' untouched.
        If bolSizeReset = True Then
            Exit Sub
        End If

        ' The first exception ends the whole save; values written before it stay written and later
        ' ones are skipped.
        Try
            'Größe und Position des Formulars sichern
            subWriteSize("frmArtikelSng_Size", Me.Size, "A"c, Nothing)
            subWritePoint("frmArtikelSng_Location", Me.Location, "A"c, Nothing)

            'Splitterpositionen pro FENBETO sichern
            If Me.tcStammdaten.TabPages.ContainsKey("FENBETODaten") AndAlso Me.cbFENBETO.SelectedValue > 0 Then
                ' The key embeds the FENBETO ident, so each FENBETO keeps its own layout. Ident 3 gives
                ' "frmArtikelSng_FENBETO_3_scMerkmalen_Daten_SD".
                strKeyMEMM_SD = "frmArtikelSng_FENBETO_" & Me.cbFENBETO.SelectedValue.ToString & "_scMerkmalen_Daten_SD"
                strKeyHMM_MEMM_SD = "frmArtikelSng_FENBETO_" & Me.cbFENBETO.SelectedValue.ToString & "_scHMM_MeMM_SD"
                strKeyHMM_MEMM_Panel2MinSize = "frmArtikelSng_FENBETO_" & Me.cbFENBETO.SelectedValue.ToString & "_scHMM_MeMM_Panel2MinSize"
                intSplitterdistance = Me.scMerkmalen_Daten.SplitterDistance
                subWriteInt32(strKeyMEMM_SD, intSplitterdistance, "A"c, Nothing)
                subWriteInt32(strKeyHMM_MEMM_SD, Me.scHMM_MeMM.SplitterDistance, "A"c, Nothing)
                ' A collapsed Panel2 is stored with a fixed minimum of 10; otherwise the current
                ' width of Panel2 is stored.
                If Me.scHMM_MeMM.Panel2Collapsed Then
                    subWriteInt32(strKeyHMM_MEMM_Panel2MinSize, 10, "A"c, Nothing)
                Else
                    ' Panel2's width is what remains right of the splitter. A Width of 800,
                    ' SplitterWidth 4 and SplitterDistance 500 give 800 - 4 - 500 = 296.
                    subWriteInt32(strKeyHMM_MEMM_Panel2MinSize, Me.scHMM_MeMM.Width - Me.scHMM_MeMM.SplitterWidth - Me.scHMM_MeMM.SplitterDistance, "A"c, Nothing)
                End If
            End If
            ' These splitters are saved on every call, under fixed keys, whether or not the
            ' FENBETODaten tab exists.
            subWriteInt32("frmArtikelSng_scStrgRabatt__Skonto_SD", Me.scStrgRabatt__Skonto.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmArtikelSng_scStrgSkonto__Provision_SD", Me.scStrgSkonto__Provision.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmArtikelSng_scLager_SD", Me.scLager.SplitterDistance, "A"c, Nothing)
            ' This key and frmArtikelSng_scMeStd_VK__Rest_SD below both receive the distance of
            ' scMeStd_VK__Rest.
            subWriteInt32("frmArtikelSng_scArtikelMe_SD", Me.scMeStd_VK__Rest.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmArtikelSng_scArtikelVarianten_SD", Me.scArtikelVarianten.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmArtikelSng_scKlassifizierung_SD", Me.scKlassifizierung.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmArtikelSng_scKlassGruppenFelder_SD", Me.scKlassGruppenFelder.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmArtikelSng_scKlassifizierungSteuerung_SD", Me.scKlassifizierungSteuerung.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmArtikelSng_scArtikelTabs_SD", Me.scArtikelTabs.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmArtikelSng_scArtikelnrMatchcode_SD", Me.scArtikelnrMatchcode.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmArtikelSng_scKopfdaten_SD", Me.scKopfdaten.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmArtikelSng_scBasisDaten_SD", Me.scBasisdaten.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmArtikelSng_scMeStaffel_SD", Me.scMeStaffel.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmArtikelSng_scMeStaffelLinks_SD", Me.scMeStaffelLinks.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmArtikelSng_scMeStaffelRechts_SD", Me.scMeStaffelRechts.SplitterDistance, "A"c, Nothing)
            ' The key spells "Grouped" while the control is scGroupdAdressen; the key string is
            ' what identifies the value in the settings.
            subWriteInt32("frmArtikelSng_scGroupedAdressen__KdPreise_SD", Me.scGroupdAdressen__KdPreise.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmArtikelSng_scMeStd_VK__Rest_SD", Me.scMeStd_VK__Rest.SplitterDistance, "A"c, Nothing)
            subWriteInt32("frmArtikelSng_scMeStd_EK__Lager_SD", Me.scMeStd_EK__Lager.SplitterDistance, "A"c, Nothing)

            'DGV-Spalten sichern
            strKeyColSI = "frmArtikelSng_dgvArtikelVarianten_SI"
            ' Each grid's layout becomes one string of Name:DisplayIndex:Width entries joined by
            ' ";", in column collection order. Two columns, colA shown second at width 120 and
            ' colB shown first at width 80, give "colA:1:120;colB:0:80". The counter e puts the
            ' separator before every entry but the first, and a grid with no columns writes an
            ' empty string. The capacity of 2000 is only a starting size.
            strbDGSI = New StringBuilder(2000)
            e = 0
            For Each dgvc As DataGridViewColumn In Me.dgvArtikelVarianten.Columns
                e += 1
                If e <> 1 Then strbDGSI.Append(";")
                strbDGSI.Append(dgvc.Name.ToString & ":" & dgvc.DisplayIndex.ToString & ":" & dgvc.Width.ToString)
            Next
            subWriteString(strKeyColSI, strbDGSI.ToString, "A"c, Nothing)

            ' Same format for dgvLager under its own key; the blocks that follow repeat it for the
            ' other grids, each with a fresh builder.
            strKeyColSI = "frmArtikelSng_dgvLager_SI"
            strbDGSILager = New StringBuilder(2000)
            e = 0
            For Each dgvc As DataGridViewColumn In Me.dgvLager.Columns
                e += 1
                If e <> 1 Then strbDGSILager.Append(";")
                strbDGSILager.Append(dgvc.Name.ToString & ":" & dgvc.DisplayIndex.ToString & ":" & dgvc.Width.ToString)
            Next
            subWriteString(strKeyColSI, strbDGSILager.ToString, "A"c, Nothing)

            strKeyColSI = "frmArtikelSng_dgvLagerAusnahmen_SI"
            strbDGSILagerAusnahmen = New StringBuilder(2000)
            e = 0
            For Each dgvc As DataGridViewColumn In Me.dgvLagerAusnahmen.Columns
                e += 1
                If e <> 1 Then strbDGSILagerAusnahmen.Append(";")
                strbDGSILagerAusnahmen.Append(dgvc.Name.ToString & ":" & dgvc.DisplayIndex.ToString & ":" & dgvc.Width.ToString)
            Next
            subWriteString(strKeyColSI, strbDGSILagerAusnahmen.ToString, "A"c, Nothing)

            strKeyColSI = "frmArtikelSng_dgvNotizen_SI"
            strbDGSINotizen = New StringBuilder(2000)
            e = 0
            For Each dgvc As DataGridViewColumn In Me.dgvNotizen.Columns
                e += 1
                If e <> 1 Then strbDGSINotizen.Append(";")
                strbDGSINotizen.Append(dgvc.Name.ToString & ":" & dgvc.DisplayIndex.ToString & ":" & dgvc.Width.ToString)
            Next
            subWriteString(strKeyColSI, strbDGSINotizen.ToString, "A"c, Nothing)

            strKeyColSI = "frmArtikelSng_dgvKundenpreise_SI"
            strbDGSIKundenPreise = New StringBuilder(2000)
            e = 0
            For Each dgvc As DataGridViewColumn In Me.dgvKundenPreise.Columns
                e += 1
                If e <> 1 Then strbDGSIKundenPreise.Append(";")
                strbDGSIKundenPreise.Append(dgvc.Name.ToString & ":" & dgvc.DisplayIndex.ToString & ":" & dgvc.Width.ToString)
            Next
            subWriteString(strKeyColSI, strbDGSIKundenPreise.ToString, "A"c, Nothing)

            strKeyColSI = "frmArtikelSng_dgvArtikelPreiseStd_SI"
            strbDGSIArtikelPreiseStd = New StringBuilder(2000)
            e = 0
            For Each dgvc As DataGridViewColumn In Me.dgvArtikelPreiseStd.Columns
                e += 1
                If e <> 1 Then strbDGSIArtikelPreiseStd.Append(";")
                strbDGSIArtikelPreiseStd.Append(dgvc.Name.ToString & ":" & dgvc.DisplayIndex.ToString & ":" & dgvc.Width.ToString)
            Next
            subWriteString(strKeyColSI, strbDGSIArtikelPreiseStd.ToString, "A"c, Nothing)

            strKeyColSI = "frmArtikelSng_dgvArtikelRabatte_SI"
            strbDGSIArtikelRabatte = New StringBuilder(2000)
            e = 0
            For Each dgvc As DataGridViewColumn In Me.dgvArtikelRabatte.Columns
                e += 1
                If e <> 1 Then strbDGSIArtikelRabatte.Append(";")
                strbDGSIArtikelRabatte.Append(dgvc.Name.ToString & ":" & dgvc.DisplayIndex.ToString & ":" & dgvc.Width.ToString)
            Next
            subWriteString(strKeyColSI, strbDGSIArtikelRabatte.ToString, "A"c, Nothing)

            strKeyColSI = "frmArtikelSng_dgvSonderPreise_SI"
            strbDGSISonderPreise = New StringBuilder(2000)
            e = 0
            For Each dgvc As DataGridViewColumn In Me.dgvSonderPreise.Columns
                e += 1
                If e <> 1 Then strbDGSISonderPreise.Append(";")
                strbDGSISonderPreise.Append(dgvc.Name.ToString & ":" & dgvc.DisplayIndex.ToString & ":" & dgvc.Width.ToString)
            Next
            ' This is the last write, so a complete save has stored eight grid layouts by this
            ' point.
            subWriteString(strKeyColSI, strbDGSISonderPreise.ToString, "A"c, Nothing)

        Catch ex As Exception
            ' The caption and five message parts follow the same layout as the Catch in
            ' subDatenBindung, with this method's name and a save-specific text; Err.Number
            ' reaches its String slot through implicit conversion.
            strErrCapt = "Schreiben Einstellungen"
            strErrMsg(0) = Me.Name
            strErrMsg(1) = "subSchreibenSettings"
            strErrMsg(2) = Err.Number
            strErrMsg(3) = Err.Description
            strErrMsg(4) = "Fehler beim Schreiben der Einstellungen"
            fctShowMessageError(strErrMsg, strErrCapt, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

End Class
