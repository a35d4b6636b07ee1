' Drives the right-click menus of the data grid for contact-person rows and for stock rows, in two
' stages. When a menu is about to open, its items are first enabled or disabled from the current
' row of bsDaten or dgvDaten. ZRAlle permission checks then run, and they can only switch items
' off. When an item is clicked, a shared Click handler picks the action by the item's Name and
' checks the same permissions again. It then opens a modal detail form, copies a cell to the
' clipboard, or shows a message. Option Compare Text makes every string "=" test and Select Case
' match here case-insensitive, so "Kunde" also matches "KUNDE".
Option Compare Text

Imports ElroNix.modDialoge
Imports ElroNix.modZugriffsrechte
Imports ElroNix.modDBZugriffe
Imports ElroNix.modMain

Partial Public Class frmDataCenter
    Inherits System.Windows.Forms.Form

#Region " Bereich lokale Variablen"
#End Region

#Region "Kontextmenu Rechte Maustaste"

#Region "vLockAktiv (forms.jobListen)"
    ''' <summary>
    ''' Runs on the Opening event of the contact-person menu. Row-based enabling comes first and
    ''' permission checks come second, so a missing right always wins over a row that would allow an
    ''' item. Any exception is reported through fctShowMessageError; it does not cancel the opening.
    ''' </summary>
    Private Sub cmstDataCenterAP_Aktiv(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles cmstDataCenterAP.Opening

        Try
            ' With no rows every item is off; this also keeps the later bsDaten.Current lookups
            ' out of reach on an empty list.
            If bsDaten.Count = 0 Then
                cmstDataCenterAP_miOVKundenAP.Enabled = False
                cmstDataCenterAP_miOVLieferantenAP.Enabled = False
                cmstDataCenterAP_miEinzelansicht.Enabled = False
                cmstDataCenterAP_miZA_AdressenNr.Enabled = False
                cmstDataCenterAP_miZA_WahlFeld.Enabled = False
            Else
                ' Exactly one of the two overview items is on. A group of " Kunde " trims to
                ' "Kunde" and enables the customer item; any other group, for example "Lieferant",
                ' enables the supplier item instead.
                If bsDaten.Current("Gruppe").trim = "Kunde" Then
                    cmstDataCenterAP_miOVLieferantenAP.Enabled = False
                    cmstDataCenterAP_miOVKundenAP.Enabled = True
                Else
                    cmstDataCenterAP_miOVKundenAP.Enabled = False
                    cmstDataCenterAP_miOVLieferantenAP.Enabled = True
                End If

                cmstDataCenterAP_miZA_WahlFeld.Enabled = True
                cmstDataCenterAP_miZA_AdressenNr.Enabled = True
                cmstDataCenterAP_miEinzelansicht.Enabled = True
            End If

            ' VB "And" does not short-circuit, so both ZRAlle calls always run. The customer item
            ' is disabled only when both the SD_ADR READ right and the ADR_AP OV right are
            ' missing.
            If ZRAlle("SD_ADR", "READ", False) = False And ZRAlle("ADR_AP", "OV", False) = False Then
                cmstDataCenterAP_miOVKundenAP.Enabled = False
            End If

            If ZRAlle("SD_LIEF", "READ", False) = False And ZRAlle("LIEF_AP", "OV", False) = False Then
                cmstDataCenterAP_miOVLieferantenAP.Enabled = False
            End If

            ' The single view needs the EDIT right of the row's own group: ADR_AP for customers,
            ' LIEF_AP for everything else. The Count guard repeats because this block runs after
            ' the permission checks whatever the row count is.
            If bsDaten.Count > 0 Then
                If bsDaten.Current("Gruppe").trim = "Kunde" Then
                    If ZRAlle("ADR_AP", "EDIT", False) = False Then
                        cmstDataCenterAP_miEinzelansicht.Enabled = False
                    End If
                Else
                    If ZRAlle("LIEF_AP", "EDIT", False) = False Then
                        cmstDataCenterAP_miEinzelansicht.Enabled = False
                    End If
                End If
            End If
        Catch ex As Exception
            ' Error report layout shared by all four handlers. ReDim strMessage(4) gives five
            ' slots (0 to 4): form name, method name, Err.Number, Err.Description and a fixed
            ' text.
            Dim strMessage() As String
            Dim strCaption As String

            strCaption = "Kontextmenu Ansprechpartner"
            ReDim strMessage(4)
            strMessage(0) = Name
            strMessage(1) = "cmstDataCenterAP_Aktiv"
            strMessage(2) = Err.Number
            strMessage(3) = Err.Description
            strMessage(4) = "Fehler beim Kontextmenu der Ansprechpartner xxx"
            fctShowMessageError(strMessage, strCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

#End Region


#Region "vLockAktiv (forms.jobListen)"
    ''' <summary>
    ''' Opening handler for the stock menu, built in the same two stages as the contact-person menu:
    ''' first enable items by the current row, then let the permission checks switch items off.
    ''' </summary>
    Private Sub cmstDataCenterLager_Aktiv(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles cmstDataCenterLager.Opening
        Try
            If bsDaten.Count = 0 Then
                cmstDataCenterLager_miOVArtikel.Enabled = False
                cmstDataCenterLager_miEinzelansicht.Enabled = False
                cmstDataCenterLager_miAlleBuchungen.Enabled = False
                cmstDataCenterLager_miZA_ArtikelNr.Enabled = False
                cmstDataCenterLager_miZA_Wahlfeld.Enabled = False
                cmstDataCenterLager_miInventurliste.Enabled = False
            Else ' bsDaten.Count-Else

                ' Copying the chosen cell and the inventory list depend only on there being a row,
                ' not on the row's article.
                cmstDataCenterLager_miZA_Wahlfeld.Enabled = True
                cmstDataCenterLager_miInventurliste.Enabled = True

                ' The current grid row decides here, not bsDaten. A row with ArtikelIdent 0 (no
                ' article linked) turns off every article-related item, while the two items above
                ' stay on.
                If CInt(dgvDaten.CurrentRow.Cells("ArtikelIdent").Value) > 0 Then
                    cmstDataCenterLager_miOVArtikel.Enabled = True
                    cmstDataCenterLager_miEinzelansicht.Enabled = True
                    cmstDataCenterLager_miAlleBuchungen.Enabled = True
                    cmstDataCenterLager_miZA_ArtikelNr.Enabled = True
                Else
                    cmstDataCenterLager_miOVArtikel.Enabled = False
                    cmstDataCenterLager_miEinzelansicht.Enabled = False
                    cmstDataCenterLager_miAlleBuchungen.Enabled = False
                    cmstDataCenterLager_miZA_ArtikelNr.Enabled = False
                End If

            End If ' bsDaten.Count-Else

            ' The overview stays possible with either the SD_ART READ right or the ART_LAG OV
            ' right. The single view is enabled by the ART_LAG READ right, although its click
            ' later demands ART_LAG EDIT.
            If ZRAlle("SD_ART", "READ", False) = False And ZRAlle("ART_LAG", "OV", False) = False Then cmstDataCenterLager_miOVArtikel.Enabled = False

            If ZRAlle("ART_LAG", "READ", False) = False Then cmstDataCenterLager_miEinzelansicht.Enabled = False

            ' The bookings item is disabled only when all six OV rights are missing; any one of
            ' them keeps it enabled.
            If ZRAlle("VK_RG", "OV", False) = False And ZRAlle("VK_GS", "OV", False) = False And ZRAlle("VK_AG", "OV", False) = False And ZRAlle("VK_LS", "OV", False) = False And ZRAlle("VK_AGB", "OV", False) = False And ZRAlle("EK_BG", "OV", False) = False Then cmstDataCenterLager_miAlleBuchungen.Enabled = False

        Catch ex As Exception
            Dim strMessage() As String
            Dim strCaption As String

            strCaption = "Kontextmenu Lager"
            ReDim strMessage(4)
            strMessage(0) = Name
            strMessage(1) = "cmstDataCenterLager_Aktiv"
            strMessage(2) = Err.Number
            strMessage(3) = Err.Description
            strMessage(4) = "Fehler beim Kontextmenu der Ansprechpartner"
            fctShowMessageError(strMessage, strCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub
#End Region

#End Region

#Region "Styling & Symantik"

    ''' <summary>
    ''' One handler serves all five contact-person menu items. It dispatches on the sender's Name,
    ''' so renaming a menu item without updating its Case label routes the click to Case Else.
    ''' </summary>
    Private Sub cmstDataCenterAP_Click(sender As System.Object, e As System.EventArgs) Handles cmstDataCenterAP_miEinzelansicht.Click, cmstDataCenterAP_miOVKundenAP.Click, cmstDataCenterAP_miZA_AdressenNr.Click, cmstDataCenterAP_miOVLieferantenAP.Click, cmstDataCenterAP_miZA_WahlFeld.Click
        Try
            Dim strMName As String = sender.name.ToString ' hier wird der name eines beliegibgen menuitem reingehohlt
            Select Case strMName
                Case "cmstDataCenterAP_miOVKundenAP"
                    ' Requires an AdressenIdent above 0; a row without a linked customer gets a
                    ' message instead of a dialog.
                    If CInt(dgvDaten.CurrentRow.Cells("AdressenIdent").Value) > 0 Then
                        ' Ausnahmefehlung, da z.B. über Baustelleneinsätze (BE) Ansprechpartner (AP) eingegeben werden, die in der Regel nur von den Adressen & Lieferanten bereitgestellt werden 
                        If ZRAlle("SD_ADR", "READ", False) = False And ZRAlle("ADR_AP", "OV", False) = False Then
                            subZRMeldundNoAccessAlle("EDIT")
                            Exit Sub
                        End If
                        ' Opens the customer form modally in read-only mode, passing the row's
                        ' ident and number. The form is disposed after ShowDialog returns.
                        Dim frm As New frmAdressenSng

                        frm.AdressenIdent = dgvDaten.CurrentRow.Cells("AdressenIdent").Value
                        frm.AdressenNummer = dgvDaten.CurrentRow.Cells("Nummer").Value.ToString
                        frm.Aktion = "EDIT"
                        frm.OnlyRead = True
                        frm.TP = "Ansprechpartner" ' hier gibt es keine Assoziation auf einzelne Aktionen
                        frm.ShowDialog()
                        frm.Dispose()
                    Else
                        MessageBox.Show("Es konnte keine Identifikationsnummer" & vbNewLine & _
                                        "für den Kunden gefunden werden!" & vbNewLine & vbNewLine & _
                                        "Bitte kontrollieren Sie die Eintragungen!", _
                                        "Aufruf nicht möglich")
                    End If
                    Exit Sub

                Case "cmstDataCenterAP_miOVLieferantenAP"
                    ' Supplier twin of the customer branch: it uses LieferantenIdent as the ident
                    ' and the SD_LIEF / LIEF_AP rights.
                    If CInt(dgvDaten.CurrentRow.Cells("LieferantenIdent").Value) > 0 Then
                        If ZRAlle("SD_LIEF", "READ", False) = False And ZRAlle("LIEF_AP", "OV", False) = False Then
                            subZRMeldundNoAccessAlle("EDIT")
                            Exit Sub
                        End If
                        ' The supplier form receives LieferantenIdent through its AdressenIdent
                        ' property, and the row's Nummer as AdressenNummer.
                        Dim frm As New frmLieferantenSng

                        frm.AdressenIdent = dgvDaten.CurrentRow.Cells("LieferantenIdent").Value
                        frm.AdressenNummer = dgvDaten.CurrentRow.Cells("Nummer").Value.ToString
                        frm.Aktion = "EDIT"
                        frm.OnlyRead = True
                        frm.TP = "Ansprechpartner" ' hier geht es nur um die Ansprechpartner. Die anderen Aktionen werden gesperrt.
                        frm.ShowDialog()
                    Else
                        MessageBox.Show("Es konnte keine Identifizierungsnummer" & vbNewLine & _
                                        "für den Lieferanten gefunden werden!" & vbNewLine & vbNewLine & _
                                        "Bitte kontrollieren Sie die Eintragungen!", _
                                        "Aufruf nicht möglich")
                    End If
                    Exit Sub

                Case "cmstDataCenterAP_miZA_AdressenNr"
                    ' Clipboard.SetText throws on an empty string, so a blank or whitespace-only
                    ' number is caught here and a message is shown instead.
                    If String.IsNullOrEmpty(dgvDaten.CurrentRow.Cells("Nummer").Value.ToString.Trim) Then
                        MessageBox.Show("Feld ist leer", "Leeres Feld", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If

                    Clipboard.SetText(dgvDaten.CurrentRow.Cells("Nummer").Value.ToString.Trim)
                    Exit Sub

                Case "cmstDataCenterAP_miZA_WahlFeld"
                    ' Copies whichever cell is current, from any column; the trimmed value must
                    ' not be empty, for the same Clipboard.SetText reason.
                    If String.IsNullOrEmpty(dgvDaten.CurrentCell.Value.ToString.Trim) Then
                        MessageBox.Show("Feld ist leer", "Leeres Feld", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If

                    Clipboard.SetText(dgvDaten.CurrentCell.Value.ToString.Trim)
                    Exit Sub

                ' Permission is checked per group before any ident is looked at: ADR_AP EDIT for
                ' "Kunde", LIEF_AP EDIT for every other group.
                Case "cmstDataCenterAP_miEinzelansicht"
                    If bsDaten.Current("Gruppe").trim = "Kunde" Then
                        If ZRAlle("ADR_AP", "EDIT", False) = False Then
                            subZRMeldundNoAccessAlle("EDIT")
                            Exit Sub
                        End If
                    Else
                        If ZRAlle("LIEF_AP", "EDIT", False) = False Then
                            subZRMeldundNoAccessAlle("EDIT")
                            Exit Sub
                        End If
                    End If

                    ' Either ident being positive is enough to open the form. Which ident is
                    ' actually passed is chosen below by the group, not by which one is set.
                    If bsDaten.Current("AdressenIdent") > 0 Or bsDaten.Current("LieferantenIdent") > 0 Then
                        Dim frm As New frmAnsprechpartnerSng

                        Dim strAdrLfrIdent As String = Nothing
                        Dim strAnSPIdent As String

                        ' For example, with Gruppe "Kunde", AdressenIdent 17 and LieferantenIdent
                        ' 0, the customer ident 17 is passed.
                        If bsDaten.Current("Gruppe").trim = "Kunde" Then
                            strAdrLfrIdent = bsDaten.Current("AdressenIdent").ToString
                        Else
                            strAdrLfrIdent = bsDaten.Current("LieferantenIdent").ToString
                        End If
                        strAnSPIdent = bsDaten.Current("AnsprechpartnerIdent").ToString
                        ' frmAnsprechpartnerSng reads its start data from Tag as "EDIT;<customer
                        ' or supplier ident>;<contact ident>", for example "EDIT;17;42".
                        frm.Tag = "EDIT" & ";" & strAdrLfrIdent & ";" & strAnSPIdent ' damit da beim Laden nicht nach der 4 Parameter erwargt wird

                        ' The group "Kunde" is renamed to "Adressen" for the form; any other
                        ' trimmed group name, for example "Lieferant", is passed through
                        ' unchanged.
                        frm.APPGruppe = If(bsDaten.Current("Gruppe").ToString.Trim <> "Kunde", bsDaten.Current("Gruppe").ToString.Trim, "Adressen")
                        frm.DirektAnzeige = True
                        frm.ShowDialog(Me)
                    Else
                        MessageBox.Show("Es konnte keine Identifizierungsnummer für Adressen bzw. " & vbNewLine & _
                                        "Lieferanten gefunden werden!" & vbNewLine & vbNewLine & _
                                        "Bitte kontrollieren, ob eine Adressen- oder " & vbNewLine & _
                                        "Lieferanten-Nummer bei den alt. Adressen eingetragen wurden!", _
                                        "Aufruf nicht möglich")
                    End If

                    Exit Sub

                Case Else
                    MessageBox.Show("Keine Funktion hinterlegt")
            End Select

        Catch ex As Exception
            Dim strMessage() As String
            Dim strCaption As String

            strCaption = "Kontextmenu alternative Adressen"
            ReDim strMessage(4)
            strMessage(0) = Name
            strMessage(1) = "cmstDataCenterAP_Click"
            strMessage(2) = Err.Number
            strMessage(3) = Err.Description
            strMessage(4) = "Fehler beim Kontext-Menu der Ansprechpartner"
            fctShowMessageError(strMessage, strCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all six stock menu items, dispatching on the sender's Name like the
    ''' contact-person handler. The Cases end without Exit Sub where nothing follows End Select.
    ''' </summary>
    Private Sub cmstDataCenterLager_Click(sender As System.Object, e As System.EventArgs) Handles cmstDataCenterLager_miEinzelansicht.Click, cmstDataCenterLager_miOVArtikel.Click, cmstDataCenterLager_miZA_ArtikelNr.Click, cmstDataCenterLager_miZA_Wahlfeld.Click, cmstDataCenterLager_miAlleBuchungen.Click, cmstDataCenterLager_miInventurliste.Click
        Dim blnSNG As Boolean = False
        Try
            Dim strMName As String = sender.name.ToString ' hier wird der name eines beliegibgen menuitem reingehohlt
            Select Case strMName
                ' Opens the article form read-only for the row's ArtikelIdent. It needs an ident
                ' above 0 and either the SD_ART READ or the ART_LAG OV right.
                Case "cmstDataCenterLager_miOVArtikel"
                    If CInt(dgvDaten.CurrentRow.Cells("ArtikelIdent").Value) > 0 Then
                        If ZRAlle("SD_ART", "READ", False) = False And ZRAlle("ART_LAG", "OV", False) = False Then
                            subZRMeldundNoAccessAlle("OV")
                            Exit Sub
                        End If
                        Dim frm As New frmArtikelSng

                        frm.ArtikelIdent = dgvDaten.CurrentRow.Cells("ArtikelIdent").Value
                        frm.Aktion = "EDIT"
                        frm.OnlyRead = True
                        frm.TP = "Lager"
                        frm.ShowDialog()
                    Else
                        MessageBox.Show("Es konnte keine Identifizierungsnummer " & vbNewLine & _
                                        "für den Artikel gefunden werden!" & vbNewLine & vbNewLine & _
                                        "Liegt eine Artikelnummer vor?", _
                                        "Aufruf nicht möglich")
                    End If
                ' The stock single view requires ART_LAG EDIT here, which is stricter than the
                ' READ right that enabled the menu item.
                Case "cmstDataCenterLager_miEinzelansicht"
                    If ZRAlle("ART_LAG", "EDIT", False) = False Then
                        subZRMeldundNoAccessAlle("EDIT")
                        Exit Sub
                    End If

                    ' Using disposes the stock form once the modal dialog closes. The four idents
                    ' are taken as they stand in the current bsDaten row.
                    Using frm As New frmLagerSng

                        frm.LagerSng_LagerIdent = bsDaten.Current("LagerIdent")
                        frm.LagerSng_ArtikelIdent = bsDaten.Current("ArtikelIdent")
                        frm.LagerSng_ArtikelvariantenIdent = bsDaten.Current("ArtikelvariantenIdent")
                        frm.LagerSng_LieferantenIdent = bsDaten.Current("LieferantenIdent")
                        frm.LagerSng_Aktion = "EDIT"
                        frm.LagerSng_AusBuchung = True

                        ' fctDBMeAlle returns an array of units for the article. Index 0 feeds the
                        ' sales unit and index 3 the stock unit; the other indexes are not used
                        ' here.
                        Dim arrMeAlle = fctDBMeAlle(bsDaten.Current("ArtikelIdent"))

                        frm.LagerSng_VKMe = arrMeAlle(0)
                        frm.LagerSng_LagerMe = arrMeAlle(3)
                        frm.LagerSng_DirektAnzeige = True

                        frm.ShowDialog()
                    End Using
                Case "cmstDataCenterLager_miAlleBuchungen"

                    Dim arrBuch As Object = Nothing
                    Dim Gruppe As String = Nothing

                    ' Same rule as the Opening handler: any one of the six OV rights lets the
                    ' bookings open.
                    If ZRAlle("VK_RG", "OV", False) = False And ZRAlle("VK_GS", "OV", False) = False And ZRAlle("VK_AG", "OV", False) = False And ZRAlle("VK_LS", "OV", False) = False And ZRAlle("VK_AGB", "OV", False) = False And ZRAlle("EK_BG", "OV", False) = False Then
                        subZRMeldundNoAccessAlle("OV")
                        Exit Sub
                    End If

                    ' The group code "RI" is passed both to the count query and, when several
                    ' bookings exist, to the list form, so both work on the same set.
                    Gruppe = "RI"

                    ' The result array is read as: element 0 = number of bookings, element 1 =
                    ' ident of the booking, element 2 = booking type.
                    arrBuch = fctBuchungenCount(dgvDaten.CurrentRow.Cells("ArtikelIdent").Value, Gruppe)

                    '' Keine Buchungen
                    If CInt(arrBuch(0)) = 0 Then
                        ' Three outcomes depend on the count: 0 shows this message, 1 opens that
                        ' booking directly, and any larger count (for example 5) opens the list
                        ' form.
                        MessageBox.Show("Es liegen keine Buchungen vor!", "Anzeige Buchungen")

                    ElseIf CInt(arrBuch(0)) = 1 Then
                        ' With exactly one booking, the single booking form opens in edit mode
                        ' with the ident returned by fctBuchungenCount.
                        Dim frmBuch As New frmBuchungenSng

                        frmBuch.intBuchungsIdent = arrBuch(1)
                        frmBuch.strAktion = "EDIT"
                        frmBuch.bolOnlyRead = False
                        frmBuch.TP = Nothing
                        ' The booking type is converted through Integer to Byte, so a value
                        ' outside 0 to 255 raises an overflow that ends in the Catch block.
                        frmBuch.byteBuchungsArt = CByte(CInt(arrBuch(2)))

                        frmBuch.ShowDialog()
                    Else
                        ' The list form receives the group and the article ident and finds the
                        ' bookings itself.
                        Dim frm As New frmBuchungenSMMulti

                        frm.strGruppe = Gruppe
                        frm.intIdent = Me.dgvDaten.CurrentRow.Cells("ArtikelIdent").Value

                        frm.ShowDialog()
                    End If

                Case "cmstDataCenterLager_miZA_ArtikelNr"
                    ' Copies the article number; the empty check again protects Clipboard.SetText
                    ' from an empty string.
                    If String.IsNullOrEmpty(dgvDaten.CurrentRow.Cells("ArtikelNummer").Value.ToString.Trim) Then
                        MessageBox.Show("Feld ist leer", "Leeres Feld", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If

                    Clipboard.SetText(dgvDaten.CurrentRow.Cells("ArtikelNummer").Value.ToString.Trim)
                    Exit Sub

                Case "cmstDataCenterLager_miZA_Wahlfeld"
                    If String.IsNullOrEmpty(dgvDaten.CurrentCell.Value.ToString.Trim) Then
                        MessageBox.Show("Feld ist leer", "Leeres Feld", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If

                    Clipboard.SetText(dgvDaten.CurrentCell.Value.ToString.Trim)
                    Exit Sub

                ' The inventory report requires the RV_LAVAR REPORT right. It is not tied to
                ' ArtikelIdent being above 0, because its menu item is enabled for any row.
                Case "cmstDataCenterLager_miInventurliste"
                    If ZRAlle("RV_LAVAR", "REPORT", False) = False Then
                        subZRMeldundNoAccessAlle("REPORT")
                        Exit Sub
                    End If

                    ' The report form is given the current row's ArtikelIdent and is disposed by
                    ' Using after it closes.
                    Using frm As New repLagerMulti

                        frm.REPArtikelIdent = dgvDaten.CurrentRow.Cells("ArtikelIdent").Value
                        frm.ShowDialog()
                    End Using
                Case Else
                    MessageBox.Show("Keine Funktion hinterlegt")
            End Select

        Catch ex As Exception
            ' Same five-slot error report as the other handlers, with this handler's own caption
            ' and method name.
            Dim strMessage() As String
            Dim strCaption As String

            strCaption = "Kontextmenu Lagerdaten"
            ReDim strMessage(4)
            strMessage(0) = Name
            strMessage(1) = "cmstDataCenterLager_Click"
            strMessage(2) = Err.Number
            strMessage(3) = Err.Description
            strMessage(4) = "Fehler beim Kontext-Menu der Lagerdaten"
            fctShowMessageError(strMessage, strCaption, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

#End Region



End Class
