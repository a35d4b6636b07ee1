' Wires the article form's controls to its data. Article fields and most lookup lists bind to
' bsArtikel over the "Artikel" table of dsArtikelSng, while the unit-scale quantities and their
' unit lists bind to bsMeStaffel. Each combo box is filled from a table or a filtered view of
' dsCrossRefArtikel or dsCrossRefZusatz. It is then bound through SelectedValue to an ident
' column, so it shows text but stores the ident. Option Compare Text makes every = and Select Case
' string comparison here ignore case, including the stop checks and the "NEW" check. Any failure
' is caught once and reported through fctShowMessageError.
Option Compare Text
Partial Public Class frmArtikelSng_20160905
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Binds the form in one fixed sequence: article fields, the lookup lists, then the unit, tax
    ''' and discount lists. strFeldname picks where the sequence starts, through the GoTo jumps, and
    ''' where it stops, through the "If strFeldname = ..." checks, so one named list can be rebound
    ''' alone. A name with no jump target, such as "", takes Case Else and starts at the very
    ''' beginning. A Nothing argument throws (at ToUpper, or on a rebind at Length) and ends in the
    ''' error message.
    ''' </summary>
    Public Sub subDatenBindung(ByVal strFeldname As String)
        Try
            ' The full binding (empty name, from Load) creates a new source for this form; a
            ' rebind of one list reuses it, so the list refers to the same instance as the other
            ' controls. DataBindings.Add throws if a property is already bound, so repeating a call
            ' over bound controls ends in the Catch.
            If bsArtikel Is Nothing OrElse strFeldname.Length = 0 Then bsArtikel = New Windows.Forms.BindingSource
            ' The source lists the rows of the "Artikel" table in dsArtikelSng, and every article
            ' control below binds through it, so all of them show and edit the same current row.
            bsArtikel.DataMember = "Artikel"
            bsArtikel.DataSource = dsArtikelSng

            ' The case picks the first section to bind, and the stop check after that section ends
            ' the routine. Example: "vkme" becomes "VKME" and jumps to ME_VK, which binds cbVKMe.
            ' The check If strFeldname = "VKME" still matches the lowercase argument because
            ' comparisons here ignore case, so only that one list is rebound.
            Select Case strFeldname.ToUpper
                ' With no jump here, control leaves the Select and starts at the status list,
                ' skipping the article fields of Case Else, then stops right after that list.
                Case "ARTIKELSTATUS"
                Case "WARENGRUPPE"
                    GoTo ME_WARENGRUPPE
                Case "SMLARTIKEL"
                    GoTo ME_SMLARTIKEL
                Case "VKME"
                    GoTo ME_VK
                Case "EKME"
                    GoTo ME_EK
                Case "LAGERME"
                    GoTo ME_LAGER
                Case "FLAECHEME"
                    GoTo ME_FLAECHE
                Case "GEWICHTME"
                    GoTo ME_GEWICHT
                Case "VOLUMENME"
                    GoTo ME_VOLUMEN
                Case "ANZAHLME"
                    GoTo ME_ANZAHL
                Case "ANZAHLMEPRO"
                    GoTo ME_ANZAHLPRO
                Case "UMSATZSTEUER"
                    GoTo ME_UMSATZSTEUER
                Case Else
                    Me._01txbArtikelnummer.DataBindings.Add("Text", Me.bsArtikel, "Artikelnummer")
                    ' For a new article the number box is cleared after binding, so it shows empty
                    ' instead of the current row's value; "new" in any letter case matches too.
                    If strAktion = "NEW" Then _01txbArtikelnummer.Text = ""
                    Me._01txbMatchcode.DataBindings.Add("Text", Me.bsArtikel, "Matchcode")
                    rbOriginal.DataBindings.Add("Checked", bsArtikel, "InfoBasis")
                    ' The last argument turns formatting on, so the binding converts between the
                    ' column value and the Boolean Checked property.
                    rbMeStaffelAktiv_Staffel.DataBindings.Add("Checked", bsArtikel, "MeStaffelAktiv", True)
            End Select

            With cbArtikelStatus
                ' BeginUpdate and EndUpdate hold back repainting while the list is filled;
                ' DisplayMember and ValueMember are set before DataSource so the list is built
                ' with the right columns at once.
                .BeginUpdate()
                .DisplayMember = "Artikelstatus"
                .ValueMember = "ArtikelstatusIdent"
                .DataSource = dsCrossRefArtikel.Tables("Artikelstatus")
                .EndUpdate()
                ' The binding is added after the list has its data, so the row's
                ' ArtikelstatusIdent can be matched against the ValueMember column.
                .DataBindings.Add("SelectedValue", bsArtikel, "ArtikelstatusIdent")
            End With
            ' -1 means the row's value matched no entry, for example a new row without a status,
            ' and the box then shows the first entry. If the table has no rows, setting index 0
            ' throws and the Catch reports it. Every list below follows this pattern.
            If cbArtikelStatus.SelectedIndex = -1 Then Me.cbArtikelStatus.SelectedIndex = 0
            If strFeldname = "ARTIKELSTATUS" Then Exit Sub

ME_WARENGRUPPE:
            With cbWarenGruppe
                .BeginUpdate()
                .DisplayMember = "WarenGruppe"
                .ValueMember = "WarenGruppenIdent"
                .DataSource = dsCrossRefArtikel.Tables("Warengruppen")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsArtikel, "WarenGruppenIdent")
            End With
            If cbWarenGruppe.SelectedIndex = -1 Then cbWarenGruppe.SelectedIndex = 0
            If strFeldname = "WARENGRUPPE" Then Exit Sub

ME_SMLARTIKEL:
            With cbFENBETO
                .BeginUpdate()
                .DisplayMember = "Bezeichnung"
                .ValueMember = "FENBETOIdent"
                .DataSource = modDB.dsCrossRefArtikel.Tables("FENBETOArtikel")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsArtikel, "FENBETOIdent")
            End With
            If cbFENBETO.SelectedIndex = -1 Then cbFENBETO.SelectedIndex = 0
            If strFeldname = "SMLARTIKEL" Then Exit Sub

            ' Reached only when Case Else ran, because the three stop checks above exit first and
            ' no jump target lies between here and ME_VK.
            txbArtikelbezeichnung1.DataBindings.Add("Text", Me.bsArtikel, "Artikelbezeichnung1")
            txbArtikelbezeichnung2.DataBindings.Add("Text", Me.bsArtikel, "Artikelbezeichnung2")
            txbSerienbezeichnung.DataBindings.Add("Text", Me.bsArtikel, "Serienbezeichnung")
            ' The description boxes bind Rtf rather than Text, so these columns hold rich text
            ' with its formatting.
            rtbArtBeschreibung.DataBindings.Add("Rtf", bsArtikel, "Beschreibung")
            txbInterneArtikelbezeichnung1.DataBindings.Add("Text", Me.bsArtikel, "InterneArtikelbezeichnung1")
            txbInterneArtikelbezeichnung2.DataBindings.Add("Text", Me.bsArtikel, "InterneArtikelbezeichnung2")
            rtbInterneArtBeschreibung.DataBindings.Add("Rtf", bsArtikel, "InterneBeschreibung")
            chbDrucken.DataBindings.Add("Checked", bsArtikel, "DruckenBeschreibung")
            chbDruckenIntern.DataBindings.Add("Checked", bsArtikel, "DruckenBeschreibungIntern")
            Me.chbAutoBestellung.DataBindings.Add("Checked", Me.bsArtikel, "AutoBestellung")
            Me.chbBuchungUnterbestand.DataBindings.Add("Checked", Me.bsArtikel, "BuchungUnterbestand")
            Me.chbAutoBestandsanpassung.DataBindings.Add("Checked", Me.bsArtikel, "AutoBestandsanpassung")
            ' The remark is written back to the row when the box validates, normally when focus
            ' leaves it, not on each keystroke.
            Me._10txbBemerkung.DataBindings.Add("Text", Me.bsArtikel, "Bemerkung", False, DataSourceUpdateMode.OnValidation)
            chbRabatt.DataBindings.Add("Checked", bsArtikel, "Artikelrabatt")
            ' The date boxes bind DBValue with formatting on, so the Von and Bis columns of
            ' Artikelrabatt, Skonto and Provision pass through type conversion in both directions.
            dtxbRabattVon.DataBindings.Add("DBValue", bsArtikel, "ArtikelrabattVon", True)
            dtxbRabattBis.DataBindings.Add("DBValue", bsArtikel, "ArtikelrabattBis", True)
            chbSkonto.DataBindings.Add("Checked", bsArtikel, "Skonto")
            dtxbSkontoVon.DataBindings.Add("DBValue", bsArtikel, "SkontoVon", True)
            dtxbSkontoBis.DataBindings.Add("DBValue", bsArtikel, "SkontoBis", True)
            chbProvision.DataBindings.Add("Checked", bsArtikel, "Provision")
            dtxbProvisionVon.DataBindings.Add("DBValue", bsArtikel, "ProvisionVon", True)
            dtxbProvisionBis.DataBindings.Add("DBValue", bsArtikel, "ProvisionBis", True)
            chbLagerhaltig.DataBindings.Add("Checked", bsArtikel, "Lagerhaltig")
ME_VK:
            ' Locals in VB have storage for the whole procedure, so a jump to ME_EK or ME_LAGER
            ' past this declaration still finds strWhere usable; those sections assign it again
            ' before use.
            Dim dvMeVK As System.Data.DataView
            Dim strWhere As String
            dvMeVK = New System.Data.DataView(dsCrossRefArtikel.Tables("MeVK"))
            ' The filter drops every unit whose MeGruppe is 'Sonstige' from the selling, buying
            ' and stock lists, while the table itself keeps those rows.
            strWhere = "Not (MeGruppe = 'Sonstige')"
            dvMeVK.RowFilter = strWhere
            With cbVKMe
                .BeginUpdate()
                .DisplayMember = "MeBezeichnung"
                .ValueMember = "MeIdent"
                .DataSource = dvMeVK
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsArtikel, "VKMeIdent")
            End With
            If cbVKMe.SelectedIndex = -1 Then cbVKMe.SelectedIndex = 0
            If strFeldname = "VKME" Then Exit Sub

ME_EK:


            ' dvEK, dvLager and dvAnzMeIdent are not declared in this routine, and each run of
            ' their section replaces the view with a new one over the table.
            dvEK = New System.Data.DataView(dsCrossRefArtikel.Tables("MeEK"))
            strWhere = "Not (MeGruppe = 'Sonstige')"
            dvEK.RowFilter = strWhere
            With cbEKMe
                .BeginUpdate()
                .DisplayMember = "MeBezeichnung"
                .ValueMember = "MeIdent"
                .DataSource = dvEK
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsArtikel, "EKMeIdent")
            End With
            If cbEKMe.SelectedIndex = -1 Then cbEKMe.SelectedIndex = 0
            If strFeldname = "EKME" Then Exit Sub

ME_LAGER:
            dvLager = New System.Data.DataView(dsCrossRefArtikel.Tables("MeLager"))
            strWhere = "Not (MeGruppe = 'Sonstige')"
            dvLager.RowFilter = strWhere
            With cbLagerMe
                .BeginUpdate()
                .DisplayMember = "MeBezeichnung"
                .ValueMember = "MeIdent"
                .DataSource = dvLager
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsArtikel, "LagerMeIdent")
            End With
            If cbLagerMe.SelectedIndex = -1 Then cbLagerMe.SelectedIndex = 0
            If strFeldname = "LAGERME" Then Exit Sub

ME_FLAECHE:
            With cbFlaecheMeIdent
                .BeginUpdate()
                .DisplayMember = "MeBezeichnungKurz"
                .ValueMember = "MeIdent"
                .DataSource = dsCrossRefArtikel.Tables("MeFlaeche")
                .EndUpdate()
                ' The area, weight, volume and count unit lists bind to bsMeStaffel, not
                ' bsArtikel; that source is not created here, so it must be set up before these
                ' sections run.
                .DataBindings.Add("SelectedValue", bsMeStaffel, "FlaecheMeIdent")
            End With
            If cbFlaecheMeIdent.SelectedIndex = -1 Then cbFlaecheMeIdent.SelectedIndex = 0
            If strFeldname = "FLAECHEME" Then Exit Sub

ME_GEWICHT:
            With cbGewichtMeIdent
                .BeginUpdate()
                .DisplayMember = "MeBezeichnungKurz"
                .ValueMember = "MeIdent"
                .DataSource = dsCrossRefArtikel.Tables("MeGewicht")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsMeStaffel, "GewichtMeIdent")
            End With
            If cbGewichtMeIdent.SelectedIndex = -1 Then cbGewichtMeIdent.SelectedIndex = 0
            If strFeldname = "GEWICHTME" Then Exit Sub

ME_VOLUMEN:
            With cbVolumenMeIdent
                .BeginUpdate()
                .DisplayMember = "MeBezeichnungKurz"
                .ValueMember = "MeIdent"
                .DataSource = dsCrossRefArtikel.Tables("MeVolumen")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsMeStaffel, "VolumenMeIdent")
            End With
            If cbVolumenMeIdent.SelectedIndex = -1 Then cbVolumenMeIdent.SelectedIndex = 0
            If strFeldname = "VOLUMENME" Then Exit Sub


ME_ANZAHL:
            ' The view has no filter but gives this box a data source of its own, so its position
            ' is not tied to other controls bound directly to the MeAlle table.
            dvAnzMeIdent = New System.Data.DataView(dsCrossRefArtikel.Tables("MeAlle"))
            With cbAnzahlMeIdent
                .BeginUpdate()
                .DisplayMember = "MeBezeichnungKurz"
                .ValueMember = "MeIdent"
                .DataSource = dvAnzMeIdent
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsMeStaffel, "AnzahlMeIdent")
            End With
            If cbAnzahlMeIdent.SelectedIndex = -1 Then cbAnzahlMeIdent.SelectedIndex = 0
            If strFeldname = "ANZAHLME" Then Exit Sub

ME_ANZAHLPRO:
            With Me.cbAnzahlMeIdentPro
                .BeginUpdate()
                .DisplayMember = "MeBezeichnungKurz"
                .ValueMember = "MeIdent"
                .DataSource = dsCrossRefArtikel.Tables("MeAnzahlPro")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsMeStaffel, "AnzahlMeIdentPro")
            End With
            If cbAnzahlMeIdentPro.SelectedIndex = -1 Then cbAnzahlMeIdentPro.SelectedIndex = 0
            If strFeldname = "ANZAHLMEPRO" Then Exit Sub


ME_UMSATZSTEUER:
            With cbUmsatzsteuer
                .BeginUpdate()
                .DisplayMember = "Umsatzsteuersatz"
                .ValueMember = "UmsatzsteuerNummer"
                .DataSource = dsCrossRefArtikel.Tables("Umsatzsteuer")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsArtikel, "UmsatzsteuerNummer")
            End With
            If cbUmsatzsteuer.SelectedIndex = -1 Then cbUmsatzsteuer.SelectedIndex = 0
            If strFeldname = "UMSATZSTEUER" Then Exit Sub


            ' Reached only when Case Else ran. The three discount lists come from dsCrossRefZusatz
            ' and store their idents in the Artikelrabatt columns of the article row.
            With cbRabattBasis
                .BeginUpdate()
                .DisplayMember = "RabattBasis"
                .ValueMember = "RabattBasisIdent"
                .DataSource = dsCrossRefZusatz.Tables("RabattBasen")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsArtikel, "ArtikelrabattBasis")
            End With
            If cbRabattBasis.SelectedIndex = -1 Then cbRabattBasis.SelectedIndex = 0

            With cbRabattVerfahren
                .BeginUpdate()
                .DisplayMember = "RabattVerfahren"
                .ValueMember = "RabattVerfahrenIdent"
                .DataSource = dsCrossRefZusatz.Tables("RabattVerfahren")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsArtikel, "ArtikelrabattVerfahren")
            End With
            If cbRabattVerfahren.SelectedIndex = -1 Then cbRabattVerfahren.SelectedIndex = 0

            With cbRabattArt
                .BeginUpdate()
                .DisplayMember = "RabattArt"
                .ValueMember = "RabattArtIdent"
                .DataSource = dsCrossRefZusatz.Tables("RabattArten")
                .EndUpdate()
                .DataBindings.Add("SelectedValue", bsArtikel, "ArtikelrabattArt")
            End With
            If cbRabattArt.SelectedIndex = -1 Then cbRabattArt.SelectedIndex = 0

            ' The scale quantities bind to the same bsMeStaffel as the unit lists above, so each
            ' number and its unit follow the same current staffel row.
            Me._03nbFlaeche.DataBindings.Add("Text", Me.bsMeStaffel, "Flaeche")
            Me._03nbGewicht.DataBindings.Add("Text", Me.bsMeStaffel, "Gewicht")
            Me._03nbVolumen.DataBindings.Add("Text", Me.bsMeStaffel, "Volumen")
            Me._03nbAnzahl.DataBindings.Add("Text", Me.bsMeStaffel, "Anzahl")


            ' These boxes bind the VKMe, EKMe and LagerMe flags of that same staffel row.
            chbVKMe.DataBindings.Add("Checked", bsMeStaffel, "VKMe")
            chbEKMe.DataBindings.Add("Checked", bsMeStaffel, "EKMe")
            chbLagerMe.DataBindings.Add("Checked", bsMeStaffel, "LagerMe")

        Catch ex As Exception
            Dim strCAPTION As String = "Datenbindung"
            ' Err.Number and Err.Description are filled from the caught exception. Any bindings
            ' added before the failure stay in place after the message is shown.
            Dim strERROR() As String = {Me.Name, "subDatenbindung", Err.Number, Err.Description, "Datenbindung nicht möglich"}
            fctShowMessageError(strERROR, strCAPTION, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        Finally

        End Try
    End Sub
End Class
