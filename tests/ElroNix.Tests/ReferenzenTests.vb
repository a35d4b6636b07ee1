' Drives the sixteen reference-table forms through the running program. Each test makes a new
' database and opens the main window. For every entry of Alle it registers a handler for the form
' type, then clicks the form's menu item. The handler presses buttons by name, types through
' AdressenTests' helpers and selects grid rows by their name column. Afterwards SQL reads the
' table back, and each result is compared as one string that starts with the table name, so a
' failing assertion shows which table broke.
Imports ElroNix
Imports E = ElroNix.Tests.AdressenTests

''' <summary>
''' The reference tables: the sixteen forms of the main window's Referenztabellen menu, the rules their
''' code checks, and a card's choice list that shows a new row.
''' </summary>
Public Class ReferenzenTests

    ''' <summary>A form of the menu: its item, how a row is filled (name "" for an empty one), its table and name column.</summary>
    Private Class Tabelle
        ''' <summary>
        ''' Picks the form's item from the main window's Referenztabellen menu; clicking it opens
        ''' the form that Oeffne waits for.
        ''' </summary>
        Public Menue As Func(Of frmDataCenter, ToolStripMenuItem)
        ''' <summary>
        ''' Only registers the action with the Bediener for this form type; the menu click that
        ''' follows opens the form, so Oeffne must be called first.
        ''' </summary>
        Public Oeffne As Action(Of Bediener, Action(Of Form))
        ''' <summary>
        ''' Types a name and any other required fields into the form's detail fields, for the
        ''' current or newly inserted row.
        ''' </summary>
        Public Fuellen As Action(Of Form, String)
        ''' <summary>
        ''' Tabelle is the database table and Spalte its name column, used both in SQL and to find
        ''' the grid column by DataPropertyName.
        ''' </summary>
        Public Tabelle, Spalte As String
        ''' <summary>What the rules test finds: an empty name refused, a duplicate refused, rows added.</summary>
        Public Pruefung As String
        ''' <summary>The name of the i-th new row (the VAT rates: their number).</summary>
        Public Function Name(i As Integer) As String
            ' Other tables get Neu1, Neu2 …; the VAT table gets 1, 2 …, which Fuellen also turns
            ' into rates of 10, 20 ….
            Return If(Tabelle = "tblUmsatzsteuer", "", "Neu") & i
        End Function
    End Class

    ''' <summary>
    ''' The generic form type lets Oeffne wait for exactly that form, and lets Fuellen cast the Form
    ''' back so the lambdas can reach typed fields. The default Pruefung means: empty name refused,
    ''' duplicate refused, one row added.
    ''' </summary>
    Private Shared Function T(Of TForm As Form)(menue As Func(Of frmDataCenter, ToolStripMenuItem), tabelle As String, spalte As String,
                                          fuellen As Action(Of TForm, String), Optional pruefung As String = "True True 1") As Tabelle
        Return New Tabelle With {.Menue = menue, .Tabelle = tabelle, .Spalte = spalte, .Pruefung = pruefung,
            .Oeffne = Sub(b, tun) b.Wenn(Of TForm)(Sub(f) tun(f)), .Fuellen = Sub(f, s) fuellen(DirectCast(f, TForm), s)}
    End Function

    ''' <summary>
    ''' Short names are derived from the name, e.g. Neu2 becomes N2, so both fields of a pair stay
    ''' distinct and predictable.
    ''' </summary>
    Private Shared Function Kurz(s As String) As String
        Return s.Replace("Neu", "N")
    End Function

    ''' <summary>Fills a short name and a name.</summary>
    Private Shared Sub Paar(kurz As Control, lang As Control, s As String)
        ' The short field gets the shortened text and the long field the full one; for an empty
        ' name both stay empty.
        E.Eingabe(kurz, ReferenzenTests.Kurz(s))
        E.Eingabe(lang, s)
    End Sub

    ''' <summary>
    ''' One entry per menu form, in menu order; every test except the title test walks this list or
    ''' a filtered part of it.
    ''' </summary>
    Private Shared ReadOnly Alle As Tabelle() = {
        T(Of frmOrte)(Function(dc) dc.mstDC_RefTab_miOrte, "tblOrte", "Ort", Sub(f, s)
                                                                                  ' Postal codes follow the name's last digit, e.g.
                                                                                  ' Neu2 gives 10002; an empty name leaves the code
                                                                                  ' empty too.
                                                                                  E.Eingabe(f.txbPostleitzahl, If(s = "", "", "1000" & s.Last))
                                                                                  E.Eingabe(f.txbOrt, s)
                                                                              End Sub),
        T(Of frmUmsatzsteuer)(Function(dc) dc.mstDC_RefTab_miSteuersaetze, "tblUmsatzsteuer", "UmsatzsteuerNummer", Sub(f, s)
                                                                                                                          ' The rate field gets the name followed by 0, e.g.
                                                                                                                          ' name 3 gives rate 30 and the empty name gives 0.
                                                                                                                          If s = "" Then f.txbUStNr.Text = "" Else E.Eingabe(f.txbUStNr, s) ' no number: the binding keeps its value
                                                                                                                          E.Eingabe(f.nbUStSatz, s & "0")
                                                                                                                          E.Eingabe(f.txbUstArt, "V")
                                                                                                                      End Sub),
        T(Of frmTitel)(Function(dc) dc.mstDC_RefTab_miTitel, "tblTitel", "Titel", Sub(f, s) E.Eingabe(f.txbTitel, s)),
        T(Of frmBerufsbezeichnungen)(Function(dc) dc.mstDC_RefTab_miBB, "tblBerufsbezeichnungen", "Berufsbezeichnung", Sub(f, s) E.Eingabe(f.txbBB, s)),
        T(Of frmBriefanreden)(Function(dc) dc.mstDC_RefTab_miBriefanreden, "tblBriefanreden", "Briefanrede", Sub(f, s) Paar(f.txbBriefanredeKBZ, f.txbBriefanrede, s)),
        T(Of frmBriefgruesse)(Function(dc) dc.mstDC_RefTab_miBriefgruesse, "tblBriefgruesse", "Briefgruss", Sub(f, s) Paar(f.txbBriefgrussKBZ, f.txbBriefgruss, s)),
        T(Of frmSkontos)(Function(dc) dc.mstDC_RefTab_miSkontos, "tblSkontos", "SkontoBezeichnung", Sub(f, s)
                                                                                                        E.Eingabe(f.txbSkontoBezeichnung, s)
                                                                                                        ' Each text is typed after its own tab page is
                                                                                                        ' selected, so the field sits on the page that is
                                                                                                        ' shown.
                                                                                                        f.tcAllgemein.SelectedTab = f.tpMaskentext
                                                                                                        E.Eingabe(f._10txbMaskentext, "2 % in 10 Tagen")
                                                                                                        f.tcAllgemein.SelectedTab = f.tpRechnungstext
                                                                                                        E.Eingabe(f._10txbRechnungstext, "2 % in 10 Tagen")
                                                                                                        E.Eingabe(f.nbSkontoSatz1, "2")
                                                                                                        E.Eingabe(f.nudSkontoZeitraum1, "10")
                                                                                                        E.Eingabe(f.nudZahlungsziel, "30")
                                                                                                    End Sub),
        T(Of frmJournalTexte)(Function(dc) dc.mstDC_RefTab_miJournalTexte, "tblJournalTexte", "JNBuchungsText", Sub(f, s) E.Eingabe(f.txbJournalText, s)),
        T(Of frmLaender)(Function(dc) dc.mstDC_RefTab_miLaender, "tblLaender", "Land", Sub(f, s) Paar(f.txbLandKB, f.txbLand, s)),
        T(Of frmMahntexte)(Function(dc) dc.mstDC_RefTab_miMahntexte, "tblMahntexte", "Mahnbeschreibung", Sub(f, s)
                                                                                                        ' This entry passes Nothing as Pruefung, so the test
                                                                                                        ' for empty and duplicate names leaves this form
                                                                                                        ' out.
                                                                                                        E.Eingabe(f.txbMahnbeschreibung, s)
                                                                                                        E.Eingabe(f.nupMahnstufe, "1")
                                                                                                        E.Eingabe(f.txbMahntitel, "Mahnung")
                                                                                                    End Sub, Nothing),
        T(Of frmAdressArten)(Function(dc) dc.mstDC_RefTab_miAdressArten, "tblAdressArten", "Adressart", Sub(f, s) Paar(f.txbAdressartKBZ, f.txbAdressart, s)),
        T(Of frmAdressGruppen)(Function(dc) dc.mstDC_RefTab_miAdressGruppen, "tblAdressGruppen", "AdressgruppenBezeichnung", Sub(f, s) Paar(f.txbAdressGruppenKBZ, f.txbAdressGruppe, s)),
        T(Of frmAnreden)(Function(dc) dc.mstDC_RefTab_miAnreden, "tblAnreden", "Anrede", Sub(f, s) Paar(f.txbAnredeKurzbezeichnung, f.txbAnrede, s)),
        T(Of frmMe)(Function(dc) dc.mstDC_RefTab_miMengeneinheiten, "tblMe", "MeBezeichnung", Sub(f, s)
                                                                                                  ' The unit needs a short name, a name and a group
                                                                                                  ' from its list before a row can be saved.
                                                                                                  E.Eingabe(f.txbMeKB, Kurz(s))
                                                                                                  E.Eingabe(f.txbMeBez, s)
                                                                                                  E.Eingabe(f.cbMeGruppe, "Sonstige")
                                                                                              End Sub),
        T(Of frmWarenGruppen)(Function(dc) dc.mstDC_RefTab_miWarengruppen, "tblWarenGruppen", "WarenGruppe", Sub(f, s) E.Eingabe(f.txbWarenGruppe, s)),
        T(Of frmZustellungsvermerke)(Function(dc) dc.mstDC_RefTab_miZustellungsvermerke, "tblZustellungsvermerke", "Zustellungsvermerk", Sub(f, s)
                                                                                                                                               ' Besides the name, the group field is filled with a
                                                                                                                                               ' fixed value for every new row.
                                                                                                                                               E.Eingabe(f.txbZustellungsvermerk, s)
                                                                                                                                               E.Eingabe(f.txbGruppe, "VF")
                                                                                                                                           End Sub)}

    ''' <summary>Makes the row with the name the current one, as a click on it does.</summary>
    Private Shared Sub Zeile(f As Form, r As Tabelle, name As String)
        ' The grid column is found by its bound field, case-insensitively, because the displayed
        ' order and header names are not relied on.
        Dim g = Gitter(f)
        Dim c = g.Columns.Cast(Of DataGridViewColumn).First(Function(x) String.Equals(x.DataPropertyName, r.Spalte, StringComparison.OrdinalIgnoreCase))
        ' First throws if no row holds the name. The current cell is the row's first visible cell,
        ' because WinForms refuses an invisible cell as the current one.
        g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).First(Function(z) Convert.ToString(z.Cells(c.Index).Value) = name).Cells.Cast(Of DataGridViewCell).First(Function(z) z.Visible)
    End Sub

    Private Shared Sub Knopf(f As Form, name As String)
        ' Find searches nested containers too; a missing name throws on the index, and the control
        ' must be a Button.
        DirectCast(f.Controls.Find(name, True)(0), Button).PerformClick()
    End Sub

    ''' <summary>Runs tun on the main window of a started program.</summary>
    Private Shared Sub Im_Programm(tun As Action(Of Bediener, frmDataCenter))
        ' Each test starts from a freshly built database, so row counts and names such as Neu1 are
        ' not left over from another test.
        NeueDatenbank()
        Hauptfenster(Sub(dc, b) tun(b, dc))
    End Sub

    <Fact>
    Public Sub Referenztabellen_anlegen_aendern_loeschen()
        Im_Programm(
            Sub(b, dc)
                ' Raising the counter means new places get idents of 40000 or more.
                Ausfuehren("ALTER TABLE tblOrte AUTO_INCREMENT = 40000") ' places beyond the tinyint and smallint ranges
                ' Each table follows the same order: insert two rows, rename the second to
                ' Name(3), then in a second opening delete the first.
                For Each r In Alle
                    r.Oeffne(b, Sub(f)
                                    For i = 1 To 2
                                        Knopf(f, "btnInsert")
                                        r.Fuellen(f, r.Name(i))
                                        If i = 1 Then ' the first save finds the table away: the error is shown and the row is kept to save again
                                            ' OhneTabelle renames the table to its name plus Weg
                                            ' only for this click, and back afterwards, so the
                                            ' program's insert fails once.
                                            OhneTabelle(r.Tabelle, Sub() Knopf(f, "btnOK"))
                                            Assert.EndsWith("Anlegen eines Datensatzes nicht möglich", E.Gezeigt(b))
                                        End If
                                        ' For the first row this second OK saves the row kept
                                        ' after the failure; for the second it is the only save.
                                        Knopf(f, "btnOK")
                                    Next
                                    ' The second row is renamed in place to Name(3), so after this
                                    ' step Name(2) should be gone from the table.
                                    Zeile(f, r, r.Name(2))
                                    r.Fuellen(f, r.Name(3))
                                    Knopf(f, "btnOK")
                                End Sub)
                    ' The click opens the form, and the handler registered just before runs on it.
                    r.Menue(dc).PerformClick()
                    r.Oeffne(b, Sub(f)
                                    Zeile(f, r, r.Name(1))
                                    Knopf(f, "btnDelete")
                                    Knopf(f, "btnOK")
                                End Sub)
                    r.Menue(dc).PerformClick()
                    ' The first row deleted (DelFlag), the second changed, the choice lists (modDB's pools) anew, and no message
                    Dim pool = From ds In {modDB.dsCrossRefAdressen, modDB.dsCrossRefArtikel, modDB.dsCrossRefZusatz}, t In ds.Tables.Cast(Of DataTable)
                               Where t.Columns.Contains(r.Spalte) From z In t.Rows.Cast(Of DataRow) Select Convert.ToString(z(r.Spalte))
                    ' SUM over a comparison counts matching rows. Expected: Name(1) once with
                    ' DelFlag 1, Name(2) not at all, Name(3) once and not deleted. The pools hold
                    ' Name(3) but not Name(1). E.Gezeigt adds nothing when no message was shown.
                    Assert.Equal(r.Tabelle & " 1,0,1 True False", r.Tabelle & " " & CStr(Wert($"SELECT CONCAT(SUM({r.Spalte} = @p0 AND DelFlag = 1), ',', SUM({r.Spalte} = @p1), ',', " &
                                                                   $"SUM({r.Spalte} = @p2 AND DelFlag = 0)) FROM {r.Tabelle}", r.Name(1), r.Name(2), r.Name(3))) & " " &
                                 pool.Contains(r.Name(3)) & " " & pool.Contains(r.Name(1)) & E.Gezeigt(b))
                Next
            End Sub)
    End Sub

    ''' <summary>An edit in the detail fields that is pending when Insert is pressed is kept, whether the new row is saved or discarded.</summary>
    <Fact>
    Public Sub Aenderung_vor_dem_Einfuegen_bleibt()
        ' Steps per table: Name(1) is saved, then overwritten by Name(3) just before Insert;
        ' Name(2) is inserted and saved, then overwritten by Name(4) before an Insert that is
        ' cancelled. Only Name(3) and Name(4) should remain.
        Im_Programm(
            Sub(b, dc)
                For Each r In Alle
                    r.Oeffne(b, Sub(f)
                                    Knopf(f, "btnInsert")
                                    r.Fuellen(f, r.Name(1))
                                    Knopf(f, "btnOK")
                                    r.Fuellen(f, r.Name(3))
                                    Knopf(f, "btnInsert")
                                    r.Fuellen(f, r.Name(2))
                                    Knopf(f, "btnOK")
                                    Zeile(f, r, r.Name(2))
                                    r.Fuellen(f, r.Name(4))
                                    Knopf(f, "btnInsert")
                                    Knopf(f, "btnAbbrechen")
                                    Knopf(f, "btnOK")
                                End Sub)
                    r.Menue(dc).PerformClick()
                    ' GROUP_CONCAT sorts the names found among the four, so the expected text is
                    ' Name(3),Name(4) in that order, e.g. Neu3,Neu4.
                    Assert.Equal(r.Tabelle & " " & r.Name(3) & "," & r.Name(4), r.Tabelle & " " & CStr(Wert($"SELECT GROUP_CONCAT({r.Spalte} ORDER BY {r.Spalte}) FROM {r.Tabelle} " &
                                                                                           $"WHERE {r.Spalte} IN (@p0, @p1, @p2, @p3)", r.Name(1), r.Name(2), r.Name(3), r.Name(4))))
                Next
            End Sub)
    End Sub

    ''' <summary>The visible fields in c (no labels), at any depth.</summary>
    Private Shared Function Felder(c As Control) As IEnumerable(Of Control)
        ' Containers with children are replaced by their visible children, so the result holds
        ' only leaf fields, and a hidden container hides its whole subtree.
        Return c.Controls.Cast(Of Control).Where(Function(k) k.Visible AndAlso Not TypeOf k Is Label).SelectMany(Function(k) If(k.HasChildren, Felder(k), {k}))
    End Function

    ''' <summary>On a first open each form shows the fields of its detail box whole, under the grid, and a second open keeps the
    ''' distance the first close stored.</summary>
    <Fact>
    Public Sub Referenztabellen_zeigen_beim_ersten_Oeffnen_ihre_Einzelheiten()
        Im_Programm(
            Sub(b, dc)
                Dim ergebnis As New List(Of String)
                For Each r In Alle
                    Dim d = 0
                    For i = 1 To 2
                        r.Oeffne(b, Sub(f)
                                        ' The splitter between grid and detail box; its distance
                                        ' on the first opening is kept in d for comparing with the
                                        ' second.
                                        Dim s = DirectCast(f.Controls.Find("scDGV__Daten", True)(0), SplitContainer).SplitterDistance
                                        ' True when every field lies whole inside each parent's
                                        ' client area. The second value is always True on the
                                        ' first opening, because d is still 0, and afterwards
                                        ' needs the same distance as before.
                                        ergebnis.Add(r.Tabelle & " " & Felder(f.Controls.Find("panDaten", True)(0)).All(AddressOf Lesbar) & " " & (d = 0 OrElse s = d))
                                        d = s
                                        Knopf(f, "btnOK")
                                    End Sub)
                        r.Menue(dc).PerformClick()
                    Next
                Next
                ' Every table is expected twice with both checks true, once per opening.
                Assert.Equal(String.Join(vbLf, Alle.SelectMany(Function(x) {x.Tabelle & " True True", x.Tabelle & " True True"})), String.Join(vbLf, ergebnis))
            End Sub)
    End Sub

    ''' <summary>Each form whose code checks it refuses an empty name and a name it holds already (Mahntexte checks neither).</summary>
    <Fact>
    Public Sub Referenztabellen_lehnen_leeren_und_doppelten_Namen_ab()
        Im_Programm(
            Sub(b, dc)
                Dim ergebnis As New List(Of String)
                ' Forms without a Pruefung are skipped both here and in the expected list, so both
                ' lists stay the same length.
                For Each r In Alle.Where(Function(x) x.Pruefung IsNot Nothing)
                    ' The row count before this table's steps; only the difference is compared, so
                    ' existing rows do not matter.
                    Dim vorher = CInt(Wert("SELECT COUNT(*) FROM " & r.Tabelle))
                    Dim m As New List(Of String)
                    r.Oeffne(b, Sub(f)
                                    Knopf(f, "btnInsert")
                                    r.Fuellen(f, r.Name(1))
                                    Knopf(f, "btnOK")
                                    Knopf(f, "btnInsert")
                                    ' Into one pending new row, first an empty name and then the
                                    ' name just saved are typed; the message for each attempt is
                                    ' recorded in order.
                                    For Each name In {"", r.Name(1)}
                                        r.Fuellen(f, name)
                                        Knopf(f, "btnOK")
                                        m.Add(E.Gezeigt(b))
                                    Next
                                    ' Both cancels are pressed so the refused new row is discarded
                                    ' before the form is left.
                                    Knopf(f, "btnAbbrechen")
                                    Knopf(f, "btnAbbrechen")
                                End Sub)
                    r.Menue(dc).PerformClick()
                    ' Messages are matched by the words they contain, not by their full text. The
                    ' count difference is 1 when only the first Name(1) was saved.
                    ergebnis.Add(r.Tabelle & " " & Text.RegularExpressions.Regex.IsMatch(m(0), "leer|nicht vorhanden") & " " &
                                 Text.RegularExpressions.Regex.IsMatch(m(1), "vorhanden|mehrfach") & " " & (CInt(Wert("SELECT COUNT(*) FROM " & r.Tabelle)) - vorher))
                Next
                ' The expected text for each table is its name followed by its Pruefung, e.g.
                ' tblTitel True True 1.
                Assert.Equal(String.Join(vbLf, Alle.Where(Function(x) x.Pruefung IsNot Nothing).Select(Function(x) x.Tabelle & " " & x.Pruefung)), String.Join(vbLf, ergebnis))
            End Sub)
    End Sub

    ''' <summary>A title added in its form is at once a choice of the customer card (modDB's pools), and the card keeps it.</summary>
    <Fact>
    Public Sub Neuer_Titel_in_der_Wahlliste_der_Kundenkarte()
        Im_Programm(
            Sub(b, dc)
                ' The first OK saves the new title and the second finishes the form, so that its
                ' menu click below returns.
                b.Wenn(Of frmTitel)(Sub(f)
                                        Knopf(f, "btnInsert")
                                        E.Eingabe(f.txbTitel, "Prof. Dr.")
                                        Knopf(f, "btnOK")
                                        Knopf(f, "btnOK")
                                    End Sub)
                dc.mstDC_RefTab_miTitel.PerformClick()
                ' Opens the address list in the main window; the new card below is opened from its
                ' context menu.
                Klick(dc, "Stammdaten", "Adressen")
                b.Wenn(Of frmAdressenSng)(Sub(f)
                                              E.Eingabe(f._01txbAdressennummer, "K100")
                                              E.Eingabe(f.txbName, "Müller")
                                              ' The title is chosen from the card's list, which
                                              ' passes only if the pools already hold the title
                                              ' saved above.
                                              E.Wahl(f.cbTitel, "Prof. Dr.")
                                              E.Wahl(f.cbAdressStatus, "Aktiv")
                                              f.btnOK.PerformClick()
                                          End Sub)
                ' Clicking New opens the card that the handler above fills and confirms with OK.
                dc.cmstDaten_miNeu.PerformClick()
                ' The join checks that the saved address points at the new title's ident, not
                ' merely that a title exists.
                Assert.Equal("Prof. Dr.", Wert("SELECT t.Titel FROM tblAdressen a JOIN tblTitel t ON t.TitelIdent = a.TitelIdent WHERE a.Adressennummer = 'K100'"))
            End Sub)
    End Sub

    ''' <summary>Letter closings and journal texts are kept without the blanks before them (their LostFocus handlers).</summary>
    <Fact>
    Public Sub Briefgruss_und_Journaltext_ohne_Leerzeichen()
        Im_Programm(
            Sub(b, dc)
                ' Only the two tables whose forms trim leading blanks in a LostFocus handler.
                For Each r In Alle.Where(Function(x) x.Tabelle = "tblBriefgruesse" OrElse x.Tabelle = "tblJournalTexte")
                    r.Oeffne(b, Sub(f)
                                    Knopf(f, "btnInsert")
                                    ' The short field of the letter closing gets two leading
                                    ' blanks too, because Kurz keeps them.
                                    r.Fuellen(f, "  Neu1")
                                    ' Find returns nothing for names the current form lacks, so
                                    ' only the form's own fields get the event.
                                    For Each c In {"txbBriefgrussKBZ", "txbBriefgruss", "txbJournalText"}.SelectMany(Function(n) f.Controls.Find(n, True))
                                        ' Invokes the protected OnLostFocus, which raises
                                        ' LostFocus and runs the trimming handlers without moving
                                        ' the focus.
                                        GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
                                    Next
                                    Knopf(f, "btnOK")
                                    Knopf(f, "btnOK")
                                End Sub)
                    r.Menue(dc).PerformClick()
                    ' Exactly one row must hold the name without its leading blanks.
                    Assert.Equal(r.Tabelle & " 1", r.Tabelle & " " & CStr(Wert($"SELECT COUNT(*) FROM {r.Tabelle} WHERE {r.Spalte} = 'Neu1'")))
                Next
            End Sub)
    End Sub
End Class
