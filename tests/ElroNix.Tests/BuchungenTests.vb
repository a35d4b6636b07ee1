' Drives the document forms through a Bediener and checks what they store and print: quotes,
' invoices, credit notes, delivery notes and orders, with their lines, sections, copies, lists and
' deletion. Each test seeds the database through Grunddaten and Einstellung, then registers a step
' for the main window and hands over to Starten or Hauptfenster. Inside that step, helpers such as
' Neu, Position, Auf and Menge register steps for the forms they expect before the click that
' opens them, and steps nest: a document form's step registers the steps for the line and section
' dialogs it opens. After the Bediener is disposed, which rethrows the first failed step, the
' tests compare the stored rows, joined into strings by Wert and Zeilen, and the text the print
' run wrote.
Imports ElroNix
Imports ElroNix.Tests.AdressenTests

''' <summary>Documents: quotes, invoices, credit notes, delivery notes, orders, their lines, copies, lists and printing.</summary>
Public Class BuchungenTests

    ''' <summary>
    ''' Selects a value in a bound combo box and pushes it into its data source at once. With the
    ''' default update mode a binding writes back only on validation, so an OK pressed right
    ''' afterwards in the same step could otherwise still read the old value.
    ''' </summary>
    Private Shared Sub Waehle(c As ComboBox, wert As Object)
        c.SelectedValue = wert
        ' Every binding of the combo box is written back, whatever property it binds.
        For Each bd As Binding In c.DataBindings
            bd.WriteValue()
        Next
    End Sub

    ''' <summary>A customer, a supplier, the unit Stk, VAT 19 % (NS) and 7 % (ES), the stocked screw A-100 (2,50, stock 100)
    ''' and the book A-200 (10,00), each with its supplier's variant; print settings of the given document classes.</summary>
    Private Shared Sub Grunddaten(ParamArray klassen() As String)
        ' The tests use literal idents for these rows: article 1 for A-100, article 2 for A-200,
        ' variant 3 for a later variant B, supplier 1. They therefore rely on the insert order
        ' below.
        NeueDatenbank()
        ' Stk gets the explicit ident 254, which other tests pass directly, for example as the
        ' sale unit on the article card.
        Ausfuehren("INSERT INTO tblMe (MeIdent, MeBezeichnungKurz, MeBezeichnung) VALUES (254, 'Stk', 'Stück')")
        ' Read back, so that the inserts below can pass the unit as @p0.
        Dim stk = CInt(Wert("SELECT MeIdent FROM tblMe WHERE MeBezeichnungKurz = 'Stk'"))
        ' VAT number 1 is the 19 % rate of kind NS and number 2 is the 7 % rate of kind ES. A-100
        ' uses 1 and A-200 uses 2, so the screws' VAT lands in UmsatzsteuerNS and the book's in
        ' UmsatzsteuerES.
        Ausfuehren("INSERT INTO tblUmsatzsteuer (UmsatzsteuerNummer, UmsatzsteuerSatz, SatzArt) VALUES (1, 19, 'NS'), (2, 7, 'ES')")
        ' Customer K1 has booking basis 1 (net prices; one test switches it to 2, gross) and is
        ' not VAT-exempt, so VAT is charged unless the form's exemption box is ticked.
        Ausfuehren("INSERT INTO tblAdressen (AdressenNummer, Matchcode, Adresse, Strasse, SkontoIdent, SkontobasisIdent, BuchungsbasisIdent, UmsatzsteuerBefreit) " &
                   "VALUES ('K1', 'MEIER', 'Meier GmbH', 'Hauptstr. 1', 0, 2, 1, 0)")
        ' Supplier L1, ident 1, to which both variants below belong and to which orders go.
        Ausfuehren("INSERT INTO tblLieferanten (LieferantenNummer, Matchcode, Adresse, Strasse, AdressenKurzkennung) VALUES ('L1', 'SCHULZ', 'Schulz KG', 'Ring 5', 'SCHULZ')")
        ' Only A-100 is stocked with automatic adjustment, so only screw quantities change
        ' tblLager and the book never touches stock. Sale, purchase and stock units are all Stk.
        Ausfuehren("INSERT INTO tblArtikel (Artikelnummer, Matchcode, Artikelbezeichnung1, InfoBasis, UmsatzsteuerNummer, VKMeIdent, EKMeIdent, LagerMeIdent, Skonto, " &
                   "Lagerhaltig, AutoBestandsanpassung) VALUES ('A-100', 'SCHRAUBE', 'Schraube M8', 1, 1, @p0, @p0, @p0, 1, 1, 1), ('A-200', 'BUCH', 'Fachbuch', 1, 2, @p0, @p0, @p0, 1, 0, 0)", stk)
        ' One favourite variant per article from supplier 1, with an empty quality, giving variant
        ' idents 1 and 2.
        Ausfuehren("INSERT INTO tblArtikelVarianten (ArtikelIdent, LieferantenIdent, QualID1, Favorit) VALUES (1, 1, '', 1), (2, 1, '', 1)")
        ' A single stock row of 100 screws of variant 1; every stock assertion counts from these
        ' 100.
        Ausfuehren("INSERT INTO tblLager (ArtikelIdent, ArtikelvariantenIdent, QualID2, LagerMeIdent, LagerBestand) VALUES (1, 1, '', @p0, 100)", stk)
        ' Net list prices of 2,50 and 10,00 per Stk, so 3 screws make 7,50 and 2 books make 20,00.
        Ausfuehren("INSERT INTO tblArtikelPreiseStd (ArtikelIdent, VKPreisNetto, MEIdent) VALUES (1, 2.5, @p0), (2, 10, @p0)", stk)
        ' Each class name, such as "RG", switches on address printing for that class. Grunddaten()
        ' without names sets no print settings.
        For Each k In klassen
            Einstellung("DefDruck_" & k & "_AdresseDrucken", "True")
        Next
    End Sub

    Private Shared Sub Einstellung(name As String, wert As String)
        ' Stores a string setting through the database's settings procedure. Name and value travel
        ' as parameters, so RTF braces or quotes in the value need no escaping.
        Ausfuehren("CALL usp_IdentityNewSettings(@p0, 1, 'String', 'S', @p1, 1)", name, wert)
    End Sub

    ''' <summary>Opens a line of the document (the current one, or a new one when artikel is given), sets it and confirms.</summary>
    Private Shared Sub Position(b As Bediener, f As frmBuchungenSng, menu As ToolStripMenuItem, Optional artikel As Integer = 0,
                                Optional menge As String = Nothing, Optional vorher As Action(Of frmBuchungsDetailsSng) = Nothing)
        ' Registered before the menu click: when the click opens the line dialog modally it
        ' returns only after the dialog closes, so the step must already be waiting for the
        ' Bediener's timer.
        b.Wenn(Of frmBuchungsDetailsSng)(
            Sub(d)
                ' vorher runs first, so it can register steps for sub-dialogs or press OK itself,
                ' as the failure tests do. Position's own OK is then the second one, and the
                ' article and quantity set below overwrite what vorher typed.
                vorher?.Invoke(d)
                ' A new line gets the number after the lines already shown, for example "3" when
                ' the grid has two rows. With artikel 0 (edit, copy, delete) the dialog keeps its
                ' article and number.
                If artikel > 0 Then
                    Waehle(d.cbArtikelIdent, artikel)
                    d.txbPosition.Text = CStr(f.dgvPositionen.Rows.Count + 1)
                End If
                ' The quantity is passed as typed text, for example "-1" for a credit line.
                If menge IsNot Nothing Then Eingabe(d.nbBuchMenge, menge)
                ' The step is used up once it has run. If the dialog refuses this OK and stays
                ' open, anything further has to happen in vorher, because this step will not run
                ' again.
                d.btnOK.PerformClick()
            End Sub)
        menu.PerformClick()
    End Sub

    ''' <summary>A new document from the overview's Neu: number (Nothing: as proposed), customer or supplier, lines, OK.</summary>
    Private Shared Sub Neu(b As Bediener, dc As frmDataCenter, gruppe As String, nummer As String, zeilen As Object(,),
                           Optional vorher As Action(Of frmBuchungenSng) = Nothing)
        ' The document form's step is registered first, then the overview's Neu opens the form.
        ' Inside the step, Position registers each line dialog's step just before its menu click.
        b.Wenn(Of frmBuchungenSng)(
            Sub(f)
                ' Nothing keeps the number the form proposes; the number-range test relies on
                ' that.
                If nummer IsNot Nothing Then Eingabe(f._01txbBuchungsNummer, nummer)
                ' Both pick lists get a step because an order picks a supplier and the other kinds
                ' pick a customer. subUebertragen takes over the list's current row.
                b.Wenn(Of frmAdressenSMMulti)(Sub(a) a.subUebertragen())
                b.Wenn(Of frmLieferantenSMMulti)(Sub(a) a.subUebertragen())
                ' Opens the address list, which the pick step above answers.
                f.cmstAdresse_miUebersicht.PerformClick()
                ' vorher runs once the address is set and before the lines, for example to set the
                ' date, the skonto or an alternative address.
                vorher?.Invoke(f)
                ' Each row of zeilen is (article ident, quantity text). GetLength(0) counts the
                ' rows, so an empty array adds no line and the document is saved bare.
                For i = 0 To zeilen.GetLength(0) - 1
                    Position(b, f, f.cmstPositionen_miNeu, CInt(zeilen(i, 0)), CStr(zeilen(i, 1)))
                Next
                f.btnOK.PerformClick()
            End Sub)
        ' Orders are found under Einkauf; every other document kind is under Verkauf.
        Klick(dc, If(gruppe = "Bestellungen", "Einkauf", "Verkauf"), gruppe)
        dc.cmstDaten_miNeu.PerformClick()
    End Sub

    ''' <summary>Runs a menu item of a document overview on its row with that number.</summary>
    Private Shared Sub Auf(dc As frmDataCenter, gruppe As String, nummer As String, menu As ToolStripMenuItem)
        ' Same group rule as in Neu: Bestellungen under Einkauf, the rest under Verkauf.
        Klick(dc, If(gruppe = "Bestellungen", "Einkauf", "Verkauf"), gruppe)
        Dim g = Gitter(dc)
        ' First throws when no row carries that number. The step then fails and the Bediener
        ' closes the main window. Setting CurrentCell makes that row current, and the menu items
        ' act on it.
        g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("BuchungsNummer").Value) = nummer).Cells("BuchungsNummer")
        menu.PerformClick()
    End Sub

    ''' <summary>Opens the invoice from the overview (after vorher on its form) and changes the quantity of its line zeile, then OK.</summary>
    Private Shared Sub Menge(b As Bediener, dc As frmDataCenter, nummer As String, zeile As Integer, menge As String,
                             Optional vorher As Action(Of frmBuchungenSng) = Nothing)
        ' Always opens an invoice. zeile is the row index in the lines grid, counted from 0.
        b.Wenn(Of frmBuchungenSng)(Sub(f)
                                       vorher?.Invoke(f)
                                       ' Making a cell of the row current selects the line that
                                       ' Bearbeiten and Kopieren act on.
                                       f.dgvPositionen.CurrentCell = f.dgvPositionen.Rows(zeile).Cells("BD_Artikelbezeichnung1")
                                       ' With artikel 0 only the quantity changes; the line keeps
                                       ' its article and position number.
                                       Position(b, f, f.cmstPositionen_miBearbeiten, menge:=menge)
                                       f.btnOK.PerformClick()
                                   End Sub)
        Auf(dc, "Rechnungen", nummer, dc.cmstDaten_miBearbeiten)
    End Sub

    ''' <summary>What the List &amp; Label stand-in wrote for the printed document (FktDruck names it by kind and number).</summary>
    Private Shared Function Ausdruck(datei As String, druck As Action) As String
        ' The file sits in the temp folder under the kind and number of the document, for example
        ' RechnungRE-C1.pdf.
        Dim pfad = IO.Path.Combine(IO.Path.GetTempPath(), datei)
        ' Deleting first makes sure the text read comes from this print run; File.Delete does not
        ' throw for a missing file. If the run writes nothing, ReadAllText throws
        ' FileNotFoundException.
        IO.File.Delete(pfad)
        druck()
        Return IO.File.ReadAllText(pfad)
    End Function

    Private Shared Function Zeilen(sql As String, ParamArray werte() As Object) As String
        ' sql must yield a text column x and an order key o. The rows are joined in o order with "
        ' # ", for example "10 A-100 3.000 # 11 A-200 2.000".
        Return CStr(Wert("SELECT GROUP_CONCAT(x ORDER BY o SEPARATOR ' # ') FROM (" & sql & ") t", werte))
    End Function

    <Fact>
    Public Sub Rechnung_anlegen_aendern_und_drucken()
        ' Invoice print settings: the one-page layout flags, plus the first-page header given as
        ' RTF text and as a graphic file name.
        Grunddaten("RG")
        Einstellung("DefDruck_RG_1SeiteDrucken", "True")
        Einstellung("DefDruck_RG_1SeiteIntern", "True")
        Einstellung("DefDruck_RG_1SeiteExtern", "True")
        Einstellung("DefDruck_RG_RTFKopfgrafikErsteSeite", "{\rtf1 Elro GmbH}")
        Einstellung("DefDruck_RG_KopfgrafikErsteSeite", "KopfgrafikErsteSeite.png")
        Dim text As String = Nothing
        Using b As New Bediener
            ' The whole session is one step on the main window. Each helper inside registers its
            ' form's step before the click that opens it, so the calls run one after another as
            ' the dialogs close.
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    ' 3 screws at 2,50 are 7,50 at 19 %, and 2 books at 10,00 are 20,00 at 7 %.
                    ' The first line of the address label must be the customer chosen in the pick
                    ' list.
                    Neu(b, dc, "Rechnungen", "RE-C1", {{1, "3"}, {2, "2"}},
                        Sub(f) Assert.Equal("Meier GmbH", f._lblAdresse.Text.Trim().Split({vbLf}, StringSplitOptions.None)(0)))
                    ' Net 27,50. VAT NS is 7,50 × 0,19 = 1,425, stored as 1,42; VAT ES is 1,40;
                    ' total 30,32. Stock is 100 − 3 = 97, since only the screws count. Decimals
                    ' come back with dots and four places.
                    Assert.Equal("27.5000|1.4200|1.4000|30.3200|97.000", Wert("SELECT CONCAT_WS('|', Umsatz, UmsatzsteuerNS, UmsatzsteuerES, GesamtUmsatz, " &
                                 "(SELECT LagerBestand FROM tblLager)) FROM tblBuchungen WHERE BuchungsNummer = 'RE-C1'"))
                    ' EDIT: the screws' quantity, the book moved up, an overall discount of 10 %
                    b.Wenn(Of frmBuchungenSng)(
                        Sub(f)
                            ' Row 0 holds the screws; their quantity goes from 3 to 5.
                            f.dgvPositionen.CurrentCell = f.dgvPositionen.Rows(0).Cells("BD_Artikelbezeichnung1")
                            Position(b, f, f.cmstPositionen_miBearbeiten, menge:="5")
                            ' Moving the book up swaps the position numbers: book 1, screws 2, as
                            ' checked after the session.
                            f.dgvPositionen.CurrentCell = f.dgvPositionen.Rows(1).Cells("BD_Artikelbezeichnung1")
                            f.cmstPositionen_miOben.PerformClick()
                            Eingabe(f._03nbSummenRabatt, "10")
                            ' Net 12,50 + 20,00 = 32,50, plus VAT 2,38 (12,50 × 19 %) and 1,40, is
                            ' 36,28. Less 10 %, that leaves 32,65, which the form shows before
                            ' saving.
                            Assert.Equal("32,65", f._04nbGesamtUmsatz.Text)
                            f.btnOK.PerformClick()
                        End Sub)
                    ' Opens the saved invoice, which the edit step registered just above picks up.
                    Auf(dc, "Rechnungen", "RE-C1", dc.cmstDaten_miBearbeiten)
                    ' Prints through the overview's Drucken menu; Ausdruck reads the file once
                    ' that call returns.
                    text = Ausdruck("RechnungRE-C1.pdf", Sub() Auf(dc, "Rechnungen", "RE-C1", dc.cmstDaten_miDrucken))
                    ' Closing asks "Die Anwendung schließen?", which the Bediener answers with its
                    ' first button.
                    dc.Close()
                End Sub)
            Starten(b)
            ' The close question is the only message allowed; any other message would mean a form
            ' refused an action.
            Assert.DoesNotContain(b.Meldungen, Function(m) m <> "Die Anwendung schließen?")
        End Using
        ' BuchDetailIdent keeps insert order, so the screws come first although they now have
        ' position 2. The edit raised them to 5 (12,50), and the book keeps 20,00 at position 1.
        Assert.Equal("2 A-100 5.000 12.5000 # 1 A-200 2.000 20.0000", Zeilen("SELECT BuchDetailIdent AS o, CONCAT_WS(' ', PositionsNummer, ArtikelNummer, Menge, PreisGesamt) AS x FROM tblBuchungsDetails"))
        ' The discount is stored as 10. Stock 95 shows that the edit took only the 2 extra screws,
        ' not 5 again.
        Assert.Equal("10.0000|32.6500|95.000", Wert("SELECT CONCAT_WS('|', SummenRabatt, GesamtUmsatz, (SELECT LagerBestand FROM tblLager)) FROM tblBuchungen"))
        ' The print run: the document's number, address, lines and totals, the class's header text and graphic
        For Each teil In {"Variable Nummer = RE-C1", "Variable Adresse = Meier GmbH", "Variable KundenNr = K1", "Variable SummeNettobetrag = 32,50",
                          "Variable SummeMwStBetrag1 = 2,38", "Variable SummeMwStBetrag2 = 1,40", "Variable SummeGesamtBetrag = 32,65",
                          "Bezeichnung=Schraube M8; Einzelpreis=2,5000", "Gesamtpreis=12,5000", "Menge=5,000; Mengeneinheit=Stk",
                          "Bezeichnung=Fachbuch; Einzelpreis=10,0000", "Variable KopfRTFErsteSeite = {\rtf1 Elro GmbH}",
                          "Variable Datum = " & Today.ToString("dd.MM.yyyy")}
            ' The printed net 32,50 is before the discount; the total 32,65 is after it. 2,38 is
            ' 12,50 × 19 %. Amounts are printed with decimal commas.
            Assert.Contains(teil, text)
        Next
        ' The print follows position order, so the book, moved up, comes before the screws.
        Assert.True(text.IndexOf("Bezeichnung=Fachbuch") < text.IndexOf("Bezeichnung=Schraube M8"))
        ' The prefix "Variable KopfgrafikErsteSeite = " has 32 characters. The rest of the line is
        ' the path passed for the header graphic, and that path must exist as a file, although the
        ' setting held only a file name.
        Dim grafik = text.Split({vbLf}, StringSplitOptions.None).Single(Function(z) z.StartsWith("Variable KopfgrafikErsteSeite = ")).Substring(32)
        Assert.True(IO.File.Exists(grafik), grafik)
    End Sub

    <Fact>
    Public Sub Neu_nummerierte_Zeilen_einer_gespeicherten_Rechnung_werden_gespeichert()
        Grunddaten("RG")
        ' Position numbers are purely numeric and start at 10.
        Einstellung("DefPosNumericOnly", "True")
        Einstellung("DefPosStartwert", "10")
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    ' Neu saves the lines with positions 1 and 2, since Position numbers them by
                    ' row count.
                    Neu(b, dc, "Rechnungen", "RE-C2", {{1, "3"}, {2, "2"}})
                    b.Wenn(Of frmBuchungenSng)(
                        Sub(f)
                            ' A third line (position 3) goes into the saved invoice, then Neu
                            ' nummerieren renumbers every line in grid order from the start value.
                            Position(b, f, f.cmstPositionen_miNeu, 2, "4")
                            f.cmstPositionen_miNeuNumAlle.PerformClick()
                            f.btnOK.PerformClick()
                        End Sub)
                    Auf(dc, "Rechnungen", "RE-C2", dc.cmstDaten_miBearbeiten)
                    dc.Close()
                End Sub)
            Starten(b)
            Assert.DoesNotContain(b.Meldungen, Function(m) m <> "Die Anwendung schließen?")
        End Using
        ' The renumbered positions 10, 11 and 12 are all stored, including the line added after
        ' the first save.
        Assert.Equal("10 A-100 3.000 # 11 A-200 2.000 # 12 A-200 4.000", Zeilen("SELECT BuchDetailIdent AS o, CONCAT_WS(' ', PositionsNummer, ArtikelNummer, Menge) AS x FROM tblBuchungsDetails"))
    End Sub

    <Fact>
    Public Sub Umsatzsteuerbefreite_Rechnung_mit_Summenrabatt_zeigt_keine_Umsatzsteuer()
        Grunddaten("RG")
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    Neu(b, dc, "Rechnungen", "RE-C4", {{1, "3"}, {2, "2"}})
                    b.Wenn(Of frmBuchungenSng)(
                        Sub(f)
                            ' The exemption is ticked on the form itself, although the customer is
                            ' not exempt.
                            f.chbUmsatzsteuerBefreit.Checked = True
                            Eingabe(f._03nbSummenRabatt, "10")
                            ' 7,50 + 20,00 = 27,50 net, less 10 %, gives 24,75, with both VAT
                            ' fields at zero.
                            Assert.Equal("0,00|0,00|24,75", f._03nbUmsatzsteuerES.Text & "|" & f._03nbUmsatzsteuerNS.Text & "|" & f._04nbGesamtUmsatz.Text)
                            f.btnOK.PerformClick()
                        End Sub)
                    Auf(dc, "Rechnungen", "RE-C4", dc.cmstDaten_miBearbeiten)
                    dc.Close()
                End Sub)
            Starten(b)
        End Using
    End Sub

    <Fact>
    Public Sub Zwischensumme_vor_einer_Zeile_wird_gedruckt()
        Grunddaten("RG")
        Dim text As String = Nothing
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    Neu(b, dc, "Rechnungen", "RE-C3", {{1, "3"}, {2, "2"}})
                    ' The book's line is marked in the database to carry a subtotal row before it,
                    ' with its own text. The invoice form is closed at this point, and the print
                    ' reads the row afterwards.
                    Ausfuehren("UPDATE tblBuchungsDetails SET StrgZS = 1, StrgSWPosition = 0, StrgZSText = 'Summe Schrauben' WHERE ArtikelNummer = 'A-200'")
                    text = Ausdruck("RechnungRE-C3.pdf", Sub() Auf(dc, "Rechnungen", "RE-C3", dc.cmstDaten_miDrucken))
                    dc.Close()
                End Sub)
            Starten(b)
        End Using
        ' The subtotal row before the book carries the screws' 7,50 as its subtotal
        Dim zeile = text.Split({vbLf}, StringSplitOptions.None).Single(Function(z) z.Contains("ZeilenTyp=Z;"))
        Assert.Contains("Bezeichnung=Summe Schrauben;", zeile)
        ' The pattern accepts trailing zeros, so "7,50" and "7,5000" both pass; 7,50 is the 3 ×
        ' 2,50 of the screws above the book.
        Assert.Matches("Zwischensumme=7,50*$", zeile.Trim())
    End Sub

    <Fact>
    Public Sub Angebot_mit_Skonto_Abschnitt_und_Variante_wird_zur_Rechnung_und_steht_in_den_Listen()
        Grunddaten("AG")
        ' Lines can be grouped into sections.
        Einstellung("DefPosMitHG", "True")
        ' The name of quality ID 1; the print shows the variant as "Güte: B".
        Einstellung("StrgLagerQualID1Name", "Güte")
        ' Variant B of the screw is the third variant, ident 3, and is not the favourite.
        Ausfuehren("INSERT INTO tblArtikelVarianten (ArtikelIdent, LieferantenIdent, QualID1, Favorit) VALUES (1, 1, 'B', 0)")
        ' A second stock row holds 50 of variant 3 in the same unit as the first.
        Ausfuehren("INSERT INTO tblLager (ArtikelIdent, ArtikelvariantenIdent, QualID2, LagerMeIdent, LagerBestand) SELECT 1, 3, '', LagerMeIdent, 50 FROM tblLager")
        ' Skonto 2 gives 2 % within 10 days and net within 30; the placeholders in the text are
        ' filled with these dates and amounts.
        Ausfuehren("INSERT INTO tblSkontos (SkontoIdent, SkontoBezeichnung, SkontoSatz1, SkontoZeitraum1, ZahlungsZiel, MaskenText, AngebotsText, SRF, Sperre) VALUES " &
                   "(2, '2 % Skonto', 2, 10, 30, @p0, @p0, 2, 0)", "Bis <SDatum1> <SSatz1> % Skonto = <SBetrag1> EUR, netto bis <ZZDatum>")
        Dim frist = Today.AddDays(10).ToString("dd.MM.yyyy")
        Dim text As String = Nothing
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    Dim skonto As String = Nothing
                    ' The line goes into a new section "A Montage" (saved on its second OK, the first finds the sections' table away)
                    ' and takes the variant B of the screw from the pick list
                    Neu(b, dc, "Angebote", "AG-C7", {}, Sub(f)
                                                          ' The Skonto button opens the skonto list, which
                                                          ' this step only closes. The skonto is then chosen
                                                          ' directly in the combo box.
                                                          b.Wenn(Of frmSkontos)(Sub(k) k.Close())
                                                          f.btnSkonto.PerformClick()
                                                          ' SelectedValue matches by Equals, so the value must
                                                          ' have the type of the list's values; hence CByte.
                                                          Waehle(f.cbSkonto, CByte(2))
                                                          Position(b, f, f.cmstPositionen_miNeu, 1, "2",
                                                                   Sub(d)
                                                                       ' The first OK runs with the sections' table away
                                                                       ' and fails with a message. The second OK saves the
                                                                       ' section "A Montage".
                                                                       b.Wenn(Of frmBuchungsDetailsHGSng)(Sub(h)
                                                                                                             Eingabe(h.txbHGKennung, "A")
                                                                                                             Eingabe(h.txbHGText, "Montage")
                                                                                                             OhneTabelle("tblBuchungsDetailsHG", Sub() h.btnOK.PerformClick())
                                                                                                             h.btnOK.PerformClick()
                                                                                                         End Sub)
                                                                       d.cmstHauptgruppe_miNeu.PerformClick()
                                                                       ' Waits for the variant and stock list that appears
                                                                       ' while the line is filled in.
                                                                       b.Wenn(Of frmBuchungsDetails_AVLagerSMMulti)(
                                                                           Sub(v)
                                                                               Dim g = Gitter(v)
                                                                               ' Row 1 is the second entry, variant B here. A
                                                                               ' visible column is needed because a DataGridView
                                                                               ' refuses a cell of a hidden column as its current
                                                                               ' cell.
                                                                               g.CurrentCell = g.Rows(1).Cells(g.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.Visible).Index)
                                                                               v.subUebertragen()
                                                                           End Sub)
                                                                   End Sub)
                                                          ' Read inside the step, once the line is in place
                                                          ' and before the document's OK.
                                                          skonto = f._lblSkontoText.Text
                                                      End Sub)
                    ' 2 × 2,50 = 5,00 net, 5,95 gross; 2 % off 5,95 is 0,119, leaving 5,83. The
                    ' form's text has a token of digits and colons after the date, which the
                    ' printed text lacks; the net date is 30 days ahead.
                    Assert.Matches("^Bis " & frist & " [0-9:]+ 2,00 % Skonto = 5,83 EUR, netto bis " & Today.AddDays(30).ToString("dd.MM.yyyy"), skonto)
                    ' The overview's preview also writes the print file that Ausdruck reads.
                    text = Ausdruck("AngebotAG-C7.pdf", Sub() Auf(dc, "Angebote", "AG-C7", dc.cmstDaten_miVorschau))
                    ' Kopieren: the quote becomes an invoice
                    b.Wenn(Of frmBuchungenDuplizieren)(Sub(k)
                                                          ' The quote is copied as an invoice under a new
                                                          ' number.
                                                          k.rbRechnung.Checked = True
                                                          k.txbNeueNummer.Text = "RE-C2"
                                                          k.btnOK.PerformClick()
                                                      End Sub)
                    Auf(dc, "Angebote", "AG-C7", dc.cmstDaten_miKopieren)
                    ' The lists of all documents of the screw, all articles of the customer, all customers of the screw
                    Dim listen As New List(Of String)
                    ' Builds a step that joins the given column of a list's grid and closes the
                    ' list. The entries of listen follow the order in which the lists open, which
                    ' is the order of the three menu clicks below, not of these registrations.
                    Dim liste = Function(spalte As String) New Action(Of Form)(
                        Sub(l)
                            listen.Add(String.Join(",", Gitter(l).Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(spalte).Value))))
                            l.Close()
                        End Sub)
                    b.Wenn(Of frmBuchungenSMMulti)(Sub(l) liste("BuchungsNummer")(l))
                    b.Wenn(Of frmBuchungenSMAdressenMulti)(Sub(l) liste("BuchungsNummer")(l))
                    b.Wenn(Of frmBuchungenSMArtikelMulti)(Sub(l) liste("ArtikelNummer")(l))
                    Klick(dc, "Stammdaten", "Artikel")
                    ' The first article row, A-100, is made current for the two article menus.
                    Gitter(dc).CurrentCell = Gitter(dc).Rows(0).Cells("Artikelnummer")
                    dc.cmstDaten_miArtikelAlleBuchungen.PerformClick()
                    dc.cmstDaten_miArtikelAlleAdressen.PerformClick()
                    Klick(dc, "Stammdaten", "Adressen")
                    Gitter(dc).CurrentCell = Gitter(dc).Rows(0).Cells("Adresse")
                    dc.cmstDaten_miAdressenAlleArtikel.PerformClick()
                    ' Both documents contain the screw. The customer's article list shows A-100
                    ' once for each of the two documents.
                    Assert.Equal({"AG-C7,RE-C2", "AG-C7,RE-C2", "A-100,A-100"}, listen)
                    dc.Close()
                End Sub)
            Starten(b)
            ' Under Mono the failed OK closes twice (DialogResult and Close), each time refused with the message
            Assert.Contains(b.Meldungen, Function(m) m.EndsWith("Anlegen eines Datensatzes nicht möglich"))
            ' Apart from the close question, only the failed section insert may produce a message.
            Assert.DoesNotContain(b.Meldungen, Function(m) m <> "Die Anwendung schließen?" AndAlso Not m.EndsWith("Anlegen eines Datensatzes nicht möglich"))
        End Using
        For Each teil In {"Variable Nummer = AG-C7", "Variable Adresse = Meier GmbH", "Variable SummeGesamtBetrag = 5,95",
                          "Variable Skontotext = Bis " & frist & " 2,00 % Skonto = 5,83 EUR", "Bezeichnung=Güte: B", "Bezeichnung=Montage; Einzelpreis=0; FreiraumHoehe=0; Gesamtpreis=5,0000"}
            Assert.Contains(teil, text)
        Next
        ' The copy: its line in the same section and variant; the invoice took its quantity from variant B's stock
        Assert.Equal("AG-C7 A Montage B 2.000 5.0000 # RE-C2 A Montage B 2.000 5.0000", Zeilen("SELECT d.BuchDetailIdent AS o, CONCAT_WS(' ', b.BuchungsNummer, h.HGKennung, h.HGText, " &
                     "d.QualID1, d.Menge, d.PreisGesamt) AS x FROM tblBuchungsDetails d JOIN tblBuchungen b ON b.BuchungsIdent = d.BuchungsIdent " &
                     "JOIN tblBuchungsDetailsHG h ON h.BuchDetailHGIdent = d.BuchungsDetailHGIdent"))
        ' The quote books no stock, so the first row stays at 100. The invoice took 2 from variant
        ' B: 50 − 2 = 48.
        Assert.Equal("100.000 # 48.000", Zeilen("SELECT LagerIdent AS o, LagerBestand AS x FROM tblLager"))
    End Sub

    <Fact>
    Public Sub Kopierte_Zeile_und_geaenderte_Menge_behalten_den_Kundenpreis()
        Grunddaten()
        ' The customer is flagged for customer prices.
        Ausfuehren("UPDATE tblAdressen SET Kundenpreis = 1")
        ' The customer price for the book (article 2) is 8, so its lines are priced at 8 instead
        ' of 10.
        Ausfuehren("INSERT INTO tblKundenPreise (AdressenIdent, ArtikelIdent, MEIdent, Kundenpreis) SELECT 1, 2, MeIdent, 8 FROM tblMe WHERE MeBezeichnungKurz = 'Stk'")
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    Neu(b, dc, "Rechnungen", "RE-C4", {{2, "1"}})
                    ' vorher copies row 0 first; Menge then edits row 1, which is that copy, to
                    ' quantity 2.
                    Menge(b, dc, "RE-C4", 1, "2", Sub(f)
                                                      f.dgvPositionen.CurrentCell = f.dgvPositionen.Rows(0).Cells("BD_Artikelbezeichnung1")
                                                      ' The first OK of the copy finds the lines' table away (the insert fails); the second saves it
                                                      Position(b, f, f.cmstPositionen_miKopieren, vorher:=Sub(d)
                                                                                                             ' The copy gets position 2. The first OK fails with
                                                                                                             ' the lines' table away, and Position's own OK saves
                                                                                                             ' it.
                                                                                                             d.txbPosition.Text = "2"
                                                                                                             OhneTabelle("tblBuchungsDetails", Sub() d.btnOK.PerformClick())
                                                                                                         End Sub)
                                                  End Sub)
                    dc.Close()
                End Sub)
            Starten(b)
            ' Exactly one message besides the close question, so the copy's insert failed only
            ' once.
            Assert.EndsWith("Anlegen eines Datensatzes nicht möglich", b.Meldungen.Single(Function(m) m <> "Die Anwendung schließen?"))
        End Using
        ' Both lines keep the customer price: 1 × 8 = 8 and, after the change, 2 × 8 = 16.
        Assert.Equal("1 1.000 8.0000 1 # 2 2.000 16.0000 1", Zeilen("SELECT BuchDetailIdent AS o, CONCAT_WS(' ', PositionsNummer, Menge, PreisGesamt, KundenPreis) AS x FROM tblBuchungsDetails"))
        ' 8 + 16 = 24 net; × 1,07 = 25,68.
        Assert.Equal("24.0000 25.6800", Wert("SELECT CONCAT_WS(' ', Umsatz, GesamtUmsatz) FROM tblBuchungen"))
    End Sub

    <Fact>
    Public Sub Neue_Zeile_deren_Speichern_scheitert_bleibt_offen_und_wird_einmal_gebucht()
        Grunddaten()
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    Neu(b, dc, "Rechnungen", "RE-C5", {{2, "1"}})
                    b.Wenn(Of frmBuchungenSng)(
                        Sub(f)
                            ' The first OK of the new screw line finds the lines' table away (the save fails); the second saves it,
                            ' with the header's match code changed before
                            Eingabe(f._01txbMatchCode, "MEIER-2")
                            ' vorher fills the line and presses OK with the table away. Position
                            ' then sets the same article, number and quantity again and presses
                            ' the OK that saves.
                            Position(b, f, f.cmstPositionen_miNeu, 1, "3", vorher:=Sub(d)
                                                                                     Waehle(d.cbArtikelIdent, 1)
                                                                                     d.txbPosition.Text = "2"
                                                                                     Eingabe(d.nbBuchMenge, "3")
                                                                                     OhneTabelle("tblBuchungsDetails", Sub() d.btnOK.PerformClick())
                                                                                 End Sub)
                            f.btnOK.PerformClick()
                        End Sub)
                    Auf(dc, "Rechnungen", "RE-C5", dc.cmstDaten_miBearbeiten)
                    dc.Close()
                End Sub)
            Starten(b)
            ' The failed save is reported exactly once.
            Assert.EndsWith("Wegen technischer Probleme wurde die Aktualisierung abgebrochen", b.Meldungen.Single(Function(m) m <> "Die Anwendung schließen?"))
        End Using
        ' Saved once: the line, and the totals and the stock took it once
        Assert.Equal("1 A-200 1.000 10.0000 # 2 A-100 3.000 7.5000", Zeilen("SELECT BuchDetailIdent AS o, CONCAT_WS(' ', PositionsNummer, ArtikelNummer, Menge, PreisGesamt) AS x FROM tblBuchungsDetails"))
        ' 10,00 + 7,50 = 17,50 net. NS VAT 1,425 is stored as 1,42 and ES 0,70, total 19,62. Stock
        ' 97 shows the 3 screws were taken once. The match code changed before the failure is
        ' stored too.
        Assert.Equal("MEIER-2 17.5000 1.4200 0.7000 19.6200 97.000", Wert("SELECT CONCAT_WS(' ', MatchCode, Umsatz, UmsatzsteuerNS, UmsatzsteuerES, GesamtUmsatz, (SELECT LagerBestand FROM tblLager)) FROM tblBuchungen"))
    End Sub

    <Fact>
    Public Sub Zeile_mit_Unterdeckung_wird_mit_kleinerer_Menge_neu_berechnet()
        Grunddaten()
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    ' 150 screws are more than the 100 in stock: OK is refused and the line stays open; its quantity is
                    ' lowered to 5 and booked
                    Neu(b, dc, "Rechnungen", "RE-C6", {}, Sub(f) Position(b, f, f.cmstPositionen_miNeu, 1, "5", vorher:=Sub(d)
                                                                                                                  Waehle(d.cbArtikelIdent, 1)
                                                                                                                  d.txbPosition.Text = "1"
                                                                                                                  Eingabe(d.nbBuchMenge, "150")
                                                                                                                  d.btnOK.PerformClick()
                                                                                                              End Sub))
                    dc.Close()
                End Sub)
            Starten(b)
            ' The shortage message is the only one besides the close question.
            Assert.StartsWith("Buchung wegen Unterdeckung im Bestand nicht möglich", b.Meldungen.Single(Function(m) m <> "Die Anwendung schließen?"))
        End Using
        ' The line has the price of its 5 screws and took them from the stock
        Assert.Equal("1 A-100 5.000 12.5000 95.000", Wert("SELECT CONCAT_WS(' ', PositionsNummer, ArtikelNummer, Menge, PreisGesamt, (SELECT LagerBestand FROM tblLager)) FROM tblBuchungsDetails"))
        ' 12,50 × 1,19 = 14,875, stored as 14,88.
        Assert.Equal("12.5000 14.8800", Wert("SELECT CONCAT_WS(' ', Umsatz, GesamtUmsatz) FROM tblBuchungen"))
    End Sub

    <Fact>
    Public Sub Geaenderter_Abschnitt_wird_nach_gescheitertem_Speichern_gespeichert()
        Grunddaten()
        Einstellung("DefPosMitHG", "True")
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    ' The book's line goes into the new section "A Montage", renamed then to "Aufbau": the first OK of the change
                    ' finds the sections' table away (the update fails, the dialog stays open), the second saves it
                    Neu(b, dc, "Rechnungen", "RE-C8", {}, Sub(f) Position(b, f, f.cmstPositionen_miNeu, 2, "1", Sub(d)
                                                                                                                 b.Wenn(Of frmBuchungsDetailsHGSng)(Sub(h)
                                                                                                                                                       Eingabe(h.txbHGKennung, "A")
                                                                                                                                                       Eingabe(h.txbHGText, "Montage")
                                                                                                                                                       ' Saved at once
                                                                                                                                                       h.btnOK.PerformClick()
                                                                                                                                                   End Sub)
                                                                                                                 d.cmstHauptgruppe_miNeu.PerformClick()
                                                                                                                 ' Bearbeiten opens the new section again for
                                                                                                                 ' renaming. Its first OK fails with the table away,
                                                                                                                 ' and the second saves "Aufbau".
                                                                                                                 b.Wenn(Of frmBuchungsDetailsHGSng)(Sub(h)
                                                                                                                                                       Eingabe(h.txbHGText, "Aufbau")
                                                                                                                                                       OhneTabelle("tblBuchungsDetailsHG", Sub() h.btnOK.PerformClick())
                                                                                                                                                       h.btnOK.PerformClick()
                                                                                                                                                   End Sub)
                                                                                                                 d.cmstHauptgruppe_miBearbeiten.PerformClick()
                                                                                                             End Sub))
                    dc.Close()
                End Sub)
            Starten(b)
            Assert.Contains(b.Meldungen, Function(m) m.EndsWith("Probleme beim Aktualisieren der Daten"))
            Assert.DoesNotContain(b.Meldungen, Function(m) m <> "Die Anwendung schließen?" AndAlso Not m.EndsWith("Probleme beim Aktualisieren der Daten"))
        End Using
        ' The book's line points at the renamed section.
        Assert.Equal("A Aufbau A-200", Wert("SELECT CONCAT_WS(' ', h.HGKennung, h.HGText, d.ArtikelNummer) FROM tblBuchungsDetails d JOIN tblBuchungsDetailsHG h ON h.BuchDetailHGIdent = d.BuchungsDetailHGIdent"))
    End Sub

    <Fact>
    Public Sub Bestellung_Lieferschein_und_Gutschrift()
        ' Address printing is switched on for the order (BG) and the credit note (GS) classes.
        Grunddaten("BG", "GS")
        ' Alternative address 1 of customer 1.
        Ausfuehren("INSERT INTO tblAlternativAdressen (AdressenIdent, LfdNummer, Adresse, Strasse) VALUES (1, 1, 'Meier Lager', 'Hafen 2')")
        Dim text, gutschrift As String
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    ' 10 screws ordered from the supplier.
                    Neu(b, dc, "Bestellungen", "BE-C1", {{1, "10"}})
                    ' 2 screws on a delivery note.
                    Neu(b, dc, "Lieferscheine", "LS-C1", {{1, "2"}})
                    ' The credit note goes to the customer's alternative address and is printed from the form (Druckansicht)
                    Neu(b, dc, "Gutschriften", "GS-C1", {}, Sub(f)
                                                                          b.Wenn(Of frmAlternativAdressenSMMulti)(Sub(a) a.subUebertragen())
                                                                          f.cmstAdresse_miAAUebersicht.PerformClick()
                                                                          Position(b, f, f.cmstPositionen_miNeu, 1, "-1")
                                                                          ' Printed from the form before it is saved, which
                                                                          ' raises the message about unsaved changes that the
                                                                          ' Bediener answers.
                                                                          gutschrift = Ausdruck("GutschriftGS-C1.pdf", Sub() f.btnDruckansicht.PerformClick())
                                                                      End Sub)
                    text = Ausdruck("BestellungBE-C1.pdf", Sub() Auf(dc, "Bestellungen", "BE-C1", dc.cmstDaten_miDrucken))
                    dc.Close()
                End Sub)
            Starten(b)
            ' Exactly two messages; the first is the one about unsaved changes.
            Assert.Equal(2, b.Meldungen.Count)
            Assert.StartsWith("Es liegen Änderungen an der Buchung vor!", b.Meldungen(0))
        End Using
        Assert.Contains("Variable Adresse = Meier Lager", gutschrift)
        ' The customer number is followed by the running number of the alternative address.
        Assert.Contains("Variable KundenNr = K1/1", gutschrift)
        ' Orders and delivery notes count quantities only; only the credit note moves stock, back into it
        Assert.Equal("BE-C1 6 10.000 0.0000 0.0000 # LS-C1 3 2.000 0.0000 0.0000 # GS-C1 4 -1.000 -2.5000 -2.9800",
                     Zeilen("SELECT b.BuchungsIdent AS o, CONCAT_WS(' ', BuchungsNummer, BuchungsArtIdent, Menge, PreisGesamt, GesamtUmsatz) AS x " &
                            "FROM tblBuchungen b JOIN tblBuchungsDetails d ON d.BuchungsIdent = b.BuchungsIdent"))
        ' 100 + 1 screw returned by the credit; the order and the delivery note leave stock alone.
        Assert.Equal(101D, CDec(Wert("SELECT LagerBestand FROM tblLager")))
        ' The order goes to the supplier, printed with the settings of its class (BG)
        For Each teil In {"Variable Nummer = BE-C1", "Variable Adresse = Schulz KG", "Variable Titel = Bestellung", "Menge=10,000"}
            Assert.Contains(teil, text)
        Next
    End Sub

    <Fact>
    Public Sub Bestellung_an_die_Alternativadresse_des_Lieferanten()
        Grunddaten()
        ' Address kind 4, offered in the quick form's kind list.
        Ausfuehren("INSERT INTO tblAdressArten (AdressartIdent, Adressart, AdressenSperre, LieferantenSperre, SRF) VALUES (4, 'Lieferadresse', 0, 0, 4)")
        ' This alternative address belongs to supplier 1, with customer ident 0.
        Ausfuehren("INSERT INTO tblAlternativAdressen (AdressenIdent, LieferantenIdent, LfdNummer, Adresse, Strasse) VALUES (0, 1, 1, 'Schulz Lager', 'Kai 3')")
        ' Chosen from the list, then edited, then a new one: the order keeps the supplier and takes no customer's terms
        Hauptfenster(Sub(dc, b) Neu(b, dc, "Bestellungen", "BE-A1", {{1, "1"}},
                                    Sub(f)
                                        b.Wenn(Of frmAlternativAdressenSMMulti)(Sub(a) a.subUebertragen())
                                        f.cmstAdresse_miAAUebersicht.PerformClick()
                                        ' The group box title shows that an alternative address is
                                        ' in use.
                                        Assert.Equal("Alternativ-Adresse: Schulz Lager", f.gbAdresse.Text & ": " & f._lblAdresse.Text.Trim().Split({vbLf}, StringSplitOptions.None)(0))
                                        ' Opened for editing and confirmed unchanged.
                                        b.Wenn(Of frmAlternativAdressenQuickSng)(Sub(q) q.btnOK.PerformClick())
                                        f.cmstAdresse_miBearbeiten.PerformClick()
                                        ' A new alternative address, with name and kind, becomes
                                        ' the order's address.
                                        b.Wenn(Of frmAlternativAdressenQuickSng)(Sub(q)
                                                                                     Eingabe(q.txbName, "Schulz Buero")
                                                                                     Wahl(q.cbAdressArt, "Lieferadresse")
                                                                                     q.btnOK.PerformClick()
                                                                                 End Sub)
                                        f.cmstAdresse_miAANeu.PerformClick()
                                    End Sub))
        ' Alternative address 2 is the one just created. The terms hold 255 rather than the
        ' customer's 2, 0 and 1.
        Assert.Equal("1 2 255 255 255", Wert("SELECT CONCAT_WS(' ', AdressenIdent, AlternativadressenIdent, SkontobasisIdent, SkontoIdent, BuchungsbasisIdent) " &
                                             "FROM tblBuchungen WHERE BuchungsNummer = 'BE-A1'"))
    End Sub

    <Fact>
    Public Sub Rechnung_wird_in_zwei_Schritten_geloescht_ein_Angebot_in_einem()
        Grunddaten()
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    Neu(b, dc, "Rechnungen", "RE-C3", {{1, "4"}, {2, "1"}})
                    Neu(b, dc, "Angebote", "AG-C3", {{2, "1"}})
                    ' First the lines (the form refuses to delete an invoice with lines), then the invoice
                    b.Wenn(Of frmBuchungenSng)(Sub(f)
                                                   ' Row 1 is deleted before row 0, so row index 0
                                                   ' still exists for the second pass.
                                                   For Each z In {1, 0}
                                                       f.dgvPositionen.CurrentCell = f.dgvPositionen.Rows(z).Cells("BD_Artikelbezeichnung1")
                                                       ' With no article given, Position only confirms the
                                                       ' line dialog that Löschen opens.
                                                       Position(b, f, f.cmstPositionen_miLoeschen)
                                                   Next
                                                   f.btnOK.PerformClick()
                                               End Sub)
                    ' Löschen opens the invoice, where the step above deletes its lines. The
                    ' invoice itself stays, with the message checked next.
                    Auf(dc, "Rechnungen", "RE-C3", dc.cmstDaten_miLoeschen)
                    Assert.StartsWith("Aus Sicherheitsgründen kann keine komplette", b.Meldungen.Last())
                    Assert.Equal(1, Gitter(dc).Rows.Count)
                    ' The invoice has no lines left, so this pass deletes it.
                    b.Wenn(Of frmBuchungenSng)(Sub(f) f.btnOK.PerformClick())
                    Auf(dc, "Rechnungen", "RE-C3", dc.cmstDaten_miLoeschen)
                    Assert.Equal(0, Gitter(dc).Rows.Count)
                    b.Wenn(Of frmBuchungenSng)(Sub(f) f.btnOK.PerformClick())
                    ' The quote goes in one pass, although it still has a line.
                    Auf(dc, "Angebote", "AG-C3", dc.cmstDaten_miLoeschen)
                    Assert.Equal(0, Gitter(dc).Rows.Count)
                    dc.Close()
                End Sub)
            Starten(b)
        End Using
        ' Rows are flagged rather than removed. The invoice's total is zeroed and both of its
        ' lines are flagged. The quote keeps 10,70 (10 × 1,07) and an unflagged line.
        Assert.Equal("RE-C3 1 0.0000 2 # AG-C3 1 10.7000 0", Zeilen("SELECT BuchungsIdent AS o, CONCAT_WS(' ', BuchungsNummer, DelFlag, GesamtUmsatz, " &
                     "(SELECT SUM(DelFlag) FROM tblBuchungsDetails d WHERE d.BuchungsIdent = b.BuchungsIdent)) AS x FROM tblBuchungen b WHERE BuchungsNummer <> ''"))
        ' The 4 screws of the deleted invoice are back in stock.
        Assert.Equal(100D, CDec(Wert("SELECT LagerBestand FROM tblLager")))
    End Sub

    <Fact>
    Public Sub Im_Kalender_gewaehltes_Datum_wird_das_Rechnungsdatum()
        Grunddaten()
        Dim datum = Today.AddDays(-40)
        ' The date is set on the form's date picker before the lines are added and the invoice is
        ' saved.
        Hauptfenster(Sub(dc, b) Neu(b, dc, "Rechnungen", "RE-D1", {{2, "1"}}, Sub(f) f.dtpErstellungsdatum.Value = datum))
        Assert.Equal(datum, CDate(Wert("SELECT BuchungsDatum FROM tblBuchungen WHERE BuchungsNummer = 'RE-D1'")))
    End Sub

    <Fact>
    Public Sub Nummernkreis_und_was_ein_Dokument_braucht()
        Grunddaten()
        ' Invoice numbers are drawn automatically, in the form RE- plus three digits, from start
        ' value 100.
        For Each st In {"AutoGenerate|True", "Format|RE-!N!N!N", "Startwert|100", "FormatLang|3"}
            Einstellung("StrgNumKreisRechnungen" & st.Split("|"c)(0), st.Split("|"c)(1))
        Next
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    ' Without an invoice in the format the first number is given by hand, the next ones are drawn
                    Neu(b, dc, "Rechnungen", "RE-101", {{2, "1"}})
                    Assert.StartsWith("Die letzte Rechnung stimmt nicht mit dem hinterlegten Format überein!", b.Meldungen.First())
                    ' This time the form proposes a number, RE-102, and Neu keeps it.
                    Neu(b, dc, "Rechnungen", Nothing, {{2, "1"}})
                    ' Clears the messages, presses OK and returns the first line of each message,
                    ' joined by "|". "" means OK went through without any message.
                    Dim meldungen = Function(f As frmBuchungenSng)
                                        b.Meldungen.Clear()
                                        f.btnOK.PerformClick()
                                        Return String.Join("|", b.Meldungen.Select(Function(m) m.Split({vbCr, vbLf}, StringSplitOptions.None)(0)))
                                    End Function
                    b.Wenn(Of frmBuchungenSng)(
                        Sub(f)
                            ' The third invoice is offered RE-103.
                            Assert.Equal("RE-103", f._01txbBuchungsNummer.Text)
                            ' The checks come one per OK: missing address, then empty number, then
                            ' duplicate number.
                            Assert.Equal("Es muss eine Adresse eingetragen sein!", meldungen(f))
                            Eingabe(f._01txbBuchungsNummer, "")
                            Assert.Equal("Buchungsnummer darf nicht leer sein!", meldungen(f))
                            Eingabe(f._01txbBuchungsNummer, "RE-101")
                            Assert.Equal("Die Buchungsnummer ist nicht eindeutig!", meldungen(f))
                            Eingabe(f._01txbBuchungsNummer, "RE-103")
                            ' A new customer through the quick form
                            b.Wenn(Of frmAdressenQuickSng)(Sub(q)
                                                               Eingabe(q.txbName, "Neu AG")
                                                               q.btnOK.PerformClick()
                                                           End Sub)
                            f.cmstAdresse_miNeu.PerformClick()
                            Assert.Contains("Neu AG", f._lblAdresse.Text)
                            ' A line needs an article
                            b.Wenn(Of frmBuchungsDetailsSng)(Sub(d)
                                                                 b.Meldungen.Clear()
                                                                 d.btnOK.PerformClick()
                                                                 Assert.StartsWith("Die Artikelnummer darf nicht leer sein!", b.Meldungen.Single())
                                                                 d.btnAbbrechen.PerformClick()
                                                             End Sub)
                            f.cmstPositionen_miNeu.PerformClick()
                            Assert.Equal(0, f.dgvPositionen.Rows.Count)
                            Assert.Equal("", meldungen(f))
                        End Sub)
                    ' Opens the third invoice form for the step registered above.
                    dc.cmstDaten_miNeu.PerformClick()
                    dc.Close()
                End Sub)
            Starten(b)
        End Using
        ' Only undeleted invoices count; the third was saved without lines.
        Assert.Equal("RE-101 Meier GmbH # RE-102 Meier GmbH # RE-103 Neu AG", Zeilen("SELECT BuchungsIdent AS o, CONCAT_WS(' ', BuchungsNummer, Adresse) AS x " &
                     "FROM tblBuchungen b JOIN tblAdressen a ON a.AdressenIdent = b.AdressenIdent WHERE IFNULL(b.DelFlag, 0) = 0"))
    End Sub

    <Fact>
    Public Sub Zeile_eines_Artikels_von_der_Karte_traegt_seine_Nummer_und_folgt_der_Menge()
        Grunddaten()
        ' The card lists units with a group and VAT rates with a period
        Ausfuehren("UPDATE tblMe SET MeGruppe = 'Anzahl', BasisfaktorWert = 1, BasisfaktorPotenz = 0, SRF = 1")
        Ausfuehren("UPDATE tblUmsatzsteuer SET UmsatzsteuerVon = '2000-01-01', UmsatzsteuerBis = '2099-12-31'")
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    ' The article is made on the card in this session, then sold and its quantity changed
                    Klick(dc, "Stammdaten", "Artikel")
                    b.Wenn(Of frmArtikelSng)(Sub(f)
                                                 ' The hammer is created on the card, with Stk (254)
                                                 ' as sale unit and VAT number 1 (19 %).
                                                 Eingabe(f._01txbArtikelnummer, "HAM-500")
                                                 Eingabe(f.txbArtikelbezeichnung1, "Hammer")
                                                 f.rbMeStaffelAktiv_Standard.PerformClick()
                                                 ArtikelTests.Waehle(f.cbVKMe, 254)
                                                 ArtikelTests.Waehle(f.cbUmsatzsteuer, 1)
                                                 f.btnOK.PerformClick()
                                             End Sub)
                    dc.cmstDaten_miNeu.PerformClick()
                    ' The hammer becomes article 3; it gets a price of 20 and a variant of
                    ' supplier 1.
                    Ausfuehren("INSERT INTO tblArtikelPreiseStd (ArtikelIdent, VKPreisNetto, MEIdent) VALUES (3, 20, 254)")
                    Ausfuehren("INSERT INTO tblArtikelVarianten (ArtikelIdent, LieferantenIdent, QualID1, Favorit) VALUES (3, 1, '', 1)")
                    Neu(b, dc, "Rechnungen", "RE-C5", {{3, "2"}})
                    ' Row 0 is the hammer line; its quantity goes from 2 to 4.
                    Menge(b, dc, "RE-C5", 0, "4")
                    dc.Close()
                End Sub)
            Starten(b)
            Assert.DoesNotContain(b.Meldungen, Function(m) m <> "Die Anwendung schließen?")
        End Using
        ' 4 × 20 = 80 net; × 1,19 = 95,20.
        Assert.Equal("HAM-500 4.000 80.0000 80.0000 95.2000", Wert("SELECT CONCAT_WS(' ', ArtikelNummer, Menge, PreisGesamt, Umsatz, GesamtUmsatz) " &
                     "FROM tblBuchungsDetails d JOIN tblBuchungen b ON b.BuchungsIdent = d.BuchungsIdent"))
    End Sub

    <Fact>
    Public Sub Angebote_werden_zu_Rechnungen_mit_ihrem_Lager_und_ihrer_Summe()
        Grunddaten()
        Ausfuehren("INSERT INTO tblArtikelVarianten (ArtikelIdent, LieferantenIdent, QualID1, Favorit) VALUES (1, 1, 'B', 0)")
        Ausfuehren("INSERT INTO tblLager (ArtikelIdent, ArtikelvariantenIdent, QualID2, LagerMeIdent, LagerBestand) SELECT 1, 3, '', LagerMeIdent, 50 FROM tblLager")
        Dim meldungen = Hauptfenster(
            Sub(dc, b)
                ' 4 screws from the first stock row, 2 of variant B from its own; a second quote has no lines
                Neu(b, dc, "Angebote", "AG-D1", {}, Sub(f)
                                                      For Each z In {0, 1}
                                                          ' For z = 0, 4 screws from pick-list row 0; for z =
                                                          ' 1, 2 screws from row 1, variant B.
                                                          Position(b, f, f.cmstPositionen_miNeu, 1, CStr(4 - 2 * z),
                                                                   Sub(d) b.Wenn(Of frmBuchungsDetails_AVLagerSMMulti)(
                                                                       Sub(v)
                                                                           Dim g = Gitter(v)
                                                                           g.CurrentCell = g.Rows(z).Cells(g.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.Visible).Index)
                                                                           v.subUebertragen()
                                                                       End Sub))
                                                      Next
                                                  End Sub)
                ' A second quote without lines.
                Neu(b, dc, "Angebote", "AG-D2", {})
                For Each nr In {"D1", "D2"}
                    b.Wenn(Of frmBuchungenDuplizieren)(Sub(k)
                                                          k.rbRechnung.Checked = True
                                                          k.txbNeueNummer.Text = "RE-" & nr
                                                          ' With direct call set, the overview switches to the
                                                          ' invoices after each copy.
                                                          k.chbDirektAufruf.Checked = True
                                                          k.btnOK.PerformClick()
                                                      End Sub)
                    Auf(dc, "Angebote", "AG-" & nr, dc.cmstDaten_miKopieren)
                Next
                ' The copies are shown directly in the invoices
                Assert.Equal({"RE-D1", "RE-D2"}, Gitter(dc).Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("BuchungsNummer").Value)).OrderBy(Function(n) n))
            End Sub)
        Assert.DoesNotContain(meldungen, Function(m) m <> "Die Anwendung schließen?")
        ' The copies took 4 from the first stock row and 2 from variant B's: 96 and 48.
        Assert.Equal("96.000 # 48.000", Zeilen("SELECT LagerIdent AS o, LagerBestand AS x FROM tblLager"))
        ' The copy of the empty quote has a total of 0.
        Assert.Equal(0D, CDec(Wert("SELECT GesamtUmsatz FROM tblBuchungen WHERE BuchungsNummer = 'RE-D2'")))
    End Sub

    <Fact>
    Public Sub Abgewiesene_Zeile_und_zurueckgetippte_Menge_zaehlen_einmal_zum_richtigen_Preis()
        Grunddaten()
        ' −1 marks that the step never measured the difference.
        Dim kopfMinusZeile As Decimal = -1
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    ' 150 screws are more than the 100 in stock, so OK is refused; then 50 are booked
                    Neu(b, dc, "Rechnungen", "RE-C6", New Object(-1, 1) {},
                        Sub(f)
                            ' 150 is refused. 50 is then typed into the still open dialog, and
                            ' Position's OK books 50.
                            Position(b, f, f.cmstPositionen_miNeu, vorher:=Sub(d)
                                                                               Waehle(d.cbArtikelIdent, 1)
                                                                               d.txbPosition.Text = "1"
                                                                               Eingabe(d.nbBuchMenge, "150")
                                                                               d.btnOK.PerformClick()
                                                                               Eingabe(d.nbBuchMenge, "50")
                                                                           End Sub)
                            ' Header net minus line total, taken after the line is saved and
                            ' before the document's OK. The join has no condition, so it pairs the
                            ' single header with the single line.
                            kopfMinusZeile = CDec(Wert("SELECT Umsatz - PreisGesamt FROM tblBuchungen JOIN tblBuchungsDetails"))
                        End Sub)
                    ' The quantity is typed down to 5 and back to 50
                    b.Wenn(Of frmBuchungenSng)(Sub(f)
                                                   f.dgvPositionen.CurrentCell = f.dgvPositionen.Rows(0).Cells("BD_Artikelbezeichnung1")
                                                   Position(b, f, f.cmstPositionen_miBearbeiten, vorher:=Sub(d)
                                                                                                             ' Focused first, as a user would be, before typing 5
                                                                                                             ' and then 50 back.
                                                                                                             d.nbBuchMenge.Focus()
                                                                                                             Eingabe(d.nbBuchMenge, "5")
                                                                                                             Eingabe(d.nbBuchMenge, "50")
                                                                                                         End Sub)
                                                   f.btnOK.PerformClick()
                                               End Sub)
                    Auf(dc, "Rechnungen", "RE-C6", dc.cmstDaten_miBearbeiten)
                    dc.Close()
                End Sub)
            Starten(b)
            Assert.Contains(b.Meldungen, Function(m) m.StartsWith("Buchung wegen Unterdeckung"))
        End Using
        ' The header's net equaled the line total: the refused 150 added nothing.
        Assert.Equal(0D, kopfMinusZeile)
        ' 50 × 2,50 = 125; × 1,19 = 148,75; stock 100 − 50 = 50, counted once.
        Assert.Equal("50.000 125.0000 125.0000 148.7500 50.000", Wert("SELECT CONCAT_WS(' ', d.Menge, d.PreisGesamt, b.Umsatz, b.GesamtUmsatz, l.LagerBestand) " &
                     "FROM tblBuchungsDetails d JOIN tblBuchungen b ON b.BuchungsIdent = d.BuchungsIdent JOIN tblLager l"))
    End Sub

    <Fact>
    Public Sub Getippter_Gesamt_oder_Einzelpreis_ergibt_die_Netto_Zeilensumme()
        Grunddaten()
        ' Builds a line dialog step: 2 books, then the given amount typed into the line total or
        ' the unit price field.
        Dim tippe = Function(feld As String, wert As String) New Action(Of frmBuchungsDetailsSng)(
            Sub(d)
                Waehle(d.cbArtikelIdent, 2)
                d.txbPosition.Text = "1"
                Eingabe(d.nbBuchMenge, "2")
                Dim nb = If(feld = "Gesamt", d._02nbPreisGesamt, d.nbVerkaufsPreis)
                nb.Focus()
                Eingabe(nb, wert)
            End Sub)
        Dim meldungen = Hauptfenster(
            Sub(dc, b)
                ' Net: 2 books, the total typed as 30,00; gross (basis 2): the unit price typed as 12,00
                Neu(b, dc, "Rechnungen", "RE-E1", New Object(-1, 1) {}, Sub(f) Position(b, f, f.cmstPositionen_miNeu, vorher:=tippe("Gesamt", "30")))
                ' Gross basis for the customer from the next document on.
                Ausfuehren("UPDATE tblAdressen SET BuchungsbasisIdent = 2")
                Neu(b, dc, "Rechnungen", "RE-E2", New Object(-1, 1) {}, Sub(f) Position(b, f, f.cmstPositionen_miNeu, vorher:=tippe("Einzel", "12")))
            End Sub)
        Assert.DoesNotContain(meldungen, Function(m) m <> "Die Anwendung schließen?")
        ' With the unit price 12 typed, the second line stores 12 and 24; 24 × 1,07 = 25,68.
        Assert.Equal("RE-E1 15.0000 30.0000 30.0000 32.1000 # RE-E2 12.0000 24.0000 24.0000 25.6800", Zeilen("SELECT b.BuchungsIdent AS o, CONCAT_WS(' ', BuchungsNummer, Preis, PreisGesamt, Umsatz, GesamtUmsatz) AS x " &
                     "FROM tblBuchungen b JOIN tblBuchungsDetails d ON d.BuchungsIdent = b.BuchungsIdent"))
    End Sub
End Class
