' Opens the detail dialog that fits the record currently selected in the data-center grid.
' `subAufruf` branches on the form's `strDatenGruppe` value and checks a group-specific right
' through `modZugriffsrechte.ZRAlle`. It then fills the dialog's properties or its `Tag` string
' from `dgvDaten.CurrentRow` or `bsDaten.Current`, shows it modally and disposes it. Actions other
' than NEW, EDIT and DEL in the article, address, supplier and booking groups are passed on to the
' matching `subCopy...` routine. `Option Compare Text` makes every string comparison here
' case-insensitive, including the `Select Case` labels and the "Kunde" checks. Any exception
' raised along the way is reported through `modDialoge.fctShowMessageError` instead of reaching
' the caller.
Option Compare Text

Imports System.ComponentModel
Imports System
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Data.SqlClient

Imports sev.OutBar

Imports Microsoft.Reporting.WinForms

Partial Public Class frmDataCenter
    Inherits System.Windows.Forms.Form

#Region "your code"

#Region "Aufruf Programme"

    ''' <summary>
    ''' Entry point for the grid's actions; `strAktion` normally carries "NEW", "EDIT" or "DEL".
    ''' Some groups (notes, contacts, alternative addresses, FENBETO, stock, follow-ups, open items,
    ''' reminders) ignore it and check fixed rights instead. Apart from NEW in the article, address,
    ''' supplier and booking groups, each branch needs a selected row, because it reads cells of the
    ''' current grid row or the binding source.
    ''' </summary>
    Public Sub subAufruf(ByVal strAktion As String)

        ' If the grid has no current row, `CurrentRow` is Nothing and the `.Cells` access throws.
        ' Casts such as `CInt` or `CStr` on a DBNull cell also throw. All of these end in the
        ' Catch block below as an error dialog.
        Try
            ' Because of `Option Compare Text`, a group value such as "artikel" still matches the
            ' "Artikel" label. A group without a label falls through to the final Case Else
            ' message.
            Select Case strDatenGruppe

                Case "Artikel"

                    Dim frmArtikelSng As ElroNix.frmArtikelSng

                    ' The right is checked with the same action string the caller passed, before
                    ' any form is created, so a denied user never gets a dialog. The no-access
                    ' message is also told which action was refused.
                    If Not modZugriffsrechte.ZRAlle("SD_ART", strAktion, False) Then
                        Call modZugriffsrechte.subZRMeldundNoAccessAlle(strAktion)
                        Exit Sub
                    End If

                    Select Case strAktion

                        ' New, edit and delete all use the same single-record form; only the
                        ' `Aktion` value set further down tells it which mode to run in.
                        Case "NEW", "EDIT", "DEL"


                            frmArtikelSng = New ElroNix.frmArtikelSng

                            ' For NEW, ident 0 and a one-space number are passed instead of grid
                            ' values, so this path works even when the grid is empty.
                            If strAktion = "NEW" Then
                                frmArtikelSng.ArtikelIdent = 0
                                frmArtikelSng.ArtikelNummer = " "

                            Else
                                frmArtikelSng.ArtikelIdent = dgvDaten.CurrentRow.Cells("ArtikelIdent").Value
                                frmArtikelSng.ArtikelNummer = dgvDaten.CurrentRow.Cells("Artikelnummer").Value.ToString

                            End If
                            'die Aktion muss bereits gesetzt sein
                            frmArtikelSng.Aktion = strAktion
                            ' The form opens editable with `TP` left at Nothing, unlike the
                            ' FENBETO branch below, which opens the same form read-only with `TP`
                            ' set to a string.
                            frmArtikelSng.OnlyRead = False
                            frmArtikelSng.TP = Nothing

                            ' `ShowDialog` blocks until the dialog closes. Forms shown modally are
                            ' not disposed when they close, so the explicit `Dispose` releases the
                            ' form's resources.
                            frmArtikelSng.ShowDialog()
                            frmArtikelSng.Dispose()

                        ' Every action string not listed above lands here, so any other value that
                        ' passed the rights check is treated as a copy request. A DBNull ident
                        ' would make `CInt` throw into the Catch block.
                        Case Else
                            'der Copiermodus soll in den EDIT Modus wechseln
                            'dabei muss ein Suchtext mitgegeben werden
                            Call subCopyArtikel(CInt(dgvDaten.CurrentRow.Cells("ArtikelIdent").Value), dgvDaten.CurrentRow.Cells("Artikelnummer").Value.ToString())

                    End Select

                ' Same flow as the article branch, with the rights key "SD_ADR" and the address
                ' single-record form.
                Case "Adressen"

                    Dim frmAdressSng As ElroNix.frmAdressenSng

                    If Not modZugriffsrechte.ZRAlle("SD_ADR", strAktion, False) Then
                        Call modZugriffsrechte.subZRMeldundNoAccessAlle(strAktion)
                        Exit Sub
                    End If

                    Select Case strAktion

                        Case "NEW", "EDIT", "DEL"

                            frmAdressSng = New ElroNix.frmAdressenSng

                            If strAktion = "NEW" Then
                                frmAdressSng.AdressenIdent = 0
                                frmAdressSng.AdressenNummer = " "

                            Else
                                frmAdressSng.AdressenIdent = dgvDaten.CurrentRow.Cells("AdressenIdent").Value
                                frmAdressSng.AdressenNummer = dgvDaten.CurrentRow.Cells("Adressennummer").Value.ToString

                            End If
                            'die Aktion muss bereits gesetzt sein
                            frmAdressSng.Aktion = strAktion
                            frmAdressSng.OnlyRead = False
                            frmAdressSng.TP = Nothing

                            ' Both group properties are set to "Adressen" here. The supplier
                            ' branch sets them to "Lieferanten", and the contact branch maps the
                            ' row group "Kunde" to "Adressen".
                            frmAdressSng.APPGruppe = "Adressen"
                            frmAdressSng.AAGruppe = "Adressen"

                            frmAdressSng.ShowDialog()
                            frmAdressSng.Dispose()

                        Case Else
                            'der Copiermodus soll in den EDIT Modus wechseln
                            'dabei muss ein Suchtext mitgegeben werden
                            Call subCopyAdressen(CInt(dgvDaten.CurrentRow.Cells("AdressenIdent").Value), dgvDaten.CurrentRow.Cells("Adressennummer").Value.ToString())

                    End Select

                ' The supplier form takes its ident and number through properties named
                ' `AdressenIdent` and `AdressenNummer`. This branch feeds them the
                ' `LieferantenIdent` and `Lieferantennummer` columns.
                Case "Lieferanten"

                    Dim frmLiefSng As ElroNix.frmLieferantenSng

                    If Not modZugriffsrechte.ZRAlle("SD_LIEF", strAktion, False) Then
                        Call modZugriffsrechte.subZRMeldundNoAccessAlle(strAktion)
                        Exit Sub
                    End If

                    Select Case strAktion

                        Case "NEW", "EDIT", "DEL"

                            frmLiefSng = New ElroNix.frmLieferantenSng

                            If strAktion = "NEW" Then
                                frmLiefSng.AdressenIdent = 0
                                frmLiefSng.AdressenNummer = " "

                            Else
                                frmLiefSng.AdressenIdent = dgvDaten.CurrentRow.Cells("LieferantenIdent").Value
                                frmLiefSng.AdressenNummer = dgvDaten.CurrentRow.Cells("Lieferantennummer").Value.ToString

                            End If
                            'die Aktion muss bereits gesetzt sein
                            frmLiefSng.Aktion = strAktion
                            frmLiefSng.OnlyRead = False
                            frmLiefSng.TP = Nothing

                            frmLiefSng.APPGruppe = "Lieferanten"
                            frmLiefSng.AAGruppe = "Lieferanten"

                            frmLiefSng.ShowDialog()
                            frmLiefSng.Dispose()

                        Case Else
                            'der Copiermodus soll in den EDIT Modus wechseln
                            'dabei muss ein Suchtext mitgegeben werden
                            Call subCopyLieferanten(CInt(dgvDaten.CurrentRow.Cells("LieferantenIdent").Value), dgvDaten.CurrentRow.Cells("Lieferantennummer").Value.ToString())

                    End Select
                ' A note is treated as global only when all three source idents in the current row
                ' are 0. Because `And` does not short-circuit, all three columns must exist in the
                ' grid and be non-null for the `CInt` calls to succeed.
                Case "Notizen"

                    Dim frmNotizG As frmNotizenGlobalSng
                    Dim frmNotiz As frmNotizenSng
                    'sofern keine Quellenidentifizierungsnummer vorhanden ist, handelt es sich um eine globale Notiz

                    If CInt(dgvDaten.CurrentRow.Cells("AdressenIdent").Value) = 0 And CInt(dgvDaten.CurrentRow.Cells("ArtikelIdent").Value) = 0 _
                        And CInt(dgvDaten.CurrentRow.Cells("LieferantenIdent").Value) = 0 Then
                        'is a global note
                        If modZugriffsrechte.ZRAlle("NOT", "READ", False) = False Then
                            modZugriffsrechte.subZRMeldundNoAccessAlle("READ")
                            Exit Sub
                        End If

                        ' An ident of 0 or less in the binding source's current row is taken to
                        ' mean the note no longer exists, and the user sees a message instead of a
                        ' dialog.
                        If bsDaten.Current("NotizenIdent") > 0 Then
                            frmNotizG = New frmNotizenGlobalSng
                            frmNotizG.intNotizenIdent = bsDaten.Current("NotizenIdent")
                            frmNotizG.strAktion = "EDIT"
                            frmNotizG.DirektAnzeige = True

                            ' Passing `Me` makes this form the dialog's owner, so the dialog stays
                            ' in front of it.
                            frmNotizG.ShowDialog(Me)
                            frmNotizG.Dispose()
                        Else
                            MessageBox.Show("Anzeige nicht möglich!" & vbNewLine & _
                                "Die globale Notiz kann nicht angezeigt werden" & vbNewLine & _
                                "Evtl. wurde die Notiz von einem anderen Anwender gelöscht", "Anzeige verweigert")
                        End If

                    Else
                        'Quellenzuordnung ist vorhanden
                        If modZugriffsrechte.ZRAlle("NOT", "READ", False) = False Then
                            modZugriffsrechte.subZRMeldundNoAccessAlle("READ")
                            Exit Sub
                        End If

                        If bsDaten.Current("NotizenIdent") > 0 Then
                            ' Linked notes use a different form that receives its parameters
                            ' through a semicolon-separated `Tag` string rather than properties.
                            frmNotiz = New frmNotizenSng

                            ' Builds the parameters in the order action, scope, note ident,
                            ' trailing zero. For example, note ident 42 gives "EDIT;Alle;42;0".
                            frmNotiz.Tag = "EDIT" & ";Alle;" & bsDaten.Current("NotizenIdent").ToString & ";0"
                            frmNotiz.NotizenSng_DirektAnzeige = True

                            frmNotiz.ShowDialog(Me)
                            frmNotiz.Dispose()

                        Else
                            MessageBox.Show("Anzeige nicht möglich!" & vbNewLine & _
                               "Die Notiz kann nicht angezeigt werden" & vbNewLine & _
                               "Evtl. wurde die Notiz von einem anderen Anwender gelöscht", "Anzeige verweigert")
                        End If

                    End If

                ' The rights key depends on the row's group: "Kunde" checks "ADR_AP", and any
                ' other value checks "LIEF_AP". The action checked is always "EDIT".
                Case "Ansprechpartner"

                    Dim frmAP As frmAnsprechpartnerSng
                    Dim strAdrNr As String
                    Dim strAPNr As String

                    ' `Trim` is called late-bound on the cell value, so a DBNull group throws into
                    ' the Catch block.
                    If bsDaten.Current("Gruppe").trim = "Kunde" Then
                        If Not modZugriffsrechte.ZRAlle("ADR_AP", "EDIT", False) Then
                            modZugriffsrechte.subZRMeldundNoAccessAlle("EDIT")
                            Exit Sub
                        End If

                    Else
                        If Not modZugriffsrechte.ZRAlle("LIEF_AP", "EDIT", False) Then
                            modZugriffsrechte.subZRMeldundNoAccessAlle("EDIT")
                            Exit Sub
                        End If
                    End If


                    ' The check passes if either ident is positive, while the ident actually sent
                    ' is chosen by `Gruppe` below. A "Kunde" row with `AdressenIdent` 0 and
                    ' `LieferantenIdent` 5 therefore sends "0" as the owner ident.
                    If bsDaten.Current("AdressenIdent") > 0 Or bsDaten.Current("LieferantenIdent") > 0 Then

                        frmAP = New ElroNix.frmAnsprechpartnerSng()


                        strAdrNr = Nothing

                        If bsDaten.Current("Gruppe").trim = "Kunde" Then
                            strAdrNr = bsDaten.Current("AdressenIdent").ToString
                        Else
                            strAdrNr = bsDaten.Current("LieferantenIdent").ToString
                        End If

                        strAPNr = bsDaten.Current("AnsprechpartnerIdent").ToString

                        ' Semicolon-separated parameters in the order action, owner ident, contact
                        ' ident. For example, `Gruppe` "Kunde", `AdressenIdent` 12 and
                        ' `AnsprechpartnerIdent` 3 give "EDIT;12;3".
                        frmAP.Tag = "EDIT;" & strAdrNr & ";" & strAPNr

                        ' A "Kunde" group is translated to "Adressen"; any other group is passed
                        ' through trimmed, e.g. "Lieferanten" stays "Lieferanten".
                        frmAP.APPGruppe = If(bsDaten.Current("Gruppe").ToString.Trim <> "Kunde", bsDaten.Current("Gruppe").ToString.Trim, "Adressen")

                        frmAP.DirektAnzeige = True
                        frmAP.ShowDialog(Me)
                        frmAP.Dispose()

                    Else
                        MessageBox.Show("Es konnte keine Identifizierungsnummer für Adressen bzw. " & vbNewLine & _
                                        "Lieferanten gefunden werden!" & vbNewLine & vbNewLine & _
                                        "Bitte kontrollieren, ob eine Adressen- oder " & vbNewLine & _
                                        "Lieferanten-Nummer bei den alt. Adressen eingetragen wurden!", "Aufruf nicht möglich")


                    End If

                ' Mirrors the contact branch, with the rights keys "ADR_AA" and "LIEF_AA" and the
                ' alternative-address ident as the third `Tag` field.
                Case "AlternativAdressen"

                    Dim frmAA As frmAlternativAdressenSng
                    Dim strAdrNr As String
                    Dim strAANr As String

                    If bsDaten.Current("Gruppe").trim = "Kunde" Then
                        If Not modZugriffsrechte.ZRAlle("ADR_AA", "EDIT", False) Then
                            modZugriffsrechte.subZRMeldundNoAccessAlle("EDIT")
                            Exit Sub
                        End If

                    Else
                        If Not modZugriffsrechte.ZRAlle("LIEF_AA", "EDIT", False) Then
                            modZugriffsrechte.subZRMeldundNoAccessAlle("EDIT")
                            Exit Sub
                        End If
                    End If


                    If bsDaten.Current("AdressenIdent") > 0 Or bsDaten.Current("LieferantenIdent") > 0 Then

                        frmAA = New ElroNix.frmAlternativAdressenSng()

                        strAdrNr = Nothing

                        If bsDaten.Current("Gruppe").trim = "Kunde" Then
                            strAdrNr = bsDaten.Current("AdressenIdent").ToString
                        Else
                            strAdrNr = bsDaten.Current("LieferantenIdent").ToString
                        End If


                        strAANr = bsDaten.Current("AlternativadressenIdent").ToString

                        ' Same format as the contact `Tag`: for example, `LieferantenIdent` 7 with
                        ' alternative-address ident 2 in a non-"Kunde" row gives "EDIT;7;2".
                        frmAA.Tag = "EDIT;" & strAdrNr & ";" & strAANr

                        ' Unlike `APPGruppe` in the contact branch, the raw trimmed group is
                        ' passed here, so "Kunde" reaches the form unchanged.
                        frmAA.AAGruppe = bsDaten.Current("Gruppe").ToString.Trim

                        frmAA.DirektAnzeige = True
                        frmAA.ShowDialog(Me)
                        frmAA.Dispose()

                    Else
                        MessageBox.Show("Es konnte keine Identifizierungsnummer für Adressen bzw. " & vbNewLine & _
                                        "Lieferanten gefunden werden!" & vbNewLine & vbNewLine & _
                                        "Bitte kontrollieren, ob eine Adressen- oder " & vbNewLine & _
                                        "Lieferanten-Nummer bei den alt. Adressen eingetragen wurden!", "Aufruf nicht möglich")


                    End If
                ' Read-only lookup of FENBETO data. It checks "SD_ART"/"READ" regardless of
                ' `strAktion`, takes the article ident from the `FENBETODataIdent` column, and
                ' opens the article form in EDIT mode locked by `OnlyRead` and `TP_OnlyRead`.
                Case "FENBETO"

                    If Not modZugriffsrechte.ZRAlle("SD_ART", "READ", False) Then
                        modZugriffsrechte.subZRMeldundNoAccessAlle("READ")
                        Exit Sub
                    End If

                    Dim frmArtikelSng As ElroNix.frmArtikelSng = New ElroNix.frmArtikelSng

                    'reines Look Up
                    frmArtikelSng.ArtikelIdent = dgvDaten.CurrentRow.Cells("FENBETODataIdent").Value
                    frmArtikelSng.ArtikelNummer = dgvDaten.CurrentRow.Cells("Artikelnummer").Value.ToString

                    frmArtikelSng.Aktion = "EDIT"
                    frmArtikelSng.OnlyRead = True
                    frmArtikelSng.TP = "FENBETO-Daten"
                    frmArtikelSng.TP_OnlyRead = True
                    frmArtikelSng.ShowDialog()
                    frmArtikelSng.Dispose()
                    Exit Sub

                ' Stock entries are opened for editing as a booking-out (`LagerSng_AusBuchung`
                ' True). All four idents come from the binding source's current row.
                Case "Lager"

                    Dim frmLagerSng As ElroNix.frmLagerSng


                    If Not modZugriffsrechte.ZRAlle("ART_LAG", "EDIT", False) Then
                        modZugriffsrechte.subZRMeldundNoAccessAlle("EDIT")
                        Exit Sub
                    End If

                    frmLagerSng = New ElroNix.frmLagerSng()
                    ' `Using` disposes the stock form even when a property assignment or the
                    ' quantity lookup below throws.
                    Using frmLagerSng
                        frmLagerSng.LagerSng_LagerIdent = bsDaten.Current("LagerIdent")
                        frmLagerSng.LagerSng_ArtikelIdent = bsDaten.Current("ArtikelIdent")
                        frmLagerSng.LagerSng_ArtikelvariantenIdent = bsDaten.Current("ArtikelvariantenIdent")
                        frmLagerSng.LagerSng_LieferantenIdent = bsDaten.Current("LieferantenIdent")
                        frmLagerSng.LagerSng_Aktion = "EDIT"
                        frmLagerSng.LagerSng_AusBuchung = True

                        ' The result is indexed late-bound, so it must hold at least four
                        ' elements. Only elements 0 and 3 are used, as the `VKMe` and `LagerMe`
                        ' values for the form.
                        Dim objResult As Object = modDBZugriffe.fctDBMeAlle(bsDaten.Current("ArtikelIdent"))
                        frmLagerSng.LagerSng_VKMe = objResult(0)
                        frmLagerSng.LagerSng_LagerMe = objResult(3)
                        frmLagerSng.LagerSng_DirektAnzeige = True
                        frmLagerSng.ShowDialog()
                    End Using
                    Exit Sub

                ' Follow-ups open only for a positive ident. Otherwise a message says the record
                ' may have been removed by another user.
                Case "Wiedervorlagen"
                    Dim frmWVSng As ElroNix.frmWiedervorlagenSng

                    If bsDaten.Current("WiedervorlageIdent") > 0 Then

                        ' The form is created before the rights check, so the denial path must
                        ' dispose it before leaving.
                        frmWVSng = New ElroNix.frmWiedervorlagenSng()

                        If Not modZugriffsrechte.ZRAlle("WVAlle", "EDIT", False) Then
                            modZugriffsrechte.subZRMeldundNoAccessAlle("EDIT")
                            frmWVSng.Dispose()
                            Exit Sub
                        End If

                        frmWVSng.WiedervorlageIdent = bsDaten.Current("WiedervorlageIdent")
                        ' A DBNull `VerweisIdent` is replaced by 0, so the form always receives a
                        ' numeric reference.
                        frmWVSng.VerweisIdent = If(Not IsDBNull(bsDaten.Current("VerweisIdent")) _
                                                                , bsDaten.Current("VerweisIdent") _
                                                                , 0)
                        frmWVSng.strAktion = "EDIT"

                        frmWVSng.ShowDialog()
                        frmWVSng.Dispose()

                    Else
                        MessageBox.Show("Es konnte keine Identifizierungsnummer " & vbNewLine & _
                                        "für die Wiedervorlage gefunden werden!" & vbNewLine & vbNewLine & _
                                        "Evtl. ist die Wiedervorlage von einem anderen" & vbNewLine & _
                                        "Nutzer entfernt worden", "Aufruf nicht möglich")
                    End If
                    Exit Sub

                ' Invoices, credit notes, quotes, delivery notes, order confirmations and purchase
                ' orders all share `frmBuchungenSng`. They differ only in the rights key and the
                ' `eSysBuchart` kind passed in.
                Case "Rechnungen"

                    Dim frmBuchSng As frmBuchungenSng

                    If Not modZugriffsrechte.ZRAlle("VK_RG", strAktion, False) Then
                        modZugriffsrechte.subZRMeldundNoAccessAlle(strAktion)
                        Exit Sub
                    End If

                    Select Case strAktion
                        Case "NEW", "EDIT", "DEL"


                            frmBuchSng = New ElroNix.frmBuchungenSng()

                            If strAktion = "NEW" Then
                                frmBuchSng.intBuchungsIdent = 0
                            Else

                                ' The ident passes through its string form and is converted back
                                ' on assignment. A DBNull cell becomes an empty string, which
                                ' fails that conversion and ends in the Catch block.
                                frmBuchSng.intBuchungsIdent = dgvDaten.CurrentRow.Cells("BuchungsIdent").Value.ToString
                            End If

                            frmBuchSng.strAktion = strAktion

                            frmBuchSng.bolOnlyRead = False
                            frmBuchSng.TP = Nothing
                            ' The booking kind tells the shared form which document type to load
                            ' or create; here it is an invoice.
                            frmBuchSng.byteBuchungsArt = eSysBuchart.Rechnung

                            frmBuchSng.ShowDialog()
                            frmBuchSng.Dispose()

                        Case Else
                            ' The copy routine is shared by all booking kinds, so the kind goes
                            ' along with the ident and number. `CStr` on a DBNull number throws
                            ' into the Catch block.
                            Call subCopyBuchungen(CInt(dgvDaten.CurrentRow.Cells("BuchungsIdent").Value), CStr(dgvDaten.CurrentRow.Cells("BuchungsNummer").Value), eSysBuchart.Rechnung)

                    End Select

                ' Credit-note branch: same flow as invoices, with the rights key "VK_GS" and the
                ' kind `Gutschrift`.
                Case "Gutschriften"

                    Dim frmBuchSng As frmBuchungenSng

                    If Not modZugriffsrechte.ZRAlle("VK_GS", strAktion, False) Then
                        modZugriffsrechte.subZRMeldundNoAccessAlle(strAktion)
                        Exit Sub
                    End If

                    Select Case strAktion
                        Case "NEW", "EDIT", "DEL"

                            frmBuchSng = New ElroNix.frmBuchungenSng()

                            If strAktion = "NEW" Then
                                frmBuchSng.intBuchungsIdent = 0
                            Else
                                frmBuchSng.intBuchungsIdent = dgvDaten.CurrentRow.Cells("BuchungsIdent").Value.ToString
                            End If

                            frmBuchSng.strAktion = strAktion
                            frmBuchSng.bolOnlyRead = False
                            frmBuchSng.TP = Nothing
                            frmBuchSng.byteBuchungsArt = eSysBuchart.Gutschrift

                            frmBuchSng.ShowDialog()
                            frmBuchSng.Dispose()
                        Case Else

                            Call subCopyBuchungen(CInt(dgvDaten.CurrentRow.Cells("BuchungsIdent").Value), CStr(dgvDaten.CurrentRow.Cells("BuchungsNummer").Value), eSysBuchart.Gutschrift)

                    End Select

                ' Quote branch: rights key "VK_AG", kind `Angebot`.
                Case "Angebote"
                    Dim frmBuchSng As frmBuchungenSng

                    If Not modZugriffsrechte.ZRAlle("VK_AG", strAktion, False) Then
                        modZugriffsrechte.subZRMeldundNoAccessAlle(strAktion)
                        Exit Sub
                    End If

                    Select Case strAktion

                        Case "NEW", "EDIT", "DEL"

                            frmBuchSng = New ElroNix.frmBuchungenSng()

                            If strAktion = "NEW" Then
                                frmBuchSng.intBuchungsIdent = 0
                            Else
                                frmBuchSng.intBuchungsIdent = dgvDaten.CurrentRow.Cells("BuchungsIdent").Value.ToString
                            End If
                            frmBuchSng.strAktion = strAktion
                            frmBuchSng.bolOnlyRead = False
                            frmBuchSng.TP = Nothing
                            frmBuchSng.byteBuchungsArt = eSysBuchart.Angebot

                            frmBuchSng.ShowDialog()
                            frmBuchSng.Dispose()
                        Case Else
                            Call subCopyBuchungen(CInt(dgvDaten.CurrentRow.Cells("BuchungsIdent").Value), CStr(dgvDaten.CurrentRow.Cells("BuchungsNummer").Value), eSysBuchart.Angebot)

                    End Select

                ' Delivery-note branch: rights key "VK_LS", kind `Lieferschein`.
                Case "Lieferscheine"
                    Dim frmBuchSng As frmBuchungenSng

                    If Not modZugriffsrechte.ZRAlle("VK_LS", strAktion, False) Then
                        modZugriffsrechte.subZRMeldundNoAccessAlle(strAktion)
                        Exit Sub
                    End If

                    Select Case strAktion
                        Case "NEW", "EDIT", "DEL"

                            frmBuchSng = New ElroNix.frmBuchungenSng()

                            If strAktion = "NEW" Then
                                frmBuchSng.intBuchungsIdent = 0
                            Else
                                frmBuchSng.intBuchungsIdent = dgvDaten.CurrentRow.Cells("BuchungsIdent").Value.ToString
                            End If
                            frmBuchSng.strAktion = strAktion
                            frmBuchSng.bolOnlyRead = False
                            frmBuchSng.TP = Nothing
                            frmBuchSng.byteBuchungsArt = eSysBuchart.Lieferschein

                            frmBuchSng.ShowDialog()
                            frmBuchSng.Dispose()
                        Case Else
                            Call subCopyBuchungen(CInt(dgvDaten.CurrentRow.Cells("BuchungsIdent").Value), CStr(dgvDaten.CurrentRow.Cells("BuchungsNummer").Value), eSysBuchart.Lieferschein)

                    End Select

                ' Order-confirmation branch: rights key "VK_AGB", kind `Auftragsbestaetigung`.
                Case "AuftBest"

                    Dim frmBuchSng As frmBuchungenSng

                    If Not modZugriffsrechte.ZRAlle("VK_AGB", strAktion, False) Then
                        modZugriffsrechte.subZRMeldundNoAccessAlle(strAktion)
                        Exit Sub
                    End If

                    Select Case strAktion
                        Case "NEW", "EDIT", "DEL"

                            frmBuchSng = New ElroNix.frmBuchungenSng()

                            If strAktion = "NEW" Then
                                frmBuchSng.intBuchungsIdent = 0
                            Else
                                frmBuchSng.intBuchungsIdent = dgvDaten.CurrentRow.Cells("BuchungsIdent").Value.ToString
                            End If
                            frmBuchSng.strAktion = strAktion
                            frmBuchSng.bolOnlyRead = False
                            frmBuchSng.TP = Nothing
                            frmBuchSng.byteBuchungsArt = eSysBuchart.Auftragsbestaetigung

                            frmBuchSng.ShowDialog()
                            frmBuchSng.Dispose()
                        Case Else
                            Call subCopyBuchungen(CInt(dgvDaten.CurrentRow.Cells("BuchungsIdent").Value), CStr(dgvDaten.CurrentRow.Cells("BuchungsNummer").Value), eSysBuchart.Auftragsbestaetigung)

                    End Select

                ' Purchase-order branch: rights key "EK_BG", kind `Bestellung`. The form variable
                ' is declared inside the case, after the rights check.
                Case "Bestellungen"

                    If Not modZugriffsrechte.ZRAlle("EK_BG", strAktion, False) Then
                        modZugriffsrechte.subZRMeldundNoAccessAlle(strAktion)
                        Exit Sub
                    End If

                    Select Case strAktion

                        Case "NEW", "EDIT", "DEL"

                            Dim frmEinkauf As frmBuchungenSng
                            frmEinkauf = New frmBuchungenSng

                            If strAktion = "NEW" Then
                                frmEinkauf.intBuchungsIdent = 0
                            Else
                                frmEinkauf.intBuchungsIdent = dgvDaten.CurrentRow.Cells("BuchungsIdent").Value.ToString
                            End If

                            frmEinkauf.strAktion = strAktion
                            frmEinkauf.bolOnlyRead = False
                            frmEinkauf.TP = Nothing
                            frmEinkauf.byteBuchungsArt = eSysBuchart.Bestellung
                            frmEinkauf.ShowDialog()
                            frmEinkauf.Dispose()

                        Case Else
                            Call subCopyBuchungen(CInt(dgvDaten.CurrentRow.Cells("BuchungsIdent").Value), CStr(dgvDaten.CurrentRow.Cells("BuchungsNummer").Value), eSysBuchart.Bestellung)


                    End Select

                Case "OffenePosten"
                    'im Programm selber sind Funktionen je nach Rechten sichtbar bzw. aktivierbar.
                    If Not modZugriffsrechte.ZRAlle("FI_OP", "EDIT", False) Or Not modZugriffsrechte.ZRAlle("FI_JOU", "OV", False) Then
                        modZugriffsrechte.subZRMeldundNoAccessAlle("OV")
                        Exit Sub
                    End If

                    Dim frmOffPosten As frmOffenePostenSng
                    frmOffPosten = New ElroNix.frmOffenePostenSng

                    frmOffPosten.strAktion = "EDIT"
                    ' All values are copied from the current row into typed fields of the
                    ' open-items form. Only `SkontoBetrag` and `GesamtUmsatz` get a 0 default for
                    ' DBNull; a null in any other column throws into the Catch block.
                    frmOffPosten.intBuchungsIdent = bsDaten.Current("BuchungsIdent")
                    frmOffPosten.strBuchungsNummer = bsDaten.Current("BuchungsNummer")
                    frmOffPosten.dateBuchungsDatum = bsDaten.Current("BuchungsDatum")
                    frmOffPosten.byteBuchungsstatusIdent = bsDaten.Current("BuchungsstatusIdent")
                    frmOffPosten.intAdressenIdent = bsDaten.Current("AdressenIdent")
                    frmOffPosten.decOffenerBetrag = bsDaten.Current("OffenerBetrag")
                    frmOffPosten.decSkontoBetrag = If(Not IsDBNull(bsDaten.Current("SkontoBetrag")), bsDaten.Current("SkontoBetrag"), 0)
                    frmOffPosten.decGesamtUmsatz = If(Not IsDBNull(bsDaten.Current("GesamtUmsatz")), bsDaten.Current("GesamtUmsatz"), 0)
                    frmOffPosten.ShowDialog()
                    frmOffPosten.Dispose()

                ' Reminders require "FI_MN"/"EDIT" and open with both the reminder ident and its
                ' booking ident from the current row.
                Case "Mahnungen"
                    If Not modZugriffsrechte.ZRAlle("FI_MN", "EDIT", False) Then
                        modZugriffsrechte.subZRMeldundNoAccessAlle("EDIT")
                        Exit Sub
                    End If

                    Dim frmMahnungen As ElroNix.frmMahnungenSng
                    frmMahnungen = New ElroNix.frmMahnungenSng
                    frmMahnungen.MahnungIdent = bsDaten.Current("MahnungIdent")
                    frmMahnungen.BuchungsIdent = bsDaten.Current("BuchungsIdent")
                    frmMahnungen.Aktion = "EDIT"
                    frmMahnungen.ShowDialog()
                    frmMahnungen.Dispose()

                ' An unrecognised group opens nothing and only shows a message naming the group
                ' value.
                Case Else
                    MessageBox.Show("Kein Zugang, nur Gruppe: " & strDatenGruppe)

            End Select
        Catch ex As Exception
            ' The error dialog receives an array in the order form name, method name, `Err`
            ' number, `Err` description and a fixed text. VB fills the `Err` object from the
            ' caught exception.
            Dim strMessage() As String
            Dim strTitle As String
            strTitle = "Datenaufruf"

            strMessage = {Me.Name, "subAufruf", CStr(Err.Number), Err.Description, _
                        "Fehler beim Aufrufen der Daten !!"}
            ' The error text and title go to the shared dialog helper with a single OK button and
            ' the error icon, and the method then returns without opening anything.
            modDialoge.fctShowMessageError(strMessage, strTitle, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub

        End Try

    End Sub

#End Region

#End Region

End Class
