' Drives the supplier screens through the UI on a fresh database, then checks the stored rows with
' SQL. Each test seeds tables with Ausfuehren and registers b.Wenn handlers for the forms it
' expects. Every handler is set up before the click, ShowDialog or Starten call that brings its
' form up. The frmDataCenter handler holds the whole scenario and ends with dc.Close, after which
' Gezeigt reports the exit question. The final SELECTs show that deleting marks rows with flags
' instead of removing them, and which idents the new rows got.
Imports ElroNix
Imports ElroNix.Tests.AdressenTests

''' <summary>Suppliers: the card from the Lieferanten overview, its copy, and the quick entry and pick list of an order.</summary>
Public Class LieferantenTests

    <Fact>
    Public Sub Lieferant_anlegen_aendern_und_loeschen_mit_Zusatzdaten()
        NeueDatenbank()
        ' A customer already uses L100, yet the first supplier card below accepts L100, so the
        ' uniqueness check runs among suppliers only.
        Ausfuehren("INSERT INTO tblAdressen (AdressenNummer, Adresse, DelFlag) VALUES ('L100', 'Kunde', 0)")
        ' Address type 4, Lager, is the entry that Wahl picks in the alternative address form
        ' further down.
        Ausfuehren("INSERT INTO tblAdressArten (AdressartIdent, Adressart, AdressenSperre, LieferantenSperre, SRF) VALUES (4, 'Lager', 0, 0, 4)")
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    Klick(dc, "Stammdaten", "Lieferanten")
                    ' Each pass registers the card's handler before miNeu opens it; the second
                    ' pass first reuses L100 to trigger the duplicate-number message, then
                    ' corrects the number to L200.
                    For Each nr In {"L100", "L200"}
                        b.Wenn(Of frmLieferantenSng)(
                            Sub(f)
                                Eingabe(f._01txbAdressennummer, "L100")
                                Eingabe(f.txbName, nr & " GmbH")
                                f.rbFirma.PerformClick()
                                f.btnOK.PerformClick()
                                If nr = "L200" Then
                                    Assert.StartsWith("Die Adressennummer ist nicht eindeutig!", Gezeigt(b))
                                    Eingabe(f._01txbAdressennummer, nr)
                                    f.btnOK.PerformClick()
                                End If
                            End Sub)
                        dc.cmstDaten_miNeu.PerformClick()
                    Next
                    ' This card adds an alternative address and a contact, edits the one, deletes
                    ' the other and saves a street; the final SELECTs show all of it landed on
                    ' supplier ident 1, L100.
                    b.Wenn(Of frmLieferantenSng)(
                        Sub(f)
                            ' Enter in the still empty note list tells that it is empty
                            Taste(f.dgvNotizen, Keys.Enter)
                            Assert.StartsWith("Die Übersicht über Notizen ist leer!", Gezeigt(b))
                            b.Wenn(Of frmAlternativAdressenSng)(
                                Sub(a)
                                    Wahl(a.cbAdressArt, "Lager")
                                    Eingabe(a.txbName, "Lager Süd")
                                    a.btnOK.PerformClick()
                                End Sub)
                            f.cmstAlternativAdressen_miNeu.PerformClick()
                            b.Wenn(Of frmAnsprechpartnerSng)(
                                Sub(a)
                                    Eingabe(a.txbNachname, "Krüger")
                                    a.btnOK.PerformClick()
                                End Sub)
                            f.cmstAnsprechpartner_miNeu.PerformClick()
                            ' Registered for the miBearbeiten click below: only the street
                            ' changes, so the stored row reads Lager Süd with Weg 1.
                            b.Wenn(Of frmAlternativAdressenSng)(
                                Sub(a)
                                    Eingabe(a.txbStrasse, "Weg 1")
                                    a.btnOK.PerformClick()
                                End Sub)
                            Zeile(f.dgvAlternativAdressen, "AA_Name", "Lager Süd")
                            f.cmstAlternativAdressen_miBearbeiten.PerformClick()
                            b.Wenn(Of frmAnsprechpartnerSng)(Sub(a) a.btnOK.PerformClick())
                            ' The contact vanishes from the grid, yet tblAnsprechpartner keeps
                            ' Krüger with DelFlagLieferantenIdent 1, as the last SELECT shows.
                            Zeile(f.dgvAnsprechpartner, "APP_Name", "Krüger")
                            f.cmstAnsprechpartner_miLoeschen.PerformClick()
                            Assert.Equal({1, 0}, {f.dgvAlternativAdressen.Rows.Count, f.dgvAnsprechpartner.Rows.Count})
                            Eingabe(f.txbStrasse, "Holzweg 2")
                            f.btnOK.PerformClick()
                        End Sub)
                    Zeile(Gitter(dc), "Lieferantennummer", "L100")
                    dc.cmstDaten_miBearbeiten.PerformClick()
                    b.Wenn(Of frmLieferantenSng)(Sub(f) f.btnOK.PerformClick())
                    Zeile(Gitter(dc), "Lieferantennummer", "L200")
                    dc.cmstDaten_miLoeschen.PerformClick()
                    ' L200 was deleted, so only L100 remains listed, with the street saved on its
                    ' card.
                    Assert.Equal("L100 Holzweg 2", String.Join(";", Gitter(dc).Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("Lieferantennummer").Value & " " & r.Cells("Strasse").Value)))
                    dc.Close()
                End Sub)
            ' Starten comes after every handler is registered; it brings up frmDataCenter, whose
            ' handler runs the whole scenario.
            Starten(b)
            Assert.Equal("Die Anwendung schließen?", Gezeigt(b))
        End Using
        ' Both rows stay in tblLieferanten and deletion only set DelFlag 1 on L200; the company
        ' option is stored as AdressTyp 0.
        Assert.Equal("L100 0 0 L100 GmbH 1 255 255|L200 1 0 L200 GmbH 1 255 255",
                     Wert("SELECT GROUP_CONCAT(CONCAT_WS(' ', LieferantenNummer, DelFlag, AdressTyp, Adresse, AnredeIdent, TitelIdent, BerufsbezeichnungsIdent) " &
                          "ORDER BY LieferantenIdent SEPARATOR '|') FROM tblLieferanten"))
        Assert.Equal("0 1 1 0 Lager Süd Weg 1", Wert("SELECT CONCAT_WS(' ', AdressenIdent, LieferantenIdent, LfdNummer, DelFlagLieferantenIdent, Adresse, Strasse) FROM tblAlternativAdressen"))
        Assert.Equal("0 1 1 Krüger", Wert("SELECT CONCAT_WS(' ', AdressenIdent, LieferantenIdent, DelFlagLieferantenIdent, Nachname) FROM tblAnsprechpartner"))
    End Sub

    <Fact>
    Public Sub Kopie_eines_Lieferanten_und_seine_Notizen()
        NeueDatenbank()
        ' Supplier L1 gets ident 1, and its contact and note are keyed by LieferantenIdent 1 so
        ' that the copy can take them over.
        Ausfuehren("INSERT INTO tblLieferanten (LieferantenNummer, Adresse, AdressTyp, OrtIdent, PFOrtIdent, DelFlag) VALUES ('L1', 'Holz', 0, 0, 0, 0)")
        Ausfuehren("INSERT INTO tblAnsprechpartner (AdressenIdent, LieferantenIdent, Nachname) VALUES (0, 1, 'Krüger')")
        Ausfuehren("INSERT INTO tblNotizen (LieferantenIdent, Kurznotiz) VALUES (1, 'Termin')")
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    Klick(dc, "Stammdaten", "Lieferanten")
                    ' Handler for the copy dialog that miKopieren opens below: it sets the new
                    ' number L2, takes over all extras and asks for the new card to open directly.
                    b.Wenn(Of frmLieferantenDuplizieren)(
                        Sub(d)
                            d.txbLieferantennummer.Text = "L2"
                            d.chbAlleAktivieren.Checked = True
                            d.chbDirektAufruf.Checked = True
                            d.btnOK.PerformClick()
                        End Sub)
                    b.Wenn(Of frmLieferantenSng)(
                        Sub(f)
                            ' The card opened right after the copy already shows the new number,
                            ' the old name and the copied contact.
                            Assert.Equal({"L2", "Holz", "Krüger"}, {f._01txbAdressennummer.Text, f.txbName.Text, f.dgvAnsprechpartner.Rows(0).Cells("APP_Name").Value})
                            f.btnOK.PerformClick()
                        End Sub)
                    dc.cmstDaten_miKopieren.PerformClick()
                    ' After the copy the overview lists both suppliers.
                    Assert.Equal(2, Gitter(dc).Rows.Count)
                    Klick(dc, "Referenzen", "Notizen")
                    ' Answers the card that the notes overview's supplier item opens for the
                    ' selected note; the card starts on the Notizen tab and shows the copied note.
                    b.Wenn(Of frmLieferantenSng)(
                        Sub(f)
                            Assert.Equal({"Notizen", "Termin"}, {f.tcZusatzinfos.SelectedTab.Text, f.dgvNotizen.Rows(0).Cells("NOZ_Kurznotiz").Value})
                            f.btnCancel.PerformClick()
                        End Sub)
                    ' Picks the note that belongs to L2, the copy made above.
                    Zeile(Gitter(dc), "Lieferantennummer", "L2")
                    dc.cmstDataCenterNotizen_miLieferanten.PerformClick()
                    dc.Close()
                End Sub)
            Starten(b)
            Assert.Equal("Die Anwendung schließen?", Gezeigt(b))
        End Using
        ' The copy, LieferantenIdent 2, owns its own contact (AdressenIdent 0) and its own note.
        Assert.Equal("Krüger Termin", Wert("SELECT CONCAT_WS(' ', (SELECT Nachname FROM tblAnsprechpartner WHERE LieferantenIdent = 2 AND AdressenIdent = 0), " &
                                           "(SELECT Kurznotiz FROM tblNotizen WHERE LieferantenIdent = 2))"))
    End Sub

    ''' <summary>Quick entry and pick list of a supplier, called as the order form calls them (frmBuchungenSng.5/.6).</summary>
    <Fact>
    Public Sub Schnellerfassung_und_Suche_fuer_die_Bestellung()
        NeueDatenbank()
        Ausfuehren("INSERT INTO tblAdressen (AdressenNummer, Adresse, DelFlag) VALUES ('L2', 'Kunde', 0)")
        ' L1 gets ident 1 and L3 (Stein) gets ident 2, while L2 exists only as a customer number.
        Ausfuehren("INSERT INTO tblLieferanten (LieferantenNummer, Adresse, AdressTyp, OrtIdent, PFOrtIdent, DelFlag) VALUES ('L1', 'Holz', 0, 0, 0, 0), ('L3', 'Stein', 0, 0, 0, 0)")
        ' The only alternative address of supplier 2, which the order's list below returns.
        Ausfuehren("INSERT INTO tblAlternativAdressen (AdressenIdent, LieferantenIdent, LfdNummer, Adresse) VALUES (0, 2, 1, 'Lager Stein')")
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    ' L1 is already a supplier number, so the first OK shows the duplicate
                    ' message; L2, used only by a customer, is accepted.
                    b.Wenn(Of frmLieferantenQuickSng)(
                        Sub(q)
                            Eingabe(q._01txbAdressennummer, "L1")
                            Eingabe(q.txbName, "Stahl")
                            q.btnOK.PerformClick()
                            Assert.StartsWith("Die Adressennummer ist nicht eindeutig!", Gezeigt(b))
                            Eingabe(q._01txbAdressennummer, "L2")
                            q.btnOK.PerformClick()
                        End Sub)
                    ' The registered handler fills this form in, and the new supplier's ident, 3
                    ' after the two seeded ones, comes back in intAdressenIdent.
                    Using q As New frmLieferantenQuickSng With {.intAdressenIdent = 0, .strAktion = "NEW"}
                        Assert.Equal(DialogResult.OK, q.ShowDialog())
                        Assert.Equal(3, q.intAdressenIdent)
                    End Using
                    ' Searching Stein leaves a single row, supplier 2, which Übernehmen hands back
                    ' through LieferantenSMMulti_LieferantenIdent.
                    b.Wenn(Of frmLieferantenSMMulti)(
                        Sub(m)
                            Eingabe(m.txbSuchbegriff, "Stein")
                            Assert.Equal(1, m.dgvLieferanten.Rows.Count)
                            m.btnUebernehmen.PerformClick()
                        End Sub)
                    Using m As New frmLieferantenSMMulti
                        Assert.Equal(DialogResult.OK, m.ShowDialog())
                        Assert.Equal(2, m.LieferantenSMMulti_LieferantenIdent)
                    End Using
                    ' The order's alternative address list (frmBuchungenSng) hands back the supplier, as the order keeps it
                    b.Wenn(Of frmAlternativAdressenSMMulti)(Sub(m) m.btnUebernehmen.PerformClick())
                    ' BuchungsArt 6 with AdressenIdent 2 lists supplier 2's alternative addresses;
                    ' taking the first gives ident 1 and leaves AdressenIdent at 2.
                    Using m As New frmAlternativAdressenSMMulti With {.AASMMulti_BuchungsArt = 6, .AASMMulti_AdressenIdent = 2}
                        Assert.Equal(DialogResult.OK, m.ShowDialog())
                        Assert.Equal({1, 2}, {m.AASMMulti_AlternativadressenIdent, m.AASMMulti_AdressenIdent})
                    End Using
                    dc.Close()
                End Sub)
            Starten(b)
        End Using
        ' The quick entry stored the number, the name and AdressstatusIdent 1 on the new row 3.
        Assert.Equal("L2 Stahl 1", Wert("SELECT CONCAT_WS(' ', LieferantenNummer, Adresse, AdressstatusIdent) FROM tblLieferanten WHERE LieferantenIdent = 3"))
    End Sub
End Class
