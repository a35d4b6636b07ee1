' Drives the article screens through their forms as a user would, then checks the rows they leave
' in the database. Each test starts from Grunddaten and inserts any articles and price rows it
' needs directly with SQL. The actions on a form are set up through b.Wenn before the click that
' opens that form, so each Wenn is followed by the menu item or button that triggers it; Karte and
' Dialog wrap this pairing. Shown messages are read back through Gezeigt or b.Meldungen and
' compared by their opening words, and a final query built from GROUP_CONCAT and CONCAT_WS
' flattens the stored state into one string.
Imports ElroNix
Imports ElroNix.Tests.AdressenTests

''' <summary>
''' Articles: the card from the Artikel overview with its prices, discounts, customer prices, variants,
''' units and notes, the selling-price computation, the copy, the quick entry and the pick list of a document line.
''' </summary>
Public Class ArtikelTests

    ''' <summary>The units Stk and kg, VAT 19 % (number 1), a product group, a customer and a supplier.</summary>
    Private Shared Sub Grunddaten()
        ' Later tests use these rows by ident: unit 1 is Stk and unit 2 kg, VAT number 1, the
        ' customer as address 1 and the suppliers as 1 and 2; the first test's final query expects
        ' product group 1.
        NeueDatenbank()
        Ausfuehren("INSERT INTO tblMe (MeIdent, MeBezeichnungKurz, MeBezeichnung, MeGruppe, BasisfaktorWert, BasisfaktorPotenz, SRF) VALUES (1, 'Stk', 'Stück', 'Anzahl', 1, 0, 1), (2, 'kg', 'Kilogramm', 'Gewicht', 1, 0, 2)")
        Ausfuehren("INSERT INTO tblUmsatzsteuer (UmsatzsteuerNummer, UmsatzsteuerSatz, SatzArt, UmsatzsteuerVon, UmsatzsteuerBis) VALUES (1, 19, 'NS', '2000-01-01', '2099-12-31')")
        Ausfuehren("INSERT INTO tblWarenGruppen (WarenGruppe, SRF) VALUES ('Eisenwaren', 1)")
        Ausfuehren("INSERT INTO tblAdressen (AdressenNummer, Adresse, AdressenKurzkennung, DelFlag) VALUES ('K-1', 'Kunde AG', 'KUNDE', 0)")
        Ausfuehren("INSERT INTO tblLieferanten (LieferantenNummer, Adresse, AdressenKurzkennung) VALUES ('L-1', 'Lieferer GmbH', 'LIEF'), ('L-2', 'Zweiter KG', 'ZWEI')")
    End Sub

    ''' <summary>Chooses the entry of a bound list by its value.</summary>
    Friend Shared Sub Waehle(c As ComboBox, wert As Object)
        Zeige(c)
        ' Both sides are compared as strings, so an Integer argument matches the value column
        ' whatever its stored type, as long as both print alike; First throws if no item matches,
        ' so a missing choice fails the test at once.
        c.SelectedIndex = Enumerable.Range(0, c.Items.Count).First(Function(i) CStr(DirectCast(c.Items(i), DataRowView)(c.ValueMember)) = CStr(wert))
        ' Setting SelectedIndex from code moves no focus, so each binding of the box writes its
        ' value to the data row here; otherwise the row could still hold its old value when the
        ' form saves.
        For Each bd As Binding In c.DataBindings
            bd.WriteValue()
        Next
    End Sub

    ''' <summary>Brings the tab of a control to the front, as the user does before working in it (its bindings start then).</summary>
    Private Shared Sub Zeige(c As Control)
        ' Walks the whole parent chain, so a control on nested tab pages brings every enclosing
        ' page to the front; a TabPage whose parent is not a TabControl would make DirectCast
        ' throw.
        Do Until c Is Nothing
            If TypeOf c Is TabPage Then DirectCast(c.Parent, TabControl).SelectedTab = DirectCast(c, TabPage)
            c = c.Parent
        Loop
    End Sub

    ''' <summary>An active article with Stk as sales, purchase and stock unit and VAT number 1.</summary>
    Private Shared Sub Artikel(nummer As String, bezeichnung As String)
        ' MeStaffelAktiv 0 uses standard units rather than tiers, and WarenGruppenIdent 0 leaves
        ' the product group unset; @p0 and @p1 take nummer and bezeichnung in that order.
        Ausfuehren("INSERT INTO tblArtikel (Artikelnummer, Artikelbezeichnung1, VKMeIdent, EKMeIdent, LagerMeIdent, UmsatzsteuerNummer, MeStaffelAktiv, ArtikelstatusIdent, WarenGruppenIdent) " &
                   "VALUES (@p0, @p1, 1, 1, 1, 1, 0, 1, 0)", nummer, bezeichnung)
    End Sub

    ''' <summary>
    ''' Takes one article through validation, the duplicate-number check, edit and delete on the
    ''' overview, then checks both stored rows.
    ''' </summary>
    <Fact>
    Public Sub Artikel_anlegen_aendern_und_loeschen()
        Grunddaten()
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    Klick(dc, "Stammdaten", "Artikel")
                    b.Wenn(Of frmArtikelSng)(
                        Sub(f)
                            Eingabe(f._01txbArtikelnummer, "A-1")
                            f.btnOK.PerformClick()
                            ' The number alone is not enough: the first save is refused because
                            ' the description is empty.
                            Assert.StartsWith("Die Artikelbezeichnung hat keinen Inhalt!", Gezeigt(b))
                            Eingabe(f.txbArtikelbezeichnung1, "Schraube")
                            ' A new database sets no default: the units come as tiers, which need a sales unit
                            f.btnOK.PerformClick()
                            Assert.StartsWith("Die Verkaufs-Mengeneinkeit darf nicht leer sein!", Gezeigt(b))
                            ' Switching to standard units makes cbVKMe count; the one sales unit
                            ' chosen there is stored as sales, purchase and stock unit, as the
                            ' final query reads 1 1 1 for A-1 and 2 2 2 for A-2.
                            f.rbMeStaffelAktiv_Standard.PerformClick()
                            Waehle(f.cbVKMe, 1)
                            Wahl(f.cbWarenGruppe, "Eisenwaren")
                            Waehle(f.cbUmsatzsteuer, 1)
                            f.btnOK.PerformClick()
                        End Sub)
                    ' This click opens the card whose actions were set up just above; every b.Wenn
                    ' in this test is followed by the click that opens its form.
                    dc.cmstDaten_miNeu.PerformClick()
                    b.Wenn(Of frmArtikelSng)(
                        Sub(f)
                            Eingabe(f._01txbArtikelnummer, "A-1")
                            Eingabe(f.txbArtikelbezeichnung1, "Mutter")
                            f.rbMeStaffelAktiv_Standard.PerformClick()
                            Waehle(f.cbVKMe, 2)
                            f.btnOK.PerformClick()
                            ' A-1 is already stored, so the number is refused and the same card
                            ' stays open for the corrected A-2.
                            Assert.StartsWith("Die Artikelnummer ist nicht eindeutig!", Gezeigt(b))
                            Eingabe(f._01txbArtikelnummer, "A-2")
                            f.btnOK.PerformClick()
                        End Sub)
                    dc.cmstDaten_miNeu.PerformClick()
                    Zeile(Gitter(dc), "Artikelnummer", "A-1")
                    b.Wenn(Of frmArtikelSng)(
                        Sub(f)
                            Assert.Equal("Schraube", f.txbArtikelbezeichnung1.Text)
                            Eingabe(f.txbArtikelbezeichnung2, "M8")
                            f.btnOK.PerformClick()
                        End Sub)
                    dc.cmstDaten_miBearbeiten.PerformClick()
                    Zeile(Gitter(dc), "Artikelnummer", "A-2")
                    ' The delete item opens the card of the selected row, where OK confirms it;
                    ' afterwards the grid lists only A-1, while the table keeps A-2 with DelFlag
                    ' 1.
                    b.Wenn(Of frmArtikelSng)(Sub(f) f.btnOK.PerformClick())
                    dc.cmstDaten_miLoeschen.PerformClick()
                    Assert.Equal("A-1 Schraube", String.Join(";", Gitter(dc).Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("Artikelnummer").Value & " " & r.Cells("Artikelbezeichnung1").Value)))
                    dc.Close()
                End Sub)
            Starten(b)
            ' The message is read only after Starten returns, once the whole session above has
            ' run.
            Assert.Equal("Die Anwendung schließen?", Gezeigt(b))
        End Using
        ' NULLIF turns an empty second description and a VAT number 0 into NULL, which CONCAT_WS
        ' skips: A-2 got no product group or VAT, so its row ends with group 0 and no VAT field.
        Assert.Equal("A-1 0 Schraube M8 1 1 1 1 1|A-2 1 Mutter 2 2 2 0",
                     Wert("SELECT GROUP_CONCAT(CONCAT_WS(' ', Artikelnummer, DelFlag, Artikelbezeichnung1, NULLIF(Artikelbezeichnung2, ''), VKMeIdent, EKMeIdent, LagerMeIdent, " &
                          "WarenGruppenIdent, NULLIF(UmsatzsteuerNummer, 0)) ORDER BY ArtikelIdent SEPARATOR '|') FROM tblArtikel"))
    End Sub

    ''' <summary>Opens the card of an article from the overview (EDIT) and runs tun on it.</summary>
    Private Shared Sub Karte(b As Bediener, dc As frmDataCenter, nummer As String, tun As Action(Of frmArtikelSng))
        ' Selects the article's row, sets up the card's actions ending in OK, then opens the card
        ' through Bearbeiten; tun thus runs on the opened card before it is saved.
        Klick(dc, "Stammdaten", "Artikel")
        Zeile(Gitter(dc), "Artikelnummer", nummer)
        b.Wenn(Of frmArtikelSng)(
            Sub(f)
                tun(f)
                f.btnOK.PerformClick()
            End Sub)
        dc.cmstDaten_miBearbeiten.PerformClick()
    End Sub

    ''' <summary>Runs tun on the dialog that the menu item of the card opens.</summary>
    Private Shared Sub Dialog(Of T As Form)(b As Bediener, menu As ToolStripMenuItem, tun As Action(Of T))
        ' The handler is set up first, as the dialog opens during the click.
        b.Wenn(Of T)(tun)
        menu.PerformClick()
    End Sub

    ''' <summary>A customer price for the customer of that ident, made on the card.</summary>
    Private Shared Sub Kundenpreis(b As Bediener, f As frmArtikelSng, kunde As Integer, preis As String)
        ' kunde is the address ident, matched against the value column of the customer box.
        Dialog(Of frmKundenpreiseArtikelSng)(b, f.cmstKundenpreise_miNeu,
            Sub(p)
                Waehle(p.cbAdressennummer, kunde)
                Eingabe(p.nbKundenpreis, preis)
                p.btnOK.PerformClick()
            End Sub)
    End Sub

    <Fact>
    Public Sub Preise_Rabatte_und_Preisvorschau_der_Karte()
        Grunddaten()
        Artikel("A-1", "Schraube")
        ' The standard and special prices entered on the card attach to this variant of supplier
        ' 1, which the final query reads as ArtikelvariantenIdent 1.
        Ausfuehren("INSERT INTO tblArtikelVarianten (ArtikelIdent, LieferantenIdent, QualID1, PreisEKNetto) VALUES (1, 1, '', 2.5)")
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    Karte(b, dc, "A-1",
                        Sub(f)
                            ' Enter in the empty special-price and discount grids tells that the list is empty
                            Taste(f.dgvSonderPreise, Keys.Enter)
                            Assert.StartsWith("Die Übersicht über Sonderpreise ist leer!", Gezeigt(b))
                            Dialog(Of frmArtikelPreiseStdSng)(b, f.cmstArtikelPreiseStd_miNeu,
                                Sub(p)
                                    Eingabe(p.nbVKPreisNetto, "5,00")
                                    ' Gross is net plus the 19 % of VAT number 1: 5,00 × 1,19 =
                                    ' 5,95.
                                    Assert.Equal("5,95", p.nbVKPreisBrutto.Text.Trim())
                                    p.btnOK.PerformClick()
                                End Sub)
                            ' Setting the current cell picks the row that Bearbeiten changes.
                            f.dgvArtikelPreiseStd.CurrentCell = f.dgvArtikelPreiseStd.Rows(0).Cells("APS_VKPreisNetto")
                            Dialog(Of frmArtikelPreiseStdSng)(b, f.cmstArtikelPreiseStd_miBearbeiten,
                                Sub(p)
                                    Eingabe(p.nbVKPreisNetto, "5,50")
                                    p.btnOK.PerformClick()
                                End Sub)
                            ' Two special prices, up to 10 pieces at 4,50 and with MengeBis 0 at
                            ' 4,00; the second is deleted below, so the table keeps it with
                            ' DelFlag 1 while the card shows one row.
                            For Each z In {"10|4,50", "0|4,00"}
                                Dialog(Of frmArtikelPreiseSng)(b, f.cmstSonderPreise_miNeu,
                                    Sub(p)
                                        Eingabe(p.nbMengeBis, z.Split("|"c)(0))
                                        Eingabe(p.nbArtikelPreis, z.Split("|"c)(1))
                                        p.btnOK.PerformClick()
                                    End Sub)
                            Next
                            Zeile(f.dgvSonderPreise, "SP_ArtikelPreis", 4D)
                            Dialog(Of frmArtikelPreiseSng)(b, f.cmstSonderPreise_miLoeschen, Sub(p) p.btnOK.PerformClick())
                            ' Discount basis, method and kind 1 are chosen and the discount
                            ' switched on before the tier is added; the final query reads all four
                            ' as 1 on the article.
                            Waehle(f.cbRabattBasis, 1)
                            Waehle(f.cbRabattVerfahren, 1)
                            Waehle(f.cbRabattArt, 1)
                            f.chbRabatt.Checked = True
                            Taste(f.dgvArtikelRabatte, Keys.Enter)
                            Assert.StartsWith("Die Übersicht über Rabatte ist leer!", Gezeigt(b))
                            Dialog(Of frmArtikelRabatteSng)(b, f.cmstArtikelRabatte_miNeu,
                                Sub(p)
                                    Eingabe(p.nbWertBis, "10")
                                    Eingabe(p.nbArtikelRabatt, "10")
                                    p.btnOK.PerformClick()
                                End Sub)
                            Dialog(Of frmArtikelRabatte_PreisVorschauSng)(b, f.cmstArtikelRabatte_miPreisVorschau,
                                Sub(p)
                                    Eingabe(p.nbMenge, "5")
                                    ' The tier gives 10 % up to 10 pieces on the standard price
                                    ' 5,50: 5,50 × 0,9 = 4,95 each, and 5 × 4,95 = 24,75.
                                    Assert.Equal("4,95 24,75", p.nbEinzelpreisNetto.Text.Trim() & " " & p.nbGesamtpreisNetto.Text.Trim())
                                    ' Beyond the last discount tier there is no price
                                    Eingabe(p.nbMenge, "20")
                                    Assert.StartsWith("Das System konnte keinen Preis errechnen!", Gezeigt(b))
                                    p.btnAbbrechen.PerformClick()
                                    Gezeigt(b)
                                End Sub)
                            Assert.Equal({1, 1, 1}, {f.dgvArtikelPreiseStd.Rows.Count, f.dgvSonderPreise.Rows.Count, f.dgvArtikelRabatte.Rows.Count})
                        End Sub)
                    dc.Close()
                End Sub)
            Starten(b)
            Assert.Equal("Die Anwendung schließen?", Gezeigt(b))
        End Using
        ' Expected segments: the standard price 5,50 on variant 1 and unit 1; both special prices
        ' with DelFlag 0 for the kept and 1 for the deleted one; the discount tier up to 10 in
        ' unit 1 at 10 %; the four discount settings of the article.
        Assert.Equal("1 1 5.5000 | 10.000 4.5000 0,0.000 4.0000 1 | 10.000 1 10.0000 | 1 1 1 1",
                     Wert("SELECT CONCAT_WS(' | ', (SELECT GROUP_CONCAT(CONCAT_WS(' ', ArtikelvariantenIdent, MEIdent, VKPreisNetto)) FROM tblArtikelPreiseStd), " &
                          "(SELECT GROUP_CONCAT(CONCAT_WS(' ', MengeBis, ArtikelPreis, DelFlag)) FROM tblArtikelPreise), (SELECT GROUP_CONCAT(CONCAT_WS(' ', MengeBis, MEIdent, ArtikelRabatt)) FROM tblArtikelRabatte), " &
                          "(SELECT CONCAT_WS(' ', Artikelrabatt, ArtikelrabattBasis, ArtikelrabattVerfahren, ArtikelrabattArt) FROM tblArtikel))"))
    End Sub

    ''' <summary>Another user deletes the record (sql) while the dialog that the menu item opens shows it; the user changes the field and saves.</summary>
    Private Shared Sub Aendern_nachdem_ein_anderer_loeschte(Of T As Form)(b As Bediener, menu As ToolStripMenuItem, sql As String, feld As Func(Of T, Control), wert As String)
        ' The delete runs inside the handler, after the dialog has loaded its record and before
        ' the accept button saves, so the save meets a record that is gone.
        Dialog(Of T)(b, menu,
            Sub(p)
                Ausfuehren(sql)
                Eingabe(feld(p), wert)
                p.AcceptButton.PerformClick()
            End Sub)
    End Sub

    <Fact>
    Public Sub Rabatt_und_Sonderpreis_die_ein_anderer_loeschte()
        Grunddaten()
        Artikel("A-1", "Schraube")
        Ausfuehren("UPDATE tblArtikel SET Artikelrabatt = 1, ArtikelrabattBasis = 1, ArtikelrabattVerfahren = 1, ArtikelrabattArt = 1")
        Ausfuehren("INSERT INTO tblArtikelVarianten (ArtikelIdent, LieferantenIdent, QualID1, PreisEKNetto) VALUES (1, 1, '', 2.5)")
        ' Three discount tiers, three special prices and two standard prices, so that after one of
        ' each is deleted the card still holds 2, 2 and 1 rows.
        Ausfuehren("INSERT INTO tblArtikelRabatte (ArtikelIdent, ArtikelvariantenIdent, MengeBis, ArtikelRabatt, MEIdent) VALUES (1, 1, 100, 10, 1), (1, 1, 200, 20, 1), (1, 1, 300, 30, 1)")
        Ausfuehren("INSERT INTO tblArtikelPreise (ArtikelIdent, ArtikelvariantenIdent, MengeBis, ArtikelPreis, MEIdent) VALUES (1, 1, 10, 4.5, 1), (1, 1, 20, 3.5, 1), (1, 1, 30, 2.5, 1)")
        Ausfuehren("INSERT INTO tblArtikelPreiseStd (ArtikelIdent, ArtikelvariantenIdent, VKPreisNetto, MEIdent) VALUES (1, 1, 5, 1), (1, 1, 6, 2)")
        Ausfuehren("INSERT INTO tblKundenPreise (AdressenIdent, ArtikelIdent, ArtikelvariantenIdent, MengeBis, Kundenpreis, MEIdent) VALUES (1, 1, 1, 5, 3.9, 1)")
        Hauptfenster(
            Sub(dc, b)
                Karte(b, dc, "A-1",
                    Sub(f)
                        ' Another user deletes one while its dialog is open: saving the change reports it and the row leaves the card
                        Zeile(f.dgvArtikelRabatte, "AR_ArtikelRabatt", 30D)
                        Aendern_nachdem_ein_anderer_loeschte(Of frmArtikelRabatteSng)(b, f.cmstArtikelRabatte_miBearbeiten, "DELETE FROM tblArtikelRabatte WHERE ArtikelRabatt = 30", Function(p) p.nbArtikelRabatt, "15")
                        Zeile(f.dgvSonderPreise, "SP_ArtikelPreis", 2.5D)
                        Aendern_nachdem_ein_anderer_loeschte(Of frmArtikelPreiseSng)(b, f.cmstSonderPreise_miBearbeiten, "DELETE FROM tblArtikelPreise WHERE ArtikelPreis = 2.5", Function(p) p.nbArtikelPreis, "2")
                        Zeile(f.dgvArtikelPreiseStd, "APS_VKPreisNetto", 6D)
                        Aendern_nachdem_ein_anderer_loeschte(Of frmArtikelPreiseStdSng)(b, f.cmstArtikelPreiseStd_miBearbeiten, "DELETE FROM tblArtikelPreiseStd WHERE VKPreisNetto = 6", Function(p) p.nbVKPreisNetto, "7")
                        Dim meldungen = Gezeigt(b)
                        ' Each of the three saves must report the other user's delete, and none
                        ' may show an error number.
                        Assert.Equal(3, meldungen.Split("|"c).Count(Function(m) m.Contains("Der Datensatz wurde von einem")))
                        Assert.DoesNotContain("Fehler-Nr", meldungen)
                        Assert.Equal({2, 2, 1}, {f.dgvArtikelRabatte.Rows.Count, f.dgvSonderPreise.Rows.Count, f.dgvArtikelPreiseStd.Rows.Count})
                        ' Another user deleted them after the card was opened: each dialog reports it and the row leaves the card
                        Ausfuehren("DELETE FROM tblArtikelRabatte; DELETE FROM tblArtikelPreise; DELETE FROM tblArtikelPreiseStd; DELETE FROM tblKundenPreise")
                        Zeile(f.dgvArtikelRabatte, "AR_ArtikelRabatt", 10D)
                        ' No handler is set up for these two clicks; the check below counts one
                        ' such message per click.
                        f.cmstArtikelRabatte_miBearbeiten.PerformClick()
                        Zeile(f.dgvSonderPreise, "SP_ArtikelPreis", 4.5D)
                        f.cmstSonderPreise_miBearbeiten.PerformClick()
                        Assert.Equal(2, Gezeigt(b).Split("|"c).Count(Function(m) m.Contains("Die Informationen wurden bereits von")))
                        ' So does a delete, and shows no error
                        For Each m In {f.cmstArtikelRabatte_miLoeschen, f.cmstSonderPreise_miLoeschen, f.cmstArtikelPreiseStd_miLoeschen, f.cmstKundenpreise_miLoeschen}
                            m.PerformClick()
                        Next
                        Assert.DoesNotContain("Fehler-Nr", Gezeigt(b))
                        Assert.Equal({0, 0, 0, 0}, {f.dgvArtikelRabatte.Rows.Count, f.dgvSonderPreise.Rows.Count, f.dgvArtikelPreiseStd.Rows.Count, f.dgvKundenPreise.Rows.Count})
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub Einheiten_Varianten_Kundenpreise_und_Notizen_der_Karte()
        Grunddaten()
        Artikel("A-1", "Schraube")
        ' Tier mode with all standard units at 0, so the units come only from the tiers added on
        ' the card.
        Ausfuehren("UPDATE tblArtikel SET MeStaffelAktiv = 1, VKMeIdent = 0, EKMeIdent = 0, LagerMeIdent = 0")
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    ' A customer saved in this session, then its copy, get customer prices on the card
                    Klick(dc, "Stammdaten", "Adressen")
                    b.Wenn(Of frmAdressenSng)(
                        Sub(k)
                            ' K-7 becomes address 2 after K-1, the ident used for the first
                            ' customer price below.
                            Eingabe(k._01txbAdressennummer, "K-7")
                            Eingabe(k.txbName, "Sieben AG")
                            k.rbFirma.PerformClick()
                            k.btnOK.PerformClick()
                        End Sub)
                    dc.cmstDaten_miNeu.PerformClick()
                    Karte(b, dc, "A-1",
                        Sub(f)
                            ' Unit tiers: Stück as sales, purchase and stock unit, saved as the panel is left
                            Zeige(f.lbxVon)
                            ' Picks Stück by its exact long name in lbxVon and adds it as a tier.
                            f.lbxVon.SelectedIndex = f.lbxVon.FindStringExact("Stück")
                            f.btnMeHinzu.PerformClick()
                            f.chbVKMe.Focus()
                            ' The three boxes are ticked with focus inside the tier panel, and
                            ' each binding is written at once, as in Waehle.
                            For Each c In {f.chbVKMe, f.chbEKMe, f.chbLagerMe}
                                c.Checked = True
                                c.DataBindings(0).WriteValue()
                            Next
                            f.btnOK.Focus()
                            ' Moving focus to OK and pumping the message queue lets the panel's
                            ' leave handling run before the conversion dialog is requested.
                            Application.DoEvents()
                            b.Wenn(Of frmUmrechnungMe)(
                                Sub(u)
                                    Assert.EndsWith("100,000 Stück ergeben 100,000 Stück", u._10txbMeldung.Text)
                                    u.btnOK.PerformClick()
                                End Sub)
                            ' OnMouseDown is protected, so reflection raises a right-button press
                            ' on the sales-unit box; the conversion dialog it opens turns 100
                            ' Stück into 100 Stück, factor 1 for a unit against itself.
                            GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.chbVKMe, {New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0)})
                            For Each l In {"1|2,50", "2|3,00"}
                                ' Supplier 2 with the same empty QualID1 is refused as identical
                                ' although the supplier differs; QualID1 B makes it distinct, and
                                ' that variant is deleted below and stays with DelFlagArtikelIdent
                                ' 1.
                                Dialog(Of frmArtikelVariantenSng)(b, f.cmstArtikelVarianten_miNeu,
                                    Sub(v)
                                        Waehle(v.cbLieferantennummer, CInt(l.Split("|"c)(0)))
                                        Eingabe(v.nbEKPreisNetto, l.Split("|"c)(1))
                                        v.btnOK.PerformClick()
                                        If l(0) = "2"c Then
                                            Assert.StartsWith("Eine identische Artikel-Variante existiert bereits!", Gezeigt(b))
                                            Eingabe(v.txbQualID1, "B")
                                            v.btnOK.PerformClick()
                                        End If
                                    End Sub)
                            Next
                            Zeile(f.dgvArtikelVarianten, "AV_QualID1", "B")
                            Dialog(Of frmArtikelVariantenSng)(b, f.cmstArtikelVarianten_miLoeschen, Sub(v) v.btnOK.PerformClick())
                            ' Customer price 3,90 for address 2, the customer created above.
                            Kundenpreis(b, f, 2, "3,90")
                            ' Enter in the still empty note list tells that it is empty
                            Taste(f.dgvNotizen, Keys.Enter)
                            Assert.StartsWith("Die Übersicht über Notizen ist leer!", Gezeigt(b))
                            Dialog(Of frmNotizenSng)(b, f.cmstNotizen_miNeu,
                                Sub(n)
                                    Eingabe(n.txbKurzNotiz, "Hinweis")
                                    n.btnOK.PerformClick()
                                End Sub)
                            ' The reminder opened from the note takes over its short text.
                            Dialog(Of frmWiedervorlagenSng)(b, f.cmstNotizen_miWVSetzen,
                                Sub(w)
                                    Assert.Equal("Hinweis", w.txbKurzbeschreibung.Text)
                                    w.btnOK.PerformClick()
                                End Sub)
                            Assert.Equal({1, 1, 1}, {f.dgvArtikelVarianten.Rows.Count, f.dgvKundenPreise.Rows.Count, f.dgvNotizen.Rows.Count})
                        End Sub)
                    Klick(dc, "Stammdaten", "Adressen")
                    Zeile(Gitter(dc), "Adressennummer", "K-7")
                    ' The copy K-8 becomes address 3 and then gets its own customer price 4,20 on
                    ' the card.
                    b.Wenn(Of frmAdressenDuplizieren)(
                        Sub(d)
                            d.txbAdressennummer.Text = "K-8"
                            d.btnOK.PerformClick()
                        End Sub)
                    dc.cmstDaten_miKopieren.PerformClick()
                    Karte(b, dc, "A-1", Sub(f) Kundenpreis(b, f, 3, "4,20"))
                    dc.Close()
                End Sub)
            Starten(b)
            Assert.Equal("Die Anwendung schließen?", Gezeigt(b))
        End Using
        ' Expected: one tier of unit 1 as sales, purchase and stock unit; the kept and the deleted
        ' variant; customer prices for addresses 2 and 3 in unit 1; the note on article 1; the
        ' reminder with its short text.
        Assert.Equal("1 1 1 1 | 1 2.5000 0,2 3.0000 1 | 2 1 1 3.9000,3 1 1 4.2000 | 1 Hinweis | Hinweis 1 1",
                     Wert("SELECT CONCAT_WS(' | ', (SELECT GROUP_CONCAT(CONCAT_WS(' ', MeIdent, VKMe, EKMe, LagerMe)) FROM tblMeStaffel), " &
                          "(SELECT GROUP_CONCAT(CONCAT_WS(' ', LieferantenIdent, PreisEKNetto, DelFlagArtikelIdent)) FROM tblArtikelVarianten), (SELECT GROUP_CONCAT(CONCAT_WS(' ', AdressenIdent, ArtikelIdent, MEIdent, Kundenpreis)) FROM tblKundenPreise), " &
                          "(SELECT GROUP_CONCAT(CONCAT_WS(' ', ArtikelIdent, Kurznotiz)) FROM tblNotizen), (SELECT GROUP_CONCAT(CONCAT_WS(' ', Kurzbeschreibung, VerweisbasisIdent, StammIdent)) FROM tblWiedervorlagen))"))
    End Sub

    <Fact>
    Public Sub Einheit_die_ein_anderer_schon_zuordnete()
        Grunddaten()
        Artikel("A-1", "Schraube")
        Ausfuehren("UPDATE tblArtikel SET MeStaffelAktiv = 1, VKMeIdent = 0, EKMeIdent = 0, LagerMeIdent = 0")
        ' The article already holds kg as tier; the insert below adds Stück as a second tier while
        ' the card is open.
        Ausfuehren("INSERT INTO tblMeStaffel (ArtikelIdent, MeIdent, VKMe, EKMe, LagerMe) VALUES (1, 2, 1, 1, 1)")
        Hauptfenster(
            Sub(dc, b)
                Karte(b, dc, "A-1",
                    Sub(f)
                        ' Another user gave the article the unit Stück after the card was opened: saving the tier fails and says so
                        Ausfuehren("INSERT INTO tblMeStaffel (ArtikelIdent, MeIdent) VALUES (1, 1)")
                        Zeige(f.lbxVon)
                        f.lbxVon.SelectedIndex = f.lbxVon.FindStringExact("Stück")
                        f.btnMeHinzu.PerformClick()
                        Assert.Contains("Fehler beim Speichern der Staffel-Daten", Gezeigt(b))
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub Kopie_mit_Varianten_Preisen_und_Karte_der_Kopie()
        Grunddaten()
        Artikel("A-1", "Schraube")
        ' A creator on the original that the copy must not inherit; the final query reads it as -
        ' for A-2.
        Ausfuehren("UPDATE tblArtikel SET DatenAnlageVon = 'Alt'")
        Ausfuehren("INSERT INTO tblArtikelVarianten (ArtikelIdent, LieferantenIdent, QualID1, PreisEKNetto) VALUES (1, 1, '', 2.5)")
        Ausfuehren("INSERT INTO tblArtikelPreiseStd (ArtikelIdent, ArtikelvariantenIdent, VKPreisNetto, MEIdent) VALUES (1, 1, 5, 1)")
        Ausfuehren("INSERT INTO tblArtikelPreise (ArtikelIdent, ArtikelvariantenIdent, MengeBis, ArtikelPreis, MEIdent) VALUES (1, 1, 10, 4.5, 1)")
        Ausfuehren("INSERT INTO tblNotizen (AdressenIdent, ArtikelIdent, LieferantenIdent, Kurznotiz) VALUES (0, 1, 0, 'Notiz')")
        ' A customer's feature value under the same ident stays with the customer; the article's formatted one is copied
        Ausfuehren("INSERT INTO tblFENBETOData (FENBETODataIdent, FENBETOMerkmalIdent, DatenQuelle, DelFlag, FENBETOIdent, Wert, WertRTB) VALUES (1, 1, 1, 0, 0, 'Kunde', NULL), (1, 2, 2, 0, 0, NULL, '{\rtf1 fein}')")
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    Klick(dc, "Stammdaten", "Artikel")
                    b.Wenn(Of frmArtikelDuplizieren)(
                        Sub(d)
                            ' An empty and then an existing number are refused before A-2 is
                            ' accepted; with both boxes ticked, the copy takes variants, prices
                            ' and notes and its card opens, as the next handler expects.
                            d.txbArtikelnummer.Text = ""
                            d.btnOK.PerformClick()
                            Assert.StartsWith("Die neue Artikelnummer ist leer!", Gezeigt(b))
                            d.txbArtikelnummer.Text = "A-1"
                            d.btnOK.PerformClick()
                            Assert.StartsWith("Die Artikelnummer ist schon vorhanden!", Gezeigt(b))
                            d.txbArtikelnummer.Text = "A-2"
                            d.chbAlleAktivieren.Checked = True
                            d.chbDirektAufruf.Checked = True
                            d.btnOK.PerformClick()
                        End Sub)
                    b.Wenn(Of frmArtikelSng)(
                        Sub(f)
                            ' The copy's card shows one row each of variants, standard prices,
                            ' special prices and notes.
                            Assert.Equal("A-2 Schraube 1 1 1 1", String.Join(" ", f._01txbArtikelnummer.Text, f.txbArtikelbezeichnung1.Text, f.dgvArtikelVarianten.Rows.Count,
                                                                             f.dgvArtikelPreiseStd.Rows.Count, f.dgvSonderPreise.Rows.Count, f.dgvNotizen.Rows.Count))
                            Eingabe(f.txbArtikelbezeichnung2, "Kopie")
                            f.btnOK.PerformClick()
                        End Sub)
                    dc.cmstDaten_miKopieren.PerformClick()
                    ' The overview now lists the original and the copy.
                    Assert.Equal(2, Gitter(dc).Rows.Count)
                    dc.Close()
                End Sub)
            Starten(b)
            Assert.Equal("Die Anwendung schließen?", Gezeigt(b))
        End Using
        ' The copy has its own variant, to which its prices point, and not the creator of the original
        Assert.Equal("1 A-1 Alt 1,2 A-2 Kopie - 1 | 1 1 2.5000,2 2 2.5000 | 1 1 5.0000,2 2 5.0000 | 1 1 4.5000,2 2 4.5000 | 1 Notiz,2 Notiz | 1 1 Kunde,1 2 {\rtf1 fein},2 2 {\rtf1 fein}",
                     Wert("SELECT CONCAT_WS(' | ', (SELECT GROUP_CONCAT(CONCAT_WS(' ', ArtikelIdent, Artikelnummer, NULLIF(Artikelbezeichnung2, ''), IFNULL(DatenAnlageVon, '-'), VKMeIdent))  FROM tblArtikel), " &
                      "(SELECT GROUP_CONCAT(CONCAT_WS(' ', ArtikelvariantenIdent, ArtikelIdent, PreisEKNetto)) FROM tblArtikelVarianten), (SELECT GROUP_CONCAT(CONCAT_WS(' ', ArtikelIdent, ArtikelvariantenIdent, VKPreisNetto)) FROM tblArtikelPreiseStd), " &
                      "(SELECT GROUP_CONCAT(CONCAT_WS(' ', ArtikelIdent, ArtikelvariantenIdent, ArtikelPreis)) FROM tblArtikelPreise), (SELECT GROUP_CONCAT(CONCAT_WS(' ', ArtikelIdent, Kurznotiz)) FROM tblNotizen), " &
                      "(SELECT GROUP_CONCAT(CONCAT_WS(' ', FENBETODataIdent, DatenQuelle, Wert, WertRTB) ORDER BY FENBETODataIdent, DatenQuelle) FROM tblFENBETOData))"))
    End Sub

    <Fact>
    Public Sub Schnellerfassung_und_Auswahl_aus_der_Belegposition()
        Grunddaten()
        Artikel("A-1", "Schraube")
        Ausfuehren("INSERT INTO tblArtikelVarianten (ArtikelIdent, LieferantenIdent, QualID1, PreisEKNetto, Favorit) VALUES (1, 1, '', 2.5, 1)")
        ' Collects the article ident after the quick entry, the ident after the overview pick, and
        ' the text shown by the display dialog, in that order.
        Dim gewaehlt As New List(Of Object)
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    ' The booking form opens from Rechnungen, Neu below; its handler opens the
                    ' address pick and then a position, whose details drive the article choices.
                    b.Wenn(Of frmBuchungenSng)(
                        Sub(bf)
                            Eingabe(bf._01txbBuchungsNummer, "RE-1")
                            ' subUebertragen is called on the address pick list as soon as it
                            ' opens.
                            b.Wenn(Of frmAdressenSMMulti)(Sub(a) a.subUebertragen())
                            bf.cmstAdresse_miUebersicht.PerformClick()
                            b.Wenn(Of frmBuchungsDetailsSng)(
                                Sub(d)
                                    Dialog(Of frmArtikelQuickSng)(b, d.cmstArtikelnummer_miNeu,
                                        Sub(q)
                                            Eingabe(q._01txbArtikelnummer, "A-1")
                                            Eingabe(q.txbArtikelbezeichnung1, "Mutter")
                                            q.btnOK.PerformClick()
                                            ' Waits until b.Meldungen holds the duplicate-number
                                            ' message before the number is corrected.
                                            b.Warte(Function() b.Meldungen.Exists(Function(m) m.StartsWith("Die Artikelnummer ist nicht eindeutig!")))
                                            Eingabe(q._01txbArtikelnummer, "A-3")
                                            Wahl(q.cbWarenGruppe, "Eisenwaren")
                                            Waehle(q.cbVKMe, 1)
                                            ' These boxes and the price and stock fields are
                                            ' looked up by name anywhere below the form and the
                                            ' first hit is used; a missing name throws.
                                            For Each c In {"cbLieferant", "cbMwstVK", "cbMwstEK"}
                                                Waehle(DirectCast(q.Controls.Find(c, True)(0), ComboBox), 1)
                                            Next
                                            Eingabe(q.Controls.Find("nbPreisEKNetto", True)(0), "1,00")
                                            Eingabe(q.Controls.Find("nbPreisVKNetto", True)(0), "2,00")
                                            Eingabe(q.Controls.Find("nbBestand", True)(0), "50")
                                            q.btnOK.PerformClick()
                                        End Sub)
                                    ' After saving, the position's article box holds the new
                                    ' article, ident 2.
                                    gewaehlt.Add(d.cbArtikelIdent.SelectedValue)
                                    Dialog(Of frmArtikelSMMulti)(b, d.cmstArtikelnummer_miUebersicht,
                                        Sub(m)
                                            ' Two articles exist now; a search without hits
                                            ' reports an empty list on Übernehmen, and Schraube
                                            ' narrows it to A-1, ident 1.
                                            Assert.Equal(2, m.dgvArtikel.Rows.Count)
                                            m.txbSuchbegriff.Text = "Keiner"
                                            m.btnUebernehmen.PerformClick()
                                            Assert.StartsWith("Die Übersicht über Artikel ist leer!", b.Meldungen.Last())
                                            m.txbSuchbegriff.Text = "Schraube"
                                            Assert.Equal(1, m.dgvArtikel.Rows.Count)
                                            m.btnUebernehmen.PerformClick()
                                        End Sub)
                                    gewaehlt.Add(d.cbArtikelIdent.SelectedValue)
                                    ' Anzeigen opens the quick dialog on the chosen article, A-1
                                    ' Schraube, which is only read and cancelled.
                                    Dialog(Of frmArtikelQuickSng)(b, d.cmstArtikelnummer_miAnzeigen,
                                        Sub(q)
                                            gewaehlt.Add(q._01txbArtikelnummer.Text & " " & q.txbArtikelbezeichnung1.Text)
                                            q.btnAbbrechen.PerformClick()
                                        End Sub)
                                    ' The details and the booking are both cancelled; the article,
                                    ' variant, price and stock saved by the quick entry stay in
                                    ' the tables.
                                    d.btnAbbrechen.PerformClick()
                                End Sub)
                            bf.cmstPositionen_miNeu.PerformClick()
                            bf.btnAbbrechen.PerformClick()
                        End Sub)
                    Klick(dc, "Verkauf", "Rechnungen")
                    dc.cmstDaten_miNeu.PerformClick()
                    dc.Close()
                End Sub)
            Starten(b)
            ' Mono validates the empty price and stock boxes as the form closes: the first button resets them
            Assert.Contains("Die Anwendung schließen?", b.Meldungen)
        End Using
        Assert.Equal({"2", "1", "A-1 Schraube"}, gewaehlt.Select(Function(x) CStr(x)))
        ' The quick entry stored article 2 as A-3 with unit, group and VAT 1, a variant of
        ' supplier 1 at 1,00, the sales price 2,00 as its only standard price, and a stock of 50.
        Assert.Equal("2 A-3 0 Mutter 1 1 1 | 2 1 1.0000 | 2 2.0000 | 2 50.000",
                     Wert("SELECT CONCAT_WS(' | ', (SELECT CONCAT_WS(' ', ArtikelIdent, Artikelnummer, DelFlag, Artikelbezeichnung1, VKMeIdent, WarenGruppenIdent, UmsatzsteuerNummer) FROM tblArtikel WHERE ArtikelIdent = 2), " &
                          "(SELECT CONCAT_WS(' ', ArtikelIdent, LieferantenIdent, PreisEKNetto) FROM tblArtikelVarianten WHERE ArtikelIdent = 2), (SELECT GROUP_CONCAT(CONCAT_WS(' ', ArtikelIdent, VKPreisNetto)) FROM tblArtikelPreiseStd), " &
                          "(SELECT GROUP_CONCAT(CONCAT_WS(' ', ArtikelIdent, LagerBestand)) FROM tblLager))"))
    End Sub

    <Fact>
    Public Sub Verkaufspreis_nach_Kundenpreis_Sonderpreis_Standardpreis_und_Rabatt()
        Grunddaten()
        Artikel("A-1", "Schraube")
        Artikel("A-2", "Ohne Preis")
        ' Article 1 has every price source: a customer price up to 5 pieces for address 1, a
        ' special price up to 10, standard price 5 and a 10 % discount tier up to 100; article 2
        ' has none.
        Ausfuehren("INSERT INTO tblArtikelPreiseStd (ArtikelIdent, VKPreisNetto, MEIdent) VALUES (1, 5, 1)")
        Ausfuehren("INSERT INTO tblArtikelPreise (ArtikelIdent, MengeBis, ArtikelPreis, MEIdent) VALUES (1, 10, 4.5, 1)")
        Ausfuehren("INSERT INTO tblKundenPreise (AdressenIdent, ArtikelIdent, MengeBis, Kundenpreis, MEIdent) VALUES (1, 1, 5, 3.9, 1)")
        Ausfuehren("INSERT INTO tblArtikelRabatte (ArtikelIdent, MengeBis, ArtikelRabatt, MEIdent) VALUES (1, 100, 10, 1)")
        Dim preise As New List(Of String)
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    ' Each entry is article ident, address ident and quantity; address 0 has no
                    ' customer price row.
                    For Each f In {"1 1 3", "1 0 3", "1 1 20", "1 0 50", "2 0 1"}
                        Dim w = f.Split(" "c)
                        ' The discount is switched on only before the last article-1 case, so the
                        ' three earlier results are computed without it.
                        If w(2) = "50" Then Ausfuehren("UPDATE tblArtikel SET Artikelrabatt = 1, ArtikelrabattBasis = 1, ArtikelrabattVerfahren = 1, ArtikelrabattArt = 1")
                        ' Traced: 3 × 3,90 = 11,70 (KNP); without a customer 3 × 4,50 = 13,50
                        ' (SOP); 20 pieces exceed both tiers, 20 × 5 = 100 (STD); with the
                        ' discount 5 × 0,9 = 4,50 and 50 × 4,50 = 225 (ARR GES); article 2 gives
                        ' zeros. Each array element is trimmed, then all are joined with spaces.
                        Dim r As Object() = modDBZugriffe.fctVKPreisErmittlung(CInt(w(0)), CInt(w(1)), "", "", CSng(w(2)), 1, False, False)
                        preise.Add(String.Join(" ", r.Select(Function(x) CStr(x).Trim())).Trim())
                    Next
                    dc.Close()
                End Sub)
            Starten(b)
        End Using
        ' Customer price up to 5 pieces, special price up to 10, else the standard price, which alone takes the article discount
        Assert.Equal({"5,0000 3,9000 11,7000 KNP", "5,0000 4,5000 13,5000 SOP", "5,0000 5,0000 100,0000 STD", "5,0000 4,5000 225,0000 ARR GES",
                      "0,0000 0,0000 0,0000   Kein Preis ermittelt"}, preise)
    End Sub
End Class
