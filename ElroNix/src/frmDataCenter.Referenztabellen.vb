' Handles the data-center form's context menus for the FENBETO grid and the open-items (OP) grid,
' and the menu entries that open the reference-table dialogs. The Opening handlers enable or
' disable menu items from bsDaten's row count and the current row's ident. The click handlers
' branch on the late-bound sender.Name: they either open a modal detail dialog or copy a trimmed
' cell value to the clipboard. Each reference-table handler gets a rights array from ZRRef and
' stops when its Suchen entry is false. Otherwise it passes the array to the dialog as ZR and,
' after a Yes result, refreshes dependent data through one of the subCrossRef routines. Option
' Compare Text makes every string = and Select Case comparison in this file case-insensitive.
Option Compare Text

Imports System.ComponentModel

Partial Public Class frmDataCenter
    Inherits System.Windows.Forms.Form

    'Standard

    Private Sub cmstDataCenterFENBETO_Click(sender As Object, e As EventArgs) Handles cmstDataCenterFENBETO_miAnzeigen.Click, cmstDataCenterFENBETO_miZA_ArtikelNr.Click, cmstDataCenterFENBETO_miZA_WahlFeld.Click, cmstDataCenterFENBETO_miBearbeiten.Click
        Try
            ' sender is typed Object, so Name is read late-bound from the clicked menu item, and
            ' thanks to Option Compare Text the case labels match regardless of letter case.
            Select Case sender.Name.ToString

                ' Show and edit share one branch because they differ only in the SD_ART right
                ' checked (READ or EDIT) and in the TP_OnlyRead value handed to the dialog.
                Case "cmstDataCenterFENBETO_miAnzeigen", "cmstDataCenterFENBETO_miBearbeiten"
                    If sender.Name.ToString = "cmstDataCenterFENBETO_miAnzeigen" Then
                        ' A false answer from ZRAlle shows the no-access notice for the same right
                        ' and leaves the handler before any grid row is read.
                        If ZRAlle("SD_ART", "READ", False) = False Then
                            subZRMeldundNoAccessAlle("READ")
                            Exit Sub
                        End If

                    Else
                        If ZRAlle("SD_ART", "EDIT", False) = False Then
                            subZRMeldundNoAccessAlle("EDIT")
                            Exit Sub
                        End If

                    End If

                    ' Only a positive FENBETODataIdent opens the article dialog, and zero or a
                    ' negative value shows the message below instead. CInt on a DBNull cell
                    ' throws, which ends in the Catch block.
                    If CInt(dgvDaten.CurrentRow.Cells("FENBETODataIdent").Value) > 0 Then
                        ' The dialog is created inline and shown modally, so this handler waits
                        ' until it closes, and nothing is read back from it afterwards.
                        With New frmArtikelSng
                            .ArtikelIdent = CInt(dgvDaten.CurrentRow.Cells("FENBETODataIdent").Value)
                            .ArtikelNummer = dgvDaten.CurrentRow.Cells("Artikelnummer").Value.ToString
                            .Aktion = "EDIT"
                            .OnlyRead = True
                            .TP = "FENBETO-Daten"
                            ' TP_OnlyRead is True only for the show item. For edit it is False,
                            ' while OnlyRead is True and Aktion is "EDIT" in both cases.
                            .TP_OnlyRead = sender.Name.ToString = "cmstDataCenterFENBETO_miAnzeigen"

                            .ShowDialog()
                        End With
                    Else
                        MessageBox.Show("Anzeige nicht möglich!" & vbNewLine &
                                        "Der FENBETO wurde keine Hauptadresse zugeordnet")
                    End If

                Case "cmstDataCenterFENBETO_miZA_ArtikelNr"
                    ' The empty test has to come before the copy because Clipboard.SetText throws
                    ' on an empty string. A DBNull cell becomes "" through ToString, and a value
                    ' of "   " trims to "", so both end in the notice.
                    If String.IsNullOrEmpty(dgvDaten.CurrentRow.Cells("Artikelnummer").Value.ToString.Trim) = True Then
                        MessageBox.Show("Feld ist leer", "Leeres Feld", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    Else
                        Clipboard.SetText(dgvDaten.CurrentRow.Cells("Artikelnummer").Value.ToString.Trim)

                    End If
                ' Copies whichever cell is selected rather than a fixed column, so it works for
                ' any column of the grid.
                Case "cmstDataCenterFENBETO_miZA_WahlFeld"
                    If String.IsNullOrEmpty(dgvDaten.CurrentCell.Value.ToString.Trim) = True Then
                        MessageBox.Show("Feld ist leer", "Leeres Feld", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    Else
                        Clipboard.SetText(dgvDaten.CurrentCell.Value.ToString.Trim)

                    End If
                ' Reached only when the handler is wired to an item whose name matches none of the
                ' cases above.
                Case Else
                    MessageBox.Show("Keine Funktion hinterlegt")
            End Select


        Catch ex As Exception
            ' Five-entry message array for fctShowMessageError: form name, method name,
            ' Err.Number, Err.Description and a readable summary. Err is filled by the runtime
            ' from the exception caught here.
            Dim strMsg(4) As String
            Dim strBoxTitle As String
            strBoxTitle = "Kontextmenu FENBETO"
            strMsg(0) = Me.Name
            strMsg(1) = "cmstDataCenterFENBETO_Click"
            strMsg(2) = Err.Number
            strMsg(3) = Err.Description
            strMsg(4) = "Fehler beim Kontext-Menu der FENBETO"
            fctShowMessageError(strMsg, strBoxTitle, MessageBoxButtons.OK,
                        MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' Runs each time the FENBETO context menu opens, so the items' Enabled state follows the row
    ''' that is current at that moment.
    ''' </summary>
    Private Sub cmstDataCenterFENBETO_Aktiv(sender As Object, e As CancelEventArgs) Handles cmstDataCenterFENBETO.Opening
        Try
            ' The count test must come before any CurrentRow access, because with no rows there is
            ' no current row to read an ident from.
            If bsDaten.Count = 0 Then
                cmstDataCenterFENBETO_miAnzeigen.Enabled = False
                cmstDataCenterFENBETO_miBearbeiten.Enabled = False
                cmstDataCenterFENBETO_miZA_ArtikelNr.Enabled = False
                cmstDataCenterFENBETO_miZA_WahlFeld.Enabled = False
            Else
                cmstDataCenterFENBETO_miZA_WahlFeld.Enabled = True
                ' Show, edit and copy-number need a positive FENBETODataIdent; the Wahlfeld copy only
                ' needs at least one row.
                If CInt(dgvDaten.CurrentRow.Cells("FENBETODataIdent").Value) > 0 Then
                    cmstDataCenterFENBETO_miAnzeigen.Enabled = True
                    cmstDataCenterFENBETO_miBearbeiten.Enabled = True
                    cmstDataCenterFENBETO_miZA_ArtikelNr.Enabled = True
                Else
                    cmstDataCenterFENBETO_miAnzeigen.Enabled = False
                    cmstDataCenterFENBETO_miBearbeiten.Enabled = False
                    cmstDataCenterFENBETO_miZA_ArtikelNr.Enabled = False
                End If

            End If

            ' Rights are applied after the row-based settings, so they can only switch items off
            ' and never back on. For example, a row with ident 7 and READ but no EDIT right leaves
            ' Anzeigen enabled and Bearbeiten disabled. The two copy items are not gated by rights
            ' here.
            If ZRAlle("SD_ART", "READ", False) = False Then cmstDataCenterFENBETO_miAnzeigen.Enabled = False
            If ZRAlle("SD_ART", "EDIT", False) = False Then cmstDataCenterFENBETO_miBearbeiten.Enabled = False


        Catch ex As Exception
            ' Same error reporting layout as in the click handler, tagged with this method's name.
            Dim strMsg(4) As String
            Dim strBoxTitle As String
            strBoxTitle = "Kontextmenu FENBETO"
            strMsg(0) = Me.Name
            strMsg(1) = "cmstDataCenterFENBETO_Aktiv"
            strMsg(2) = Err.Number
            strMsg(3) = Err.Description
            strMsg(4) = "Fehler beim Kontextmenu der FENBETO"
            fctShowMessageError(strMsg, strBoxTitle, MessageBoxButtons.OK,
                        MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' Five OP menu items share this handler, and they are told apart only by sender.Name.
    ''' </summary>
    Private Sub cmstDataCenterOP_Click(sender As Object, e As EventArgs) Handles cmstDatenCenterOP_miAnzeigeRG.Click, cmstDatenCenterOP_miZA_RechNr.Click, cmstDatenCenterOP_miZA_Wahlfeld.Click, cmstDatenCenterOP_miAnzeigeJournal.Click, cmstDatenCenterOP_miZA_KundenNr.Click
        Try
            Select Case sender.Name.ToString
                Case "cmstDatenCenterOP_miAnzeigeJournal"
                    ' Because And evaluates both calls, ZRAlle is asked for FI_OP EDIT and for
                    ' FI_JOU OV every time. Access is refused only when both are false, so either
                    ' right alone is enough to open the journal view.
                    If ZRAlle("FI_OP", "EDIT", False) = False And ZRAlle("FI_JOU", "OV", False) = False Then
                        subZRMeldundNoAccessAlle("OV")
                        Exit Sub
                    End If

                    ' The booking fields come from bsDaten.Current through its default indexer,
                    ' that is, from the binding source's current item, and not from the grid row
                    ' as in the other branches.
                    With New frmOffenePostenSng
                        .strAktion = "EDIT"
                        .intBuchungsIdent = bsDaten.Current("BuchungsIdent")
                        .strBuchungsNummer = bsDaten.Current("BuchungsNummer")
                        .dateBuchungsDatum = bsDaten.Current("BuchungsDatum")
                        .byteBuchungsstatusIdent = bsDaten.Current("BuchungsstatusIdent")
                        .intAdressenIdent = bsDaten.Current("AdressenIdent")
                        .decOffenerBetrag = bsDaten.Current("OffenerBetrag")
                        ' Only SkontoBetrag and GesamtUmsatz fall back to 0 on DBNull. For
                        ' example, a row with SkontoBetrag DBNull and GesamtUmsatz 250 passes 0
                        ' and 250, while the other columns are assigned as they arrive.
                        .decSkontoBetrag = If(Not (IsDBNull(bsDaten.Current("SkontoBetrag"))), bsDaten.Current("SkontoBetrag"), 0)
                        .decGesamtUmsatz = If(Not (IsDBNull(bsDaten.Current("GesamtUmsatz"))), bsDaten.Current("GesamtUmsatz"), 0)
                        .ShowDialog()
                    End With

                Case "cmstDatenCenterOP_miAnzeigeRG"
                    ' Opening the invoice needs EDIT on VK_RG. Unlike the journal branch, a single
                    ' right decides.
                    If ZRAlle("VK_RG", "EDIT", False) = False Then
                        subZRMeldundNoAccessAlle("EDIT")
                        Exit Sub
                    End If
                    With New frmBuchungenSng
                        ' The ident passes through ToString before CInt, so the cell text must
                        ' parse as an integer; for example "1042" becomes 1042.
                        .intBuchungsIdent = CInt(dgvDaten.CurrentRow.Cells("BuchungsIdent").Value.ToString)
                        .strAktion = "EDIT"
                        .bolOnlyRead = False
                        ' TP is cleared and the booking type is fixed to Rechnung, so the booking
                        ' dialog opens as an editable invoice with bolOnlyRead False.
                        .TP = Nothing
                        .byteBuchungsArt = eSysBuchart.Rechnung

                        .ShowDialog()

                    End With

                Case "cmstDatenCenterOP_miZA_RechNr"
                    ' As with the article number, the empty test keeps Clipboard.SetText from
                    ' receiving an empty string.
                    If String.IsNullOrEmpty(dgvDaten.CurrentRow.Cells("BuchungsNummer").Value.ToString.Trim) = True Then
                        MessageBox.Show("Feld ist leer", "Leeres Feld", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    Else
                        Clipboard.SetText(dgvDaten.CurrentRow.Cells("BuchungsNummer").Value.ToString.Trim)

                    End If


                ' Copies the customer number held in the AdressenNummer column of the current row.
                Case "cmstDatenCenterOP_miZA_KundenNr"
                    If String.IsNullOrEmpty(dgvDaten.CurrentRow.Cells("AdressenNummer").Value.ToString.Trim) = True Then
                        MessageBox.Show("Feld ist leer", "Leeres Feld", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    Else
                        Clipboard.SetText(dgvDaten.CurrentRow.Cells("AdressenNummer").Value.ToString.Trim)

                    End If

                ' The same any-cell copy as in the FENBETO menu, taken from the grid's current
                ' cell.
                Case "cmstDatenCenterOP_miZA_Wahlfeld"
                    If String.IsNullOrEmpty(dgvDaten.CurrentCell.Value.ToString.Trim) = True Then
                        MessageBox.Show("Feld ist leer", "Leeres Feld", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    Else
                        Clipboard.SetText(dgvDaten.CurrentCell.Value.ToString.Trim)

                    End If

                Case Else
                    MessageBox.Show("Keine Funktion hinterlegt")
            End Select

        Catch ex As Exception
            Dim strMsg(4) As String
            Dim strBoxTitle As String
            strBoxTitle = "Kontextmenu Offene-Posten"
            strMsg(0) = Me.Name
            strMsg(1) = "cmstDataCenterOP_Click"
            strMsg(2) = Err.Number
            strMsg(3) = Err.Description
            strMsg(4) = "Fehler beim Kontext-Menu der OffenenPosten"
            fctShowMessageError(strMsg, strBoxTitle, MessageBoxButtons.OK,
                        MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' Opening handler for the OP menu. It decides only by row count and BuchungsIdent, and leaves
    ''' the rights checks to the click handler.
    ''' </summary>
    Private Sub cmstDataCenterOP_Aktiv(sender As Object, e As CancelEventArgs) Handles cmstDataCenterOP.Opening
        Try
            ' With an empty binding source every item is disabled and CurrentRow is never touched.
            If bsDaten.Count = 0 Then
                cmstDatenCenterOP_miAnzeigeRG.Enabled = False
                cmstDatenCenterOP_miAnzeigeJournal.Enabled = False
                cmstDatenCenterOP_miZA_RechNr.Enabled = False
                cmstDatenCenterOP_miZA_KundenNr.Enabled = False
                cmstDatenCenterOP_miZA_Wahlfeld.Enabled = False
            Else
                cmstDatenCenterOP_miZA_Wahlfeld.Enabled = True
                ' A positive BuchungsIdent enables all four row-specific items together. With
                ' ident 0, only the any-cell copy stays enabled.
                If CInt(dgvDaten.CurrentRow.Cells("BuchungsIdent").Value) > 0 Then
                    cmstDatenCenterOP_miAnzeigeRG.Enabled = True
                    cmstDatenCenterOP_miAnzeigeJournal.Enabled = True
                    cmstDatenCenterOP_miZA_RechNr.Enabled = True
                    cmstDatenCenterOP_miZA_KundenNr.Enabled = True
                Else
                    cmstDatenCenterOP_miAnzeigeRG.Enabled = False
                    cmstDatenCenterOP_miAnzeigeJournal.Enabled = False
                    cmstDatenCenterOP_miZA_RechNr.Enabled = False
                    cmstDatenCenterOP_miZA_KundenNr.Enabled = False

                End If
            End If


        Catch ex As Exception
            Dim strMsg(4) As String
            Dim strBoxTitle As String
            strBoxTitle = "Kontextmenu Ansprechpartner"
            strMsg(0) = Me.Name
            strMsg(1) = "cmstDataCenterAP_Aktiv"
            strMsg(2) = Err.Number
            strMsg(3) = Err.Description
            strMsg(4) = "Fehler beim Kontextmenu der Ansprechpartner"
            fctShowMessageError(strMsg, strBoxTitle, MessageBoxButtons.OK,
                        MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    'Referenztabellen
    Private Sub mstDC_RefTab_miOrte_Click(sender As Object, e As EventArgs) Handles mstDC_RefTab_miOrte.Click
        Try
            ' Each reference-table handler follows this order: build the dialog in a Using block,
            ' fetch rights with ZRRef, refuse when Suchen is false, pass the array as ZR, set
            ' Aussensteuerung, show the dialog modally, and refresh on a Yes result.
            Using frmRefOrt As New frmOrte

                ' ZRRef returns one Boolean per right, indexed by GetZR members. Only the Suchen
                ' entry is tested here, and the whole array is handed to the dialog.
                Dim ZRemp() As Boolean = ZRRef("ORT")
                If ZRemp(GetZR.Suchen) = False Then
                    subZRMeldungNoAccessRef()
                    ' Exit Sub inside the Using block still disposes the dialog, so the early
                    ' return leaves no form behind.
                    Exit Sub
                End If

                frmRefOrt.ZR = ZRemp

                ' Set before ShowDialog, because ShowDialog blocks until the dialog closes, so
                ' anything assigned after it would come too late.
                frmRefOrt.Aussensteuerung = True
                frmRefOrt.ShowDialog()
                ' Only a Yes result triggers subCrossRefAdressen. Any other result, including
                ' closing the window, leaves the address data untouched.
                If frmRefOrt.DialogResult = Windows.Forms.DialogResult.Yes Then
                    subCrossRefAdressen()
                End If
            End Using
        Catch ex As Exception
            ' This Catch shows only a fixed text without exception details, unlike the
            ' context-menu handlers above.
            MessageBox.Show("Probleme beim Öffnen der Orte")
        End Try

    End Sub

    Private Sub mstDC_RefTab_miUmsatzsteuer_Click(sender As Object, e As EventArgs) Handles mstDC_RefTab_miSteuersaetze.Click
        Try
            Using frmRefUmsatz As New frmUmsatzsteuer

                ' Uses the rights key "SST". A Yes result refreshes article data with
                ' subCrossRefArtikel instead of the address refresh used for places.
                Dim ZRemp() As Boolean = ZRRef("SST")
                If ZRemp(GetZR.Suchen) = False Then
                    subZRMeldungNoAccessRef()
                    Exit Sub
                End If

                frmRefUmsatz.ZR = ZRemp

                frmRefUmsatz.Aussensteuerung = True
                frmRefUmsatz.ShowDialog()
                If frmRefUmsatz.DialogResult = Windows.Forms.DialogResult.Yes Then
                    subCrossRefArtikel()
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Probleme beim Öffnen der Umsatzsteuer")
        End Try
    End Sub

    Private Sub mstDC_RefTab_miTitel_Click(sender As Object, e As EventArgs) Handles mstDC_RefTab_miTitel.Click
        Try
            Using frmRefTit As New frmTitel

                ' Titles use the rights key "TIT", and a Yes result refreshes address data.
                Dim ZRemp() As Boolean = ZRRef("TIT")
                If ZRemp(GetZR.Suchen) = False Then
                    subZRMeldungNoAccessRef()
                    Exit Sub
                End If

                frmRefTit.ZR = ZRemp

                frmRefTit.Aussensteuerung = True
                frmRefTit.ShowDialog()
                If frmRefTit.DialogResult = Windows.Forms.DialogResult.Yes Then
                    subCrossRefAdressen()
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Probleme beim Öffnen der Titel")
        End Try
    End Sub

    Private Sub mstDC_RefTab_miBB_Click(sender As Object, e As EventArgs) Handles mstDC_RefTab_miBB.Click
        Try
            Using frmRefBB As New frmBerufsbezeichnungen

                ' Uses the rights key "BB". A Yes result leads to subCrossRefAdressen.
                Dim ZRemp() As Boolean = ZRRef("BB")
                If ZRemp(GetZR.Suchen) = False Then
                    subZRMeldungNoAccessRef()
                    Exit Sub
                End If

                frmRefBB.ZR = ZRemp

                frmRefBB.Aussensteuerung = True
                frmRefBB.ShowDialog()
                If frmRefBB.DialogResult = Windows.Forms.DialogResult.Yes Then
                    subCrossRefAdressen()
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Probleme beim Öffnen der Berufsbezeichnungen")
        End Try
    End Sub

    Private Sub mstDC_RefTab_miBriefanreden_Click(sender As Object, e As EventArgs) Handles mstDC_RefTab_miBriefanreden.Click
        Try
            Using frmRefBBr As New frmBriefanreden

                ' Uses the rights key "BAR". A Yes result refreshes address data like the other
                ' salutation tables.
                Dim ZRemp() As Boolean = ZRRef("BAR")
                If ZRemp(GetZR.Suchen) = False Then
                    subZRMeldungNoAccessRef()
                    Exit Sub
                End If

                frmRefBBr.ZR = ZRemp

                frmRefBBr.Aussensteuerung = True
                frmRefBBr.ShowDialog()
                If frmRefBBr.DialogResult = Windows.Forms.DialogResult.Yes Then
                    subCrossRefAdressen()
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Probleme beim Öffnen der Briefanreden")
        End Try
    End Sub

    Private Sub mstDC_RefTab_miBriefgruesse_Click(sender As Object, e As EventArgs) Handles mstDC_RefTab_miBriefgruesse.Click
        Try
            Using frmRefBGr As New frmBriefgruesse

                ' Uses the rights key "BGR", and a Yes result triggers the address refresh.
                Dim ZRemp() As Boolean = ZRRef("BGR")
                If ZRemp(GetZR.Suchen) = False Then
                    subZRMeldungNoAccessRef()
                    Exit Sub
                End If

                frmRefBGr.ZR = ZRemp

                frmRefBGr.Aussensteuerung = True
                frmRefBGr.ShowDialog()
                If frmRefBGr.DialogResult = Windows.Forms.DialogResult.Yes Then
                    subCrossRefAdressen()
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Probleme beim Öffnen der Briefgrüße")
        End Try
    End Sub

    Private Sub mstDC_RefTab_miSkontos_Click(sender As Object, e As EventArgs) Handles mstDC_RefTab_miSkontos.Click
        Try
            Using frmRefSko As New frmSkontos

                ' Uses the rights key "SKT". A Yes result calls subCrossRefZusatz, the refresh it
                ' shares with journal texts and dunning texts.
                Dim ZRemp() As Boolean = ZRRef("SKT")
                If ZRemp(GetZR.Suchen) = False Then
                    subZRMeldungNoAccessRef()
                    Exit Sub
                End If

                frmRefSko.ZR = ZRemp

                frmRefSko.Aussensteuerung = True
                frmRefSko.ShowDialog()
                If frmRefSko.DialogResult = Windows.Forms.DialogResult.Yes Then
                    subCrossRefZusatz()
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Probleme beim Öffnen der Skontos")
        End Try

    End Sub

    Private Sub mstDC_RefTab_miJournalTexte_Click(sender As Object, e As EventArgs) Handles mstDC_RefTab_miJournalTexte.Click
        Try
            Using frmRefJouTex As New frmJournalTexte

                ' Uses the rights key "JT". A Yes result leads to subCrossRefZusatz.
                Dim ZRemp() As Boolean = ZRRef("JT")
                If ZRemp(GetZR.Suchen) = False Then
                    subZRMeldungNoAccessRef()
                    Exit Sub
                End If

                frmRefJouTex.ZR = ZRemp

                frmRefJouTex.Aussensteuerung = True
                frmRefJouTex.ShowDialog()
                If frmRefJouTex.DialogResult = Windows.Forms.DialogResult.Yes Then
                    subCrossRefZusatz()
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Probleme beim Öffnen der Journal-Texte")
        End Try

    End Sub

    Private Sub mstDC_RefTab_miLaender_Click(sender As Object, e As EventArgs) Handles mstDC_RefTab_miLaender.Click
        Try
            Using frmRefLan As New frmLaender

                ' Uses the rights key "LDR". A Yes result refreshes address data.
                Dim ZRemp() As Boolean = ZRRef("LDR")
                If ZRemp(GetZR.Suchen) = False Then
                    subZRMeldungNoAccessRef()
                    Exit Sub
                End If

                frmRefLan.ZR = ZRemp

                frmRefLan.Aussensteuerung = True
                frmRefLan.ShowDialog()
                If frmRefLan.DialogResult = Windows.Forms.DialogResult.Yes Then
                    subCrossRefAdressen()
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Probleme beim Öffnen der Länder")
        End Try
    End Sub

    Private Sub mstDC_RefTab_miMahntexte_Click(sender As Object, e As EventArgs) Handles mstDC_RefTab_miMahntexte.Click
        Try
            Using frmRefMtx As New frmMahntexte

                Dim ZRemp() As Boolean = ZRRef("LDR")
                If ZRemp(GetZR.Suchen) = False Then
                    subZRMeldungNoAccessRef()
                    Exit Sub
                End If

                frmRefMtx.ZR = ZRemp

                frmRefMtx.Aussensteuerung = True
                frmRefMtx.ShowDialog()
                If frmRefMtx.DialogResult = Windows.Forms.DialogResult.Yes Then
                    ' A Yes result calls subCrossRefZusatz, as for skontos and journal texts.
                    subCrossRefZusatz()
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Probleme beim Öffnen der Mahntexte")
        End Try
    End Sub

    Private Sub mstDC_RefTab_miAdressArten_Click(sender As Object, e As EventArgs) Handles mstDC_RefTab_miAdressArten.Click
        Try
            Using frmRefAda As New frmAdressArten

                ' Uses the rights key "ADA". A Yes result triggers subCrossRefAdressen.
                Dim ZRemp() As Boolean = ZRRef("ADA")
                If ZRemp(GetZR.Suchen) = False Then
                    subZRMeldungNoAccessRef()
                    Exit Sub
                End If

                frmRefAda.ZR = ZRemp

                frmRefAda.Aussensteuerung = True
                frmRefAda.ShowDialog()
                If frmRefAda.DialogResult = Windows.Forms.DialogResult.Yes Then
                    subCrossRefAdressen()
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Probleme beim Öffnen der Adress-Arten")
        End Try

    End Sub

    Private Sub mstDC_RefTab_miAdressGruppen_Click(sender As Object, e As EventArgs) Handles mstDC_RefTab_miAdressGruppen.Click
        Try
            Using frmRefAdg As New frmAdressGruppen

                ' Uses the rights key "ADG". A Yes result refreshes address data.
                Dim ZRemp() As Boolean = ZRRef("ADG")
                If ZRemp(GetZR.Suchen) = False Then
                    subZRMeldungNoAccessRef()
                    Exit Sub
                End If

                frmRefAdg.ZR = ZRemp

                frmRefAdg.Aussensteuerung = True
                frmRefAdg.ShowDialog()
                If frmRefAdg.DialogResult = Windows.Forms.DialogResult.Yes Then
                    subCrossRefAdressen()
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Probleme beim Öffnen der Adress-Gruppen")
        End Try

    End Sub

    Private Sub mstDC_RefTab_miAnreden_Click(sender As Object, e As EventArgs) Handles mstDC_RefTab_miAnreden.Click
        Try
            Using frmRefAnr As New frmAnreden

                ' Uses the rights key "AR". A Yes result triggers the same address refresh as the
                ' other address-related tables.
                Dim ZRemp() As Boolean = ZRRef("AR")
                If ZRemp(GetZR.Suchen) = False Then
                    subZRMeldungNoAccessRef()
                    Exit Sub
                End If

                frmRefAnr.ZR = ZRemp

                frmRefAnr.Aussensteuerung = True
                frmRefAnr.ShowDialog()
                If frmRefAnr.DialogResult = Windows.Forms.DialogResult.Yes Then
                    subCrossRefAdressen()
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Probleme beim Öffnen der Anreden")
        End Try
    End Sub


End Class
