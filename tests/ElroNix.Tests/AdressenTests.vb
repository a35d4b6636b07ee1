' Drives the customer forms through their own controls and checks what they store in the database.
' Each test builds a fresh database with NeueDatenbank and seeds rows with Ausfuehren. It hands
' Bediener.Wenn the steps for each form ahead of the click or ShowDialog that opens that form,
' runs the application with Starten, and afterwards compares rows read back through Wert. The
' shared helpers set control values and push them into the data bindings, raise protected key and
' click handlers by reflection, and drain the message texts that Bediener has gathered, so each
' assertion sees only the messages since the previous Gezeigt.
Imports ElroNix

''' <summary>
''' Customers: the card from the Kunden overview, its copy, its alternative addresses, contacts and
''' customer prices, and the quick entry and pick lists of a document.
''' </summary>
Public Class AdressenTests

    ''' <summary>Enters a text as the user does: the control takes it and hands it to its binding as the focus leaves.</summary>
    Friend Shared Sub Eingabe(c As Control, text As String)
        ' Abgeben writes the new text through every binding right after it is set, so the bound
        ' record gets the value without depending on focus or validation events.
        c.Text = text
        Abgeben(c)
    End Sub

    ''' <summary>Chooses the entry of a list by its text.</summary>
    Friend Shared Sub Wahl(c As ComboBox, text As String)
        ' FindStringExact gives -1 when no entry has exactly this text, and SelectedIndex -1
        ' clears the selection, so a misspelt entry shows up later as an empty field rather than
        ' failing here.
        c.SelectedIndex = c.FindStringExact(text)
        Abgeben(c)
    End Sub

    Private Shared Sub Abgeben(c As Control)
        ' Each binding copies the control's current property value into its data source; a control
        ' without bindings is left as it is.
        For Each bd As Binding In c.DataBindings
            bd.WriteValue()
        Next
    End Sub

    ''' <summary>A key pressed on a control.</summary>
    Friend Shared Sub Taste(c As Control, k As Keys)
        ' OnKeyDown is protected, so it is found on Control by reflection; Invoke dispatches
        ' virtually, so the control's own override runs as it would for a real key press, without
        ' needing focus or a message loop.
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {New KeyEventArgs(k)})
    End Sub

    ''' <summary>Makes the row whose column holds the value the current one, as a click on it does.</summary>
    Friend Shared Sub Zeile(g As DataGridView, spalte As String, wert As Object)
        ' First throws when no row holds the value, so a missing row fails the test right here.
        ' Equals compares the boxed cell value with wert, so the types must match: a String column
        ' is searched with a String, and an Integer cell would not equal a Long.
        g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).First(Function(r) Equals(r.Cells(spalte).Value, wert)).Cells(spalte)
    End Sub

    ''' <summary>A click on a control that has no PerformClick (a link label).</summary>
    Friend Shared Sub Klicken(c As Control)
        ' Same reflection route as Taste, here to the protected OnClick, which raises the
        ' control's Click handlers.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>Takes the message boxes shown so far.</summary>
    Friend Shared Function Gezeigt(b As Bediener) As String
        ' Assigning to the function name sets the return value before the list is cleared, so each
        ' call returns only the messages since the previous one, and an empty string when none was
        ' shown.
        Gezeigt = String.Join(" | ", b.Meldungen)
        b.Meldungen.Clear()
    End Function

    ''' <summary>
    ''' The private customer K100 is refused without a name, then gets greeting and closing from its
    ''' salutation; the company K101 follows. The third handler belongs to the card that Bearbeiten
    ''' opens on K100, the fourth to the form met when K101 is deleted.
    ''' </summary>
    <Fact>
    Public Sub Kunde_anlegen_aendern_und_loeschen()
        NeueDatenbank()
        ' Salutation 2 points to greeting 1 and closing 1, and greeting 1 holds the placeholder
        ' <Nachname>; choosing this salutation on the card therefore fills in the greeting with
        ' the entered surname.
        Ausfuehren("INSERT INTO tblBriefanreden (BriefanredeIdent, Briefanrede, SRF) VALUES (1, 'Sehr geehrter Herr <Nachname>,', 1)")
        Ausfuehren("INSERT INTO tblBriefgruesse (BriefgrussIdent, Briefgruss, SRF) VALUES (1, 'Mit freundlichen Grüßen', 1)")
        Ausfuehren("INSERT INTO tblAnreden (AnredeIdent, Anrede, SRF, Privatanrede, StdBriefanredeIdent, StdBriefgrussIdent) VALUES (2, 'Herr', 2, 1, 1, 1)")
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    Klick(dc, "Stammdaten", "Adressen")
                    b.Wenn(Of frmAdressenSng)(
                        Sub(f)
                            Eingabe(f._01txbAdressennummer, "K100")
                            f.btnOK.PerformClick()
                            ' OK with only a number keeps the card open and shows the missing-name
                            ' message; StartsWith leaves room for further text after it.
                            Assert.StartsWith("Das Feld Nachname bzw. Firmenname hat keinen Inhalt!", Gezeigt(b))
                            Assert.True(f.rbPrivat.Checked And f.cbTitel.Enabled And f.btnBB.Enabled)
                            Eingabe(f.txbName, "Müller")
                            Eingabe(f.txbName2, "Hans")
                            Wahl(f.cbAnrede, "Herr")
                            Assert.Equal("Sehr geehrter Herr Müller,", f.cbBriefanrede.Text)
                            Assert.Equal("Mit freundlichen Grüßen", f.cbBriefgruss.Text)
                            Wahl(f.cbAdressStatus, "Aktiv")
                            f.btnOK.PerformClick()
                        End Sub)
                    dc.cmstDaten_miNeu.PerformClick()
                    b.Wenn(Of frmAdressenSng)(
                        Sub(f)
                            Eingabe(f._01txbAdressennummer, "K101")
                            Eingabe(f.txbName, "Nord GmbH")
                            f.rbFirma.PerformClick()
                            Assert.Equal("Firma", f.cbAnrede.Text)
                            f.btnOK.PerformClick()
                        End Sub)
                    dc.cmstDaten_miNeu.PerformClick()
                    ' Registered before the row choice and Bearbeiten below, so this card is the
                    ' edit of K100: it shows the saved private name and receives street, phone,
                    ' mail and remark on their tabs.
                    b.Wenn(Of frmAdressenSng)(
                        Sub(f)
                            Assert.True(f.rbPrivat.Checked)
                            Assert.Equal("Müller Hans", f.lblGrossschrift.Text)
                            Eingabe(f.txbStrasse, "Hafenweg 3")
                            f.tcStammdaten.SelectedTab = f.tpKommunikation
                            Eingabe(f.txbTelefon, "0421 77")
                            Eingabe(f.txbeMailAdresse, "mueller@example.org")
                            f.tcStammdaten.SelectedTab = f.tpBemerkung
                            Eingabe(f._10txbBemerkung, "Stammkunde")
                            f.btnOK.PerformClick()
                        End Sub)
                    Zeile(Gitter(dc), "Adressennummer", "K100")
                    dc.cmstDaten_miBearbeiten.PerformClick()
                    ' Set ahead of the delete of K101: the frmAdressenSng that appears then is
                    ' confirmed with OK.
                    b.Wenn(Of frmAdressenSng)(Sub(f) f.btnOK.PerformClick())
                    Zeile(Gitter(dc), "Adressennummer", "K101")
                    dc.cmstDaten_miLoeschen.PerformClick()
                    Dim zeilen = Gitter(dc).Rows.Cast(Of DataGridViewRow).ToList()
                    ' After the delete the overview lists K100 alone, with the status text from
                    ' the list and the street from the edit.
                    Assert.Equal("K100 Aktiv Hafenweg 3", String.Join(";", zeilen.Select(Function(r) r.Cells("Adressennummer").Value & " " & r.Cells("Status").Value & " " & r.Cells("Strasse").Value)))
                    dc.Close()
                End Sub)
            Starten(b)
            ' The overview's Close asks whether to close the application, and that question is the
            ' only message since the last Gezeigt.
            Assert.Equal("Die Anwendung schließen?", Gezeigt(b))
        End Using
        ' The deleted company keeps its row, with DelFlag 1; AdressTyp is 1 for the private and 0
        ' for the company address. CONCAT_WS leaves NULL columns out, which is why the company row
        ' lists five numbers after its name where K100 lists six.
        Assert.Equal("K100 0 1 Müller 1 2 1 1 0 0|K101 1 0 Nord GmbH 1 0 0 255 255",
                     Wert("SELECT GROUP_CONCAT(CONCAT_WS(' ', AdressenNummer, DelFlag, AdressTyp, Adresse, AdressstatusIdent, AnredeIdent, BriefanredeIdent, " &
                          "BriefgrussIdent, TitelIdent, BerufsbezeichnungsIdent) ORDER BY AdressenIdent SEPARATOR '|') FROM tblAdressen"))
        Assert.Equal("0421 77 mueller@example.org Stammkunde", Wert("SELECT CONCAT_WS(' ', Telefon, eMailAdresse, Bemerkung) FROM tblAdressen WHERE AdressenNummer = 'K100'"))
        ' Closing the card has stored a size for it under frmAdressenSng_Size.
        Assert.False(modSettings.fctReadSize("frmAdressenSng_Size", "A"c, Nothing).IsEmpty)
        ' The overview's Soundex search after a new start reads the stored key
        Assert.Equal(modDBZugriffe.fctSoundexServer("Müller"), Wert("SELECT SoundexID FROM tblAdressen WHERE AdressenNummer = 'K100'"))
    End Sub

    ''' <summary>
    ''' Three settings switch the address number range on, with the format KD!n!n!n and length 3.
    ''' With KD007 taken, the card proposes KD008; typing KD007 instead is refused as not unique,
    ''' and KD008 is then saved.
    ''' </summary>
    <Fact>
    Public Sub Neue_Nummer_aus_dem_Nummernkreis_und_doppelte_Nummer()
        NeueDatenbank()
        For Each s In {"StrgNumKreisAdressenAutogenerate|True", "StrgNumKreisAdressenFormat|KD!n!n!n", "StrgNumKreisAdressenFormatLang|3"}
            ' Split at | gives each setting's name and value as the two values for @p0 and @p1.
            Ausfuehren("INSERT INTO tblSettings (Name, AnwenderIdent, Typ, Bereich, Wert, Sperre, Aktiv) VALUES (@p0, 1, 'String', 'S', @p1, 0, 1)", s.Split("|"c))
        Next
        Ausfuehren("INSERT INTO tblAdressen (AdressenNummer, Adresse, DelFlag) VALUES ('KD007', 'Alt', 0)")
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    Klick(dc, "Stammdaten", "Adressen")
                    b.Wenn(Of frmAdressenSng)(
                        Sub(f)
                            Assert.Equal("KD008", f._01txbAdressennummer.Text)
                            Eingabe(f.txbName, "Neu")
                            Eingabe(f._01txbAdressennummer, "KD007")
                            f.btnOK.PerformClick()
                            Assert.StartsWith("Die Adressennummer ist nicht eindeutig!", Gezeigt(b))
                            Eingabe(f._01txbAdressennummer, "KD008")
                            f.btnOK.PerformClick()
                        End Sub)
                    ' The card opens only here, after its handler is set; the overview is closed
                    ' as soon as the card returns.
                    dc.cmstDaten_miNeu.PerformClick()
                    dc.Close()
                End Sub)
            Starten(b)
        End Using
        Assert.Equal("Neu", Wert("SELECT Adresse FROM tblAdressen WHERE AdressenNummer = 'KD008' AND DelFlag = 0"))
    End Sub

    <Fact>
    Public Sub Kopie_mit_Zusatzdaten_und_Karte_der_Kopie()
        NeueDatenbank()
        ' The fresh database numbers rows from 1: K1 becomes AdressenIdent 1, which the extra rows
        ' below refer to, and the copy becomes 2, as the final queries expect.
        Ausfuehren("INSERT INTO tblAdressen (AdressenNummer, Adresse, AdressTyp, AdressstatusIdent, OrtIdent, DelFlag) VALUES ('K1', 'Erster', 1, 1, 0, 0)")
        Ausfuehren("INSERT INTO tblAlternativAdressen (AdressenIdent, LieferantenIdent, LfdNummer, AdressartIdent, Adresse, OrtIdent) VALUES (1, 0, 1, 0, 'Lager', 0)")
        Ausfuehren("INSERT INTO tblAnsprechpartner (AdressenIdent, LieferantenIdent, Nachname) VALUES (1, 0, 'Schulz')")
        Ausfuehren("INSERT INTO tblNotizen (AdressenIdent, Kurznotiz) VALUES (1, 'Notiz')")
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    Klick(dc, "Stammdaten", "Adressen")
                    ' Both handlers are set before the copy command: the copy dialog comes first,
                    ' and the checked direct call then opens the copy's card, which the second
                    ' handler meets.
                    b.Wenn(Of frmAdressenDuplizieren)(
                        Sub(d)
                            ' Text is set without Abgeben here; the dialog's OK still sees K1 and
                            ' refuses it as existing.
                            d.txbAdressennummer.Text = "K1"
                            d.btnOK.PerformClick()
                            Assert.StartsWith("Die Adressennummer ist schon vorhanden!", Gezeigt(b))
                            d.txbAdressennummer.Text = "K2"
                            ' With every extra checked, the copy takes over the alternative
                            ' address, the contact and the note of K1, as the counts on the copy's
                            ' card show.
                            d.chbAlleAktivieren.Checked = True
                            d.chbDirektAufruf.Checked = True
                            d.btnOK.PerformClick()
                        End Sub)
                    b.Wenn(Of frmAdressenSng)(
                        Sub(f)
                            Assert.Equal({"K2", "Erster"}, {f._01txbAdressennummer.Text, f.txbName.Text})
                            Assert.Equal({1, 1, 1}, {f.dgvAlternativAdressen.Rows.Count, f.dgvAnsprechpartner.Rows.Count, f.dgvNotizen.Rows.Count})
                            ' A contact added in the copy's card belongs to the copy,
                            ' AdressenIdent 2, next to the one copied from K1.
                            b.Wenn(Of frmAnsprechpartnerSng)(
                                Sub(a)
                                    Eingabe(a.txbNachname, "Neu")
                                    a.btnOK.PerformClick()
                                End Sub)
                            f.cmstAnsprechpartner_miNeu.PerformClick()
                            f.btnOK.PerformClick()
                        End Sub)
                    dc.cmstDaten_miKopieren.PerformClick()
                    ' The overview now lists K1 and the copy K2.
                    Assert.Equal(2, Gitter(dc).Rows.Count)
                    dc.Close()
                End Sub)
            Starten(b)
        End Using
        Assert.Equal("K1 Erster|K2 Erster", Wert("SELECT GROUP_CONCAT(CONCAT_WS(' ', AdressenNummer, Adresse) ORDER BY AdressenIdent SEPARATOR '|') FROM tblAdressen WHERE DelFlag = 0"))
        ' The copy's contacts in creation order: the one copied from K1, then the one added in its
        ' card.
        Assert.Equal("Schulz|Neu", Wert("SELECT GROUP_CONCAT(Nachname ORDER BY AnsprechpartnerIdent SEPARATOR '|') FROM tblAnsprechpartner WHERE AdressenIdent = 2 AND LieferantenIdent = 0"))
        Assert.Equal("1 1", Wert("SELECT CONCAT_WS(' ', (SELECT COUNT(*) FROM tblAlternativAdressen WHERE AdressenIdent = 2), (SELECT COUNT(*) FROM tblNotizen WHERE AdressenIdent = 2))"))
    End Sub

    <Fact>
    Public Sub Alternative_Adressen_und_Ansprechpartner_des_Kunden()
        ' In the card that Bearbeiten opens on K1, two alternative addresses and two contacts are
        ' added, each first refused without its required field; the second of each is deleted.
        ' Then the customer card opened from the contact overview edits the remaining contact.
        NeueDatenbank()
        Ausfuehren("INSERT INTO tblAdressen (AdressenNummer, Adresse, AdressTyp, OrtIdent, DelFlag) VALUES ('K1', 'Erster', 1, 0, 0)")
        Ausfuehren("INSERT INTO tblAdressArten (AdressartIdent, Adressart, AdressenSperre, LieferantenSperre, SRF) VALUES (4, 'Lieferadresse', 0, 0, 4)")
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    Klick(dc, "Stammdaten", "Adressen")
                    b.Wenn(Of frmAdressenSng)(
                        Sub(f)
                            ' Enter and Delete in the still empty lists open nothing
                            For Each g In {f.dgvNotizen, f.dgvAlternativAdressen, f.dgvAnsprechpartner}
                                Taste(g, Keys.Enter)
                                Taste(g, Keys.Delete)
                            Next
                            Assert.Equal("", Gezeigt(b))
                            ' Two passes, each with an alternative-address name and a contact
                            ' surname; each pass registers a dialog handler and opens it through
                            ' the list's Neu entry.
                            For Each namen In {({"Baustelle", "Schulz"}), ({"Lager", "Weg"})}
                                b.Wenn(Of frmAlternativAdressenSng)(
                                    Sub(a)
                                        Eingabe(a.txbName, namen(0))
                                        a.btnOK.PerformClick()
                                        Assert.StartsWith("Die Adress-Art darf nicht leer sein!", Gezeigt(b))
                                        Wahl(a.cbAdressArt, "Lieferadresse")
                                        a.btnOK.PerformClick()
                                    End Sub)
                                f.cmstAlternativAdressen_miNeu.PerformClick()
                                b.Wenn(Of frmAnsprechpartnerSng)(
                                    Sub(a)
                                        a.btnOK.PerformClick()
                                        Assert.StartsWith("Der Nachname darf nicht leer sein!", Gezeigt(b))
                                        Eingabe(a.txbNachname, namen(1))
                                        a.btnOK.PerformClick()
                                    End Sub)
                                f.cmstAnsprechpartner_miNeu.PerformClick()
                            Next
                            ' Set before the delete of the second alternative address; the dialog
                            ' that appears is confirmed with OK, and the same is done for the
                            ' second contact.
                            b.Wenn(Of frmAlternativAdressenSng)(Sub(a) a.btnOK.PerformClick())
                            Zeile(f.dgvAlternativAdressen, "AA_Name", "Lager")
                            f.cmstAlternativAdressen_miLoeschen.PerformClick()
                            b.Wenn(Of frmAnsprechpartnerSng)(Sub(a) a.btnOK.PerformClick())
                            Zeile(f.dgvAnsprechpartner, "APP_Name", "Weg")
                            f.cmstAnsprechpartner_miLoeschen.PerformClick()
                            Assert.Equal({"Baustelle", "Schulz"}, {f.dgvAlternativAdressen.Rows(0).Cells("AA_Name").Value, f.dgvAnsprechpartner.Rows(0).Cells("APP_Name").Value})
                            Assert.Equal({1, 1}, {f.dgvAlternativAdressen.Rows.Count, f.dgvAnsprechpartner.Rows.Count})
                            f.btnOK.PerformClick()
                        End Sub)
                    ' K1 is the only row, so Bearbeiten opens its card for the handler registered
                    ' above.
                    dc.cmstDaten_miBearbeiten.PerformClick()

                    Klick(dc, "Referenzen", "Ansprechpartner")
                    b.Wenn(Of frmAdressenSng)(
                        Sub(f)
                            Assert.Equal("Ansprechpartner", f.tcZusatzinfos.SelectedTab.Text)
                            b.Wenn(Of frmAnsprechpartnerSng)(
                                Sub(a)
                                    Eingabe(a.txbVorname, "Eva")
                                    a.btnOK.PerformClick()
                                End Sub)
                            f.dgvAnsprechpartner.CurrentCell = f.dgvAnsprechpartner.Rows(0).Cells("APP_Name")
                            f.cmstAnsprechpartner_miBearbeiten.PerformClick()
                            ' Cancel on the card does not take back the contact saved from its own
                            ' dialog: the final query still finds the first name entered there.
                            f.btnCancel.PerformClick()
                        End Sub)
                    ' From the contact overview the customer card opens with its contacts tab
                    ' selected.
                    dc.cmstDataCenterAP_miOVKundenAP.PerformClick()
                    dc.Close()
                End Sub)
            Starten(b)
            Assert.Equal("Die Anwendung schließen?", Gezeigt(b))
        End Using
        ' NULLIF turns an empty street into NULL, which CONCAT_WS drops, so neither address shows
        ' a street. The deleted second address keeps its row with DelFlag 1.
        Assert.Equal("1 0 Baustelle|2 1 Lager", Wert("SELECT GROUP_CONCAT(CONCAT_WS(' ', LfdNummer, DelFlag, Adresse, NULLIF(Strasse, '')) ORDER BY LfdNummer SEPARATOR '|') FROM tblAlternativAdressen WHERE AdressenIdent = 1 AND AdressartIdent = 4"))
        ' The deleted second contact is left out by DelFlag = 0, so one contact remains.
        Assert.Equal("1 0 Schulz Eva", Wert("SELECT GROUP_CONCAT(CONCAT_WS(' ', AdressenIdent, LieferantenIdent, Nachname, Vorname) SEPARATOR '|') FROM tblAnsprechpartner WHERE DelFlag = 0"))
    End Sub

    <Fact>
    Public Sub Kundenpreise_des_Kunden()
        NeueDatenbank()
        ' The net price setting seeded with 2 goes with the grid showing the entered 12,5 as
        ' 12,50.
        Ausfuehren("INSERT INTO tblSettings (Name, AnwenderIdent, Typ, Bereich, Wert, Sperre, Aktiv) VALUES ('DefAnzDezPreisNetto', 1, 'Byte', 'S', '2', 0, 1)")
        Ausfuehren("INSERT INTO tblAdressen (AdressenNummer, Adresse, AdressTyp, OrtIdent, DelFlag) VALUES ('K1', 'Erster', 1, 0, 0)")
        Ausfuehren("INSERT INTO tblMe (MeIdent, MeBezeichnungKurz, MeBezeichnung, MeGruppe, SRF) VALUES (1, 'Stk', 'Stück', 'Anzahl', 1)")
        Ausfuehren("INSERT INTO tblArtikel (Artikelnummer, Artikelbezeichnung1, VKMeIdent, DelFlag) VALUES ('A1', 'Bohrer', 1, 0), ('A2', 'Zange', 1, 0)")
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    Klick(dc, "Stammdaten", "Adressen")
                    b.Wenn(Of frmAdressenSng)(
                        Sub(f)
                            b.Wenn(Of frmKundenpreiseAdresseSng)(
                                Sub(k)
                                    ' The price is typed with a decimal comma, before any article
                                    ' is chosen, so OK is refused.
                                    Eingabe(k.nbKundenpreis, "12,5")
                                    k.btnOK.PerformClick()
                                    Assert.StartsWith("Die Artikelbez. bzw. -Nummer darf nicht leer sein!", Gezeigt(b))
                                    Wahl(k.cbArtikelnummer, "Bohrer / A1")
                                    ' Choosing the article fills the unit from its VKMeIdent 1.
                                    Assert.Equal("Stück", k.cbMe.Text)
                                    k.btnOK.PerformClick()
                                End Sub)
                            ' The Insert key on the price list opens the price dialog whose
                            ' handler was set above.
                            Taste(f.dgvKundenPreise, Keys.Insert)
                            Assert.Equal({"A1", "12,50", "Stk"}, {f.dgvKundenPreise.Rows(0).Cells("KP_Artikelnummer").Value, f.dgvKundenPreise.Rows(0).Cells("KP_KundenPreis").FormattedValue, f.dgvKundenPreise.Rows(0).Cells("KP_Me").Value})
                            b.Wenn(Of frmKundenpreiseAdresseSng)(
                                Sub(k)
                                    Wahl(k.cbArtikelnummer, "Zange / A2")
                                    Eingabe(k.nbKundenpreis, "7")
                                    k.btnOK.PerformClick()
                                End Sub)
                            Taste(f.dgvKundenPreise, Keys.Insert)
                            ' Set before the delete of the first price: that dialog is confirmed
                            ' with OK.
                            b.Wenn(Of frmKundenpreiseAdresseSng)(Sub(k) k.btnOK.PerformClick())
                            Zeile(f.dgvKundenPreise, "KP_Artikelnummer", "A1")
                            f.cmstKundenPreise_miLoeschen.PerformClick()
                            Assert.Equal("A2", f.dgvKundenPreise.Rows.Cast(Of DataGridViewRow).Single().Cells("KP_Artikelnummer").Value)
                            ' Another user deleted it meanwhile: the delete reports that, shows no error, and the row leaves the card
                            Ausfuehren("DELETE FROM tblKundenPreise WHERE ArtikelIdent = 2")
                            f.cmstKundenPreise_miLoeschen.PerformClick()
                            Assert.DoesNotContain("Fehler", Gezeigt(b))
                            Assert.Empty(f.dgvKundenPreise.Rows)
                            f.btnOK.PerformClick()
                        End Sub)
                    dc.cmstDaten_miBearbeiten.PerformClick()
                    dc.Close()
                End Sub)
            Starten(b)
            Assert.Equal("Die Anwendung schließen?", Gezeigt(b))
        End Using
        ' Only the first price is left in the table, with DelFlagAdressenIdent 1 after its delete
        ' on the card; the second row is gone through the test's own DELETE. MariaDB returns the
        ' price with four decimals.
        Assert.Equal("1 1 1 1 12.5000", Wert("SELECT GROUP_CONCAT(CONCAT_WS(' ', AdressenIdent, DelFlagAdressenIdent, ArtikelIdent, MEIdent, Kundenpreis) ORDER BY ArtikelIdent SEPARATOR '|') FROM tblKundenPreise"))
    End Sub

    ''' <summary>
    ''' A card's (or its dialog's) button opens a reference form: a row added there (Einfügen, the fields "Name=Text" on their tabs, Sichern,
    ''' OK) is chosen in the list by the last field's text.
    ''' </summary>
    Private Shared Sub Referenz(Of T As Form)(b As Bediener, knopf As Button, liste As ComboBox, ParamArray felder() As String)
        ' Controls.Find with True searches nested containers too; index 0 throws when no control
        ' has the name, which fails the test at once.
        b.Wenn(Of T)(
            Sub(r)
                DirectCast(r.Controls.Find("btnInsert", True)(0), Button).PerformClick()
                For Each feld In felder
                    Dim c = r.Controls.Find(feld.Split("="c)(0), True)(0)
                    ' The user shows the field's tab first
                    For Each tp In {c.Parent, c.Parent.Parent}.OfType(Of TabPage)
                        DirectCast(tp.Parent, TabControl).SelectedTab = tp
                    Next
                    Eingabe(c, feld.Split("="c)(1))
                Next
                DirectCast(r.Controls.Find("btnOK", True)(0), Button).PerformClick()
                DirectCast(r.Controls.Find("btnOK", True)(0), Button).PerformClick()
            End Sub)
        knopf.PerformClick()
        ' The new row is picked by the last field's text, so the last field must be the one the
        ' card's list shows, such as the town name for the town list.
        Wahl(liste, felder.Last().Split("="c)(1))
    End Sub

    <Fact>
    Public Sub Referenztabellen_aus_der_Karte()
        NeueDatenbank()
        Ausfuehren("INSERT INTO tblAdressen (AdressenNummer, Adresse, AdressTyp, OrtIdent, DelFlag) VALUES ('K1', 'Erster', 1, 0, 0)")
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    Klick(dc, "Stammdaten", "Adressen")
                    b.Wenn(Of frmAdressenSng)(
                        Sub(f)
                            ' Each call adds one row to a reference table from the card's button
                            ' and selects it in the matching list.
                            Referenz(Of frmAnreden)(b, f.btnAnrede, f.cbAnrede, "txbAnredeKurzbezeichnung=Fr", "txbAnrede=Frau")
                            Referenz(Of frmBriefanreden)(b, f.btnBriefanrede, f.cbBriefanrede, "txbBriefanredeKBZ=H", "txbBriefanrede=Hallo")
                            Referenz(Of frmBriefgruesse)(b, f.btnBriefgruss, f.cbBriefgruss, "txbBriefgrussKBZ=G", "txbBriefgruss=Gruß")
                            Referenz(Of frmOrte)(b, f.btnOrt, f.cbOrt, "txbPostleitzahl=12345", "txbOrt=Dorf")
                            Referenz(Of frmTitel)(b, f.btnTitel, f.cbTitel, "txbTitel=Dr.")
                            Referenz(Of frmBerufsbezeichnungen)(b, f.btnBB, f.cbBB, "txbBB=Maurer")
                            f.tcStammdaten.SelectedTab = f.tpSteuerung
                            Referenz(Of frmSkontos)(b, f.btnZahlungsweise, f.cbSkonto, "_10txbMaskentext=M", "_10txbRechnungstext=R", "nbSkontoSatz1=2",
                                                    "nudSkontoZeitraum1=10", "nudZahlungsziel=30", "txbSkontoBezeichnung=Sofort")
                            Referenz(Of frmAdressGruppen)(b, f.btnAdressGruppen, f.cbAdressGruppe, "txbAdressGruppenKBZ=G1", "txbAdressGruppe=Bau")
                            ' Choosing the new town also set the postal code list to that town's
                            ' code.
                            Assert.Equal("12345", f.cbPostleitzahl.Text)
                            ' The alternative-address dialog's own buttons open the same reference
                            ' forms and add an address type and a second title.
                            b.Wenn(Of frmAlternativAdressenSng)(
                                Sub(a)
                                    Eingabe(a.txbName, "Baustelle")
                                    Referenz(Of frmAdressArten)(b, a.btnAdressArt, a.cbAdressArt, "txbAdressartKBZ=LA", "txbAdressart=Lager")
                                    Referenz(Of frmTitel)(b, a.btnTitel, a.cbTitel, "txbTitel=Prof.")
                                    a.btnOK.PerformClick()
                                End Sub)
                            f.cmstAlternativAdressen_miNeu.PerformClick()
                            f.btnOK.PerformClick()
                        End Sub)
                    dc.cmstDaten_miBearbeiten.PerformClick()
                    dc.Close()
                End Sub)
            Starten(b)
            Assert.Equal("Die Anwendung schließen?", Gezeigt(b))
        End Using
        ' Inner joins need every reference ident of the card to match a row, so one reference not
        ' stored on the address leaves no row and the comparison fails.
        Assert.Equal("Frau Hallo Gruß 12345 Dorf Sofort Dr. Maurer Bau",
                     Wert("SELECT CONCAT_WS(' ', an.Anrede, ba.Briefanrede, bg.Briefgruss, o.Postleitzahl, o.Ort, s.SkontoBezeichnung, t.Titel, bb.Berufsbezeichnung, g.AdressgruppenBezeichnung) " &
                          "FROM tblAdressen a JOIN tblAnreden an USING (AnredeIdent) " &
                          "JOIN tblBriefanreden ba USING (BriefanredeIdent) JOIN tblBriefgruesse bg USING (BriefgrussIdent) JOIN tblOrte o USING (OrtIdent) JOIN tblSkontos s USING (SkontoIdent) " &
                          "JOIN tblTitel t USING (TitelIdent) JOIN tblBerufsbezeichnungen bb USING (BerufsbezeichnungsIdent) JOIN tblAdressGruppen g USING (AdressgruppenIdent)"))
        ' The card's new alternative address, with the type and title its own buttons added
        Assert.Equal("1 Baustelle Lager Prof.", Wert("SELECT CONCAT_WS(' ', aa.AdressenIdent, aa.Adresse, t.Adressart, ti.Titel) FROM tblAlternativAdressen aa " &
                                                      "JOIN tblAdressArten t USING (AdressartIdent) JOIN tblTitel ti USING (TitelIdent)"))
    End Sub

    ''' <summary>
    ''' The Referenzen overviews: a contact's single view, the customer card on its alternative addresses, no documents of an
    ''' address yet, and the single view of a project address whose project leader is picked from the customer's contacts.
    ''' </summary>
    <Fact>
    Public Sub Ansprechpartner_und_Projektadresse_aus_den_Uebersichten()
        ' A contact is edited from the contact overview and its customer number copied; the
        ' customer card opens on its alternative addresses; the booking list of the alternative
        ' address is empty; and the alternative address gets a project leader picked from the
        ' customer's contacts, plus a street.
        NeueDatenbank()
        Ausfuehren("INSERT INTO tblAdressen (AdressenNummer, Adresse, AdressTyp, OrtIdent, DelFlag) VALUES ('K1', 'Erster', 1, 0, 0)")
        ' The two contacts get AnsprechpartnerIdent 1 and 2; the second is the one picked as
        ' project leader, hence ProjektleiterIdent 2 at the end.
        Ausfuehren("INSERT INTO tblAnsprechpartner (AdressenIdent, LieferantenIdent, Nachname) VALUES (1, 0, 'Schulz'), (1, 0, 'Meier')")
        Ausfuehren("INSERT INTO tblAlternativAdressen (AdressenIdent, LieferantenIdent, LfdNummer, AdressartIdent, Adresse, OrtIdent) VALUES (1, 0, 1, 3, 'Baustelle', 0)")
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    Klick(dc, "Referenzen", "Ansprechpartner")
                    Zeile(Gitter(dc), "Nachname", "Meier")
                    b.Wenn(Of frmAnsprechpartnerSng)(
                        Sub(a)
                            Eingabe(a.txbVorname, "Eva")
                            a.btnOK.PerformClick()
                        End Sub)
                    dc.cmstDataCenterAP_miEinzelansicht.PerformClick()
                    Assert.Equal("Eva", Gitter(dc).CurrentRow.Cells("Vorname").Value)
                    ' This entry puts the customer number of the chosen contact, K1, on the
                    ' clipboard.
                    dc.cmstDataCenterAP_miZA_AdressenNr.PerformClick()
                    Assert.Equal("K1", Clipboard.GetText())

                    Klick(dc, "Referenzen", "AlternativAdressen")
                    b.Wenn(Of frmAdressenSng)(
                        Sub(f)
                            Assert.Equal({"Alternative Adressen", "Baustelle"}, {f.tcZusatzinfos.SelectedTab.Text, f.dgvAlternativAdressen.Rows(0).Cells("AA_Name").Value})
                            f.btnCancel.PerformClick()
                        End Sub)
                    ' Opens the customer card of the chosen alternative address, on its
                    ' alternative-address tab.
                    dc.cmstDataCenterAA_miOVKundenAA.PerformClick()
                    ' No documents exist, so the booking list is refused with this message.
                    dc.cmstDataCenterAA_miAlleBuchungen.PerformClick()
                    Assert.Equal("Es liegen keine Buchungen vor!", Gezeigt(b))
                    b.Wenn(Of frmAlternativAdressenSng)(
                        Sub(a)
                            a.tcAlternativAdressen.SelectedTab = a.tpProjektinfo
                            b.Wenn(Of frmAnsprechpartnerSMMulti)(
                                Sub(m)
                                    ' The search text matches the second contact only, so the list
                                    ' holds one row to take over.
                                    Eingabe(m.txbSuchbegriff, "Mei")
                                    Assert.Equal(1, m.dgvAnsprechpartner.Rows.Count)
                                    m.btnUebernehmen.PerformClick()
                                End Sub)
                            ' The link label has no PerformClick, so Klicken raises its Click,
                            ' which opens the contact picker handled above.
                            Klicken(a.llblAuswahl)
                            Assert.Equal("Meier Eva", a.lblPLAdresse.Text)
                            Eingabe(a.txbStrasse, "Hafenweg 1")
                            a.btnOK.PerformClick()
                        End Sub)
                    dc.cmstDataCenterAA_miEinzelansicht.PerformClick()
                    Assert.Equal("Hafenweg 1", Gitter(dc).CurrentRow.Cells("Strasse").Value)
                    Gitter(dc).CurrentCell = Gitter(dc).CurrentRow.Cells("Adresse")
                    ' This entry copies the chosen cell, which was set to the address column just
                    ' before.
                    dc.cmstDataCenterAA_miZA_WahlFeld.PerformClick()
                    Assert.Equal("Baustelle", Clipboard.GetText())
                    dc.Close()
                End Sub)
            Starten(b)
        End Using
        Assert.Equal("Baustelle Hafenweg 1 2", Wert("SELECT CONCAT_WS(' ', Adresse, Strasse, ProjektleiterIdent) FROM tblAlternativAdressen"))
        Assert.Equal("Schulz|Meier Eva", Wert("SELECT GROUP_CONCAT(CONCAT_WS(' ', Nachname, Vorname) ORDER BY AnsprechpartnerIdent SEPARATOR '|') FROM tblAnsprechpartner"))
    End Sub

    ''' <summary>Right-click on the alternative-address overview while it is empty: the menu opens with its items disabled, without a message.</summary>
    <Fact>
    Public Sub Kontextmenue_der_leeren_Alternativadressen()
        NeueDatenbank()
        Dim m = Hauptfenster(
            Sub(dc, b)
                Klick(dc, "Referenzen", "AlternativAdressen")
                ' Show raises the menu's Opening event as a right-click would, so its items are
                ' set up for the empty list before the assertion looks at them.
                Gitter(dc).ContextMenuStrip.Show(Gitter(dc), New Drawing.Point(5, 5))
                Assert.Empty(dc.cmstDataCenterAA.Items.OfType(Of ToolStripMenuItem).Where(Function(i) i.Enabled))
                dc.cmstDataCenterAA.Close()
            End Sub)
        ' Hauptfenster returns the messages shown; only the closing question appears, so the empty
        ' list raised no message.
        Assert.Equal({"Die Anwendung schließen?"}, m)
    End Sub

    ''' <summary>
    ''' Quick entry, its alternative address and the pick list of a customer, called as the document form calls them
    ''' (frmBuchungenSng.5/.6: Neu, Bearbeiten, Alt. Adresse neu, Übersicht).
    ''' </summary>
    <Fact>
    Public Sub Schnellerfassung_und_Suche_fuer_den_Beleg()
        ' The document form's calls are imitated by setting the forms' public fields before
        ' ShowDialog; each ShowDialog meets the handler registered just before it.
        NeueDatenbank()
        ' K1 and K2 become AdressenIdent 1 and 2, so the new quick entry gets 3 and its copy 4.
        Ausfuehren("INSERT INTO tblAdressen (AdressenNummer, Adresse, AdressTyp, OrtIdent, PFOrtIdent, DelFlag) VALUES ('K1', 'Erster', 1, 0, 0, 0), ('K2', 'Zweiter', 1, 0, 0, 0)")
        Ausfuehren("INSERT INTO tblAdressArten (AdressartIdent, Adressart, AdressenSperre, LieferantenSperre, SRF) VALUES (4, 'Lieferadresse', 0, 0, 4)")
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    b.Wenn(Of frmAdressenSMMulti)(
                        Sub(m)
                            ' A bracket or an apostrophe is searched for as typed
                            Eingabe(m.txbSuchbegriff, "[O'N")
                            ' No row and no message: the typed bracket and apostrophe leave the
                            ' search without error.
                            Assert.Equal(0, m.dgvAdressen.Rows.Count)
                            Assert.Equal("", Gezeigt(b))
                            Eingabe(m.txbSuchbegriff, "Zweit")
                            Assert.Equal(1, m.dgvAdressen.Rows.Count)
                            m.btnUebernehmen.PerformClick()
                        End Sub)
                    Using m As New frmAdressenSMMulti
                        ' Übernehmen in the handler closes the picker with OK, and AdressIdent
                        ' then holds the chosen customer, 2.
                        Assert.Equal(DialogResult.OK, m.ShowDialog())
                        Assert.Equal(2, m.AdressIdent)
                    End Using
                    b.Wenn(Of frmAdressenQuickSng)(
                        Sub(q)
                            Eingabe(q._01txbAdressennummer, "K1")
                            q.btnOK.PerformClick()
                            ' The missing name is reported before the number check, so the
                            ' duplicate number appears only on the second OK.
                            Assert.StartsWith("Der Nachname darf nicht leer sein!", Gezeigt(b))
                            Eingabe(q.txbName, "Schnell")
                            q.btnOK.PerformClick()
                            Assert.StartsWith("Die Adressennummer ist nicht eindeutig!", Gezeigt(b))
                            Eingabe(q._01txbAdressennummer, "K3")
                            q.btnOK.PerformClick()
                        End Sub)
                    ' NEW starts from ident 0; after the save intAdressenIdent holds the new row's
                    ' ident, 3.
                    Using q As New frmAdressenQuickSng With {.intAdressenIdent = 0, .strAktion = "NEW"}
                        Assert.Equal(DialogResult.OK, q.ShowDialog())
                        Assert.Equal(3, q.intAdressenIdent)
                    End Using
                    b.Wenn(Of frmAdressenQuickSng)(
                        Sub(q)
                            Assert.Equal("Schnell", q.txbName.Text)
                            Eingabe(q.txbStrasse, "Weg 3")
                            q.btnOK.PerformClick()
                        End Sub)
                    ' EDIT loads address 3, so the card shows the name saved before and receives a
                    ' street.
                    Using q As New frmAdressenQuickSng With {.intAdressenIdent = 3, .strAktion = "EDIT", .intBuchungsArt = 8}
                        Assert.Equal(DialogResult.OK, q.ShowDialog())
                    End Using
                    ' A copy keeps the number it was made from: saved only under a number of its own
                    b.Wenn(Of frmAdressenQuickSng)(
                        Sub(q)
                            q.btnOK.PerformClick()
                            Assert.StartsWith("Die Adressennummer ist nicht eindeutig!", Gezeigt(b))
                            Eingabe(q._01txbAdressennummer, "K4")
                            q.btnOK.PerformClick()
                        End Sub)
                    Using q As New frmAdressenQuickSng With {.intAdressenIdent = 3, .strAktion = "COPY"}
                        Assert.Equal(DialogResult.OK, q.ShowDialog())
                    End Using
                    b.Wenn(Of frmAlternativAdressenQuickSng)(
                        Sub(q)
                            ' The quick alternative address refuses the type Projekt; the seeded
                            ' delivery type is accepted.
                            Wahl(q.cbAdressArt, "Projekt")
                            Eingabe(q.txbName, "Baustelle")
                            q.btnOK.PerformClick()
                            Assert.StartsWith("Die Adressart muss ungleich Projekt sein !", Gezeigt(b))
                            Wahl(q.cbAdressArt, "Lieferadresse")
                            q.btnOK.PerformClick()
                        End Sub)
                    ' The first alternative address of address 3 gets LfdNummer 1.
                    Using q As New frmAlternativAdressenQuickSng With {.AAQuickSng_AlternativAdressenIdent = 0, .AAQuickSng_AdressenIdent = 3,
                            .AAQuickSng_Aktion = "NEW", .AAQuickSng_Projekt = False, .intBuchungsArt = 8}
                        Assert.Equal(DialogResult.OK, q.ShowDialog())
                    End Using
                    b.Wenn(Of frmAlternativAdressenSMMulti)(
                        Sub(m)
                            ' The picker preselects the main address passed in
                            ' AASMMulti_AdressenIdent.
                            Assert.Equal(3, m.cbStammadresse.SelectedValue)
                            Eingabe(m.txbSuchbegriff, "Baust")
                            Assert.Equal(1, m.dgvAAdressen.Rows.Count)
                            m.btnUebernehmen.PerformClick()
                        End Sub)
                    Using m As New frmAlternativAdressenSMMulti With {.AASMMulti_BuchungsArt = 8, .AASMMulti_AdressenIdent = 3}
                        Assert.Equal(DialogResult.OK, m.ShowDialog())
                        ' The picker hands back the alternative address taken over, ident 1, and
                        ' its main address, 3.
                        Assert.Equal({1, 3}, {m.AASMMulti_AlternativadressenIdent, m.AASMMulti_AdressenIdent})
                    End Using
                    dc.Close()
                End Sub)
            Starten(b)
        End Using
        ' The copy stored under K4 carries the name and the street of address 3.
        Assert.Equal("K3 Schnell Weg 3", Wert("SELECT CONCAT_WS(' ', AdressenNummer, Adresse, Strasse) FROM tblAdressen WHERE AdressenIdent = 3"))
        Assert.Equal("K4 Schnell Weg 3", Wert("SELECT CONCAT_WS(' ', AdressenNummer, Adresse, Strasse) FROM tblAdressen WHERE AdressenIdent = 4"))
        ' The alternative address belongs to address 3, with LfdNummer 1 and the seeded delivery
        ' type 4.
        Assert.Equal("3 1 4 Baustelle", Wert("SELECT CONCAT_WS(' ', AdressenIdent, LfdNummer, AdressartIdent, Adresse) FROM tblAlternativAdressen"))
    End Sub
End Class
