' Drives the Finanzen overviews through their forms to test open items, journal payments and
' dunning. Anlegen fills a new database with one customer, two unpaid invoices and a dunning text
' per level. Each dialog's handler is registered with b.Wenn before the click that opens it, and
' the data center callback runs once Starten(b) or Hauptfenster starts. Helpers find overview rows
' by invoice number and open the grid's context menu so its enabling logic runs. Results are
' checked through the first lines of messages, letter files in the temp folder and SQL reads of
' the tables.
Imports ElroNix
Imports E = ElroNix.Tests.AdressenTests

''' <summary>Open items, payments and dunning with dunning letters, from the Finanzen overviews.</summary>
Public Class FinanzenTests

    ''' <summary>A customer, two invoices 40 days old (no payment term) and a dunning text for each of the levels 1 to 3.</summary>
    Private Shared Sub Anlegen()
        NeueDatenbank()
        ' The invoices below use AdressenIdent 1, the ident this first address row is expected to
        ' get in the new database; later checks likewise take invoices RE-1001 and RE-1002 as
        ' BuchungsIdent 1 and 2.
        Ausfuehren("INSERT INTO tblAdressen (AdressenNummer, Matchcode, Adresse, DelFlag) VALUES ('K-100', 'MUSTER', 'Muster GmbH', 0)")
        ' Each pair is an invoice number and its total as text; RE-1001 for 119 is the open item
        ' most tests work on.
        For Each r In {({"RE-1001", "119"}), ({"RE-1002", "238.50"})}
            ' The trailing arguments fill @p0, @p1 and @p2 in order, and the booking date lies 40
            ' days back so both invoices are old enough for dunning.
            Ausfuehren("INSERT INTO tblBuchungen (DelFlag, BuchungsArtIdent, BuchungsNummer, MatchCode, BuchungsDatum, BuchungsstatusIdent, " &
                       "AdressenIdent, SkontoIdent, GesamtUmsatz) VALUES (0, 2, @p0, 'MUSTER', @p1, 1, 1, 0, @p2)", r(0), Today.AddDays(-40), r(1))
        Next
        ' Fees come from s * 2.5, giving 2.5, 5.0 and 7.5 for levels 1 to 3, the amounts the
        ' letters later show as journal rows; SRF reuses @p1, the level.
        For s = 1 To 3
            Ausfuehren("INSERT INTO tblMahntexte (DelFlag, Mahnbeschreibung, Mahnstufe, Mahntitel, MahnObertext, MahnUntertext, Journalausgabe, " &
                       "Favorit, Mahnkosten, TageNeueStufe, SRF, Sperre) VALUES (0, @p0, @p1, @p2, @p3, @p4, 1, 1, @p5, 0, @p1, 0)",
                       "Stufe " & s, s, s & ". Mahnung", "{\rtf1 Oben " & s & "\par}", "{\rtf1 Unten " & s & "\par}", s * 2.5D)
        Next
    End Sub

    Private Shared Function Zeile(dc As frmDataCenter, rechnung As String) As DataRowView
        ' Find gives -1 when no row carries the number, and the Nothing returned then lets a test
        ' assert that an invoice has left the overview.
        Dim i = dc.bsDaten.Find("BuchungsNummer", rechnung)
        Return If(i < 0, Nothing, CType(dc.bsDaten(i), DataRowView))
    End Function

    ''' <summary>Opens the overview's context menu on the invoice's row (Opening decides what is enabled) and clicks the item.</summary>
    Private Shared Sub Menue(dc As frmDataCenter, rechnung As String, item As ToolStripMenuItem)
        ' The position is set first so the menu and its Opening handler see this invoice as the
        ' current row.
        dc.bsDaten.Position = dc.bsDaten.Find("BuchungsNummer", rechnung)
        Dim m = Gitter(dc).ContextMenuStrip
        ' Showing and at once closing the menu fires Opening, which sets the items' Enabled state
        ' for the current row, without leaving the menu open.
        m.Show(dc, Drawing.Point.Empty)
        m.Close()
        ' The item's text is the failure message, so a disabled item names itself.
        Assert.True(item.Enabled, item.Text)
        item.PerformClick()
    End Sub

    ''' <summary>The dunning step dialog: OK with a dunning text (direct setting) and the journal choice, or Abbrechen.</summary>
    Private Shared Sub Steuerung(b As Bediener, Optional text As Integer = 0, Optional journal As Boolean = True, Optional ok As Boolean = True)
        b.Wenn(Of frmMahnungenSteuerung)(
            Sub(f)
                ' With text 0 the dialog keeps its own choice; otherwise the level is put in as a
                ' Byte, the type these tests use for every SelectedValue.
                If text > 0 Then f.cbMahnbeschreibung.SelectedValue = CByte(text)
                f.chbMahnkostenJournal.Checked = journal
                If ok Then f.btnOK.PerformClick() Else f.btnAbbrechen.PerformClick()
            End Sub)
    End Sub

    Private Shared Sub Journal(b As Bediener, text As String, soll As String, haben As String)
        b.Wenn(Of frmJournalSng)(
            Sub(j)
                ' Passing Nothing only confirms the dialog as opened, as with the confirmation
                ' before a journal row is deleted.
                If text IsNot Nothing Then
                    j.cbBuchungsText.Text = text
                    j.nbSoll.Text = soll
                    j.nbHaben.Text = haben
                End If
                j.btnOK.PerformClick()
            End Sub)
    End Sub

    Private Shared Function ErsteZeilen(b As Bediener) As IEnumerable(Of String)
        ' Only the part before the first CRLF or LF is kept, so the tests compare the opening
        ' lines of messages and not their full text.
        Return b.Meldungen.Select(Function(m) m.Split({vbCrLf, vbLf}, StringSplitOptions.None)(0))
    End Function

    ''' <summary>The letter the List &amp; Label stand-in wrote for a dunning process (the export file is named by its ident).</summary>
    Private Shared Function Brief(mahnung As Integer) As String
        ' The file is named after the dunning ident, so letters for idents 1 and 2 are read from
        ' 1.pdf and 2.pdf.
        Return IO.File.ReadAllText(IO.Path.Combine(IO.Path.GetTempPath(), mahnung & ".pdf"))
    End Function

    Private Shared Sub BriefLoeschen(mahnung As Integer)
        ' Run before a print so a later read can only see a letter of this run; File.Delete does
        ' not throw when the file is absent.
        IO.File.Delete(IO.Path.Combine(IO.Path.GetTempPath(), mahnung & ".pdf"))
    End Sub

    <Fact>
    Public Sub Zahlungen_im_Journal_aendern_den_offenen_Posten()
        Anlegen()
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    Klick(dc, "Finanzen", "OffenePosten")
                    Assert.Equal(2, dc.bsDaten.Count)
                    b.Wenn(Of frmOffenePostenSng)(
                        Sub(op)
                            Assert.Equal("119,00", op.nbOffenerBetrag.Text)
                            ' The first OK with no text and the second with both Soll 10 and Haben
                            ' 50 are refused, which produces the two messages checked below; with
                            ' Soll 0 the third OK books 50 on Haben.
                            b.Wenn(Of frmJournalSng)(
                                Sub(j)
                                    j.btnOK.PerformClick()
                                    j.cbBuchungsText.Text = "Anzahlung"
                                    j.nbSoll.Text = "10"
                                    j.nbHaben.Text = "50"
                                    j.btnOK.PerformClick()
                                    j.nbSoll.Text = "0"
                                    j.btnOK.PerformClick()
                                End Sub)
                            op.cmstJournal_miNeu.PerformClick()
                            Journal(b, "Zahlung", "0", "19,95")
                            op.cmstJournal_miNeu.PerformClick()
                            ' 119 minus the payments 50 and 19.95 leaves 49.05 open, with Haben
                            ' 69.95 and three journal rows counting the invoice's own.
                            Assert.Equal({"49,05", "119,00", "69,95", "3"}, {op.nbOffenerBetrag.Text, op.nbSoll.Text, op.nbHaben.Text, op.nbAnzahl.Text})
                            op.btnOK.PerformClick()
                        End Sub)
                    ' Opening RE-1001 with EDIT shows the registered open item form defined above.
                    dc.bsDaten.Position = dc.bsDaten.Find("BuchungsNummer", "RE-1001")
                    dc.subAufruf("EDIT")
                    Assert.Equal({"Der Buchungs-Text darf nicht leer sein!", "Es kann nicht Soll- und Haben-Seite gefüllt sein!"}, ErsteZeilen(b))
                    Assert.Equal(49.05D, CDec(Zeile(dc, "RE-1001")("OffenerBetrag")))

                    b.Wenn(Of frmOffenePostenSng)(
                        Sub(op)
                            Assert.Equal({"49,05", "119,00", "69,95", "3"}, {op.nbOffenerBetrag.Text, op.nbSoll.Text, op.nbHaben.Text, op.nbAnzahl.Text})
                            ' Positions count from 0, so 1 is the Anzahlung, edited to a Haben of
                            ' 119, and 2 is the Zahlung, deleted after its confirmation.
                            op.bsJournalMulti.Position = 1
                            Journal(b, "Anzahlung", "0", "119")
                            op.cmstJournal_miBearbeiten.PerformClick()
                            op.bsJournalMulti.Position = 2
                            Journal(b, Nothing, Nothing, Nothing)
                            op.cmstJournal_miLoeschen.PerformClick()
                            op.cbStatus.SelectedValue = CByte(4)
                            op.btnOK.PerformClick()
                        End Sub)
                    ' This click opens the second registered open item form; once status 4 is
                    ' saved there, RE-1001 no longer appears in the overview.
                    Menue(dc, "RE-1001", dc.cmstDatenCenterOP_miAnzeigeJournal)
                    Assert.Null(Zeile(dc, "RE-1001"))
                    ' Set by the handler of the invoice form that the next menu item opens, then
                    ' compared with RE-1002's ident 2.
                    Dim rechnung = 0
                    b.Wenn(Of frmBuchungenSng)(
                        Sub(f)
                            rechnung = f.intBuchungsIdent
                            f.Close()
                        End Sub)
                    Menue(dc, "RE-1002", dc.cmstDatenCenterOP_miAnzeigeRG)
                    Assert.Equal(2, rechnung)
                    dc.Close()
                End Sub)
            Starten(b)
        End Using
        ' The deleted payment stays in the journal with DelFlag 1, while the edited Anzahlung now
        ' carries 119 on Haben.
        Assert.Equal("1 Rechnung: RE-1001 119.0000 0.0000 0; 2 Anzahlung 0.0000 119.0000 0; 3 Zahlung 0.0000 19.9500 1",
                     Wert("SELECT GROUP_CONCAT(CONCAT_WS(' ', LfdNr, BuchungsText, Soll, Haben, DelFlag) ORDER BY LfdNr SEPARATOR '; ') " &
                          "FROM tblJournal WHERE BuchungsIdent = 1"))
        Assert.Equal(4, CInt(Wert("SELECT BuchungsstatusIdent FROM tblBuchungen WHERE BuchungsIdent = 1")))
    End Sub

    <Fact>
    Public Sub Mahnprozess_von_der_Aktivierung_bis_zur_Loeschung_mit_Mahnbriefen()
        Anlegen()
        ' Letters 1 and 2 are removed so the reads further down only see letters printed by this
        ' run.
        BriefLoeschen(1)
        BriefLoeschen(2)
        ' A footer graphic of the letters' own, given by its full path
        Dim fuss = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Reports", "Fussgrafik.png")
        ' Each pair is a setting name and its value, stored by the procedure so the letters print
        ' a footer taken from the given file.
        For Each s In {({"DefDruck_MNG_FussDrucken", "True"}), ({"DefDruck_MNG_FussExtern", "True"}), ({"DefDruck_MNG_Fussgrafik", fuss})}
            Ausfuehren("CALL usp_IdentityNewSettings(@p0, 1, 'String', 'S', @p1, 1)", s(0), s(1))
        Next
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    Klick(dc, "Finanzen", "Mahnungen")
                    ' Both invoices, unpaid and 40 days old, start out as dunning proposals.
                    Assert.Equal({"Vorschlag", "Vorschlag"}, dc.bsDaten.Cast(Of DataRowView).Select(Function(r) r("MahnStatus")))
                    Steuerung(b)
                    ' Activating RE-1001 with the default text gives level 1, whose 2.5 fee raises
                    ' the open amount from 119 to 121.5.
                    Menue(dc, "RE-1001", dc.cmstDCMahnungen_miMPAktivieren)
                    Steuerung(b, 3)
                    ' RE-1002 is set straight to level 3, so its title is that of the third
                    ' dunning text.
                    Menue(dc, "RE-1002", dc.cmstDCMahnungen_miMPMahnstufeDirektSetzen)
                    Assert.Equal({"Aktiv", "1", "121,5"}, {Zeile(dc, "RE-1001")("MahnStatus"), Zeile(dc, "RE-1001")("Mahnstufe").ToString, Zeile(dc, "RE-1001")("OP").ToString})
                    Assert.Equal({"Aktiv", "3", "3. Mahnung"}, {Zeile(dc, "RE-1002")("MahnStatus"), Zeile(dc, "RE-1002")("Mahnstufe").ToString, Zeile(dc, "RE-1002")("Mahntitel")})
                    dc.Close()
                End Sub)
            Starten(b)
            ' Closing the application is the only message, so neither step raised a warning.
            Assert.Equal({"Die Anwendung schließen?"}, ErsteZeilen(b))
        End Using
        ' The first letter: customer, level, texts, the invoice's journal and what is open
        Dim brief1 = Brief(1)
        ' The invoice's journal row carries today's date, and Saldo 121,5 is the invoice's 119
        ' plus the level 1 fee of 2,5.
        For Each teil In {"Variable KundenNr = K-100", "Variable Titel = 1. Mahnung", "Oben 1", "Unten 1", "Variable Saldo = 121,5000",
                          "Zeile LfdNr=1; Datum=" & Today.ToString("dd.MM.yyyy"), "Buchungstext=Rechnung: RE-1001; Betrag=119,0000",
                          "Zeile LfdNr=2;", "Buchungstext=1. Mahnung; Betrag=2,5000", "Variable Fussgrafik = " & fuss}
            Assert.Contains(teil, brief1)
        Next
        Assert.Contains("Buchungstext=3. Mahnung; Betrag=7,5000", Brief(2))

        ' The next day: a level up, a level down, cancelled and reactivated, edited, printed again and, once paid, deleted
        BriefLoeschen(1)
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    Klick(dc, "Finanzen", "Mahnungen")
                    ' TageNeueStufe is 0 in every dunning text, so a day later RE-1001 is already
                    ' offered the next level.
                    Assert.Equal("Mahnstufe erhöhen", Zeile(dc, "RE-1001")("DoNextLevel"))
                    Steuerung(b)
                    Menue(dc, "RE-1001", dc.cmstDCMahnungen_miMPNextMahnstufe)
                    Steuerung(b)
                    ' Lowering RE-1002 from 3 to 2 produces the message beginning "Wird die
                    ' Mahnstufe zurückgesetzt", checked after the run.
                    Menue(dc, "RE-1002", dc.cmstDCMahnungen_miMPPreviousMahnstufe)
                    Menue(dc, "RE-1002", dc.cmstDCMahnungen_miMPAbbrechen)
                    Assert.Equal("Abbruch", Zeile(dc, "RE-1002")("MahnStatus"))
                    Menue(dc, "RE-1002", dc.cmstDCMahnungen_miMPReaktivieren)
                    Assert.Equal({"Aktiv", "2", "2. Mahnung"}, {Zeile(dc, "RE-1002")("MahnStatus"), Zeile(dc, "RE-1002")("Mahnstufe").ToString, Zeile(dc, "RE-1002")("Mahntitel")})
                    b.Wenn(Of frmMahnungenSng)(
                        Sub(f)
                            ' Three journal rows: the invoice, the level 1 fee and the level 2
                            ' fee.
                            Assert.Equal({"2", "2. Mahnung", "3"}, {f.nudMahnstufe.Text, f.txbMahntitel.Text, f.dgvJournal.Rows.Count.ToString})
                            f.txbMahntitel.Text = "Letzte Mahnung"
                            f.nbMahnkosten.Text = "7,25"
                            f.btnOK.PerformClick()
                        End Sub)
                    Menue(dc, "RE-1001", dc.cmstDCMahnungen_miMPBearbeiten)
                    ' Printing again writes letter 1 anew; its Saldo of 126,5 is 119 plus fees of
                    ' 2,5 and 5, so the 7,25 typed into the edit form does not change the fee
                    ' already booked.
                    Menue(dc, "RE-1001", dc.cmstDCMahnungen_miMPDrucken)
                    Klick(dc, "Finanzen", "OffenePosten")
                    ' Status 4 on RE-1001's open item is saved before the dunning process for it
                    ' is deleted.
                    b.Wenn(Of frmOffenePostenSng)(
                        Sub(op)
                            op.cbStatus.SelectedValue = CByte(4)
                            op.btnOK.PerformClick()
                        End Sub)
                    Menue(dc, "RE-1001", dc.cmstDatenCenterOP_miAnzeigeJournal)
                    Klick(dc, "Finanzen", "Mahnungen")
                    Menue(dc, "RE-1001", dc.cmstDCMahnungen_miMPLoeschen)
                    Assert.Null(Zeile(dc, "RE-1001"))
                    dc.Close()
                End Sub)
            Starten(b)
            Assert.Equal({"Wird die Mahnstufe zurückgesetzt, dann", "Die Anwendung schließen?"}, ErsteZeilen(b))
        End Using
        Dim brief2 = Brief(1)
        For Each teil In {"Variable Titel = Letzte Mahnung", "Oben 2", "Variable Saldo = 126,5000", "Buchungstext=2. Mahnung; Betrag=5,0000"}
            Assert.Contains(teil, brief2)
        Next
        ' Deletion only sets DelFlag on dunning 1, which keeps its edited title and fee; dunning 2
        ' stays active at level 2 with the text's title.
        Assert.Equal("1 2 1 1 Letzte Mahnung 7.2500; 2 2 1 0 2. Mahnung 5.0000",
                     Wert("SELECT GROUP_CONCAT(CONCAT_WS(' ', MahnungIdent, Mahnstufe, MPAktiv, DelFlag, Mahntitel, Mahnkosten) ORDER BY MahnungIdent " &
                          "SEPARATOR '; ') FROM tblMahnungen"))
    End Sub

    <Fact>
    Public Sub Mahnstufen_brauchen_ihre_Mahntexte()
        Anlegen()
        ' Level 1's text is locked and level 2's is deleted, so activation has no level 1 text and
        ' a step up to level 2 finds none.
        Ausfuehren("UPDATE tblMahntexte SET Sperre = 1 WHERE Mahnstufe = 1")
        Ausfuehren("UPDATE tblMahntexte SET DelFlag = 1 WHERE Mahnstufe = 2")
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    Klick(dc, "Finanzen", "Mahnungen")
                    ' The first activation is cancelled in the step dialog and the second
                    ' confirmed, and RE-1001 is still a proposal after both.
                    Steuerung(b, ok:=False)
                    Menue(dc, "RE-1001", dc.cmstDCMahnungen_miMPAktivieren)
                    Steuerung(b)
                    Menue(dc, "RE-1001", dc.cmstDCMahnungen_miMPAktivieren)
                    Assert.Equal("Vorschlag", Zeile(dc, "RE-1001")("MahnStatus"))
                    Ausfuehren("UPDATE tblMahntexte SET Sperre = 0")
                    ' Once unlocked, activation succeeds, and with journal off it books no fee.
                    Steuerung(b, journal:=False)
                    Menue(dc, "RE-1001", dc.cmstDCMahnungen_miMPAktivieren)
                    dc.Close()
                End Sub)
            Starten(b)
            Assert.Equal({"Das Aktivieren des Mahnprozesses", "Für die Aktivierung des Mahnvorschlages werden"}, ErsteZeilen(b).Take(2))
        End Using
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    Klick(dc, "Finanzen", "Mahnungen")
                    Steuerung(b)
                    ' Raising RE-1001 to level 2, whose text is deleted, is refused with the
                    ' message checked below.
                    Menue(dc, "RE-1001", dc.cmstDCMahnungen_miMPNextMahnstufe)
                    dc.Close()
                End Sub)
            Starten(b)
            Assert.Equal("Die nächsthöhere Mahnstufe überspringt", ErsteZeilen(b)(0))
        End Using
        ' "1 0" means the level stayed at 1 and no journal row was written, neither by the
        ' activation nor by the refused step.
        Assert.Equal("1 0", Wert("SELECT CONCAT_WS(' ', Mahnstufe, (SELECT COUNT(*) FROM tblJournal)) FROM tblMahnungen WHERE BuchungsIdent = 1"))
    End Sub

    ''' <summary>Direct setting after a level change of the same session, and a proposal whose invoice is paid in its open item leaves the overview.</summary>
    <Fact>
    Public Sub Direkt_setzen_nach_Aktivierung_und_bezahlter_Vorschlag()
        Anlegen()
        Hauptfenster(
            Sub(dc, b)
                Klick(dc, "Finanzen", "Mahnungen")
                Steuerung(b)
                Menue(dc, "RE-1001", dc.cmstDCMahnungen_miMPAktivieren)
                ' The direct setting follows the activation in the same session and still moves
                ' RE-1001 to level 3.
                Steuerung(b, 3)
                Menue(dc, "RE-1001", dc.cmstDCMahnungen_miMPMahnstufeDirektSetzen)
                Assert.Equal("3", Zeile(dc, "RE-1001")("Mahnstufe").ToString)
                Klick(dc, "Finanzen", "OffenePosten")
                b.Wenn(Of frmOffenePostenSng)(
                    Sub(op)
                        ' 238,5 pays RE-1002 in full; the journal handler is registered before the
                        ' new-entry click that opens it.
                        Journal(b, "Zahlung", "0", "238,5")
                        op.cmstJournal_miNeu.PerformClick()
                        op.btnOK.PerformClick()
                    End Sub)
                Menue(dc, "RE-1002", dc.cmstDatenCenterOP_miAnzeigeJournal)
                Klick(dc, "Finanzen", "Mahnungen")
                Assert.Null(Zeile(dc, "RE-1002"))
            End Sub)
        ' RE-1001 keeps level 3, while the paid RE-1002 never got a dunning row.
        Assert.Equal("3 0", Wert("SELECT CONCAT_WS(' ', Mahnstufe, (SELECT COUNT(*) FROM tblMahnungen WHERE BuchungsIdent = 2)) FROM tblMahnungen WHERE BuchungsIdent = 1"))
    End Sub

    ''' <summary>The upper and lower texts typed into a dunning text (on their tab pages, as a user reaches them) are the letter's.</summary>
    <Fact>
    Public Sub Mahntexte_aus_der_Referenztabelle_im_Mahnbrief()
        Anlegen()
        BriefLoeschen(1)
        Hauptfenster(
            Sub(dc, b)
                b.Wenn(Of frmMahntexte)(
                    Sub(f)
                        ' The first visible cell of the first row is selected, so the texts typed
                        ' below go into the first dunning text's row.
                        Gitter(f).CurrentCell = Gitter(f).Rows(0).Cells.Cast(Of DataGridViewCell).First(Function(z) z.Visible)
                        f.tcMahntexte.SelectedTab = f.tpMahnObertext
                        E.Eingabe(f.rtbMahnObertext, "Sehr geehrte Damen und Herren")
                        f.tcMahntexte.SelectedTab = f.tpMahnUntertext
                        E.Eingabe(f.rtbMahnUntertext, "Hochachtungsvoll")
                        f.btnOK.PerformClick()
                    End Sub)
                ' Opens the reference table form that the handler above fills and saves.
                dc.mstDC_RefTab_miMahntexte.PerformClick()
                Klick(dc, "Finanzen", "Mahnungen")
                Steuerung(b)
                ' Activating RE-1001 prints letter 1, which must carry both typed texts.
                Menue(dc, "RE-1001", dc.cmstDCMahnungen_miMPAktivieren)
            End Sub)
        Dim text = Brief(1)
        Assert.Contains("Sehr geehrte Damen und Herren", text)
        Assert.Contains("Hochachtungsvoll", text)
    End Sub

    ''' <summary>The first booking from a dunning process whose invoice has no journal yet also stores the invoice's own row.</summary>
    <Fact>
    Public Sub Erste_Journalbuchung_aus_der_Mahnung()
        Anlegen()
        Hauptfenster(Sub(dc, b)
                         Klick(dc, "Finanzen", "Mahnungen")
                         ' Without a journal booking the activation leaves the invoice with no
                         ' journal rows.
                         Steuerung(b, journal:=False)
                         Menue(dc, "RE-1001", dc.cmstDCMahnungen_miMPAktivieren)
                         b.Wenn(Of frmMahnungenSng)(Sub(f)
                                                        ' Registered before the new-entry click in the
                                                        ' dunning edit form that the menu item below opens.
                                                        Journal(b, "Zahlung", "0", "10")
                                                        f.cmstJournal_miNeu.PerformClick()
                                                        f.btnOK.PerformClick()
                                                    End Sub)
                         Menue(dc, "RE-1001", dc.cmstDCMahnungen_miMPBearbeiten)
                     End Sub)
        ' The invoice's own row is stored as LfdNr 1 with 119 on Soll, ahead of the payment of 10
        ' as LfdNr 2.
        Assert.Equal("1 Rechnung: RE-1001 119.0000 0.0000; 2 Zahlung 0.0000 10.0000",
                     Wert("SELECT GROUP_CONCAT(CONCAT_WS(' ', LfdNr, BuchungsText, Soll, Haben) ORDER BY LfdNr SEPARATOR '; ') FROM tblJournal"))
    End Sub
End Class
