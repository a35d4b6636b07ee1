' Drives the application's forms the way a user would against a new database, covering stock
' positions on an article card, the stock overview and its reports, and the feature bars (FENBETO)
' with their features and stored values. Each test seeds rows with SQL, then opens the main window
' through Hauptfenster, whose callback gets the window dc and a Bediener b. b.Wenn is always
' called with a form type and the code to run in it before the click that opens that form. Results
' are checked against the texts Hauptfenster returns and, after the window closes, against table
' rows read back as joined strings.
Imports ElroNix
Imports System.Reflection

''' <summary>Stock, its reports and the feature bars (FENBETO) of articles, from an empty database.</summary>
Public Class LagerFenbetoTests

    ''' <summary>Leaves c and every box in it as the user does (validation writes it to its data).</summary>
    Private Shared Sub Verlasse(c As Control)
        Dim flags = BindingFlags.NonPublic Or BindingFlags.Instance
        ' Both methods are protected on Control, so they are reached through reflection.
        ' Validating comes before Validated, as on a real focus change. The Cancel flag a handler
        ' may set is never read, so the walk goes on even when a box refuses its value.
        GetType(Control).GetMethod("OnValidating", flags).Invoke(c, {New ComponentModel.CancelEventArgs})
        GetType(Control).GetMethod("OnValidated", flags).Invoke(c, {EventArgs.Empty})
        For Each k As Control In c.Controls
            Verlasse(k)
        Next
    End Sub

    ''' <summary>Selects row i of grid g as a click does.</summary>
    Private Shared Sub Zeile(g As DataGridView, i As Integer)
        ' Making an invisible cell current throws in WinForms, so the first visible cell is taken.
        ' A row with no visible cell would make First throw.
        g.CurrentCell = g.Rows(i).Cells.Cast(Of DataGridViewCell).First(Function(z) z.Visible)
    End Sub

    ''' <summary>An article A-1 "Schraube" with a variant "G1" of supplier LIEF.</summary>
    Private Shared Sub ArtikelMitVariante()
        Ausfuehren("INSERT INTO tblMe (MeIdent, MeBezeichnungKurz, MeBezeichnung, MeGruppe, BasisfaktorWert, BasisfaktorPotenz) VALUES (1, 'Stk', 'Stück', 'Anzahl', 1, 0)")
        ' The variant insert below names ArtikelIdent 1 and LieferantenIdent 1, so these rows must
        ' be the first ones in the new database.
        Ausfuehren("INSERT INTO tblLieferanten (LieferantenNummer, Adresse, AdressenKurzkennung) VALUES ('L-1', 'Lieferer GmbH', 'LIEF')")
        Ausfuehren("INSERT INTO tblArtikel (Artikelnummer, Artikelbezeichnung1, VKMeIdent, EKMeIdent, LagerMeIdent, UmsatzsteuerNummer, MeStaffelAktiv, ArtikelstatusIdent, WarenGruppenIdent) VALUES ('A-1', 'Schraube', 1, 1, 1, 1, 0, 1, 0)")
        Ausfuehren("INSERT INTO tblArtikelVarianten (ArtikelIdent, LieferantenIdent, QualID1, PreisEKNetto) VALUES (1, 1, 'G1', 2.5)")
    End Sub

    ''' <summary>The rows of tabelle in the order of schluessel, each as its spalten joined by |.</summary>
    Private Shared Function Zeilen(tabelle As String, schluessel As String, spalten As String) As String
        Return CStr(Wert("SELECT GROUP_CONCAT(CONCAT_WS('|', " & spalten & ") ORDER BY " & schluessel & " SEPARATOR '; ') FROM " & tabelle))
    End Function

    Private Shared Function Lager() As String
        Return Zeilen("tblLager", "LagerIdent", "LID1, LagerBestand, ArtikelvariantenIdent, DelFlag")
    End Function

    <Fact>
    Public Sub Lager_am_Artikel_anlegen_aendern_kopieren_loeschen()
        NeueDatenbank()
        ArtikelMitVariante()
        Dim m = Hauptfenster(
            Sub(dc, b)
                Klick(dc, "Stammdaten", "Artikel")
                Zeile(Gitter(dc), 0)
                b.Wenn(Of frmArtikelSng)(
                    Sub(f)
                        ' Each step fills the stock form that the next menu click opens
                        Dim schritte As New Queue(Of Action(Of frmLagerSng))
                        For Each n In {"10", "20"}
                            schritte.Enqueue(Sub(l)
                                                 l.nbLagerBestand.Text = n
                                                 l.txbLID1.Text = "R" & n
                                             End Sub)
                        Next
                        schritte.Enqueue(Sub(l) l.nbLagerBestand.Text = "15")
                        schritte.Enqueue(Sub(l) l.txbLID1.Text = "R30")
                        schritte.Enqueue(Sub(l) Assert.Equal("R20", l.txbLID1.Text))
                        For Each eintrag In {f.cmstLager_miNeu, f.cmstLager_miNeu, f.cmstLager_miBearbeiten, f.cmstLager_miKopieren, f.cmstLager_miLoeschen}
                            Dim schritt = schritte.Dequeue()
                            b.Wenn(Of frmLagerSng)(Sub(l)
                                                       Assert.Equal("Lieferer GmbH", l.cbLieferantennummer.Text.Trim)
                                                       schritt(l)
                                                       Verlasse(l)
                                                       l.btnOK.PerformClick()
                                                   End Sub)
                            f.tcStammdaten.SelectedTab = f.tpLager
                            ' On the first Neu the grid is still empty and no row can be chosen.
                            ' Delete targets row 1 (R20), every other entry row 0.
                            If f.dgvLager.Rows.Count > 0 Then Zeile(f.dgvLager, If(eintrag Is f.cmstLager_miLoeschen, 1, 0))
                            eintrag.PerformClick()
                        Next
                        ' Three positions were written but one is deleted, so the grid shows only
                        ' two.
                        Assert.Equal(2, f.dgvLager.Rows.Count)
                        ' No supplier: refused, the form stays open until Abbrechen
                        b.Wenn(Of frmLagerSng)(Sub(l)
                                                   l.cbLieferantennummer.SelectedValue = 0
                                                   l.btnOK.PerformClick()
                                                   Assert.True(l.Visible)
                                                   l.btnAbbrechen.PerformClick()
                                               End Sub)
                        f.cmstLager_miNeu.PerformClick()
                        f.btnCancel.PerformClick()
                    End Sub)
                dc.cmstDaten_miBearbeiten.PerformClick()
                Klick(dc, "Referenzen", "Lager")
                Assert.Equal(2, Gitter(dc).Rows.Count)
                ' An article without a variant gets no stock
                Ausfuehren("INSERT INTO tblArtikel (Artikelnummer, Artikelbezeichnung1, VKMeIdent, EKMeIdent, LagerMeIdent, MeStaffelAktiv, ArtikelstatusIdent, WarenGruppenIdent) VALUES ('A-2', 'Mutter', 1, 1, 1, 0, 1, 0)")
                b.Wenn(Of frmArtikelSng)(Sub(f)
                                             f.cmstLager_miNeu.PerformClick()
                                             f.btnCancel.PerformClick()
                                         End Sub)
                Using f As New frmArtikelSng With {.ArtikelIdent = 2, .Aktion = "EDIT"}
                    f.ShowDialog()
                End Using
            End Sub)
        Assert.Equal("R10|15.000|1|0; R20|20.000|1|1; R30|15.000|1|0", Lager())
        Assert.Single(m, Function(t) t.StartsWith("Die Lieferanten-Bezeichnung darf nicht leer sein!"))
        Assert.Single(m, Function(t) t.StartsWith("Bevor Sie Veränderungen am Lager vornehmen," & vbNewLine & "muss eine Variante aufgenommen werden!"))
    End Sub

    ''' <summary>A copy of a position stored in another unit than the article's keeps the unit the dialog shows.</summary>
    <Fact>
    Public Sub Lager_kopieren_behaelt_die_gezeigte_Einheit()
        ' Unlike the test above, the position here is stored in unit 2 (Karton) while the
        ' article's stock unit is 1.
        NeueDatenbank()
        ArtikelMitVariante()
        Ausfuehren("INSERT INTO tblMe (MeIdent, MeBezeichnungKurz, MeBezeichnung, MeGruppe, BasisfaktorWert, BasisfaktorPotenz) VALUES (2, 'Kt', 'Karton', 'Anzahl', 1, 0)")
        Ausfuehren("INSERT INTO tblLager (ArtikelIdent, ArtikelvariantenIdent, QualID2, LID1, LagerMeIdent, LagerBestand, Sperre) VALUES (1, 1, '', 'R1', 2, 5, 0)")
        Hauptfenster(
            Sub(dc, b)
                Klick(dc, "Stammdaten", "Artikel")
                Zeile(Gitter(dc), 0)
                b.Wenn(Of frmArtikelSng)(Sub(f)
                                             b.Wenn(Of frmLagerSng)(Sub(l)
                                                                        ' The dialog for the copy shows the position's own
                                                                        ' unit, not the article's.
                                                                        Assert.Equal("Karton", l.cbLagerMe.Text)
                                                                        l.txbLID1.Text = "R2"
                                                                        Verlasse(l)
                                                                        l.btnOK.PerformClick()
                                                                    End Sub)
                                             f.tcStammdaten.SelectedTab = f.tpLager
                                             Zeile(f.dgvLager, 0)
                                             f.cmstLager_miKopieren.PerformClick()
                                             f.btnCancel.PerformClick()
                                         End Sub)
                dc.cmstDaten_miBearbeiten.PerformClick()
            End Sub)
        ' The copy R2 is stored with unit 2 like its source, not with the article's unit 1.
        Assert.Equal("R1|2; R2|2", Zeilen("tblLager", "LagerIdent", "LID1, LagerMeIdent"))
    End Sub

    ''' <summary>Two positions of A-1, the second locked.</summary>
    Private Shared Sub ZweiLagerplaetze()
        ArtikelMitVariante()
        ' R1 holds 100 and is unlocked. R2 holds 7, is locked (Sperre 1) and has QualID2 'B'. They
        ' get stock idents 1 and 2.
        Ausfuehren("INSERT INTO tblLager (ArtikelIdent, ArtikelvariantenIdent, QualID2, LID1, LagerMeIdent, LagerBestand, Sperre) VALUES (1, 1, '', 'R1', 1, 100, 0), (1, 1, 'B', 'R2', 1, 7, 1)")
    End Sub

    <Fact>
    Public Sub Lageruebersicht_Einzelansicht_aendert_den_Bestand()
        NeueDatenbank()
        ZweiLagerplaetze()
        Dim m = Hauptfenster(
            Sub(dc, b)
                ' A variant G2 and its position R-A, both made on the article's card in this session
                Klick(dc, "Stammdaten", "Artikel")
                Zeile(Gitter(dc), 0)
                b.Wenn(Of frmArtikelSng)(Sub(f)
                                             b.Wenn(Of frmArtikelVariantenSng)(Sub(v)
                                                                                   ArtikelTests.Waehle(v.cbLieferantennummer, 1)
                                                                                   v.txbQualID1.Text = "G2"
                                                                                   Verlasse(v)
                                                                                   v.btnOK.PerformClick()
                                                                               End Sub)
                                             f.cmstArtikelVarianten_miNeu.PerformClick()
                                             Zeile(f.dgvArtikelVarianten, 1)
                                             b.Wenn(Of frmLagerSng)(Sub(l)
                                                                        l.nbLagerBestand.Text = "40"
                                                                        l.txbLID1.Text = "R-A"
                                                                        Verlasse(l)
                                                                        l.btnOK.PerformClick()
                                                                    End Sub)
                                             f.tcStammdaten.SelectedTab = f.tpLager
                                             f.cmstLager_miNeu.PerformClick()
                                             f.btnOK.PerformClick()
                                         End Sub)
                dc.cmstDaten_miBearbeiten.PerformClick()
                Klick(dc, "Referenzen", "Lager")
                Dim g = Gitter(dc)
                ' R1, the locked R2 and the new R-A are all listed, and row 2 is R-A.
                Assert.Equal(3, g.Rows.Count)
                Zeile(g, 2)
                b.Wenn(Of frmLagerSng)(Sub(l)
                                           ' The article box shows the description, two spaces, a
                                           ' slash and the number.
                                           Assert.Equal("Schraube  / A-1|LIEF|G2|R-A", String.Join("|", l.cbArtikelnummer.Text, l.cbLieferantennummer.Text.Trim, l.cbQualID1.Text, l.txbLID1.Text))
                                           l.nbLagerBestand.Text = "35"
                                           Verlasse(l)
                                           l.btnOK.PerformClick()
                                       End Sub)
                dc.cmstDataCenterLager_miEinzelansicht.PerformClick()
                ' The grid shows decimals with a comma, so only the part before it is compared.
                ' Stock 35 replaces 40 in the row that is already shown.
                Assert.Equal("35", CStr(g.Rows(2).Cells("LagerBestand").FormattedValue).Split(","c)(0))
                b.Wenn(Of repLagerMulti)(Sub(r)
                                             Assert.Contains("| G2 |  | Stk | R-A |  |  |  |  | 35,000 |", r.ReportViewer1.Text)
                                             r.btnOK.PerformClick()
                                         End Sub)
                dc.cmstDataCenterLager_miInventurliste.PerformClick()
                dc.cmstDataCenterLager_miAlleBuchungen.PerformClick()
            End Sub)
        ' R2 keeps DelFlag 0: being locked is not being deleted.
        Assert.Equal("R1|100.000|1|0; R2|7.000|1|0; R-A|35.000|2|0", Lager())
        Assert.Equal({"Es liegen keine Buchungen vor!", "Die Anwendung schließen?"}, m)
    End Sub

    <Fact>
    Public Sub Inventurliste_zeigt_die_gewaehlten_Lagerplaetze()
        NeueDatenbank()
        ZweiLagerplaetze()
        ' The first stock level is named and shown (settings, Artikel tab)
        For Each s In {"StrgLagerLID1Name|String|Regal", "StrgLagerLID1Aktiv|Boolean|True"}
            ' Each string splits into name, type and value for @p0 to @p2. Together they name
            ' stock level 1 "Regal" and switch it on.
            Ausfuehren("INSERT INTO tblSettings (Name, AnwenderIdent, Typ, Bereich, Wert, Sperre, Aktiv) VALUES (@p0, 1, @p1, 'S', @p2, 0, 1)", s.Split("|"c))
        Next
        Hauptfenster(
            Sub(dc, b)
                Klick(dc, "Referenzen", "Lager")
                Zeile(Gitter(dc), 0)
                b.Wenn(Of repLagerMulti)(Sub(r)
                                             Dim alle = r.ReportViewer1.Text
                                             ' The report receives the level's name and its active
                                             ' flag from the settings inserted above.
                                             Assert.Contains("rpLID1Name = Regal" & Environment.NewLine & "rpLID1Aktiv = True", alle)
                                             Assert.Contains("rpSelectionBasis = Alle Lagerbestände", alle)
                                             Assert.Contains("| R1 |", alle)
                                             Assert.Contains("| R2 |", alle)
                                             r.rbSperreJa.Checked = True
                                             r.chbDW.Checked = True
                                             r.dgvDW.Rows(0).Cells("AW").Value = True
                                             r.txbLID1.Text = "R2"
                                             r.btnNeueWahl.PerformClick()
                                             Dim gesperrt = r.ReportViewer1.Text
                                             Assert.Contains("rpSelectionBasis = (Gekennzeichnete Artikelnummern) und (Regal = R2) und (Lagereintrag gesperrt)", gesperrt)
                                             Assert.DoesNotContain("| R1 |", gesperrt)
                                             ' The row shows QualID2 B, unit Stk and level R2, so
                                             ' only the locked position remains.
                                             Assert.Contains("| B | Stk | R2 |", gesperrt)
                                             r.btnOK.PerformClick()
                                         End Sub)
                dc.cmstDataCenterLager_miInventurliste.PerformClick()
            End Sub)
    End Sub

    <Fact>
    Public Sub Lager_drucken_vom_Artikel_aus_der_Lageruebersicht()
        NeueDatenbank()
        ZweiLagerplaetze()
        Hauptfenster(
            Sub(dc, b)
                Klick(dc, "Referenzen", "Lager")
                Zeile(Gitter(dc), 0)
                b.Wenn(Of frmArtikelSng)(Sub(f)
                                             ' OVArtikel opens the card of the chosen stock row
                                             ' with its stock tab already selected.
                                             Assert.Same(f.tpLager, f.tcStammdaten.SelectedTab)
                                             b.Wenn(Of repLagerSng)(Sub(r)
                                                                        Assert.Contains("| R1 |", r.ReportViewer1.Text)
                                                                        ' This radio button rebuilds the report at once,
                                                                        ' without a separate button, and lists only the
                                                                        ' locked R2.
                                                                        r.rbGesperrte.PerformClick()
                                                                        Assert.Contains("rpSelectionBasis = Liste mit gesperrten Lagerbeständen", r.ReportViewer1.Text)
                                                                        Assert.DoesNotContain("| R1 |", r.ReportViewer1.Text)
                                                                        Assert.Contains("| R2 |", r.ReportViewer1.Text)
                                                                        r.btnOK.PerformClick()
                                                                    End Sub)
                                             Zeile(f.dgvLager, 0)
                                             f.cmstLager_miLagerDrucken.PerformClick()
                                             f.btnCancel.PerformClick()
                                         End Sub)
                dc.cmstDataCenterLager_miOVArtikel.PerformClick()
            End Sub)
    End Sub

    ''' <summary>Enters the values of the card's features ab, ab + 1 … as the user does (each box is left).</summary>
    Private Shared Sub Eingeben(f As frmArtikelSng, ab As Integer, ParamArray werte() As String)
        For i = 0 To werte.Length - 1
            ' Find with True searches every tab page. The box is named "txb_" plus ab + i, so the
            ' features must be numbered without gaps, and a missing box makes (0) throw.
            Dim box = f.tcStammdaten.Controls.Find("txb_" & (ab + i), True)(0)
            box.Text = werte(i)
            GetType(Control).GetMethod("OnLeave", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {EventArgs.Empty})
        Next
    End Sub

    Private Shared Function Leisten() As String
        ' Bars with ident 0 or below are left out. The last column is 1 when MerkmaleDokument
        ' still holds "Gewinde von L" followed by one more character, because LIKE's "_" matches
        ' exactly one character.
        Return Zeilen("tblFENBETO WHERE FENBETOIdent > 0", "FENBETOIdent", "FENBETONummer, Bezeichnung, HauptGruppenIdent, DelFlag, MerkmaleDokument LIKE '%Gewinde von L_%'")
    End Function

    Private Shared Function Merkmale() As String
        ' The columns are bar ident, feature number, label, box type, label alignment, the two
        ' display flags and DelFlag.
        Return Zeilen("tblFENBETOMeta", "FENBETOMerkmalIdent", "FENBETOIdent, FENBETOMerkmalNummer, LabelText, BoxTyp, LabelAusrichtung, AnzeigeDC, AnzeigeDCSML, DelFlag")
    End Function

    ''' <summary>Adds the bar nummer in the settings' FENBETO tab.</summary>
    Private Shared Sub Leiste(b As Bediener, e As frmEinstellungen, nummer As String)
        ' Every bar made here gets main group 2, the label "Leiste " plus its number and the
        ' document text that Leisten looks for.
        b.Wenn(Of frmFENBETOEinstellungenSng)(Sub(s)
                                                  s.txbFENBETONummer.Text = nummer
                                                  s.txbBezeichnung.Text = "Leiste " & nummer
                                                  s.cbHauptgruppe.SelectedValue = CByte(2)
                                                  s.rtbMerkmaleDokument.Text = "Gewinde von " & nummer
                                                  Verlasse(s)
                                                  s.btnOK.PerformClick()
                                              End Sub)
        e.cmstFENBETOEinstellungen_miNeu.PerformClick()
    End Sub

    <Fact>
    Public Sub Sachmerkmal_Leisten_und_Merkmale_einstellen()
        NeueDatenbank()
        ArtikelMitVariante()
        Dim m = Hauptfenster(
            Sub(dc, b)
                b.Wenn(Of frmEinstellungen)(
                    Sub(e)
                        ' No bar yet: a new feature has none to belong to, and there is none to edit
                        e.cmstFENBETOEinstellungenDetails_miNeu.PerformClick()
                        e.cmstFENBETOEinstellungen_miBearbeiten.PerformClick()
                        Leiste(b, e, "L1")
                        Leiste(b, e, "L2")
                        ' Without a main group: refused, then Abbrechen
                        b.Wenn(Of frmFENBETOEinstellungenSng)(Sub(s)
                                                                  s.txbFENBETONummer.Text = "L3"
                                                                  Verlasse(s)
                                                                  s.btnOK.PerformClick()
                                                                  Assert.True(s.Visible)
                                                                  s.btnAbbrechen.PerformClick()
                                                              End Sub)
                        e.cmstFENBETOEinstellungen_miNeu.PerformClick()
                        Zeile(e.dgvFENBETO, 1)
                        b.Wenn(Of frmFENBETOEinstellungenSng)(Sub(s)
                                                                  s.txbBezeichnung.Text = "Zweite"
                                                                  Verlasse(s)
                                                                  s.btnOK.PerformClick()
                                                              End Sub)
                        e.cmstFENBETOEinstellungen_miBearbeiten.PerformClick()
                        b.Wenn(Of frmFENBETOEinstellungenSng)(Sub(s) s.btnOK.PerformClick())
                        e.cmstFENBETOEinstellungen_miLoeschen.PerformClick()
                        Assert.Equal(1, e.dgvFENBETO.Rows.Count)
                        ' Features of L1, the second number given twice first (refused)
                        Zeile(e.dgvFENBETO, 0)
                        For Each n In {"1", "1", "2"}
                            b.Wenn(Of frmFENBETOEinstellungenDetailsSng)(Sub(s)
                                                                             Assert.Equal("Leiste L1", s.cbFENBETO.Text)
                                                                             s.txbFENBETOMerkmalNummer.Text = n
                                                                             s.txbLabelText.Text = "Merkmal " & n
                                                                             s.chbAnzeigeDC.Checked = True
                                                                             s.chbAnzeigeDCSML.Checked = True
                                                                             Verlasse(s)
                                                                             s.btnOK.PerformClick()
                                                                             If s.Visible Then s.btnAbbrechen.PerformClick()
                                                                         End Sub)
                            e.cmstFENBETOEinstellungenDetails_miNeu.PerformClick()
                        Next
                        ' Changed (the other's number with a space first: refused), one deleted, one copied under another number
                        Zeile(e.dgvFENBETODetails, 1)
                        b.Wenn(Of frmFENBETOEinstellungenDetailsSng)(Sub(s)
                                                                         s.txbFENBETOMerkmalNummer.Text = "1 "
                                                                         Verlasse(s)
                                                                         s.btnOK.PerformClick()
                                                                         Assert.True(s.Visible)
                                                                         s.txbFENBETOMerkmalNummer.Text = "2"
                                                                         s.txbLabelText.Text = "Länge"
                                                                         Verlasse(s)
                                                                         s.btnOK.PerformClick()
                                                                     End Sub)
                        e.cmstFENBETOEinstellungenDetails_miBearbeiten.PerformClick()
                        Zeile(e.dgvFENBETODetails, 0)
                        b.Wenn(Of frmFENBETOEinstellungenDetailsSng)(Sub(s) s.btnOK.PerformClick())
                        e.cmstFENBETOEinstellungenDetails_miLoeschen.PerformClick()
                        Assert.Equal(1, e.dgvFENBETODetails.Rows.Count)
                        Zeile(e.dgvFENBETODetails, 0)
                        ' The copy of the remaining feature keeps its label and flags under number
                        ' 3.
                        b.Wenn(Of frmFENBETOEinstellungenDetailsSng)(Sub(s)
                                                                         s.txbFENBETOMerkmalNummer.Text = "3"
                                                                         Verlasse(s)
                                                                         s.btnOK.PerformClick()
                                                                     End Sub)
                        e.cmstFENBETOEinstellungenDetails_miKopieren.PerformClick()
                        Assert.Equal(2, e.dgvFENBETODetails.Rows.Count)
                        e.btnAbbrechen.PerformClick()
                    End Sub)
                dc.mstDataCenter_miFENBETO.PerformClick()
                ' In this session the bar is in the OutBar and on the article card, which stores a value of it
                Assert.Equal("Artikel|Leiste L1", String.Join("|", dc.OutBar.GroupItems(1).MenuItems.Select(Function(i) i.Text.Trim)))
                Klick(dc, "Stammdaten", "Artikel")
                Zeile(Gitter(dc), 0)
                b.Wenn(Of frmArtikelSng)(Sub(f)
                                             ' A bar made through the card's own button is offered at once
                                             b.Wenn(Of frmEinstellungen)(Sub(e)
                                                                             ' btnFENBETO opens the settings form itself. The L4
                                                                             ' made there is in cbFENBETO as soon as it closes.
                                                                             Leiste(b, e, "L4")
                                                                             e.btnAbbrechen.PerformClick()
                                                                         End Sub)
                                             f.btnFENBETO.PerformClick()
                                             Assert.Contains("Leiste L4", f.cbFENBETO.Items.Cast(Of DataRowView).Select(Function(r) CStr(r("Bezeichnung"))))
                                             ' The ident of L1 is a Short. Leaving the box loads
                                             ' the bar's feature boxes, so that Eingeben can find
                                             ' them.
                                             f.cbFENBETO.SelectedValue = CShort(1)
                                             Verlasse(f.cbFENBETO)
                                             Eingeben(f, 2, "M6")
                                             f.btnOK.PerformClick()
                                         End Sub)
                dc.cmstDaten_miBearbeiten.PerformClick()
            End Sub)
        ' Only rows with a value are compared, so the single entered value M6 is checked.
        Assert.Equal("1|2|M6", Zeilen("tblFENBETOData WHERE Wert <> ''", "FENBETOMerkmalIdent", "FENBETODataIdent, FENBETOMerkmalIdent, Wert"))
        ' L2 keeps its rename "Zweite" and has DelFlag 1. All three bars keep their document text.
        Assert.Equal("L1|Leiste L1|2|0|1; L2|Zweite|2|1|1; L4|Leiste L4|2|0|1", Leisten())
        ' Feature 1 is deleted. Features 2 and 3 share "Länge" and the display flags.
        Assert.Equal("1|1|Merkmal 1|1|1|1|1|1; 1|2|Länge|1|1|1|1|0; 1|3|Länge|1|1|1|1|0", Merkmale())
        Assert.Equal(2, m.Where(Function(t) t.StartsWith("Es sind keine FENBETO vorhanden")).Count)
        Assert.Single(m, Function(t) t.StartsWith("Die Hauptgruppe darf nicht leer sein!"))
        Assert.Single(m, Function(t) t.StartsWith("Die Merkmalnummer >> 1 << " & vbNewLine & "ist bereits vorhanden!"))
        Assert.Single(m, Function(t) t.StartsWith("Die Merkmalnummer >> 1  << "))
    End Sub

    <Fact>
    Public Sub Sachmerkmale_am_Artikel_und_in_der_Leisten_Uebersicht()
        NeueDatenbank()
        ArtikelMitVariante()
        Ausfuehren("INSERT INTO tblFENBETO (FENBETONummer, Bezeichnung, HauptGruppenIdent) VALUES ('L1', 'Schrauben', 2)")
        Ausfuehren("INSERT INTO tblFENBETOMeta (FENBETOIdent, FENBETOMerkmalNummer, LabelText, LabelAusrichtung, BoxTyp, BoxTypHeight, AnzahlStellen, " &
                   "AnzahlDezimalstellen, WertAusrichtung, BoxTypMe, AnzeigeDC, SRF) VALUES (1, '1', 'Gewinde', 1, 1, 0, 0, 0, 1, 0, 1, 1), (1, '2', 'Länge', 1, 1, 0, 0, 0, 1, 0, 1, 2), (1, '3', 'Geprüft', 1, 8, 0, 0, 0, 1, 0, 0, 3)")
        Ausfuehren("UPDATE tblFENBETOMeta SET AnzeigeDCSML = 1 WHERE FENBETOMerkmalNummer = '1'")
        Hauptfenster(
            Sub(dc, b)
                Klick(dc, "Stammdaten", "Artikel")
                Zeile(Gitter(dc), 0)
                b.Wenn(Of frmArtikelSng)(Sub(f)
                                             f.cbFENBETO.SelectedValue = CShort(1)
                                             Verlasse(f.cbFENBETO)
                                             ' Choosing a bar switches the card to its
                                             ' "FENBETO-Daten" tab at once.
                                             Assert.Equal("FENBETO-Daten", f.tcStammdaten.SelectedTab.Text)
                                             Eingeben(f, 1, "M6", "40 mm")
                                             ' A date picked in the picker fills the date feature's box
                                             CType(f.tcStammdaten.Controls.Find("dtp_3", True)(0), DateTimePicker).Value = New Date(2026, 3, 1)
                                             ' The picker fills its box in day.month.year form.
                                             Assert.Equal("01.03.2026", f.tcStammdaten.Controls.Find("dtxb_3", True)(0).Text)
                                             f.btnOK.PerformClick()
                                         End Sub)
                dc.cmstDaten_miBearbeiten.PerformClick()
                ' The article overview names the features marked for it
                Assert.Equal("Gewinde: M6", Gitter(dc).Rows(0).Cells("MerkmalText").Value)
                ' The bar's item follows its main group's heading (both keyed by the bar's ident)
                Dim leiste = dc.OutBar.GroupItems(1).MenuItems.Last()
                Assert.Equal("Schrauben", leiste.Text.Trim)
                ' ClickPart is not public, so the click on the bar's item is made through
                ' reflection. It replaces the grid with the bar's view.
                GetType(sevSoft.OutBar).GetMethod("ClickPart", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dc.OutBar, {leiste})
                Dim g = Gitter(dc)
                ' The visible columns are the article number, the description and the features
                ' with AnzeigeDC 1. Geprüft, with 0, is left out.
                Assert.Equal("A-1|Schraube|M6|40 mm", String.Join("|", g.Rows(0).Cells.Cast(Of DataGridViewCell).Where(Function(z) z.Visible).Select(Function(z) CStr(z.FormattedValue))))
                Zeile(g, 0)
                b.Wenn(Of frmArtikelSng)(Sub(f)
                                             Assert.Equal("FENBETO-Daten", f.tcStammdaten.SelectedTab.Text)
                                             Eingeben(f, 1, "M8")
                                             f.btnCancel.PerformClick()
                                         End Sub)
                dc.cmstDataCenterFENBETO_miBearbeiten.PerformClick()
                ' Anzeigen shows the values read-only
                b.Wenn(Of frmArtikelSng)(Sub(f)
                                             ' Anzeigen makes the feature boxes read-only.
                                             Assert.True(CType(f.tcStammdaten.Controls.Find("txb_1", True)(0), TextBox).ReadOnly)
                                             f.btnCancel.PerformClick()
                                         End Sub)
                dc.cmstDataCenterFENBETO_miAnzeigen.PerformClick()
            End Sub)
        ' Feature 1 now holds M8, while feature 2 keeps 40 mm from the first session. Both rows
        ' have source 2 and bar 1.
        Assert.Equal("1|2|1|1|M8; 1|2|2|1|40 mm", Zeilen("tblFENBETOData", "FENBETOMerkmalIdent", "FENBETODataIdent, DatenQuelle, FENBETOMerkmalIdent, FENBETOIdent, Wert"))
    End Sub
End Class
