' Sets the context menus of the data-center form for the WV list and the AA list. Each menu's
' Opening handler reads the current record of bsDaten and the rights returned by
' modZugriffsrechte.ZRAlle, and enables only the items that apply. The AA click handler then reads
' the same current row through dgvDaten and bsDaten to open detail or booking forms, or to copy a
' value to the clipboard. It relies on the Opening handler having disabled every item when the
' list is empty, because it never checks for a missing current row itself. Option Compare Text
' makes every string comparison here case-insensitive, such as "Kunde" and the sender names.
' Errors are caught and shown through modDialoge.fctShowMessageError.
Option Compare Text
Imports System.ComponentModel
Partial Public Class frmDataCenter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enables the WV menu items in two passes. The first pass sets them from the current record's
    ''' VerweisbasisIdent, and the second pass only turns items off when a right is missing, so a
    ''' right can never enable an item the record type excluded.
    ''' </summary>
    Private Sub cmstDataCenterWV_Aktiv(sender As Object, e As CancelEventArgs) Handles cmstDataCenterWV.Opening
        Try
            ' With no rows there is no Current record, so every item is disabled before any field
            ' is read.
            If bsDaten.Count = 0 Then
                cmstDCWV_miOverview.Enabled = False
                cmstDCWV_miDirektanzeige.Enabled = False
                cmstDCWV_miNotizOverArt.Enabled = False
                cmstDCWV_miNotizOverAdr.Enabled = False
                cmstDCWV_miNotizOverLief.Enabled = False
                cmstDCWV_miDirektanzeigeNotiz.Enabled = False
                cmstDCWV_miOVNotizenGlobal.Enabled = False
                cmstDCWV_miDirektanzeigeNotizGlobal.Enabled = False
                cmstDCWV_miCopyWVNr.Enabled = False
                cmstDCWV_miCopyWahlfeld.Enabled = False
            Else
                cmstDCWV_miOverview.Enabled = True
                cmstDCWV_miDirektanzeige.Enabled = True
                cmstDCWV_miNotizOverArt.Enabled = False
                cmstDCWV_miNotizOverAdr.Enabled = False
                cmstDCWV_miNotizOverLief.Enabled = False
                cmstDCWV_miDirektanzeigeNotiz.Enabled = False
                cmstDCWV_miOVNotizenGlobal.Enabled = False
                cmstDCWV_miDirektanzeigeNotizGlobal.Enabled = False
                cmstDCWV_miCopyWVNr.Enabled = False
                cmstDCWV_miCopyWahlfeld.Enabled = True
                ' Values 1, 2 and 3 each enable one of the Art/Adr/Lief note overviews, plus the
                ' note direct display and the number copy. Values 0 and 4 enable only the global
                ' note items. Any other value leaves all of them off.
                Select Case bsDaten.Current("VerweisbasisIdent")
                    Case 1
                        cmstDCWV_miNotizOverArt.Enabled = True
                        cmstDCWV_miNotizOverAdr.Enabled = False
                        cmstDCWV_miNotizOverLief.Enabled = False
                        cmstDCWV_miDirektanzeigeNotiz.Enabled = True
                        cmstDCWV_miCopyWVNr.Enabled = True
                    Case 2
                        cmstDCWV_miNotizOverArt.Enabled = False
                        cmstDCWV_miNotizOverAdr.Enabled = True
                        cmstDCWV_miNotizOverLief.Enabled = False
                        cmstDCWV_miDirektanzeigeNotiz.Enabled = True
                        cmstDCWV_miCopyWVNr.Enabled = True
                    Case 3
                        cmstDCWV_miNotizOverArt.Enabled = False
                        cmstDCWV_miNotizOverAdr.Enabled = False
                        cmstDCWV_miNotizOverLief.Enabled = True
                        cmstDCWV_miDirektanzeigeNotiz.Enabled = True
                        cmstDCWV_miCopyWVNr.Enabled = True
                    Case 0, 4
                        cmstDCWV_miOVNotizenGlobal.Enabled = True
                        cmstDCWV_miDirektanzeigeNotizGlobal.Enabled = True
                End Select
            End If
            ' ZRAlle is called with the area first and the access kind second ("OV" or "EDIT");
            ' the False third argument is passed the same way at every call.
            If Not modZugriffsrechte.ZRAlle("WVAlle", "OV", False) Then
                cmstDCWV_miOverview.Enabled = False
            End If
            If Not modZugriffsrechte.ZRAlle("WVAlle", "EDIT", False) Then
                cmstDCWV_miDirektanzeige.Enabled = False
            End If
            ' The item stays enabled if either right is present, SD_ADR READ or ADR_NOT OV. It is
            ' turned off only when both are missing.
            If Not modZugriffsrechte.ZRAlle("SD_ADR", "READ", False) And Not modZugriffsrechte.ZRAlle("ADR_NOT", "OV", False) Then
                cmstDCWV_miNotizOverAdr.Enabled = False
            End If
            ' Editing a note needs the EDIT right of the area matching the record type. For type 2
            ' that is SD_ADR. The Count test comes first so Current is never read on an empty
            ' list.
            If bsDaten.Count > 0 AndAlso bsDaten.Current("VerweisbasisIdent") = 2 AndAlso Not modZugriffsrechte.ZRAlle("SD_ADR", "EDIT", False) Then
                cmstDCWV_miDirektanzeigeNotiz.Enabled = False
            End If
            If Not modZugriffsrechte.ZRAlle("SD_ART", "READ", False) And Not modZugriffsrechte.ZRAlle("ART_NOT", "OV", False) Then
                cmstDCWV_miNotizOverArt.Enabled = False
            End If
            If bsDaten.Count > 0 AndAlso bsDaten.Current("VerweisbasisIdent") = 1 AndAlso Not modZugriffsrechte.ZRAlle("SD_ART", "EDIT", False) Then
                cmstDCWV_miDirektanzeigeNotiz.Enabled = False
            End If
            If Not modZugriffsrechte.ZRAlle("SD_LIEF", "READ", False) And Not modZugriffsrechte.ZRAlle("LIEF_NOT", "OV", False) Then
                cmstDCWV_miNotizOverLief.Enabled = False
            End If
            If bsDaten.Count > 0 AndAlso bsDaten.Current("VerweisbasisIdent") = 3 AndAlso Not modZugriffsrechte.ZRAlle("SD_LIEF", "EDIT", False) Then
                cmstDCWV_miDirektanzeigeNotiz.Enabled = False
            End If
            ' The global note items enabled for types 0 and 4 are governed by the NOT area's
            ' rights, OV for the overview and EDIT for the direct display.
            If Not modZugriffsrechte.ZRAlle("NOT", "OV", False) Then
                cmstDCWV_miOVNotizenGlobal.Enabled = False
            End If
            If Not modZugriffsrechte.ZRAlle("NOT", "EDIT", False) Then
                cmstDCWV_miDirektanzeigeNotizGlobal.Enabled = False
            End If
        Catch ex As Exception
            ' Err.Number and Err.Description reflect the caught exception. The five slots hold
            ' form name, method name, error number, error text and a fixed description.
            Dim strMessage(4) As String

            Dim strTitle As String = "Kontextmenu Wiedervorlagen"
            strMessage(0) = Me.Name
            strMessage(1) = "cmstDataCenterWV_Aktiv"
            strMessage(2) = CStr(Err.Number)
            strMessage(3) = Err.Description
            strMessage(4) = "Fehler beim Kontextmenu Wiedervorlagen-Aktivierung"

            modDialoge.fctShowMessageError(strMessage, strTitle, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all six AA menu items. It dispatches on the sender's Name, so renaming a
    ''' menu item in the designer would send it to Case Else.
    ''' </summary>
    Private Sub cmstDataCenterAA_Click(sender As Object, e As EventArgs) Handles cmstDataCenterAA_miOVKundenAA.Click, cmstDataCenterAA_miOVLieferantenAA.Click,
        cmstDataCenterAA_miEinzelansicht.Click, cmstDataCenterAA_miAlleBuchungen.Click, cmstDataCenterAA_miZA_AdressenNr.Click, cmstDataCenterAA_miZA_WahlFeld.Click

        ' Set when a matching ident exists but the user lacks the rights to open it. It decides
        ' between the no-access notice and the "no ident found" message once both idents have been
        ' tried.
        Dim bolNoAccess As Boolean = False
        Try
            Select Case sender.name.ToString
                ' Both overview items share this logic, which ignores which item was clicked. It
                ' opens the customer form if AdressenIdent > 0 and the rights allow it, otherwise
                ' it tries LieferantenIdent. Example: AdressenIdent 0 and LieferantenIdent 7 with
                ' SD_LIEF READ opens the supplier form for ident 7. If both are 0, the "no ident"
                ' message appears.
                Case "cmstDataCenterAA_miOVKundenAA", "cmstDataCenterAA_miOVLieferantenAA"
                    If CInt(Me.dgvDaten.CurrentRow.Cells("AdressenIdent").Value) > 0 Then
                        If Not modZugriffsrechte.ZRAlle("SD_ADR", "READ", False) And Not modZugriffsrechte.ZRAlle("ADR_AA", "OV", False) Then
                            bolNoAccess = True
                        Else
                            Dim frmAdressenSng As New frmAdressenSng
                            frmAdressenSng.AdressenIdent = CInt(Me.dgvDaten.CurrentRow.Cells("AdressenIdent").Value)
                            frmAdressenSng.AdressenNummer = Me.dgvDaten.CurrentRow.Cells("Nummer").Value.ToString
                            frmAdressenSng.Aktion = "EDIT"
                            frmAdressenSng.OnlyRead = True
                            frmAdressenSng.TP = "AlternativAdressen"

                            ' The form opens read-only on the AlternativAdressen page, and Exit
                            ' Sub keeps the supplier branch and the messages below from running
                            ' after it closes.
                            frmAdressenSng.ShowDialog()
                            Exit Sub
                        End If
                    End If

                    If CInt(Me.dgvDaten.CurrentRow.Cells("LieferantenIdent").Value) > 0 Then
                        If Not modZugriffsrechte.ZRAlle("SD_LIEF", "READ", False) And Not modZugriffsrechte.ZRAlle("LIEF_AA", "OV", False) Then
                            bolNoAccess = True
                        Else
                            Dim frmLieferantenSng As New frmLieferantenSng
                            frmLieferantenSng.AdressenIdent = CInt(Me.dgvDaten.CurrentRow.Cells("LieferantenIdent").Value)
                            frmLieferantenSng.AdressenNummer = Me.dgvDaten.CurrentRow.Cells("Nummer").Value.ToString
                            frmLieferantenSng.Aktion = "EDIT"
                            frmLieferantenSng.OnlyRead = True
                            frmLieferantenSng.TP = "AlternativAdressen"

                            frmLieferantenSng.ShowDialog()
                            Exit Sub
                        End If
                    End If
                    If bolNoAccess Then
                        Call modZugriffsrechte.subZRMeldundNoAccessAlle("OV")
                    Else
                        MessageBox.Show("Es konnte weder eine Identifizierungsnummer für Adressen," & vbCrLf & "noch für die Lieferanten gefunden werden!" & vbCrLf & vbCrLf & "Bitte kontrollieren, ob eine Adressen- oder " & vbCrLf & "Lieferanten-Nummer bei den alt. Adressen vorliegt!", "Aufruf nicht möglich")
                    End If
                    Exit Sub

                ' Copies the trimmed Nummer column of the current row. An empty or blank value
                ' gives an information message instead of touching the clipboard.
                Case "cmstDataCenterAA_miZA_AdressenNr"
                    If String.IsNullOrEmpty(Me.dgvDaten.CurrentRow.Cells("Nummer").Value.ToString.Trim) Then
                        MessageBox.Show("Feld ist leer", "Leeres Feld", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                    Clipboard.SetText(Me.dgvDaten.CurrentRow.Cells("Nummer").Value.ToString.Trim)
                    Exit Sub
                ' Copies whichever cell is currently selected, so the column depends on where the
                ' user clicked in the grid.
                Case "cmstDataCenterAA_miZA_WahlFeld"
                    If String.IsNullOrEmpty(Me.dgvDaten.CurrentCell.Value.ToString.Trim) Then
                        MessageBox.Show("Feld ist leer", "Leeres Feld", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                    Clipboard.SetText(Me.dgvDaten.CurrentCell.Value.ToString.Trim)
                    Exit Sub

                Case "cmstDataCenterAA_miAlleBuchungen"
                    Dim arrBuchungsNummern As Object = Nothing
                    Dim strFlag As String = Nothing
                    Dim frmBuchungenSng As frmBuchungenSng
                    Dim frmBuchungenSMMulti As frmBuchungenSMMulti

                    ' Access needs at least one of the six booking overview rights. The notice is
                    ' shown only when all of them are missing.
                    If Not modZugriffsrechte.ZRAlle("VK_RG", "OV", False) And Not modZugriffsrechte.ZRAlle("VK_GS", "OV", False) _
                            And Not modZugriffsrechte.ZRAlle("VK_AG", "OV", False) And Not modZugriffsrechte.ZRAlle("VK_LS", "OV", False) _
                            And Not modZugriffsrechte.ZRAlle("VK_AGB", "OV", False) And Not modZugriffsrechte.ZRAlle("EK_BG", "OV", False) Then

                        Call modZugriffsrechte.subZRMeldundNoAccessAlle("OV")

                    Else
                        ' AdressartIdent 3 selects the "PI" group and any other value selects
                        ' "AAI". The flag is passed to both the count query and the multi-booking
                        ' form.
                        If CInt(Me.dgvDaten.CurrentRow.Cells("AdressartIdent").Value) = 3 Then
                            strFlag = "PI"
                        Else
                            strFlag = "AAI"
                        End If

                        ' The result is indexed as count in slot 0, then the single booking's
                        ' ident in slot 1 and its booking type in slot 2, which are read only when
                        ' the count is exactly 1.
                        arrBuchungsNummern = modDBZugriffe.fctBuchungenCount(CInt(Me.dgvDaten.CurrentRow.Cells("AlternativAdressenIdent").Value), strFlag)

                        ' A count of 0 only informs the user, and 1 opens that booking directly in
                        ' an editable single view. Any other count, for example 5, opens the list
                        ' form filtered by group flag and alternative-address ident.
                        If CInt(arrBuchungsNummern(0)) = 0 Then
                            MessageBox.Show("Es liegen keine Buchungen vor!", "Anzeige Buchungen")
                        ElseIf CInt(arrBuchungsNummern(0)) = 1 Then
                            frmBuchungenSng = New frmBuchungenSng
                            frmBuchungenSng.intBuchungsIdent = CInt(arrBuchungsNummern(1))
                            frmBuchungenSng.strAktion = "EDIT"
                            frmBuchungenSng.bolOnlyRead = False
                            frmBuchungenSng.TP = Nothing
                            frmBuchungenSng.byteBuchungsArt = CInt(arrBuchungsNummern(2))

                            frmBuchungenSng.ShowDialog()
                        Else
                            frmBuchungenSMMulti = New frmBuchungenSMMulti
                            frmBuchungenSMMulti.strGruppe = strFlag
                            frmBuchungenSMMulti.intIdent = CInt(Me.dgvDaten.CurrentRow.Cells("AlternativAdressenIdent").Value)

                            frmBuchungenSMMulti.ShowDialog()
                        End If
                    End If
                    Exit Sub

                Case "cmstDataCenterAA_miEinzelansicht"
                    Dim frmAlternativAdressenSng As frmAlternativAdressenSng
                    Dim strAdressenIdent As String = Nothing
                    Dim strAltAdressenIdent As String

                    ' The required EDIT right depends on Gruppe. "Kunde" needs ADR_AA, and any
                    ' other group value is treated as supplier and needs LIEF_AA.
                    If Me.bsDaten.Current("Gruppe").trim = "Kunde" Then
                        If Not modZugriffsrechte.ZRAlle("ADR_AA", "EDIT", False) Then
                            Call modZugriffsrechte.subZRMeldundNoAccessAlle("EDIT")
                            Exit Sub
                        End If
                    Else
                        If Not modZugriffsrechte.ZRAlle("LIEF_AA", "EDIT", False) Then
                            Call modZugriffsrechte.subZRMeldundNoAccessAlle("EDIT")
                            Exit Sub
                        End If
                    End If

                    frmAlternativAdressenSng = New frmAlternativAdressenSng

                    If Me.bsDaten.Current("Gruppe").trim = "Kunde" Then
                        strAdressenIdent = Me.bsDaten.Current("AdressenIdent").ToString
                    Else
                        strAdressenIdent = Me.bsDaten.Current("LieferantenIdent").ToString
                    End If
                    strAltAdressenIdent = Me.bsDaten.Current("AlternativadressenIdent").ToString

                    ' Passes the action and idents through Tag as one semicolon-separated string.
                    ' Example: customer ident 42 and alternative ident 7 give "EDIT;42;7".
                    frmAlternativAdressenSng.Tag = "EDIT" & ";" & strAdressenIdent & ";" & strAltAdressenIdent
                    frmAlternativAdressenSng.AAGruppe = Me.bsDaten.Current("Gruppe").ToString.Trim
                    frmAlternativAdressenSng.DirektAnzeige = True

                    ' Passing Me makes this form the dialog's owner, unlike the other dialogs
                    ' here, which open without one.
                    frmAlternativAdressenSng.ShowDialog(Me)

                    Exit Sub

                ' Reached only by a sender whose name matches none of the cases above.
                Case Else
                    MessageBox.Show("Keine Funktion hinterlegt")
                    Exit Sub
            End Select
        Catch ex As Exception
            Dim strMessage(4) As String

            Dim strTitle As String = "Kontextmenu alternative Adressen"
            strMessage(0) = Me.Name
            strMessage(1) = "cmstDataCenterAA_Click"
            strMessage(2) = CStr(Err.Number)
            strMessage(3) = Err.Description
            strMessage(4) = "Fehler beim Kontext-Menu alternative Adressen"

            modDialoge.fctShowMessageError(strMessage, strTitle, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Sets the alternative-address menu before it opens. Einzelansicht, ZA_AdressenNr and
    ''' AlleBuchungen are set to False here when the list is empty and to True otherwise.
    ''' </summary>
    Private Sub cmstDataCenterAA_Aktiv(sender As Object, e As CancelEventArgs) Handles cmstDataCenterAA.Opening
        Try
            ' Exit Sub on an empty list skips all the rights checks below, leaving every item
            ' disabled.
            If bsDaten.Count = 0 Then
                cmstDataCenterAA_miOVKundenAA.Enabled = False
                cmstDataCenterAA_miOVLieferantenAA.Enabled = False
                cmstDataCenterAA_miEinzelansicht.Enabled = False
                cmstDataCenterAA_miZA_AdressenNr.Enabled = False
                cmstDataCenterAA_miZA_WahlFeld.Enabled = False
                cmstDataCenterAA_miAlleBuchungen.Enabled = False
                Exit Sub
            Else
                ' Only one overview item is offered per row. "Kunde" rows get the customer
                ' overview, and every other Gruppe value gets the supplier one.
                Select Case Me.bsDaten.Current("Gruppe").trim
                    Case "Kunde"
                        cmstDataCenterAA_miOVLieferantenAA.Enabled = False
                        cmstDataCenterAA_miOVKundenAA.Enabled = True
                    Case Else
                        cmstDataCenterAA_miOVKundenAA.Enabled = False
                        cmstDataCenterAA_miOVLieferantenAA.Enabled = True
                End Select
                cmstDataCenterAA_miZA_WahlFeld.Enabled = True
                cmstDataCenterAA_miEinzelansicht.Enabled = True
                cmstDataCenterAA_miZA_AdressenNr.Enabled = True
                cmstDataCenterAA_miAlleBuchungen.Enabled = True
            End If

            ' Each overview item is removed only when both its READ and its OV right are missing,
            ' just as the click handler checks before opening the form.
            If Not modZugriffsrechte.ZRAlle("SD_ADR", "READ", False) And Not modZugriffsrechte.ZRAlle("ADR_AA", "OV", False) Then
                cmstDataCenterAA_miOVKundenAA.Enabled = False
            End If

            If Not modZugriffsrechte.ZRAlle("SD_LIEF", "READ", False) And Not modZugriffsrechte.ZRAlle("LIEF_AA", "OV", False) Then
                cmstDataCenterAA_miOVLieferantenAA.Enabled = False
            End If

            ' Einzelansicht follows the same group-specific EDIT rule that the click handler
            ' enforces, so the item is greyed out rather than giving a no-access notice after the
            ' click.
            If bsDaten.Count > 0 Then
                Select Case Me.bsDaten.Current("Gruppe").trim
                    Case "Kunde"
                        If Not modZugriffsrechte.ZRAlle("ADR_AA", "EDIT", False) Then
                            cmstDataCenterAA_miEinzelansicht.Enabled = False
                            Exit Sub
                        End If
                    Case Else
                        If Not modZugriffsrechte.ZRAlle("LIEF_AA", "EDIT", False) Then
                            cmstDataCenterAA_miEinzelansicht.Enabled = False
                        End If
                End Select
            End If
        Catch ex As Exception
            Dim strMessage(4) As String

            Dim strTitle As String = "Kontextmenu alternative Adressen"
            strMessage(0) = Me.Name
            strMessage(1) = "cmstDataCenterAA_Aktiv"
            strMessage(2) = CStr(Err.Number)
            strMessage(3) = Err.Description
            strMessage(4) = "Fehler beim Kontextmenu alternative Adressen Aktivierung"

            modDialoge.fctShowMessageError(strMessage, strTitle, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

End Class
