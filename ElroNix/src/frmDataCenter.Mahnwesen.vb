' Handles the dunning (Mahnung) context menu of the data-center form. A single click handler
' branches on the clicked item's name, and Option Compare Text makes those name comparisons
' case-insensitive. Each dunning action first checks a ZRAlle permission, may ask
' frmMahnungenSteuerung for journal, print and text choices, then calls an fctDoMahnung* function
' whose Short return code picks either an error message or the success path. On success the
' handler copies the change into the matching row of the in-memory "Mahnungen" table in
' dsDatenPool, using level data from the "Mahntexte" table in dsCrossRefZusatz. It then writes
' journal records through subWriteJournalRecord and prints through subDruckenMNG. The record being
' acted on is read from bsDaten.Current throughout, so the grid selection must not change while a
' branch runs.
Option Compare Text

Partial Public Class frmDataCenter
    Inherits System.Windows.Forms.Form

#Region "Kontextmenus"


    ''' <summary>
    ''' One handler for nine menu items; the item is identified only by its Name, so renaming a menu
    ''' item in the designer silently sends its clicks to Case Else. The outer Try catches anything
    ''' thrown by branches that have no Try of their own (the journal, invoice, clipboard,
    ''' Bearbeiten, Drucken and DirektSetzen branches) and reports it under the heading "Kontextmenu
    ''' Mahnungen".
    ''' </summary>
    Private Sub cmstDataCenterMahnungen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmstDCMahnungen_miMPAbbrechen.Click, cmstDCMahnungen_miMPReaktivieren.Click, cmstDCMahnungen_miMPAktivieren.Click, cmstDCMahnungen_miMPNextMahnstufe.Click, cmstDCMahnungen_miMPPreviousMahnstufe.Click, cmstDCMahnungen_miMPBearbeiten.Click, cmstDCMahnungen_miMPDrucken.Click, cmstDCMahnungen_miMPMahnstufeDirektSetzen.Click, cmstDCMahnungen_miMPLoeschen.Click
        Try
            ' sender is typed Object, so .name is resolved late-bound at run time; a sender
            ' without a Name member throws and lands in the outer Catch. Names that match no Case
            ' reach Case Else and show "Keine Funktion hinterlegt".
            Select Case sender.name.ToString
                ' Opens the single open-item booking form in EDIT mode for the record that bsDaten
                ' currently points at.
                Case "cmstDatenCenterOP_miAnzeigeJournal"
                    ' The two negated rights are joined with And, so the user is blocked only when
                    ' both rights are missing; either the FI_OP EDIT right or the FI_JOU OV right
                    ' is enough to continue.
                    If Not ZRAlle("FI_OP", "EDIT", False) And Not ZRAlle("FI_JOU", "OV", False) Then
                        subZRMeldundNoAccessAlle("OV")
                        Exit Sub
                    End If


                    ' The form instance is created fresh on each click, so no state carries over
                    ' from an earlier opening of the dialog.
                    Dim frmOPEinzelbuch_Aktion As New frmOffenePostenSng
                    frmOPEinzelbuch_Aktion.strAktion = "EDIT"

                    With frmOPEinzelbuch_Aktion
                        ' These six values are assigned straight from the current record without
                        ' DBNull checks; a DBNull in any of them cannot convert to the typed
                        ' property and throws, which the outer Catch reports.
                        .intBuchungsIdent = bsDaten.Current("BuchungsIdent")
                        .strBuchungsNummer = bsDaten.Current("BuchungsNummer")
                        .dateBuchungsDatum = bsDaten.Current("BuchungsDatum")
                        .byteBuchungsstatusIdent = bsDaten.Current("BuchungsstatusIdent")
                        .intAdressenIdent = bsDaten.Current("AdressenIdent")
                        .decOffenerBetrag = bsDaten.Current("OffenerBetrag")


                        ' SkontoBetrag and GesamtUmsatz may be DBNull; the If() replaces them with
                        ' 0. For example, a record with no discount passes decSkontoBetrag = 0.
                        .decSkontoBetrag = If(Not IsDBNull(bsDaten.Current("SkontoBetrag")), bsDaten.Current("SkontoBetrag"), 0)

                        .decGesamtUmsatz = If(Not IsDBNull(bsDaten.Current("GesamtUmsatz")), bsDaten.Current("GesamtUmsatz"), 0)
                    End With

                    ' ShowDialog is modal, so the handler waits here; nothing in this branch
                    ' reloads bsDaten or the grid afterwards.
                    frmOPEinzelbuch_Aktion.ShowDialog()


                Case "cmstDatenCenterOP_miAnzeigeRG"
                    ' Opening the invoice requires the VK_RG EDIT right; without it the user sees
                    ' the no-access message for "EDIT" and the branch ends.
                    If Not ZRAlle("VK_RG", "EDIT", False) Then
                        subZRMeldundNoAccessAlle("EDIT")
                        Exit Sub
                    End If

                    ' frmBuchungenSng is opened as a writable invoice editor (bolOnlyRead False,
                    ' strAktion "EDIT").
                    Dim frm_RG As New frmBuchungenSng

                    'Parameterübergabe an das Formular frmBuchungenSng 
                    '- Rückgabe der Buchungsident,
                    '- Art der Aktion,
                    '- Ausgabe nur lesend
                    '- TransportProtokoll
                    '- Buchungsart
                    With frm_RG
                        ' This value comes from the grid's CurrentRow rather than from bsDaten,
                        ' and its string form is converted back to the Integer property. If the
                        ' grid has no current row, CurrentRow is Nothing and the access throws
                        ' into the outer Catch.
                        .intBuchungsIdent = dgvDaten.CurrentRow.Cells("BuchungsIdent").Value.ToString
                        .strAktion = "EDIT"
                        .bolOnlyRead = False
                        ' TP is set to Nothing, so the invoice form is opened without a transport
                        ' log.
                        .TP = Nothing
                        ' The booking kind is fixed to invoice, whatever kind the selected row
                        ' actually has.
                        .byteBuchungsArt = eSysBuchart.Rechnung
                    End With
                    frm_RG.ShowDialog()

                Case "cmstDatenCenterOP_miZA_RechNr"
                    ' A DBNull cell turns into "" through ToString, so both a missing number and
                    ' one made only of blanks end up in the "Feld ist leer" message instead of
                    ' being copied.
                    If String.IsNullOrEmpty(dgvDaten.CurrentRow.Cells("BuchungsNummer").Value.ToString.Trim) Then
                        MessageBox.Show("Feld ist leer", "Leeres Feld", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        ' The trimmed text replaces whatever was on the clipboard; leading and
                        ' trailing blanks of the stored number are not copied.
                        Clipboard.SetText(dgvDaten.CurrentRow.Cells("BuchungsNummer").Value.ToString.Trim)
                    End If
                Case "cmstDatenCenterOP_miZA_KundenNr"
                    ' Same empty check and trimming as for the booking number, applied to the
                    ' customer's address number column.
                    If String.IsNullOrEmpty(dgvDaten.CurrentRow.Cells("AdressenNummer").Value.ToString.Trim) Then
                        MessageBox.Show("Feld ist leer", "Leeres Feld", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        Clipboard.SetText(dgvDaten.CurrentRow.Cells("AdressenNummer").Value.ToString.Trim)
                    End If
                Case "cmstDatenCenterOP_miZA_Wahlfeld"
                    ' Uses whatever cell is currently focused in dgvDaten, so the copied value
                    ' depends on the column the user last clicked, not on a fixed field.
                    If String.IsNullOrEmpty(dgvDaten.CurrentCell.Value.ToString.Trim) Then
                        MessageBox.Show("Feld ist leer", "Leeres Feld", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        Clipboard.SetText(dgvDaten.CurrentCell.Value.ToString.Trim)
                    End If

                ' Cancelling and reactivating share one path; they differ only in the booAbbruch
                ' flag passed to fctDoMahnungAbbruch_Reakt and in the status text written back to
                ' the local row.
                Case "cmstDCMahnungen_miMPAbbrechen", "cmstDCMahnungen_miMPReaktivieren"
                    ' booAbbruch chooses the direction: True cancels the dunning process, False
                    ' reactivates it.
                    Dim booAbbruch As Boolean

                    Try
                        ' Changing a dunning process needs the FI_MN EDIT right; this same check
                        ' guards every dunning branch except printing.
                        If Not ZRAlle("FI_MN", "EDIT", False) Then
                            subZRMeldundNoAccessAlle("EDIT")
                            Exit Sub
                        End If

                        ' The flag is reset to False before the name test, so a reactivation click
                        ' never inherits a True value.
                        booAbbruch = False
                        ' The comparison uses Option Compare Text, so a difference in letter case
                        ' in the menu item name would still match.
                        If sender.name = "cmstDCMahnungen_miMPAbbrechen" Then
                            booAbbruch = True
                        ElseIf sender.name = "cmstDCMahnungen_miMPReaktivieren" Then
                            booAbbruch = False
                        Else
                            MessageBox.Show("Das System meldet einen Fehler, " & vbCrLf &
                                            "da weder das Abbrechen noch das" & vbCrLf &
                                            "Reaktivieren des Mahnprozesse " & vbCrLf &
                                            "ausgewählt wurde!" & vbCrLf & vbCrLf &
                                            "Bitte wenden Sie sich an den Administrator",
                                            "Selektions-Fehler", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If

                        ' strReturn is handed to the dunning function; its content is not
                        ' evaluated anywhere in this branch.
                        Dim strReturn As String = ""
                        Dim intReturn As Integer = 0
                        'Deklaration Returnwert für die Funktion 
                        Dim shrReturnFctMahnungAbbruch As Short = 0

                        'Aufruf der Funktion fctDoMahnungAbbruch_Reakt, welche den Mahnvorschlag verwaltet
                        'Wenn die Stufe = 1, dann wird Mahnung selbst abgebrochen,
                        'sonst wird die Stufe abgebrochen
                        '
                        'Parameterübergabe
                        ' - Mahnungsident
                        ' - Abbruch ja oder nein
                        ' - neueStufe
                        ' - AnwenderIdent
                        ' - TableView auf den verwendeteten Mahn-Eintrag
                        '
                        'Rückgabewert
                        ' 0 - Abbruch war erfolgreich
                        ' 1 - Abbruch Erfolgreich, es wurde vorher eine neue Stufe gesetzt
                        ' 10 - Mahnung in der angegebenen Mahnstufe nicht mehr vorhanden
                        ' 11 - Originalisierungsmahnung in der angegebenen Mahnstufe nicht mehr vorhanden
                        ' 20 - Abbruchfehler
                        ' 30 - Fehler bei der Bereitstellung von Werten

                        shrReturnFctMahnungAbbruch = _
                            fctDoMahnungAbbruch_Reakt(bsDaten.Current("MahnungIdent"), booAbbruch, False, projAnwenderIdent, strReturn)

                        ' Only return code 0 continues to the local update. The codes -1, 10, 11,
                        ' 20 and 21 each show a message and leave the handler, and any other
                        ' value, including 1, leaves silently through Case Else without changing
                        ' the local row.
                        Select Case shrReturnFctMahnungAbbruch
                            ' Case 0 has an empty body on purpose: control drops past End Select
                            ' and goes on to mirror the new state into the local Mahnungen row.
                            Case 0
                            Case -1

                                MessageBox.Show("Es ist ein Fehler aufgetreten" & vbCrLf &
                                                "beim Aktivieren des Mahn-Vorschlages!" & vbCrLf & vbCrLf &
                                                "Bitte informieren Sie den Administrator",
                                                "Fehler beim Aktivieren", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub

                            ' Code 10 means the active process was no longer found; the message
                            ' tells the user to refresh because the local data may be out of date.
                            Case 10
                                MessageBox.Show("Der aktive Mahnprozess konnte nicht gefunden werden!" & vbCrLf &
                                                "Womöglich wurde der Abbruch des Mahnprozesses bereits" & vbCrLf &
                                                "von einem anderen Anwender umgesetzt!" & vbCrLf & vbCrLf &
                                                "Zur Aktualisierung der Daten bitte den Refresh-Button drücken",
                                                "Abbruchfehler",
                                                MessageBoxButtons.OK)
                                Exit Sub
                            ' Code 11 is the reactivation counterpart of 10: the cancelled process
                            ' was no longer found.
                            Case 11
                                MessageBox.Show("Der abgebrochene Mahnprozess konnte nicht gefunden werden!" & vbCrLf &
                                                "Womöglich wurde die Reaktivierung des Mahnprozesses bereits " & vbCrLf &
                                                "von einem anderen Anwender umgesetzt!" & vbCrLf & vbCrLf &
                                                "Zur Aktualisierung der Daten bitte den Refresh-Button drücken",
                                                "Reaktivierungsfehler",
                                                MessageBoxButtons.OK)
                                Exit Sub
                            ' Code 20 means the cancellation itself could not be carried out.
                            Case 20
                                MessageBox.Show("Der Abbruch des Mahnprozesses konnte nicht durchgeführt werden!" & vbCrLf &
                                                "Womöglich wurde der Abbruch des Mahnprozesses bereits" & vbCrLf &
                                                "von einem anderen Anwender umgesetzt!" & vbCrLf & vbCrLf &
                                                "Zur Aktualisierung der Daten bitte den Refresh-Button drücken",
                                                "Abbruchfehler",
                                                MessageBoxButtons.OK)
                                Exit Sub
                            ' Code 21 means the reactivation could not be carried out. The dialog
                            ' title is "Abbruchfehler", the same title used for the cancellation
                            ' errors.
                            Case 21
                                MessageBox.Show("Die Reaktivierung des Mahnprozesses konnte nicht durchgeführt werden!" & vbCrLf &
                                                "Womöglich wurde der Abbruch des Mahnprozesses bereits" & vbCrLf &
                                                "von einem anderen Anwender umgesetzt!" & vbCrLf & vbCrLf &
                                                "Zur Aktualisierung der Daten bitte den Refresh-Button drücken",
                                                "Abbruchfehler",
                                                MessageBoxButtons.OK)
                                Exit Sub
                            Case Else
                                Exit Sub
                        End Select

                        ' The text written to MahnStatus follows booAbbruch: "Abbruch" after a
                        ' cancellation and "Aktiv" after a reactivation.
                        Dim strMahnStatus As String = ""

                        If booAbbruch Then
                            strMahnStatus = "Abbruch"
                        Else
                            strMahnStatus = "Aktiv"
                        End If

                        ' A new DataView over the shared "Mahnungen" table; the edits made through
                        ' it change the DataTable itself, so every other view or binding on that
                        ' table sees them.
                        Dim dvMahnung As DataView = New DataView(dsDatenPool.Tables("Mahnungen"))
                        ' DataView.Find searches only on the Sort key, so Sort has to be set to
                        ' MahnungIdent before the Find below. Without it, Find throws.
                        dvMahnung.Sort = "MahnungIdent"

                        Dim i2 As Integer

                        ' Find returns the row index, or -1 when no row in the table has this
                        ' MahnungIdent; in that case the local table is left unchanged.
                        i2 = dvMahnung.Find(bsDaten.Current("MahnungIdent"))

                        With dvMahnung
                            If i2 <> -1 Then
                                ' BeginEdit and EndEdit group the two column changes so they are
                                ' committed to the DataRow together when EndEdit runs.
                                .Item(i2).BeginEdit()
                                .Item(i2).Item("MPAbbruch") = booAbbruch
                                .Item(i2).Item("MahnStatus") = strMahnStatus
                                .Item(i2).EndEdit()
                            End If
                        End With

                    Catch ex As Exception
                        ' The inner Catch reports the error and then leaves the Select normally,
                        ' so the outer Catch does not report the same error a second time.
                        Dim strFehlerMeldung As String

                        strFehlerMeldung = "Abbruch / Reaktivierung"

                        ' The array is built in the order form name, routine name, error number,
                        ' error description, message text. Err.Number is converted to a string
                        ' implicitly.
                        Dim strMessage() As String = _
                            {Me.Name, "cmstDataCenterMahnungen_Click", Err.Number, Err.Description, _
                             "Fehler aufgetreten beim Abbruch bzw. Reaktivierung des Mahnprozesses"}
                        Call fctShowMessageError(strMessage, strFehlerMeldung, MessageBoxButtons.OK, _
                                                 MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    End Try
                ' Activates a dunning proposal: the user confirms the options in
                ' frmMahnungenSteuerung, fctDoMahnungAktivieren runs, and on success the local row
                ' is set to the level found in Mahntexte.
                Case "cmstDCMahnungen_miMPAktivieren"
                    'Prozedur zum Aktivieren eines Mahn-Vorschlages
                    Try
                        If Not ZRAlle("FI_MN", "EDIT", False) Then
                            subZRMeldundNoAccessAlle("EDIT")
                            Exit Sub
                        End If


                        'Abfrage über das Formular 
                        Dim frmMahnungSAve As New frmMahnungenSteuerung
                        'Deklaration der Variablen für die Rückgabe 
                        Dim bolMKJournal As Boolean
                        ' These three variables receive the dialog's final choices once the dialog
                        ' has closed.
                        Dim bolDrucken As Boolean
                        Dim intMahntext As Integer

                        'Übergabe von Variablen aus der Ursprungsform
                        '- Mahnstufe (frmMahnungSAve.AktMahnstufe) Welche reaktiviert werden soll
                        '- Mahntext = 0 wird als reaktivierungsstatus benötigt
                        '- SetMahnstufe = Welchen Status hat die Abfrage? = False (Nicht setzen)
                        '- MKJournal = Dazugehörige Buchungsvorgänge mit kopieren

                        With frmMahnungSAve
                            ' The defaults shown in the dialog: journal and print switched on, no
                            ' direct level setting, no text chosen yet. The user may change them
                            ' before closing.
                            .MKJournal = True
                            .Drucken = True
                            .SetMahnstufe = False
                            .MahntextIdent = 0

                            ' A DBNull Mahnstufe is passed to the dialog as level 0.
                            .AktMahnstufe = If(Not IsDBNull(bsDaten.Current("Mahnstufe")), bsDaten.Current("Mahnstufe"), 0)

                        End With

                        ' Modal call; the dialog's properties are only read back after it has
                        ' closed.
                        frmMahnungSAve.ShowDialog()

                        ' Only DialogResult.No counts as cancelling. Any other result, for example
                        ' Cancel from closing the window, continues with the activation.
                        If frmMahnungSAve.DialogResult = DialogResult.No Then
                            MessageBox.Show("Das Aktivieren des Mahnprozesses" & vbCrLf &
                                            "wurde abgebrochen!",
                                            "Abbruch", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        Else
                            ' The dialog's final choices are copied out here; from now on
                            ' bolMKJournal decides the journal writes and bolDrucken decides
                            ' printing.
                            bolMKJournal = frmMahnungSAve.MKJournal
                            bolDrucken = frmMahnungSAve.Drucken
                            intMahntext = frmMahnungSAve.MahntextIdent

                            'Angaben mit Hilfe der Variablen an der MahnungsIdent festsetzen
                            Dim strReturn As String = ""
                            ' intReturn goes into the call below and is then used as the Mahntexte
                            ' key. The success path therefore depends on the value the call leaves
                            ' in it; if it is still 0, the lookup searches for MahntextIdent 0.
                            Dim intReturn As Integer = 0
                            'Deklaration Returnwert für die Funktion 
                            Dim shrReturnFctMahnungAktivieren As Short = 0

                            'Aufruf der Funktion fctDoMahnungAktivieren, welche die Mahnung auf aktiv stellt
                            'Parameterübergabe
                            ' - Mahnungsident
                            ' - AnwenderIdent
                            ' - TableView auf den verwendeteten Mahn-Eintrag
                            '
                            'Rückgabewert
                            ' 0 - Aktivierung erfolgreich
                            ' 10 - Mahnung in der angegebenen Mahnstufe nicht mehr vorhanden
                            ' 20 - keine Daten für die Mahnstufe 1 vorhanden
                            ' 30 - Aktivierungsfehler

                            shrReturnFctMahnungAktivieren = _
                                fctDoMahnungAktivieren(bsDaten.Current("MahnungIdent"), False, projAnwenderIdent, intReturn, strReturn)

                            ' The codes -1, 10, 20 and 30 each show a message and leave the
                            ' handler. Code 0 runs the update. Any other value falls out of the
                            ' Select and does nothing further.
                            Select Case shrReturnFctMahnungAktivieren
                                Case -1

                                    MessageBox.Show("Es ist ein Fehler aufgetreten" & vbCrLf &
                                                    "beim Abbruch bzw. Reaktivieren des Mahnprozesses!" & vbCrLf & vbCrLf &
                                                    "Bitte informieren Sie den Administrator",
                                                    "Fehler beim Aktivieren",
                                                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                Case 10
                                    MessageBox.Show("Der ausgewählte Mahn-Vorschlag ist nicht mehr vorhanden!" & vbCrLf &
                                                    "Womöglich wurde die Aktivierung bereits von einem " & vbCrLf &
                                                    "anderen Anwender umgesetzt!" & vbCrLf & vbCrLf &
                                                    "Zur Aktualisierung der Daten bitte den Refresh-Button drücken",
                                                    "Aktivierungsfehler",
                                                    MessageBoxButtons.OK)
                                    Exit Sub
                                Case 20

                                    MessageBox.Show("Für die Aktivierung des Mahnvorschlages werden" & vbCrLf &
                                                    "die Daten für die Mahnstufe 1 benötigt!" & vbCrLf &
                                                    "Diese liegen nicht vor!" & vbCrLf & vbCrLf &
                                                    "Bitte zunächst in den Referenztabelle die Mahnstufe 1 hinterlegen",
                                                    "Fehlende Daten",
                                                    MessageBoxButtons.OK)
                                    Exit Sub
                                Case 30

                                    MessageBox.Show("Die Aktivierung des Mahnvorschlages konnte" & vbCrLf &
                                                    "nicht durchgeführt werden!" & vbCrLf & vbCrLf &
                                                    "Die Aktivierung wurde abgebrochen",
                                                    "Fehler aufgetreten",
                                                    MessageBoxButtons.OK)
                                    Exit Sub
                                ' Success path: the level data is taken from the Mahntexte
                                ' reference table and written to the local Mahnungen row, then the
                                ' journal and print steps run.
                                Case 0
                                    Dim strMPBeschreibung As String = ""
                                    Dim sbyMahnstufe As SByte = 0
                                    Dim strMahntitel As String = ""
                                    Dim booJournalAusgabe As Boolean = False
                                    Dim dblMahnkosten As Double = 0
                                    Dim booFavorit As Boolean = False
                                    ' Each value keeps its default here if the Mahntexte row is
                                    ' missing or the column is DBNull.
                                    Dim sbyTage2neueStufe As SByte = 0

                                    'Daten aus den Referenztabellen (eingestellt im Hauptmodul)holen
                                    Dim dvCR_Mahntexte_fctWriteMahnung As DataView
                                    ' The reference table comes from dsCrossRefZusatz. It is
                                    ' sorted by MahntextIdent so that Find below can locate a text
                                    ' by its ident.
                                    dvCR_Mahntexte_fctWriteMahnung = New DataView(dsCrossRefZusatz.Tables("Mahntexte"))
                                    dvCR_Mahntexte_fctWriteMahnung.Sort = "MahntextIdent"

                                    ' The key is intReturn, the text ident produced by the
                                    ' activation call, and not the intMahntext chosen in the
                                    ' dialog.
                                    Dim i2Mahntexte As Integer = dvCR_Mahntexte_fctWriteMahnung.Find(intReturn)

                                    With dvCR_Mahntexte_fctWriteMahnung
                                        ' If no Mahntexte row matches, nothing is read. The row
                                        ' update below still runs and writes level 0, an empty
                                        ' title, costs 0 and 0 days.
                                        If i2Mahntexte <> -1 Then
                                            strMPBeschreibung = If(IsDBNull(dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Mahnbeschreibung")), "", dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Mahnbeschreibung"))
                                            ' The stored value is converted implicitly to SByte; a
                                            ' level outside -128..127 throws OverflowException,
                                            ' which this case's Catch reports.
                                            sbyMahnstufe = If(IsDBNull(dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Mahnstufe")), 0, dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Mahnstufe"))
                                            strMahntitel = If(IsDBNull(dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Mahntitel")), "", dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Mahntitel"))
                                            booJournalAusgabe = If(IsDBNull(dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Journalausgabe")), False, dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Journalausgabe"))
                                            dblMahnkosten = If(IsDBNull(dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Mahnkosten")), 0, dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Mahnkosten"))
                                            booFavorit = If(IsDBNull(dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Favorit")), False, dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Favorit"))
                                            ' Favorit and Mahnbeschreibung are read for
                                            ' completeness. Only title, level, text ident, journal flag, costs
                                            ' and days are written to the row below.
                                            sbyTage2neueStufe = If(IsDBNull(dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("TageNeueStufe")), 0, dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("TageNeueStufe"))

                                        End If
                                    End With

                                    ' The same Find-by-MahnungIdent pattern as in the cancel
                                    ' branch; a missing row means no local change, although the
                                    ' journal and print steps below still run.
                                    Dim dvMahnung As DataView = New DataView(dsDatenPool.Tables("Mahnungen"))
                                    dvMahnung.Sort = "MahnungIdent"

                                    Dim i2 As Integer

                                    i2 = dvMahnung.Find(bsDaten.Current("MahnungIdent"))

                                    With dvMahnung
                                        If i2 <> -1 Then
                                            .Item(i2).BeginEdit()
                                            ' Activation is the only one of the stepping branches
                                            ' that also sets MahnStatus "Aktiv", MPAbbruch False
                                            ' and MPAktiv True together with the level data.
                                            .Item(i2).Item("MahnStatus") = "Aktiv"
                                            .Item(i2).Item("Mahnstufe") = sbyMahnstufe
                                            .Item(i2).Item("MahntextIdent") = intReturn
                                            ' The date is stored as text in day.month.year form
                                            ' with two-digit day and month, a four-digit year and
                                            ' no time, so the level period counts from today.
                                            .Item(i2).Item("MahnstufenDatum") = Date.Now.ToString("dd.MM.yyyy")
                                            .Item(i2).Item("Mahntitel") = strMahntitel.ToString
                                            .Item(i2).Item("Journalausgabe") = booJournalAusgabe
                                            .Item(i2).Item("Mahnkosten") = dblMahnkosten
                                            .Item(i2).Item("TageNeueStufe") = sbyTage2neueStufe
                                            ' "Mahnzeit läuft" marks a level period that has just
                                            ' started.
                                            .Item(i2).Item("DoNextLevel") = "Mahnzeit läuft"
                                            .Item(i2).Item("MPAbbruch") = False
                                            .Item(i2).Item("MPAktiv") = True
                                            ' The counters change only when the journal option is
                                            ' on. For example, Cnt_JB 2 becomes 3, and OP 120.00
                                            ' with Mahnkosten 5.00 becomes 125.00. With the option
                                            ' off, the open amount stays unchanged even though
                                            ' Mahnkosten is written to the row.
                                            If bolMKJournal Then
                                                .Item(i2).Item("Cnt_JB") = .Item(i2).Item("Cnt_JB") + 1
                                                .Item(i2).Item("OP") = .Item(i2).Item("OP") + dblMahnkosten
                                            End If
                                            ' EndEdit commits all column changes made since
                                            ' BeginEdit in one step.
                                            .Item(i2).EndEdit()
                                        End If
                                    End With

                                    'Steht bei der Aktivieren Rechnungsjournal-Einträge
                                    If bolMKJournal Then
                                        ' When the count for the booking is 0, a system invoice
                                        ' record with the invoice amount RechBetrag and the text
                                        ' "Rechnung: " plus the booking number is written first.
                                        ' After that the dunning record carrying the title and fee
                                        ' is written in every case. The count is taken before the
                                        ' fee record is added, so the fee record cannot affect
                                        ' that check.
                                        If fcCountJournal(bsDaten.Current("BuchungsIdent")) = 0 Then
                                            'MK Rechnungsbuchung wird nur erstellt, wenn der Dialog bestätigt wird und noch keine vorliegen
                                            subWriteJournalRecord(bsDaten.Current("AdressenIdent"), bsDaten.Current("BuchungsIdent"), 0, True, Date.Now,
                                                                  "Rechnung: " & bsDaten.Current("BuchungsNummer"), bsDaten.Current("RechBetrag"), 0.0, False, False,
                                                                  "Die Rechnungsbuchung wurde vom System durchgeführt")
                                        End If

                                        'Eintragung des Mahnvorschlages in dem Kunden-Journal
                                        subWriteJournalRecord(bsDaten.Current("AdressenIdent"), bsDaten.Current("BuchungsIdent"), 0, False,
                                                                      Date.Now, strMahntitel, dblMahnkosten, 0.0, True, False,
                                                                  "Eingestellt über Mahnung")


                                    End If

                                    'Mahndruck steht auf JA, dann Mahnblatt frmDrucken aufrufen
                                    'Parameterübergabe
                                    ' - Mahnungsident bei OP-Mahnungen
                                    ' - Buchungsident bei Rechnungsmahnung 
                                    '
                                    '   Rechnung durchbewegen und in Mahnjournal MK 
                                    '   Rechnung wird nur gebucht, wenn
                                    '   a) der boolean bolJournal auf true steht
                                    '   b) der Buchungsvorgang noch nicht im Journal steht ein MK-Eintrag 

                                    If bolDrucken Then
                                        ' Printing uses the MahnungIdent of the current record and
                                        ' runs only if the user left the print option switched on.
                                        subDruckenMNG(bsDaten.Current("MahnungIdent"))
                                    End If

                            End Select
                        End If
                    Catch ex As Exception
                        ' Same error report as the cancel branch, but with the activation heading
                        ' and text.
                        Dim strFehlerMeldung As String

                        strFehlerMeldung = "Aktivierung Mahnprozess"

                        Dim strMessage() As String = _
                            {Me.Name, "cmstDataCenterMahnungen_Click", Err.Number, Err.Description, _
                             "Fehler aufgetreten beim Aktivieren des Mahnprozesses"}
                        Call fctShowMessageError(strMessage, strFehlerMeldung, MessageBoxButtons.OK, _
                                                 MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    End Try
                ' Raises the level by one: after the dialog and fctDoMahnungNextLevel, the local
                ' row receives the data of the Mahntexte entry returned by the call.
                Case "cmstDCMahnungen_miMPNextMahnstufe"
                    Try
                        If Not ZRAlle("FI_MN", "EDIT", False) Then
                            subZRMeldundNoAccessAlle("EDIT")
                            Exit Sub
                        End If


                        'Abfrage über das Formular 
                        Dim frmMahnungSAve As New frmMahnungenSteuerung
                        'Deklaration der Variablen für die Rückgabe 
                        Dim bolMKJournal As Boolean
                        Dim bolDrucken As Boolean
                        Dim intMahntext As Integer

                        'Übergabe von Variablen aus der Ursprungsform
                        '- AktMahnstufe welche erhöht werden soll
                        '- SetMahnStufe auf true setzen, sonst wird nur die nächste Stufe gesetzt
                        '- Mahntext auf 0 setzen
                        '- MKJournal ist sinnfrei, weil abhängig von dem Rückgabewert

                        With frmMahnungSAve
                            ' The presets are the same as for activation, including SetMahnstufe
                            ' False, so the dialog only collects the journal, print and text
                            ' options.
                            .MKJournal = True
                            .Drucken = True
                            .SetMahnstufe = False
                            .MahntextIdent = 0

                            ' A DBNull level is shown as 0 in the dialog, while the call below
                            ' receives the raw bsDaten value.
                            .AktMahnstufe = If(Not IsDBNull(bsDaten.Current("Mahnstufe")), bsDaten.Current("Mahnstufe"), 0)

                        End With

                        frmMahnungSAve.ShowDialog()

                        ' As in activation, only DialogResult.No stops the step; the message
                        ' confirms to the user that nothing was changed.
                        If frmMahnungSAve.DialogResult = DialogResult.No Then
                            MessageBox.Show("Das Setzen der nächsthöheren" & vbCrLf &
                                            "Mahnstufe wurde abgebrochen!",
                                            "Abbruch", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        Else
                            ' The dialog's choices are taken over; intMahntext is read back but
                            ' the lookup below uses intReturn.
                            bolMKJournal = frmMahnungSAve.MKJournal
                            bolDrucken = frmMahnungSAve.Drucken
                            intMahntext = frmMahnungSAve.MahntextIdent

                            'Angaben mit Hilfe der Variablen an der MahnungsIdent festsetzen

                            Dim strReturn As String = ""
                            ' intReturn is passed to fctDoMahnungNextLevel together with the
                            ' current level, and afterwards serves as the Mahntexte key for the
                            ' new level.
                            Dim intReturn As Integer = 0
                            'Deklaration Returnwert für die Funktion 
                            Dim shrReturnFctMahnungNextLevel As Short = 0

                            'Aufruf der Funktion fctDoMahnungNextLevel, welche den Mahnvorschlag verwaltet
                            '
                            'Parameterübergabe
                            ' - Mahnungsident
                            ' - neueStufe
                            ' - AnwenderIdent
                            ' - TableView auf den verwendeteten Mahn-Eintrag
                            '
                            'Rückgabewert
                            ' 0 - Stufensetzen war erfolgreich
                            ' 10 - Mahnung in der angegebenen Mahnstufe nicht mehr vorhanden
                            ' 20 - Mahntext für die nächsthöhere Mahnstufe nicht gefunden
                            ' 30 - Neue Mahnstufe überspringt Mahnstufe
                            ' 40 - Stufenfehler

                            shrReturnFctMahnungNextLevel = _
                                fctDoMahnungNextLevel(bsDaten.Current("MahnungIdent"), bsDaten.Current("Mahnstufe"), False, projAnwenderIdent, intReturn, strReturn)

                            ' The codes -1, 10, 20, 30 and 40 each end the handler with a message.
                            ' Code 30 reports that the next text found skips a level. Only 0
                            ' updates anything.
                            Select Case shrReturnFctMahnungNextLevel
                                Case -1

                                    MessageBox.Show("Es ist ein Fehler aufgetreten" & vbCrLf &
                                                    "beim Hochsetzen der Mahnstufe!" & vbCrLf & vbCrLf &
                                                    "Bitte informieren Sie den Administrator",
                                                    "Fehler bei Mahnstufen-Anpassung",
                                                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                Case 10
                                    MessageBox.Show("Der ausgewählte Mahnprozess ist nicht mehr vorhanden!" & vbCrLf &
                                                    "Vielleicht wurde das Hochsetzen der Mahnstufe bereits" & vbCrLf &
                                                    "von einem anderen Anwender durchgeführt!" & vbCrLf & vbCrLf &
                                                    "Zur Aktualisierung der Daten bitte den Refresh-Button drücken",
                                                    "Fehler bei Mahnstufen-Anpassung",
                                                    MessageBoxButtons.OK)
                                    Exit Sub
                                Case 20
                                    MessageBox.Show("Die nächsthöhere Mahnstufe konnte" & vbCrLf &
                                                    "nicht gefunden werden!" & vbCrLf & vbCrLf &
                                                    "Bitte kontrollieren Sie die Mahntexte!",
                                                    "Fehlende Mahntexte",
                                                    MessageBoxButtons.OK)
                                    Exit Sub
                                Case 30

                                    MessageBox.Show("Die nächsthöhere Mahnstufe überspringt" & vbCrLf &
                                                    "eine Mahnstufe!" & vbCrLf & vbCrLf &
                                                    "Bitte die Mahntexte kontrollieren",
                                                    "Fehler aufgetreten",
                                                    MessageBoxButtons.OK)
                                    Exit Sub
                                Case 40
                                    MessageBox.Show("Die Mahnstufen-Erhöhung konnte nicht durchgeführt werden!" & vbCrLf &
                                                    "Vielleicht wurde das Hochsetzen der Mahnstufe bereits" & vbCrLf &
                                                    "von einem anderen Anwender erledigt!" & vbCrLf & vbCrLf &
                                                    "Zur Aktualisierung der Daten bitte den Refresh-Button drücken",
                                                    "Fehler bei Mahnstufen-Anpassung",
                                                    MessageBoxButtons.OK)
                                    Exit Sub
                                ' Unlike activation, this path leaves MahnStatus, MPAbbruch and
                                ' MPAktiv untouched and only replaces the level data, the date and
                                ' the counters.
                                Case 0
                                    'Hochzählen der Mahnstufe erfolgreich, weitere Dateneintragungen durchführen 

                                    Dim strMPBeschreibung As String = ""
                                    Dim sbyMahnstufe As SByte = 0
                                    Dim strMahntitel As String = ""
                                    Dim booJournalAusgabe As Boolean = False
                                    Dim dblMahnkosten As Double = 0
                                    Dim booFavorit As Boolean = False
                                    Dim sbyTage2neueStufe As SByte = 0

                                    'Daten aus den Referenztabellen (eingestellt im Hauptmodul)holen
                                    Dim dvCR_Mahntexte_fctWriteMahnung As DataView
                                    dvCR_Mahntexte_fctWriteMahnung = New DataView(dsCrossRefZusatz.Tables("Mahntexte"))
                                    dvCR_Mahntexte_fctWriteMahnung.Sort = "MahntextIdent"

                                    ' Looks up the text ident returned by the call; if it is
                                    ' missing, level 0 and empty values are written, as in
                                    ' activation.
                                    Dim i2Mahntexte As Integer = dvCR_Mahntexte_fctWriteMahnung.Find(intReturn)

                                    With dvCR_Mahntexte_fctWriteMahnung
                                        If i2Mahntexte <> -1 Then
                                            strMPBeschreibung = If(IsDBNull(dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Mahnbeschreibung")), "", dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Mahnbeschreibung"))
                                            sbyMahnstufe = If(IsDBNull(dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Mahnstufe")), 0, dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Mahnstufe"))
                                            strMahntitel = If(IsDBNull(dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Mahntitel")), "", dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Mahntitel"))
                                            booJournalAusgabe = If(IsDBNull(dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Journalausgabe")), False, dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Journalausgabe"))
                                            dblMahnkosten = If(IsDBNull(dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Mahnkosten")), 0, dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Mahnkosten"))
                                            booFavorit = If(IsDBNull(dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Favorit")), False, dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Favorit"))
                                            sbyTage2neueStufe = If(IsDBNull(dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("TageNeueStufe")), 0, dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("TageNeueStufe"))

                                        End If
                                    End With

                                    Dim dvMahnung As DataView = New DataView(dsDatenPool.Tables("Mahnungen"))
                                    dvMahnung.Sort = "MahnungIdent"

                                    Dim i2 As Integer

                                    i2 = dvMahnung.Find(bsDaten.Current("MahnungIdent"))

                                    With dvMahnung
                                        If i2 <> -1 Then
                                            ' BeginEdit starts one grouped edit of the level
                                            ' columns; the counters join it only when the journal
                                            ' option is on.
                                            .Item(i2).BeginEdit()
                                            .Item(i2).Item("Mahnstufe") = sbyMahnstufe
                                            .Item(i2).Item("MahntextIdent") = intReturn
                                            ' Resetting MahnstufenDatum to today starts a new
                                            ' level period, so the days in TageNeueStufe count
                                            ' again from this point.
                                            .Item(i2).Item("MahnstufenDatum") = Date.Now.ToString("dd.MM.yyyy")
                                            .Item(i2).Item("Mahntitel") = strMahntitel.ToString
                                            .Item(i2).Item("Journalausgabe") = booJournalAusgabe
                                            .Item(i2).Item("Mahnkosten") = dblMahnkosten
                                            .Item(i2).Item("TageNeueStufe") = sbyTage2neueStufe
                                            .Item(i2).Item("DoNextLevel") = "Mahnzeit läuft"
                                            If bolMKJournal Then
                                                ' Same arithmetic as in activation: Cnt_JB rises by
                                                ' one and the fee is added to OP.
                                                .Item(i2).Item("Cnt_JB") = .Item(i2).Item("Cnt_JB") + 1
                                                .Item(i2).Item("OP") = .Item(i2).Item("OP") + dblMahnkosten
                                            End If
                                            .Item(i2).EndEdit()
                                        End If
                                    End With

                                    ' With the journal option off, neither the invoice record nor
                                    ' the fee record is written, and the counters above were not
                                    ' changed either.
                                    If bolMKJournal Then
                                        ' An invoice record is added only if the booking has no
                                        ' journal record yet; the fee record that follows is
                                        ' written in every case.
                                        If fcCountJournal(bsDaten.Current("BuchungsIdent")) = 0 Then

                                            subWriteJournalRecord(bsDaten.Current("AdressenIdent"), bsDaten.Current("BuchungsIdent"), 0, True, Date.Now,
                                                                  "Rechnung: " & bsDaten.Current("BuchungsNummer"), bsDaten.Current("RechBetrag"), 0.0, False, False,
                                                                  "Die Rechnungsbuchung wurde vom System durchgeführt")
                                            'Eintragung der Rechnungsbuchung in dem Kunden-Journal

                                        End If

                                        'Eintragung des Mahnvorschlages in dem Kunden-Journal
                                        subWriteJournalRecord(bsDaten.Current("AdressenIdent"), bsDaten.Current("BuchungsIdent"), 0, False,
                                                                      Date.Now, strMahntitel, dblMahnkosten, 0.0, True, False,
                                                                  "Eingestellt über Mahnung")

                                    End If

                                    'Mahndruck steht auf JA, dann Mahnblatt frmDrucken aufrufen
                                    'Parameterübergabe
                                    ' - Mahnungsident bei OP-Mahnungen
                                    ' - Buchungsident bei Rechnungsmahnung 
                                    '
                                    '   Rechnung durchbewegen und in Mahnjournal MK 
                                    '   Rechnung wird nur gebucht, wenn
                                    '   a) der boolean bolJournal auf true steht
                                    '   b) der Buchungsvorgang noch nicht im Journal steht ein MK-Eintrag 

                                    If bolDrucken Then
                                        ' Printing takes place after the local row and the journal
                                        ' have been updated.
                                        subDruckenMNG(bsDaten.Current("MahnungIdent"))
                                    End If

                            End Select
                        End If
                    Catch ex As Exception
                        ' The routine name placed in the error array is the menu item name, so
                        ' this failure can be told apart from the others in the report.
                        Dim strFehlerMeldung As String

                        strFehlerMeldung = "Erhöhung der Mahnstufe"

                        Dim strMessage() As String = _
                            {Me.Name, "cmstDCMahnungen_miMPNextMahnstufe", Err.Number, Err.Description, _
                             "Fehler aufgetreten beim Setzen der nächsten Mahnstufe"}
                        Call fctShowMessageError(strMessage, strFehlerMeldung, MessageBoxButtons.OK, _
                                                 MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    End Try
                ' Lowers the level by one. A second yes/no question has to be answered, because
                ' the level date also restarts.
                Case "cmstDCMahnungen_miMPPreviousMahnstufe"
                    Try
                        If Not ZRAlle("FI_MN", "EDIT", False) Then
                            subZRMeldundNoAccessAlle("EDIT")
                            Exit Sub
                        End If


                        'Abfrage über das Formular 
                        Dim frmMahnungSAve As New frmMahnungenSteuerung
                        'Deklaration der Variablen für die Rückgabe 
                        Dim bolMKJournal As Boolean
                        Dim bolDrucken As Boolean
                        Dim intMahntext As Integer
                        ' msgResult holds the answer to that second confirmation question.
                        Dim msgResult As DialogResult

                        'Übergabe von Variablen aus der Ursprungsform
                        '- AktMahnstufe welche erhöht werden soll
                        '- SetMahnStufe auf true setzen, sonst wird nur die nächste Stufe gesetzt
                        '- Mahntext auf 0 setzen
                        '- MKJournal ist sinnfrei, weil abhängig von dem Rückgabewert

                        With frmMahnungSAve
                            ' The dialog presets are the same as in the raise branch.
                            .MKJournal = True
                            .Drucken = True
                            .SetMahnstufe = False
                            .MahntextIdent = 0

                            .AktMahnstufe = If(Not IsDBNull(bsDaten.Current("Mahnstufe")), bsDaten.Current("Mahnstufe"), 0)

                        End With

                        frmMahnungSAve.ShowDialog()

                        ' A No from the control dialog ends the branch with the same text as when
                        ' raising the level ("nächsthöheren").
                        If frmMahnungSAve.DialogResult = DialogResult.No Then
                            MessageBox.Show("Das Setzen der nächsthöheren" & vbCrLf &
                                            "Mahnstufe wurde abgebrochen!",
                                            "Abbruch", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        Else
                            ' The choices are taken over only after the dialog was not answered
                            ' with No.
                            bolMKJournal = frmMahnungSAve.MKJournal
                            bolDrucken = frmMahnungSAve.Drucken
                            intMahntext = frmMahnungSAve.MahntextIdent

                            'Eigenes Juhu oder Oh-ei-elend-Formular öffnen, weil das Zurücksetzen der Mahnstufe immer akzeptiert werden muss
                            msgResult = MessageBox.Show("Wird die Mahnstufe zurückgesetzt, dann" & vbCrLf &
                                                      "wird auch das Mahnstufen-Datum auf" & vbCrLf &
                                                      "das heutige Tagesdatum gesetzt!" & vbCrLf &
                                                      "Damit beginnt eine neue Mahnstufen-Periode." & vbCrLf & vbCrLf &
                                                      "Möchten Sie die Mahnstufe zurücksetzen?",
                                                      "Mahnstufe zurücksetzen?",
                                                      MessageBoxButtons.YesNo, MessageBoxIcon.Information)

                            ' Answering No here ends the branch after the control dialog was
                            ' already accepted, so nothing has been changed yet.
                            If msgResult = DialogResult.No Then
                                Exit Sub
                            End If

                            'Angaben mit Hilfe der Variablen an der MahnungsIdent festsetzen

                            Dim strReturn As String = ""
                            ' As in the raise branch, the call is expected to leave the text ident
                            ' for the lower level in intReturn.
                            Dim intReturn As Integer = 0
                            'Deklaration Returnwert für die Funktion 
                            Dim shrReturnFctMahnungAPrevLen As Short = 0

                            'Aufruf der Funktion fctDoMahnungPreviousLevel, welche den Mahnvorschlag verwaltet
                            'Wenn die Stufe = 1, dann wird Mahnung selbst abgebrochen,
                            'sonst wird die Stufe heruntergesetzt
                            '
                            'Parameterübergabe
                            ' - Mahnungsident
                            ' - neueStufe
                            ' - AnwenderIdent
                            ' - TableView auf den verwendeteten Mahn-Eintrag
                            '
                            'Rückgabewert
                            ' 0 - Stufensetzen war erfolgreich
                            ' 10 - Neue Mahnstufe = 0 (Abbruch)
                            ' 20 - Mahnung in der angegebenen Mahnstufe nicht mehr vorhanden
                            ' 30 - Mahntext für die niedrigere Mahnstufe nicht gefunden
                            ' 40 - Stufenfehler
                            shrReturnFctMahnungAPrevLen = _
                                fctDoMahnungPreviousLevel(bsDaten.Current("MahnungIdent"), bsDaten.Current("Mahnstufe"), False, projAnwenderIdent, intReturn, strReturn)

                            ' The codes -1, 10, 20, 30 and 40 show messages, and only 0 updates
                            ' the row. Code 10 means the level is already 1 and cannot be lowered.
                            Select Case shrReturnFctMahnungAPrevLen
                                Case -1

                                    MessageBox.Show("Es ist ein Fehler aufgetreten" & vbCrLf &
                                                    "beim Zurücksetzen der Mahnstufe!" & vbCrLf & vbCrLf &
                                                    "Bitte informieren Sie den Administrator",
                                                    "Fehler bei Mahnstufen-Anpassung",
                                                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                Case 10
                                    MessageBox.Show("Die aktuelle Mahnstufe ist 1" & vbCrLf &
                                                    "und kann deshalb nicht zurückgesetzt werden",
                                                    "Erste Mahnstufe",
                                                    MessageBoxButtons.OK)
                                    Exit Sub
                                ' This case has no Exit Sub, but the Select is the last statement
                                ' executed in the branch, so the handler ends after the message
                                ' all the same.
                                Case 20
                                    MessageBox.Show("Der ausgewählte Mahnprozess ist nicht mehr vorhanden!" & vbCrLf &
                                                    "Vielleicht wurde das Zurücksetzen der Mahnstufe bereits" & vbCrLf &
                                                    "von einem anderen Anwender durchgeführt!" & vbCrLf & vbCrLf &
                                                    "Zur Aktualisierung der Daten bitte den Refresh-Button drücken",
                                                    "Fehler bei Mahnstufen-Anpassung",
                                                    MessageBoxButtons.OK)
                                Case 30

                                    MessageBox.Show("Das Zurücksetzen der Mahnstufe musste" & vbCrLf &
                                                    "abgebrochen werden, da eine entsprechende Mahnstufe " & vbCrLf &
                                                    "nicht in den Mahntexte vorliegt!" & vbCrLf & vbCrLf &
                                                    "Bitte die Mahntexte kontrollieren",
                                                    "Fehlender Mahntext",
                                                    MessageBoxButtons.OK)
                                    Exit Sub
                                Case 40
                                    MessageBox.Show("Die Zurücksetzen der Mahnstufe konnte nicht durchgeführt werden!" & vbCrLf &
                                                    "Vielleicht wurde das Hochsetzen der Mahnstufe bereits" & vbCrLf &
                                                    "von einem anderen Anwender erledigt!" & vbCrLf & vbCrLf &
                                                    "Zur Aktualisierung der Daten bitte den Refresh-Button drücken",
                                                    "Fehler bei Mahnstufen-Anpassung",
                                                    MessageBoxButtons.OK)
                                    Exit Sub
                                ' The success path mirrors the raise branch: the level data comes
                                ' from Mahntexte for intReturn, and MahnStatus and the active
                                ' flags stay as they are.
                                Case 0
                                    'Zurücksetzen der Mahnstufe erfolgreich, weitere Dateneintragungen durchführen 

                                    Dim strMPBeschreibung As String = ""
                                    Dim sbyMahnstufe As SByte = 0
                                    Dim strMahntitel As String = ""
                                    Dim booJournalAusgabe As Boolean = False
                                    Dim dblMahnkosten As Double = 0
                                    Dim booFavorit As Boolean = False
                                    Dim sbyTage2neueStufe As SByte = 0

                                    'Daten aus den Referenztabellen (eingestellt im Hauptmodul)holen
                                    Dim dvCR_Mahntexte_fctWriteMahnung As DataView
                                    dvCR_Mahntexte_fctWriteMahnung = New DataView(dsCrossRefZusatz.Tables("Mahntexte"))
                                    dvCR_Mahntexte_fctWriteMahnung.Sort = "MahntextIdent"

                                    ' A missing Mahntexte entry leaves the defaults, so level 0
                                    ' and empty texts would be written.
                                    Dim i2Mahntexte As Integer = dvCR_Mahntexte_fctWriteMahnung.Find(intReturn)

                                    With dvCR_Mahntexte_fctWriteMahnung
                                        If i2Mahntexte <> -1 Then
                                            strMPBeschreibung = If(IsDBNull(dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Mahnbeschreibung")), "", dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Mahnbeschreibung"))
                                            sbyMahnstufe = If(IsDBNull(dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Mahnstufe")), 0, dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Mahnstufe"))
                                            strMahntitel = If(IsDBNull(dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Mahntitel")), "", dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Mahntitel"))
                                            booJournalAusgabe = If(IsDBNull(dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Journalausgabe")), False, dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Journalausgabe"))
                                            dblMahnkosten = If(IsDBNull(dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Mahnkosten")), 0, dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Mahnkosten"))
                                            booFavorit = If(IsDBNull(dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Favorit")), False, dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Favorit"))
                                            sbyTage2neueStufe = If(IsDBNull(dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("TageNeueStufe")), 0, dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("TageNeueStufe"))

                                        End If
                                    End With

                                    Dim dvMahnung As DataView = New DataView(dsDatenPool.Tables("Mahnungen"))
                                    dvMahnung.Sort = "MahnungIdent"

                                    Dim i2 As Integer

                                    i2 = dvMahnung.Find(bsDaten.Current("MahnungIdent"))

                                    With dvMahnung
                                        If i2 <> -1 Then
                                            .Item(i2).BeginEdit()
                                            ' The lower level and its text, title, costs and days
                                            ' replace the current values in one edit.
                                            .Item(i2).Item("Mahnstufe") = sbyMahnstufe
                                            .Item(i2).Item("MahntextIdent") = intReturn
                                            .Item(i2).Item("MahnstufenDatum") = Date.Now.ToString("dd.MM.yyyy")
                                            .Item(i2).Item("Mahntitel") = strMahntitel.ToString
                                            .Item(i2).Item("Journalausgabe") = booJournalAusgabe
                                            .Item(i2).Item("Mahnkosten") = dblMahnkosten
                                            .Item(i2).Item("TageNeueStufe") = sbyTage2neueStufe
                                            .Item(i2).Item("DoNextLevel") = "Mahnzeit läuft"
                                            If bolMKJournal Then
                                                ' Lowering the level still adds the fee of the lower
                                                ' level to OP when the journal option is on; for
                                                ' example, OP 125.00 with costs 2.50 becomes 127.50.
                                                .Item(i2).Item("Cnt_JB") = .Item(i2).Item("Cnt_JB") + 1
                                                .Item(i2).Item("OP") = .Item(i2).Item("OP") + dblMahnkosten
                                            End If
                                            .Item(i2).EndEdit()
                                        End If
                                    End With

                                    If bolMKJournal Then
                                        ' The same two-step journal write: an invoice record only
                                        ' for a booking that has no journal record yet, then
                                        ' always the fee record.
                                        If fcCountJournal(bsDaten.Current("BuchungsIdent")) = 0 Then

                                            subWriteJournalRecord(bsDaten.Current("AdressenIdent"), bsDaten.Current("BuchungsIdent"), 0, True, Date.Now,
                                                                  "Rechnung: " & bsDaten.Current("BuchungsNummer"), bsDaten.Current("RechBetrag"), 0.0, False, False,
                                                                  "Die Rechnungsbuchung wurde vom System durchgeführt")
                                            'Eintragung der Rechnungsbuchung in dem Kunden-Journal

                                        End If

                                        'Eintragung des Mahnvorschlages in dem Kunden-Journal
                                        subWriteJournalRecord(bsDaten.Current("AdressenIdent"), bsDaten.Current("BuchungsIdent"), 0, False,
                                                                      Date.Now, strMahntitel, dblMahnkosten, 0.0, True, False,
                                                                  "Eingestellt über Mahnung")

                                    End If
                                    'Mahndruck steht auf JA, dann Mahnblatt frmDrucken aufrufen
                                    'Parameterübergabe
                                    ' - Mahnungsident bei OP-Mahnungen
                                    ' - Buchungsident bei Rechnungsmahnung 
                                    '
                                    '   Rechnung durchbewegen und in Mahnjournal MK 
                                    '   Rechnung wird nur gebucht, wenn
                                    '   a) der boolean bolJournal auf true steht
                                    '   b) der Buchungsvorgang noch nicht im Journal steht ein MK-Eintrag 

                                    If bolDrucken Then
                                        ' Printing follows the same rule as in the other branches.
                                        subDruckenMNG(bsDaten.Current("MahnungIdent"))
                                    End If

                            End Select
                        End If
                    Catch ex As Exception
                        ' The heading "Rücksetzen Mahnstufe" identifies this branch in the error
                        ' report.
                        Dim strFehlerMeldung As String

                        strFehlerMeldung = "Rücksetzen Mahnstufe"

                        Dim strMessage() As String = _
                            {Me.Name, "cmstDCMahnungen_miMPPreviousMahnstufe", Err.Number, Err.Description, _
                             "Fehler aufgetreten beim Zurücksetzen der Mahnstufe"}
                        Call fctShowMessageError(strMessage, strFehlerMeldung, MessageBoxButtons.OK, _
                                                 MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    End Try
                ' Opens the single dunning form in EDIT mode; this handler updates no local data
                ' afterwards.
                Case "cmstDCMahnungen_miMPBearbeiten"
                    'Aufruf des Bearbeiten-Fensters
                    If Not ZRAlle("FI_MN", "EDIT", False) Then
                        subZRMeldundNoAccessAlle("EDIT")
                        Exit Sub
                    End If


                    ' The form gets both the dunning ident and the booking ident of the current
                    ' record.
                    Dim MahnungenSng As New frmMahnungenSng

                    'Mahnungsident an frmMahnungenSng übergeben)
                    ' -
                    '   Es werden nur die Activierungsdaten bearbeitet
                    '   Alle anderen Deteneintragungen oder Löschungen werden mit dem Einzelformular durchgeführt
                    '

                    MahnungenSng.MahnungIdent = bsDaten.Current("MahnungIdent")
                    MahnungenSng.BuchungsIdent = bsDaten.Current("BuchungsIdent")
                    MahnungenSng.Aktion = "EDIT"
                    MahnungenSng.ShowDialog()

                ' Prints the current dunning directly, without a ZRAlle check and without a
                ' confirmation dialog.
                Case "cmstDCMahnungen_miMPDrucken"
                    subDruckenMNG(bsDaten.Current("MahnungIdent"))
                ' Sets a chosen level directly. This case has no Try of its own, so its errors are
                ' reported by the outer Catch as a context-menu error.
                Case "cmstDCMahnungen_miMPMahnstufeDirektSetzen"
                    If Not ZRAlle("FI_MN", "EDIT", False) Then
                        subZRMeldundNoAccessAlle("EDIT")
                        Exit Sub
                    End If


                    ' The dialog opens with SetMahnstufe True, which turns it into a level picker.
                    Dim frmMahnungCM As New frmMahnungenSteuerung
                    Dim bolJournal As Boolean
                    Dim bolDrucken As Boolean
                    Dim intMahnText As Integer

                    With frmMahnungCM
                        ' Here the journal option starts switched off, unlike the other level
                        ' branches.
                        .MKJournal = False
                        .Drucken = True
                        .SetMahnstufe = True
                        .MahntextIdent = 0
                        ' A DBNull level is passed as 0.
                        .AktMahnstufe = If(Not IsDBNull(bsDaten.Current("Mahnstufe")), bsDaten.Current("Mahnstufe"), 0)


                    End With
                    ' Only DialogResult.No cancels; any other result continues.
                    frmMahnungCM.ShowDialog()
                    If frmMahnungCM.DialogResult = DialogResult.No Then
                        MessageBox.Show("Das direkte Setzen einer" & vbCrLf &
                                        "Mahnstufe wurde abgebrochen!",
                                        "Abbruch", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    Else
                        ' intMahnText is the text ident the user picked in the dialog; it is both
                        ' passed to the call and used for the lookup below.
                        bolJournal = frmMahnungCM.MKJournal
                        bolDrucken = frmMahnungCM.Drucken
                        intMahnText = frmMahnungCM.MahntextIdent

                        ' Funktion zum direkten Setzen einer Mahnstufe verwenden da alle Voraussetzungen vorliegen

                        Dim strReturn As String = ""
                        ' The call receives both the current MahntextIdent of the row and the
                        ' chosen intMahnText, and may leave a value in intReturn.
                        Dim intReturn As Integer = 0

                        Dim shrReturnFCTMahnungDirektSetzen As Short = 0

                        'Aufruf der Funktion fctDoMahnungDirektSetzen, welche den Mahnvorschlag verwaltet
                        'Parameterübergabe
                        ' - Mahnungsident
                        ' - Mahnstufe
                        ' - Mahntextident
                        ' - AnwenderIdent
                        ' - TableView auf den verwendeteten Mahn-Eintrag
                        '
                        'Rückgabewert
                        ' 0 - Direkte Stufensetzung erfolgt
                        ' 10 - Mahnung in der angegebenen Mahnstufe nicht mehr vorhanden
                        ' 20 - gew. Mahnstufe nicht mehr vorhanden (könnte auch durch die DckwertUntergrenze = 1 aufgetreten sein)
                        ' 40 - Funktionsfehler

                        shrReturnFCTMahnungDirektSetzen = _
                            fctDoMahnungDirektSetzen(bsDaten.Current("MahnungIdent"), bsDaten.Current("MahntextIdent"), intMahnText, False,
                                                     projAnwenderIdent, intReturn, strReturn)

                        ' The codes -1, 10, 20 and 40 show messages and end the handler. Code 20
                        ' means the chosen level text no longer exists. Only 0 continues.
                        Select Case shrReturnFCTMahnungDirektSetzen
                            Case -1

                                MessageBox.Show("Es ist ein Fehler aufgetreten" & vbCrLf &
                                                "beim direkten Setzen der Mahnstufe!" & vbCrLf & vbCrLf &
                                                "Bitte informieren Sie den Administrator",
                                                "Fehler bei Mahnstufen-Anpassung",
                                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            Case 10

                                MessageBox.Show("Die aktuelle Mahnprozess ist" & vbCrLf &
                                                "ist nicht mehr vorhanden!" & vbCrLf &
                                                "Vielleicht wurde das Setzen der Mahnstufe" & vbCrLf &
                                                "von einem anderen Anwender durchgeführt" & vbCrLf & vbCrLf &
                                                "Zur Aktualisierung der Daten bitte den Refresh-Button drücken",
                                                "Erste Mahnstufe",
                                                MessageBoxButtons.OK)
                                Exit Sub
                            Case 20
                                MessageBox.Show("Die zu setzende Mahnstufe ist nicht" & vbCrLf &
                                                "mehr vorhanden!" & vbCrLf & vbCrLf &
                                                "Bitte kontrollieren Sie die Mahntexte!",
                                                "Fehlende Mahntexte",
                                                MessageBoxButtons.OK)
                                Exit Sub

                            Case 40
                                MessageBox.Show("Die Mahnstufe konnte nicht gesetzt werden!" & vbCrLf &
                                                "Vielleicht wurde das direkte Setzen der Mahnstufe bereits" & vbCrLf &
                                                "von einem anderen Anwender erledigt!" & vbCrLf & vbCrLf &
                                                "Zur Aktualisierung der Daten bitte den Refresh-Button drücken",
                                                "Fehler bei Mahnstufen-Anpassung",
                                                MessageBoxButtons.OK)
                                Exit Sub
                            ' Success path: the level data is taken from the dialog's choice and
                            ' not from the value returned by the call.
                            Case 0
                                'Setzen der Mahnstufe erfolgreich, weitere Dateneintragungen durchführen 

                                Dim strMPBeschreibung As String = ""
                                Dim sbyMahnstufe As SByte = 0
                                Dim strMahntitel As String = ""
                                Dim booJournalAusgabe As Boolean = False
                                Dim dblMahnkosten As Double = 0
                                Dim booFavorit As Boolean = False
                                Dim sbyTage2neueStufe As SByte = 0

                                'Daten aus den Referenztabellen (eingestellt im Hauptmodul)holen
                                Dim dvCR_Mahntexte_fctWriteMahnung As DataView
                                dvCR_Mahntexte_fctWriteMahnung = New DataView(dsCrossRefZusatz.Tables("Mahntexte"))
                                dvCR_Mahntexte_fctWriteMahnung.Sort = "MahntextIdent"

                                ' The lookup uses intMahnText, the user's choice, unlike the other
                                ' branches, which use intReturn.
                                Dim i2Mahntexte As Integer = dvCR_Mahntexte_fctWriteMahnung.Find(intMahnText)

                                With dvCR_Mahntexte_fctWriteMahnung
                                    If i2Mahntexte <> -1 Then
                                        strMPBeschreibung = If(IsDBNull(dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Mahnbeschreibung")), "", dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Mahnbeschreibung"))
                                        sbyMahnstufe = If(IsDBNull(dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Mahnstufe")), 0, dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Mahnstufe"))
                                        strMahntitel = If(IsDBNull(dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Mahntitel")), "", dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Mahntitel"))
                                        booJournalAusgabe = If(IsDBNull(dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Journalausgabe")), False, dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Journalausgabe"))
                                        dblMahnkosten = If(IsDBNull(dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Mahnkosten")), 0, dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Mahnkosten"))
                                        booFavorit = If(IsDBNull(dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Favorit")), False, dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("Favorit"))
                                        sbyTage2neueStufe = If(IsDBNull(dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("TageNeueStufe")), 0, dvCR_Mahntexte_fctWriteMahnung.Item(i2Mahntexte).Item("TageNeueStufe"))

                                    End If
                                End With

                                ' The local row is updated only when a positive text ident was
                                ' chosen. With 0, the dialog's preset, the row stays unchanged
                                ' while the journal and print steps below still run.
                                If intMahnText > 0 Then
                                    Dim dvMahnung As DataView = New DataView(dsDatenPool.Tables("Mahnungen"))
                                    dvMahnung.Sort = "MahnungIdent"

                                    Dim i2 As Integer

                                    i2 = dvMahnung.Find(bsDaten.Current("MahnungIdent"))

                                    With dvMahnung
                                        If i2 <> -1 Then
                                            .Item(i2).BeginEdit()
                                            ' Direct setting also marks the process "Aktiv", so
                                            ' picking a level for a proposal turns it into a
                                            ' running process.
                                            .Item(i2).Item("MahnStatus") = "Aktiv"
                                            .Item(i2).Item("Mahnstufe") = sbyMahnstufe
                                            ' MahntextIdent receives intReturn from the call,
                                            ' while the title, level, costs and days come from the
                                            ' Mahntexte row of intMahnText.
                                            .Item(i2).Item("MahntextIdent") = intReturn
                                            .Item(i2).Item("MahnstufenDatum") = Date.Now.ToString("dd.MM.yyyy")
                                            .Item(i2).Item("Mahntitel") = strMahntitel.ToString
                                            .Item(i2).Item("Journalausgabe") = booJournalAusgabe
                                            .Item(i2).Item("Mahnkosten") = dblMahnkosten
                                            .Item(i2).Item("TageNeueStufe") = sbyTage2neueStufe
                                            .Item(i2).Item("DoNextLevel") = "Mahnzeit läuft"
                                            If bolJournal Then
                                                ' The counters change only when the journal option
                                                ' was switched on in the dialog, which starts out
                                                ' off in this branch.
                                                .Item(i2).Item("Cnt_JB") = .Item(i2).Item("Cnt_JB") + 1
                                                .Item(i2).Item("OP") = .Item(i2).Item("OP") + dblMahnkosten
                                            End If

                                            ' The test reads MPAktiv from bsDaten.Current rather
                                            ' than from the view row, and can only switch the flag
                                            ' from False to True.
                                            If bsDaten.Current("MPAktiv") = False Then
                                                .Item(i2).Item("MPAktiv") = True
                                            End If

                                            ' EndEdit commits the status, the level data and the
                                            ' possible MPAktiv change together.
                                            .Item(i2).EndEdit()
                                        End If
                                    End With
                                End If

                                ' Journal records are written only if the user switched the option
                                ' on, because its preset was False.
                                If bolJournal Then
                                    If fcCountJournal(bsDaten.Current("BuchungsIdent")) = 0 Then

                                        subWriteJournalRecord(bsDaten.Current("AdressenIdent"), bsDaten.Current("BuchungsIdent"), 0, True, Date.Now,
                                                              "Rechnung: " & bsDaten.Current("BuchungsNummer"), bsDaten.Current("RechBetrag"), 0.0, False, False,
                                                              "Die Rechnungsbuchung wurde vom System durchgeführt")
                                        'Eintragung der Rechnungsbuchung in dem Kunden-Journal

                                    End If

                                    'Eintragung des Mahnvorschlages in dem Kunden-Journal
                                    subWriteJournalRecord(bsDaten.Current("AdressenIdent"), bsDaten.Current("BuchungsIdent"), 0, False,
                                                                  Date.Now, strMahntitel, dblMahnkosten, 0.0, True, False,
                                                              "Eingestellt über Mahnung")

                                End If

                                ' Printing is the last step, with the same rule as in the other
                                ' branches.
                                If bolDrucken Then
                                    subDruckenMNG(bsDaten.Current("MahnungIdent"))
                                End If

                        End Select


                    End If
                ' Deletes the dunning process after the FI_MN EDIT check, without asking the user
                ' for confirmation.
                Case "cmstDCMahnungen_miMPLoeschen"
                    Try
                        If Not ZRAlle("FI_MN", "EDIT", False) Then
                            subZRMeldundNoAccessAlle("EDIT")
                            Exit Sub
                        End If


                        Dim strReturn As String = ""
                        ' intReturn is declared but not passed to fctDoMahnungDelete; only
                        ' strReturn goes to the call.
                        Dim intReturn As Integer = 0
                        'Deklaration Returnwert für die Funktion 
                        Dim shrReturnDeleteMahnung As Short = 0

                        'Aufruf der Funktion fctDoMahnungDelete, welche den Mahnprozess löscht
                        '
                        'Parameterübergabe
                        ' - Mahnungsident
                        ' - AnwenderIdent
                        '
                        'Rückgabewert
                        ' 0 - Löschung war erfolgreich
                        ' 10 - Mahnprozess nicht mehr vorhanden
                        ' 20 - Löschfehler

                        shrReturnDeleteMahnung = _
                            fctDoMahnungDelete(bsDaten.Current("MahnungIdent"), projAnwenderIdent, strReturn)

                        ' The codes -1, 10 and 20 show messages, 0 removes the local row, and any
                        ' other value leaves silently.
                        Select Case shrReturnDeleteMahnung
                            Case -1

                                MessageBox.Show("Es ist ein Fehler aufgetreten" & vbCrLf &
                                                "beim Löschen des Mahnprozesses!" & vbCrLf & vbCrLf &
                                                "Bitte informieren Sie den Administrator",
                                                "Fehler beim Löschen",
                                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            Case 10
                                MessageBox.Show("Der aktive Mahnprozess konnte nicht gefunden werden!" & vbCrLf &
                                                "Womöglich wurde das Löschen des Mahnprozesses bereits" & vbCrLf &
                                                "von einem anderen Anwender umgesetzt!" & vbCrLf & vbCrLf &
                                                "Zur Aktualisierung der Daten bitte den Refresh-Button drücken",
                                                "Abbruchfehler",
                                                MessageBoxButtons.OK)
                                Exit Sub
                            Case 20
                                MessageBox.Show("Die Löschung des Mahnprozesses konnte nicht durchgeführt werden!" & vbCrLf &
                                                "Womöglich wurde das Löschen des Mahnprozesses bereits" & vbCrLf &
                                                "von einem anderen Anwender umgesetzt!" & vbCrLf & vbCrLf &
                                                "Zur Aktualisierung der Daten bitte den Refresh-Button drücken",
                                                "Abbruchfehler",
                                                MessageBoxButtons.OK)
                                Exit Sub
                            ' After a successful delete, the matching row is removed from the
                            ' in-memory table so that the display no longer shows it.
                            Case 0

                                Dim dvMahnung As DataView = New DataView(dsDatenPool.Tables("Mahnungen"))
                                dvMahnung.Sort = "MahnungIdent"

                                Dim i2 As Integer

                                i2 = dvMahnung.Find(bsDaten.Current("MahnungIdent"))

                                If i2 <> -1 Then
                                    ' DataRowView.Delete marks the row as deleted in the
                                    ' DataTable, so it drops out of default views.
                                    dvMahnung.Item(i2).Delete()
                                End If
                            ' Unknown return codes end the handler without any message.
                            Case Else
                                Exit Sub
                        End Select

                    Catch ex As Exception
                        Dim strFehlerMeldung As String

                        strFehlerMeldung = "Löschung Mahnprozess"

                        ' The error array is built in the same order as in the other branches and
                        ' carries the deletion text.
                        Dim strMessage() As String = _
                            {Me.Name, "cmstDataCenterMahnungen_Click", Err.Number, Err.Description, _
                             "Fehler aufgetreten beim Löschen des Mahnprozesses"}
                        Call fctShowMessageError(strMessage, strFehlerMeldung, MessageBoxButtons.OK, _
                                                 MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    End Try
                ' Any other menu item name gets a plain message instead of an action.
                Case Else
                    MessageBox.Show("Keine Funktion hinterlegt")
            End Select
        Catch ex As Exception
            ' The outer Catch covers every branch that has no Catch of its own, including
            ' DirektSetzen.
            Dim strFehlerMeldung As String

            strFehlerMeldung = "Kontextmenu Mahnungen"

            ' The routine name given in the report is the handler's name, whichever branch caused
            ' the error.
            Dim strMessage() As String = _
                {Me.Name, "cmstDataCenterMahnungen_Click", Err.Number, Err.Description, _
                 "Fehler beim Kontext-Menu der Mahnungen"}
            ' After the message has been shown, the handler ends; the local data may then be
            ' partly updated, because the changes made before the error stay in place.
            Call fctShowMessageError(strMessage, strFehlerMeldung, MessageBoxButtons.OK, _
                                     MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub


#End Region

End Class
