Imports ElroNix
Imports ElroNix.Tests.AdressenTests

''' <summary>
''' Articles (issue 8): the card from the Artikel overview with its prices, discounts, customer prices, variants,
''' units and notes, the selling-price computation, the copy, the quick entry and the pick list of a document line.
''' </summary>
Public Class ArtikelTests

    Shared Sub Log(s As String)
        IO.File.AppendAllText("/tmp/jobB/log.txt", s & vbLf)
    End Sub

    ''' <summary>The units Stk and kg, VAT 19 % (number 1), a product group, a customer and a supplier.</summary>
    Private Shared Sub Grunddaten()
        NeueDatenbank()
        Ausfuehren("INSERT INTO tblMe (MeIdent, MeBezeichnungKurz, MeBezeichnung, MeGruppe, BasisfaktorWert, BasisfaktorPotenz, SRF) VALUES (1, 'Stk', 'Stück', 'Anzahl', 1, 0, 1), (2, 'kg', 'Kilogramm', 'Gewicht', 1, 0, 2)")
        Ausfuehren("INSERT INTO tblUmsatzsteuer (UmsatzsteuerNummer, UmsatzsteuerSatz, SatzArt, UmsatzsteuerVon, UmsatzsteuerBis) VALUES (1, 19, 'NS', '2000-01-01', '2099-12-31')")
        Ausfuehren("INSERT INTO tblWarenGruppen (WarenGruppe, SRF) VALUES ('Eisenwaren', 1)")
        Ausfuehren("INSERT INTO tblAdressen (AdressenNummer, Adresse, AdressenKurzkennung, DelFlag) VALUES ('K-1', 'Kunde AG', 'KUNDE', 0)")
        Ausfuehren("INSERT INTO tblLieferanten (LieferantenNummer, Adresse, AdressenKurzkennung) VALUES ('L-1', 'Lieferer GmbH', 'LIEF')")
    End Sub

    ''' <summary>Chooses the entry of a bound list by its value.</summary>
    Private Shared Sub Waehle(c As ComboBox, wert As Object)
        Dim p = c.Parent
        Do Until p Is Nothing
            If TypeOf p Is TabPage Then DirectCast(p.Parent, TabControl).SelectedTab = DirectCast(p, TabPage)
            p = p.Parent
        Loop
        c.SelectedIndex = Enumerable.Range(0, c.Items.Count).First(Function(i) CStr(DirectCast(c.Items(i), DataRowView)(c.ValueMember)) = CStr(wert))
        For Each bd As Binding In c.DataBindings
            bd.WriteValue()
        Next
    End Sub

    Private Shared Sub Artikel(nummer As String, bezeichnung As String)
        Ausfuehren("INSERT INTO tblArtikel (Artikelnummer, Artikelbezeichnung1, VKMeIdent, EKMeIdent, LagerMeIdent, UmsatzsteuerNummer, MeStaffelAktiv, ArtikelstatusIdent, WarenGruppenIdent) " &
                   "VALUES (@p0, @p1, 1, 1, 1, 1, 0, 1, 0)", nummer, bezeichnung)
    End Sub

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
                            Assert.StartsWith("Die Artikelbezeichnung hat keinen Inhalt!", Gezeigt(b))
                            Eingabe(f.txbArtikelbezeichnung1, "Schraube")
                            ' A new database sets no default: the units come as tiers, which need a sales unit
                            f.btnOK.PerformClick()
                            Assert.StartsWith("Die Verkaufs-Mengeneinkeit darf nicht leer sein!", Gezeigt(b))
                            f.rbMeStaffelAktiv_Standard.PerformClick()
                            Waehle(f.cbVKMe, 1)
                            Wahl(f.cbWarenGruppe, "Eisenwaren")
                            Waehle(f.cbUmsatzsteuer, 1)
                            f.btnOK.PerformClick()
                        End Sub)
                    dc.cmstDaten_miNeu.PerformClick()
                    b.Wenn(Of frmArtikelSng)(
                        Sub(f)
                            Eingabe(f._01txbArtikelnummer, "A-1")
                            Eingabe(f.txbArtikelbezeichnung1, "Mutter")
                            f.rbMeStaffelAktiv_Standard.PerformClick()
                            Waehle(f.cbVKMe, 2)
                            f.btnOK.PerformClick()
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
                    b.Wenn(Of frmArtikelSng)(Sub(f) f.btnOK.PerformClick())
                    dc.cmstDaten_miLoeschen.PerformClick()
                    Assert.Equal("A-1 Schraube", String.Join(";", Gitter(dc).Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("Artikelnummer").Value & " " & r.Cells("Artikelbezeichnung1").Value)))
                    dc.Close()
                End Sub)
            Starten(b)
            Assert.Equal("Die Anwendung schließen?", Gezeigt(b))
        End Using
        Assert.Equal("A-1 0 Schraube M8 1 1 1 1 1|A-2 1 Mutter 2 2 2 0",
                     Wert("SELECT GROUP_CONCAT(CONCAT_WS(' ', Artikelnummer, DelFlag, Artikelbezeichnung1, NULLIF(Artikelbezeichnung2, ''), VKMeIdent, EKMeIdent, LagerMeIdent, " &
                          "WarenGruppenIdent, NULLIF(UmsatzsteuerNummer, 0)) ORDER BY ArtikelIdent SEPARATOR '|') FROM tblArtikel"))
    End Sub

    ''' <summary>Opens the card of an article from the overview (EDIT) and runs tun on it.</summary>
    Private Shared Sub Karte(b As Bediener, dc As frmDataCenter, nummer As String, tun As Action(Of frmArtikelSng))
        Klick(dc, "Stammdaten", "Artikel")
        Zeile(Gitter(dc), "Artikelnummer", nummer)
        b.Wenn(Of frmArtikelSng)(
            Sub(f)
                tun(f)
                f.btnOK.PerformClick()
            End Sub)
        dc.cmstDaten_miBearbeiten.PerformClick()
    End Sub

    Private Shared Sub Dialog(Of T As Form)(b As Bediener, menu As ToolStripMenuItem, tun As Action(Of T))
        b.Wenn(Of T)(Sub(d)
                         tun(d)
                         Log("< " & GetType(T).Name & " " & Gezeigt(b))
                     End Sub)
        menu.PerformClick()
    End Sub

    <Fact>
    Public Sub Preise_Rabatte_und_Preisvorschau_der_Karte()
        Grunddaten()
        IO.File.WriteAllText("/tmp/jobB/log.txt", "")
        Artikel("A-1", "Schraube")
        Ausfuehren("INSERT INTO tblArtikelVarianten (ArtikelIdent, LieferantenIdent, QualID1, PreisEKNetto) VALUES (1, 1, '', 2.5)")
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    Karte(b, dc, "A-1",
                        Sub(f)
                            Dialog(Of frmArtikelPreiseStdSng)(b, f.cmstArtikelPreiseStd_miNeu,
                                Sub(p)
                                    Eingabe(p.nbVKPreisNetto, "5,00")
                                    Log("VK " & p.nbVKPreisBrutto.Text)
                                    p.btnOK.PerformClick()
                                End Sub)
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
                            Waehle(f.cbRabattBasis, 1)
                            Waehle(f.cbRabattVerfahren, 1)
                            Waehle(f.cbRabattArt, 1)
                            f.chbRabatt.Checked = True
                            Log("T " & f.cbRabattBasis.DataBindings.Count & " " & f.cbRabattBasis.SelectedValue.GetType().Name & " " & DirectCast(f.bsArtikel.Current, DataRowView).Row.Table.Columns("ArtikelrabattBasis").DataType.Name & " " & CStr(DirectCast(f.cbRabattBasis.DataBindings(0).DataSource, BindingSource).Current("ArtikelrabattBasis")) & (f.cbRabattBasis.DataBindings(0).DataSource Is f.bsArtikel))
                            Log("R1 " & CStr(f.bsArtikel.Current("ArtikelrabattBasis")) & CStr(f.bsArtikel.Current("ArtikelrabattArt")) & CStr(f.cbRabattBasis.SelectedValue))
                            Dialog(Of frmArtikelRabatteSng)(b, f.cmstArtikelRabatte_miNeu,
                                Sub(p)
                                    Eingabe(p.nbWertBis, "10")
                                    Eingabe(p.nbArtikelRabatt, "10")
                                    p.btnOK.PerformClick()
                                End Sub)
                            Dialog(Of frmArtikelRabatte_PreisVorschauSng)(b, f.cmstArtikelRabatte_miPreisVorschau,
                                Sub(p)
                                    Eingabe(p.nbMenge, "5")
                                    Log("5: " & p.nbEinzelpreisNetto.Text & " / " & p.nbGesamtpreisNetto.Text)
                                    Eingabe(p.nbMenge, "20")
                                    Log("20: " & p.nbEinzelpreisNetto.Text & " / " & p.nbGesamtpreisNetto.Text & " " & Gezeigt(b))
                                    p.btnAbbrechen.PerformClick()
                                End Sub)
                            Log("R2 " & CStr(f.bsArtikel.Current("ArtikelrabattBasis")) & CStr(f.bsArtikel.Current("ArtikelrabattArt")) & CStr(f.cbRabattBasis.SelectedValue))
                            Log("Zeilen " & f.dgvArtikelPreiseStd.Rows.Count & " " & f.dgvSonderPreise.Rows.Count & " " & f.dgvArtikelRabatte.Rows.Count)
                        End Sub)
                    dc.Close()
                End Sub)
            Starten(b)
            Log(Gezeigt(b))
        End Using
        Log(CStr(Wert("SELECT CONCAT_WS(' | ', (SELECT GROUP_CONCAT(CONCAT_WS(' ', ArtikelvariantenIdent, MEIdent, VKPreisNetto)) FROM tblArtikelPreiseStd), " &
                      "(SELECT GROUP_CONCAT(CONCAT_WS(' ', MengeBis, ArtikelPreis, DelFlag)) FROM tblArtikelPreise), (SELECT GROUP_CONCAT(CONCAT_WS(' ', MengeBis, MEIdent, ArtikelRabatt)) FROM tblArtikelRabatte), " &
                      "(SELECT CONCAT_WS(' ', Artikelrabatt, ArtikelrabattBasis, ArtikelrabattVerfahren, ArtikelrabattArt) FROM tblArtikel))")))
    End Sub
End Class
