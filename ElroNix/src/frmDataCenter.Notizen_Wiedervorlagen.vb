' Drives two context menus of the data center grid for rows that point to addresses, articles,
' suppliers, notes or follow-ups. When the notes menu opens, one handler sets which of its items
' are usable: first from the reference idents of the current row, then by narrowing that with
' access rights from ZRAlle. The other handler serves the follow-up menu; it tells the clicked
' item by the sender's name, checks rights, then opens the matching dialog or copies a value to
' the clipboard. Both read the current record through bsDaten or dgvDaten.CurrentRow and pass any
' exception to fctShowMessageError. Option Compare Text makes the sender-name comparisons
' case-insensitive.
Option Compare Text

Imports System.ComponentModel

Partial Public Class frmDataCenter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on the Opening event of the notes menu, so item states are worked out fresh on each
    ''' right-click. e.Cancel is never set, so the menu still opens even after an error. The data
    ''' pass comes first and the rights pass second, because the rights checks only ever disable
    ''' items and so can narrow, but not undo, what the data allowed.
    ''' </summary>
    Private Sub cmstDataCenterNotizen_Aktiv(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmstDataCenterNotizen.Opening
        Try
            ' With no records bound there is no current row to read, so every item is turned off
            ' and the ident checks below are skipped.
            If bsDaten.Count = 0 Then
                cmstDataCenterNotizen_miAdressen.Enabled = False
                cmstDataCenterNotizen_miArtikel.Enabled = False
                cmstDataCenterNotizen_miLieferanten.Enabled = False
                cmstDataCenterNotizen_miDirektNotiz.Enabled = False
                cmstDataCenterNotizen_miOVNotizenGlobal.Enabled = False
                cmstDataCenterNotizen_miDirektNotizGlobal.Enabled = False
                cmstDataCenterNotizen_miZA_AdressenNr.Enabled = False
                cmstDataCenterNotizen_miZA_ArtikelNr.Enabled = False
                cmstDataCenterNotizen_miZA_LieferantenNr.Enabled = False
                cmstDataCenterNotizen_miZA_WahlFeld.Enabled = False
            Else
                ' When a row references no address, article or supplier, only the two global-note
                ' items stay usable. The comparison uses And, not AndAlso, so all three fields are
                ' read even once one is non-zero.
                If bsDaten.Current("AdressenIdent") = 0 And bsDaten.Current("ArtikelIdent") = 0 And bsDaten.Current("LieferantenIdent") = 0 Then
                    cmstDataCenterNotizen_miAdressen.Enabled = False
                    cmstDataCenterNotizen_miArtikel.Enabled = False
                    cmstDataCenterNotizen_miLieferanten.Enabled = False
                    cmstDataCenterNotizen_miDirektNotiz.Enabled = False
                    cmstDataCenterNotizen_miOVNotizenGlobal.Enabled = True
                    cmstDataCenterNotizen_miDirektNotizGlobal.Enabled = True
                    cmstDataCenterNotizen_miZA_AdressenNr.Enabled = False
                    cmstDataCenterNotizen_miZA_ArtikelNr.Enabled = False
                    cmstDataCenterNotizen_miZA_LieferantenNr.Enabled = False
                    cmstDataCenterNotizen_miZA_WahlFeld.Enabled = False
                End If
                ' This re-enables WahlFeld even when the block above has just disabled it, so any
                ' non-empty list leaves that item usable.
                cmstDataCenterNotizen_miZA_WahlFeld.Enabled = True
                ' Each positive ident enables its own view and copy items plus DirektNotiz, and
                ' turns off both global items. Example: AdressenIdent 5 with ArtikelIdent and
                ' LieferantenIdent 0 leaves the address items, DirektNotiz and WahlFeld on, and
                ' the article, supplier and global items off.
                If CInt(dgvDaten.CurrentRow.Cells("AdressenIdent").Value) > 0 Then
                    cmstDataCenterNotizen_miAdressen.Enabled = True
                    cmstDataCenterNotizen_miZA_AdressenNr.Enabled = True
                    cmstDataCenterNotizen_miDirektNotiz.Enabled = True
                    cmstDataCenterNotizen_miOVNotizenGlobal.Enabled = False
                    cmstDataCenterNotizen_miDirektNotizGlobal.Enabled = False
                Else
                    cmstDataCenterNotizen_miAdressen.Enabled = False
                    cmstDataCenterNotizen_miZA_AdressenNr.Enabled = False
                End If
                If CInt(dgvDaten.CurrentRow.Cells("ArtikelIdent").Value) > 0 Then
                    cmstDataCenterNotizen_miArtikel.Enabled = True
                    cmstDataCenterNotizen_miZA_ArtikelNr.Enabled = True
                    cmstDataCenterNotizen_miDirektNotiz.Enabled = True
                    cmstDataCenterNotizen_miOVNotizenGlobal.Enabled = False
                    cmstDataCenterNotizen_miDirektNotizGlobal.Enabled = False
                Else
                    cmstDataCenterNotizen_miArtikel.Enabled = False
                    cmstDataCenterNotizen_miZA_ArtikelNr.Enabled = False
                End If
                If CInt(dgvDaten.CurrentRow.Cells("LieferantenIdent").Value) > 0 Then
                    cmstDataCenterNotizen_miLieferanten.Enabled = True
                    cmstDataCenterNotizen_miZA_LieferantenNr.Enabled = True
                    cmstDataCenterNotizen_miDirektNotiz.Enabled = True
                    cmstDataCenterNotizen_miOVNotizenGlobal.Enabled = False
                    cmstDataCenterNotizen_miDirektNotizGlobal.Enabled = False
                Else
                    cmstDataCenterNotizen_miLieferanten.Enabled = False
                    cmstDataCenterNotizen_miZA_LieferantenNr.Enabled = False
                End If
            End If

            'Zugriffrechte prüfen
            If ZRAlle("SD_ADR", "READ", False) = False And ZRAlle("ADR_NOT", "OV", False) = False Then Me.cmstDataCenterNotizen_miAdressen.Enabled = False
            ' DirektNotiz is shared by all three kinds of record, so a missing EDIT right for any
            ' one of SD_ADR, SD_ART or SD_LIEF turns it off, whichever ident the row has.
            If ZRAlle("SD_ADR", "EDIT", False) = False Then Me.cmstDataCenterNotizen_miDirektNotiz.Enabled = False
            If ZRAlle("SD_ART", "READ", False) = False And ZRAlle("ART_NOT", "OV", False) = False Then Me.cmstDataCenterNotizen_miArtikel.Enabled = False
            If ZRAlle("SD_ART", "EDIT", False) = False Then Me.cmstDataCenterNotizen_miDirektNotiz.Enabled = False
            If ZRAlle("SD_LIEF", "READ", False) = False And ZRAlle("LIEF_NOT", "OV", False) = False Then Me.cmstDataCenterNotizen_miLieferanten.Enabled = False
            If ZRAlle("SD_LIEF", "EDIT", False) = False Then Me.cmstDataCenterNotizen_miDirektNotiz.Enabled = False
            ' As in the lines above, a view item is turned off only when both of its rights, READ
            ' and OV, are missing. Either one alone is enough to keep it.
            If ZRAlle("NOT", "READ", False) = False And ZRAlle("NOT", "OV", False) = False Then Me.cmstDataCenterNotizen_miOVNotizenGlobal.Enabled = False
            If ZRAlle("NOT", "EDIT", False) = False Then Me.cmstDataCenterNotizen_miDirektNotizGlobal.Enabled = False

        Catch ex As Exception
            ' The array passes, in order, the form name, the handler name, the error number, the
            ' error text and a user message to the shared error display.
            Dim strMsgText() As String = {Me.Name, "cmstDataCenterNotizen_Aktiv", CStr(Err.Number), Err.Description, "Fehler beim Kontextmenu Notizen-Aktivierung"}
            Call fctShowMessageError(strMsgText, "Kontextmenu Notizen", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Ten menu items share this handler. Each branch first checks the rights for its action and,
    ''' when they are missing, shows the no-access message through subZRMeldundNoAccessAlle and
    ''' leaves. Only then does it check that the needed ident is positive before opening a dialog.
    ''' </summary>
    Private Sub cmstDataCenterWV_Click(sender As Object, e As EventArgs) Handles cmstDCWV_miOverview.Click, cmstDCWV_miDirektanzeige.Click, cmstDCWV_miCopyWVNr.Click, cmstDCWV_miCopyWahlfeld.Click, cmstDCWV_miNotizOverArt.Click, cmstDCWV_miNotizOverAdr.Click, cmstDCWV_miNotizOverLief.Click, cmstDCWV_miDirektanzeigeNotiz.Click, cmstDCWV_miOVNotizenGlobal.Click, cmstDCWV_miDirektanzeigeNotizGlobal.Click
        Try
            ' The name is read late-bound from sender, so any control wired to this handler must
            ' expose a Name property. Its value picks the branch below.
            Dim strSender As String = sender.name.ToString
            If strSender = "cmstDCWV_miOverview" Then
                ' A follow-up ident of 0 or less means the row has no follow-up to list, so the
                ' user gets a hint instead of an empty dialog.
                If CInt(dgvDaten.CurrentRow.Cells("WiedervorlageIdent").Value) > 0 Then

                    If ZRAlle("WVAlle", "OV", False) = False Then
                        subZRMeldundNoAccessAlle("OV")
                        Exit Sub
                    End If

                    Dim frmMulti As New frmWiedervorlagenSMMulti
                    frmMulti.Ident = CInt(dgvDaten.CurrentRow.Cells("WiedervorlageIdent").Value)
                    frmMulti.ShowDialog()
                Else
                    MessageBox.Show("Es konnte keine Identifizierungsnummer " & vbNewLine & "für die Wiedervorlage gefunden werden!" & vbNewLine & vbNewLine &
                                    "Liegt eine Wv.-Nummer vor?",
                                    "Aufruf nicht möglich")
                End If
            ElseIf strSender = "cmstDCWV_miDirektanzeige" Then
                ' This inner Try handles its own errors and exits, so failures while opening the
                ' single follow-up form never reach the outer handler's message.
                Try
                    Dim frmWV As New frmWiedervorlagenSng
                    If ZRAlle("WVAlle", "EDIT", False) = False Then
                        subZRMeldundNoAccessAlle("EDIT")
                        Exit Sub
                    End If
                    frmWV.WiedervorlageIdent = bsDaten.Current("WiedervorlageIdent")
                    ' A DBNull VerweisIdent is handed to the form as 0 so the integer property can
                    ' be assigned.
                    frmWV.VerweisIdent = If(IsDBNull(bsDaten.Current("VerweisIdent")), 0, bsDaten.Current("VerweisIdent"))
                    frmWV.strAktion = "EDIT"
                    frmWV.ShowDialog()
                    frmWV.Dispose()
                Catch ex As Exception
                    Dim strMsgText() As String = {Me.Name, "cmstDataCenterLager_Click", CStr(Err.Number), Err.Description, "Fehler beim Kontext-Menu Wiedervorlagen"}
                    Call fctShowMessageError(strMsgText, "Kontextmenu Wiedervorlagen", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    Exit Sub
                End Try
            ElseIf strSender = "cmstDCWV_miNotizOverAdr" Then
                ' Access is refused only when both the address-data READ right and the
                ' address-notes OV right are missing.
                If ZRAlle("SD_ADR", "READ", False) = False And ZRAlle("ADR_NOT", "OV", False) = False Then
                    subZRMeldundNoAccessAlle("OV")
                    Exit Sub
                End If
                ' StammIdent is the referenced master record and Verweisnummer its number. The
                ' form is opened in EDIT mode but with OnlyRead set, so it shows the record
                ' without allowing changes.
                If CInt(bsDaten.Current("StammIdent")) > 0 Then
                    Dim Adr As New frmAdressenSng
                    Adr.AdressenIdent = bsDaten.Current("StammIdent")
                    Adr.AdressenNummer = bsDaten.Current("Verweisnummer")
                    Adr.Aktion = "EDIT"
                    Adr.OnlyRead = True
                    Adr.TP = "Notizen"
                    Adr.ShowDialog()
                Else
                    MessageBox.Show("Anzeige nicht möglich!" & vbNewLine &
                                    "Der Notiz wurde keine Adresse zugeordnet",
                                    "Anzeige verweigert")
                End If
            ElseIf strSender = "cmstDCWV_miNotizOverArt" Then
                If ZRAlle("SD_ART", "READ", False) = False And ZRAlle("ART_NOT", "OV", False) = False Then
                    subZRMeldundNoAccessAlle("OV")
                    Exit Sub
                End If
                ' Unlike the address and supplier branches, this one reads StammIdent and
                ' VerweisNummer from the grid cells and converts them explicitly.
                If CInt(dgvDaten.CurrentRow.Cells("StammIdent").Value) > 0 Then
                    Dim Art As New frmArtikelSng
                    Art.ArtikelIdent = CInt(dgvDaten.CurrentRow.Cells("StammIdent").Value)
                    Art.ArtikelNummer = dgvDaten.CurrentRow.Cells("VerweisNummer").Value.ToString
                    Art.Aktion = "EDIT"
                    Art.OnlyRead = True
                    Art.TP = "Notizen"
                    Art.ShowDialog()
                Else
                    MessageBox.Show("Anzeige nicht möglich!" & vbNewLine &
                                    "Der Notiz wurde kein Artikel zugeordnet",
                                    "Anzeige verweigert")
                End If
            ElseIf strSender = "cmstDCWV_miNotizOverLief" Then
                If ZRAlle("SD_LIEF", "READ", False) = False And ZRAlle("LIEF_NOT", "OV", False) = False Then
                    subZRMeldundNoAccessAlle("OV")
                    Exit Sub
                End If
                If CInt(bsDaten.Current("StammIdent")) > 0 Then
                    Dim Lief As New frmLieferantenSng
                    ' The supplier form takes the same AdressenIdent and AdressenNummer properties
                    ' as the address form, filled from the same columns.
                    Lief.AdressenIdent = bsDaten.Current("StammIdent")
                    Lief.AdressenNummer = bsDaten.Current("VerweisNummer")
                    Lief.Aktion = "EDIT"
                    Lief.OnlyRead = True
                    Lief.TP = "Notizen"
                    Lief.ShowDialog()
                Else
                    MessageBox.Show("Anzeige nicht möglich!" & vbNewLine &
                                    "Der Notiz wurde kein Lieferant zugeordnet",
                                    "Anzeige verweigert")
                End If
            ElseIf strSender = "cmstDCWV_miDirektanzeigeNotiz" Then
                ' Direct note editing is refused only when all three note EDIT rights, for
                ' articles, addresses and suppliers, are missing.
                If ZRAlle("ART_NOT", "EDIT", False) = False And ZRAlle("ADR_NOT", "EDIT", False) = False And ZRAlle("LIEF_NOT", "EDIT", False) = False Then
                    subZRMeldundNoAccessAlle("EDIT")
                    Exit Sub
                End If
                If bsDaten.Current("VerweisIdent") > 0 Then
                    Dim frmNot As New frmNotizenSng
                    ' The form receives its parameters as one semicolon-separated Tag. For
                    ' example, VerweisIdent 42 gives "EDIT;Alle;42;0".
                    frmNot.Tag = "EDIT;Alle;" & bsDaten.Current("VerweisIdent").ToString & ";0"
                    frmNot.NotizenSng_DirektAnzeige = True
                    frmNot.ShowDialog(Me)
                    frmNot.Dispose()
                Else
                    MessageBox.Show("Anzeige nicht möglich!" & vbNewLine &
                                    "Die Notiz kann nicht angezeigt werden" & vbNewLine &
                                    "Evtl. wurde die Notiz von einem anderen Anwender gelöscht",
                                    "Anzeige verweigert")
                End If
            ElseIf strSender = "cmstDCWV_miOVNotizenGlobal" Then
                'Darf zugeordnete Global Notiz ansehen (nicht editieren)
                If ZRAlle("NOT", "OV", False) = False Then
                    subZRMeldundNoAccessAlle("OV")
                    Exit Sub
                End If
                ' VerweisIdent 0 or less is treated as a note that no longer exists, so the user
                ' gets a message instead of the global notes list.
                If bsDaten.Current("VerweisIdent") > 0 Then
                    Dim frmNot As New frmNotizenSMMulti
                    frmNot.Ident = bsDaten.Current("VerweisIdent")
                    frmNot.ShowDialog()
                Else
                    MessageBox.Show("Anzeige nicht möglich!" & vbNewLine &
                                    "Die globalen Notizen können nicht angezeigt werden" & vbNewLine &
                                    "Evtl. wurde die Notiz von anderen Anwendern gelöscht",
                                    "Anzeige verweigert")
                End If
            ElseIf strSender = "cmstDCWV_miDirektanzeigeNotizGlobal" Then
                ' Editing a global note needs the EDIT right on NOT, while the list branch above
                ' needs only OV.
                If ZRAlle("NOT", "EDIT", False) = False Then
                    subZRMeldundNoAccessAlle("EDIT")
                    Exit Sub
                End If
                If bsDaten.Current("VerweisIdent") > 0 Then
                    Dim notGlobal As New frmNotizenGlobalSng
                    notGlobal.intNotizenIdent = bsDaten.Current("VerweisIdent")
                    notGlobal.strAktion = "EDIT"
                    notGlobal.DirektAnzeige = True
                    notGlobal.ShowDialog(Me)
                    notGlobal.Dispose()
                Else
                    MessageBox.Show("Anzeige nicht möglich!" & vbNewLine &
                                    "Die globale Notiz kann nicht angezeigt werden" & vbNewLine &
                                    "Evtl. wurde die Notiz von einem anderen Anwender gelöscht",
                                    "Anzeige verweigert")
                End If
            ElseIf strSender = "cmstDCWV_miCopyWVNr" Then
                ' The trimmed value is checked first because Clipboard.SetText throws on an empty
                ' string. A number made only of spaces is therefore reported as empty, not copied.
                If String.IsNullOrEmpty(dgvDaten.CurrentRow.Cells("VerweisNummer").Value.ToString.Trim) Then
                    MessageBox.Show("Feld ist leer", "Leeres Feld", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    Clipboard.SetText(dgvDaten.CurrentRow.Cells("VerweisNummer").Value.ToString.Trim)
                End If
            ElseIf strSender = "cmstDCWV_miCopyWahlfeld" Then
                ' This copies whichever grid cell is current, not a fixed column, trimmed the same
                ' way as the number above.
                If String.IsNullOrEmpty(dgvDaten.CurrentCell.Value.ToString.Trim) Then
                    MessageBox.Show("Feld ist leer", "Leeres Feld", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    Clipboard.SetText(dgvDaten.CurrentCell.Value.ToString.Trim)
                End If
            Else
                ' This branch is reached only when the sender's name matches none of the names
                ' tested above.
                MessageBox.Show("Falsche Auswahl des Kontext-Menu für Wiedervorlagen")
                Exit Sub
            End If
        Catch ex As Exception
            ' The outer catch reports, for every branch except the inner-guarded direct display,
            ' the error number and text with this handler's name.
            Dim strMsgText() As String = {Me.Name, "cmstDataCenterWV_Click", CStr(Err.Number), Err.Description, "Fehler beim Kontext-Menu Wiedervorlagen"}
            Call fctShowMessageError(strMsgText, "Kontextmenu Wiedervorlagen", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
        End Try
    End Sub

End Class
