' Exercises notes, follow-ups (tblWiedervorlagen) and the rich-text editor through their forms,
' with each test starting from NeueDatenbank. Notizen and Wiedervorlagen flatten the tables into
' one string that a single Assert can compare. Menue, the two Waehle overloads and Datei reach
' context menus, pick lists and the file dialog through reflection or a timer, the way a mouse
' would. Hauptfenster runs the scenario in the main window and returns the texts shown, which the
' tests search for expected or unexpected messages. Deletion through the forms shows up in the
' dumps as DelFlag 1 or as a cleared reference.
Imports ElroNix
Imports System.Reflection

''' <summary>Notes, follow-ups and the rich-text editor, from an empty database.</summary>
Public Class NotizenTests

    ''' <summary>
    ''' One entry per note, Kurznotiz|DelFlag|AdressenIdent|ArtikelIdent|LieferantenIdent, in ident
    ''' order and joined by '; '; for example Zweite|0|0|1|1 is a note tied only to article 1 and
    ''' supplier 1.
    ''' </summary>
    Private Shared Function Notizen() As String
        Return CStr(Wert("SELECT GROUP_CONCAT(CONCAT_WS('|', Kurznotiz, DelFlag, AdressenIdent, ArtikelIdent, LieferantenIdent) ORDER BY NotizenIdent SEPARATOR '; ') FROM tblNotizen"))
    End Function

    ''' <summary>
    ''' CONCAT_WS skips NULL columns, so a seeded follow-up without Status yields eight fields,
    ''' Anrufen|0|1|2|date|2|1|sa, while one saved through the form has Nicht angefangen before sa.
    ''' </summary>
    Private Shared Function Wiedervorlagen() As String
        Return CStr(Wert("SELECT GROUP_CONCAT(CONCAT_WS('|', Kurzbeschreibung, DelFlag, VerweisIdent, VerweisbasisIdent, DATE(StdAnzeigeDatum), PrioIdent, " &
                         "VerantwortlicherIdent, Status, DatenAnlageVon) ORDER BY WiedervorlageIdent SEPARATOR '; ') FROM tblWiedervorlagen"))
    End Function

    ''' <summary>A customer K100 with a note and its follow-up, and a global note.</summary>
    Private Shared Sub KundeMitNotizUndWiedervorlage()
        Ausfuehren("INSERT INTO tblAdressen (AdressenNummer, Adresse) VALUES ('K100', 'Meier')")
        Ausfuehren("INSERT INTO tblNotizen (AdressenIdent, ArtikelIdent, LieferantenIdent, Kurznotiz) VALUES (1, 0, 0, 'Kundennotiz'), (0, 0, 0, 'Global')")
        ' The follow-up refers to customer K100 (VerweisIdent 1, basis 2), and Today fills @p0, so
        ' it is due today.
        Ausfuehren("INSERT INTO tblWiedervorlagen (VerweisIdent, VerweisNummer, VerweisbasisIdent, StammIdent, StdAnzeigeDatum, Kurzbeschreibung, " &
                   "VerantwortlicherIdent, PrioIdent, DatenAnlageVon) VALUES (1, 'K100', 2, 1, @p0, 'Anrufen', 1, 2, 'sa')", Today)
    End Sub

    ''' <summary>Opens and closes c's context menu as a right-click does under Mono (it names the control first), so
    ''' that its Opening sets the items up.</summary>
    Private Shared Sub Menue(c As Control)
        ' SetSourceControl is non-public, so it is called through reflection; it gives the menu's
        ' Opening handlers a SourceControl to read. Show and then Close run Opening once, and the
        ' Enabled states it leaves are what later asserts and PerformClick calls see.
        GetType(ContextMenuStrip).GetMethod("SetSourceControl", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c.ContextMenuStrip, {c})
        c.ContextMenuStrip.Show(c, New Drawing.Point(5, 5))
        c.ContextMenuStrip.Close()
    End Sub

    ''' <summary>Right-click on a note's list: the pick list opens and its first entry is taken.</summary>
    Private Shared Sub Waehle(Of T As Form)(b As Bediener, cb As ComboBox)
        ' The pick list's handler is registered before the right-click and finds btnUebernehmen by
        ' name anywhere in the form, so any pick list with such a button fits; (0) throws if there
        ' is none.
        b.Wenn(Of T)(Sub(s) CType(s.Controls.Find("btnUebernehmen", True)(0), Button).PerformClick())
        ' OnMouseDown is protected, so it is raised through reflection with the right button at
        ' (2,2); the combo box's own handler then opens pick list T.
        GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(cb, {New MouseEventArgs(MouseButtons.Right, 1, 2, 2, 0)})
    End Sub

    ''' <summary>Clicks item i of c's context menu (ToolStrip.OnItemClicked, as a mouse click does).</summary>
    Private Shared Sub Waehle(c As Control, i As Integer)
        ' Menue runs first so that SourceControl and the items' Enabled states are set as on a
        ' real right-click.
        Menue(c)
        ' i indexes Items, separators included; in the note text boxes index 3 copies the
        ' selection to the clipboard, as the tests below show.
        GetType(ToolStrip).GetMethod("OnItemClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c.ContextMenuStrip, {New ToolStripItemClickedEventArgs(c.ContextMenuStrip.Items(i))})
    End Sub

    ''' <summary>Answers the next file dialog (Mono's own form) with pfad.</summary>
    Private Shared Sub Datei(pfad As String)
        ' A WinForms timer ticks on the UI thread, so it keeps running while the dialog's modal
        ' loop holds the menu click that opened it; Datei is therefore called before that click.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Visible AndAlso x.GetType().Name = "DialogForm")
                               ' Until the dialog is visible a tick does nothing, and polling goes
                               ' on every 100 ms.
                               If f Is Nothing Then Return
                               ' Disposed at once so that it answers only this one dialog; each
                               ' later Datei call sets up its own timer.
                               t.Dispose()
                               ' The editable combo box takes the file name, and the AcceptButton
                               ' then confirms it.
                               f.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = pfad
                               DirectCast(f.AcceptButton, Button).PerformClick()
                           End Sub
        t.Start()
    End Sub

    <Fact>
    Public Sub Globale_Notizen_anlegen_aendern_kopieren_loeschen()
        NeueDatenbank()
        Dim m = Hauptfenster(
            Sub(dc, b)
                b.Wenn(Of frmNotizenSMMulti)(
                    Sub(uv)
                        ' The blank third entry is refused with the empty-note message, so its
                        ' form stays open and is cancelled; only Erste and Zweite are saved.
                        For Each k In {"Erste", "Zweite", " "}
                            b.Wenn(Of frmNotizenGlobalSng)(Sub(g)
                                                              g.txbKurzNotiz.Text = k
                                                              g.rtbNotiz.Text = k & " lang"
                                                              g.btnOK.PerformClick()
                                                              If g.Visible Then g.btnAbbrechen.PerformClick()
                                                          End Sub)
                            uv.cmstNotizen_miNeu.PerformClick()
                        Next
                        ' Handles miBearbeiten on the first row, which is current by default: the
                        ' long text round-trips, and context item 3 copies the selected short
                        ' text.
                        b.Wenn(Of frmNotizenGlobalSng)(Sub(g)
                                                          Assert.Equal("Erste lang", g.rtbNotiz.Text.TrimEnd())
                                                          g.txbKurzNotiz.SelectAll()
                                                          Waehle(g.txbKurzNotiz, 3)
                                                          Assert.Equal("Erste", Clipboard.GetText())
                                                          g.txbKurzNotiz.Text = "Erste geändert"
                                                          g.btnOK.PerformClick()
                                                      End Sub)
                        uv.cmstNotizen_miBearbeiten.PerformClick()
                        ' Row 1 is Zweite; the copy below duplicates it, and the delete then flags
                        ' the original.
                        uv.dgvNotizen.CurrentCell = uv.dgvNotizen.Rows(1).Cells("KurzNotiz")
                        b.Wenn(Of frmNotizenGlobalSng)(Sub(g) g.btnOK.PerformClick())
                        uv.cmstNotizen_miKopieren.PerformClick()
                        b.Wenn(Of frmNotizenGlobalSng)(Sub(g) g.btnOK.PerformClick())
                        uv.cmstNotizen_miLoeschen.PerformClick()
                        ' After the copy and the delete the list still shows two entries, the
                        ' edited first note and the copy of Zweite.
                        Assert.Equal({"Erste geändert", "Zweite"}, uv.dgvNotizen.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("KurzNotiz").Value))
                        ' The search term filters the list down to the single note that contains
                        ' it.
                        uv.txbSuchbegriff.Text = "geä"
                        Assert.Equal(1, uv.dgvNotizen.Rows.Count)
                        uv.Close()
                    End Sub)
                dc.mstDC_Zusatzinfo_miNotizenGlobal.PerformClick()
            End Sub)
        Assert.Contains(m, Function(t) t.StartsWith("Die Kurznotiz darf nicht leer sein!"))
        ' Every shown text is a Kurznotiz message or the exit question, so neither copy nor delete
        ' shows another message.
        Assert.All(m, Sub(t) Assert.True(t.StartsWith("Die Kurznotiz") OrElse t = "Die Anwendung schließen?", t))
        ' Idents 1 to 3: the deleted original Zweite stays with DelFlag 1, its copy has DelFlag 0,
        ' and global notes carry no reference ident.
        Assert.Equal("Erste geändert|0|0|0|0; Zweite|1|0|0|0; Zweite|0|0|0|0", Notizen())
        ' Every note, new or copied, records sa as its creator.
        Assert.Equal("sa", Wert("SELECT DISTINCT DatenAnlageVon FROM tblNotizen"))
    End Sub

    <Fact>
    Public Sub Notizen_zu_Kunde_und_Lieferant_mit_Auswahllisten_und_Wiedervorlage()
        NeueDatenbank()
        Ausfuehren("INSERT INTO tblAdressen (AdressenNummer, Adresse) VALUES ('K100', 'Meier')")
        Ausfuehren("INSERT INTO tblArtikel (Artikelnummer, Artikelbezeichnung1) VALUES ('A1', 'Schraube')")
        Ausfuehren("INSERT INTO tblLieferanten (LieferantenNummer, Adresse) VALUES ('L1', 'Lief')")
        Dim m = Hauptfenster(
            Sub(dc, b)
                Klick(dc, "Stammdaten", "Adressen")
                b.Wenn(Of frmAdressenSng)(
                    Sub(a)
                        ' The notes grid sits on the Notizen tab inside Zusatzinfos, so both tabs
                        ' are selected first.
                        a.tcAlleZusatzdaten.SelectedTab = a.tpZusatzinfos
                        a.tcZusatzinfos.SelectedTab = a.tpNotizen
                        For Each k In {"", "Erste", "Zweite"}
                            b.Wenn(Of frmNotizenSng)(Sub(n)
                                                         ' Inside a customer's card the note is fixed to that
                                                         ' customer, so its address box is disabled.
                                                         Assert.False(n.cbAdressennummer.Enabled)
                                                         n.txbKurzNotiz.Text = k
                                                         ' Only the second note gets an article and a
                                                         ' supplier, each taken as the first entry of its
                                                         ' pick list.
                                                         If k = "Zweite" Then
                                                             Waehle(Of frmArtikelSMMulti)(b, n.cbArtikelnummer)
                                                             Waehle(Of frmLieferantenSMMulti)(b, n.cbLieferantennummer)
                                                         End If
                                                         n.btnOK.PerformClick()
                                                         ' Cancels the form that stays open when the empty
                                                         ' short text is refused.
                                                         If n.Visible Then n.btnAbbrechen.PerformClick()
                                                     End Sub)
                            a.cmstNotizen_miNeu.PerformClick()
                        Next
                        ' Row 0 is Erste: it is edited, gets a follow-up through miWVSetzen and is
                        ' copied; then row 1, Zweite, is deleted.
                        a.dgvNotizen.CurrentCell = a.dgvNotizen.Rows(0).Cells("NOZ_Kurznotiz")
                        b.Wenn(Of frmNotizenSng)(Sub(n)
                                                     n.txbKurzNotiz.Text = "Erste geändert"
                                                     n.btnOK.PerformClick()
                                                 End Sub)
                        a.cmstNotizen_miBearbeiten.PerformClick()
                        b.Wenn(Of frmWiedervorlagenSng)(Sub(w) w.btnOK.PerformClick())
                        a.cmstNotizen_miWVSetzen.PerformClick()
                        b.Wenn(Of frmNotizenSng)(Sub(n) n.btnOK.PerformClick())
                        a.cmstNotizen_miKopieren.PerformClick()
                        a.dgvNotizen.CurrentCell = a.dgvNotizen.Rows(1).Cells("NOZ_Kurznotiz")
                        b.Wenn(Of frmNotizenSng)(Sub(n) n.btnOK.PerformClick())
                        a.cmstNotizen_miLoeschen.PerformClick()
                        ' Erste geändert and its copy remain, and Zweite is no longer listed for
                        ' this customer.
                        Assert.Equal(2, a.dgvNotizen.Rows.Count)
                        a.Close()
                    End Sub)
                ' Opens the customer card selected in the overview, which runs the frmAdressenSng
                ' handler above.
                dc.subAufruf("EDIT")
                Klick(dc, "Stammdaten", "Lieferanten")
                ' In a supplier's card the address box is usable, so the pick list puts customer 1
                ' on the new note.
                b.Wenn(Of frmLieferantenSng)(
                    Sub(a)
                        b.Wenn(Of frmNotizenSng)(Sub(n)
                                                     n.txbKurzNotiz.Text = "Zum Lieferanten"
                                                     Waehle(Of frmAdressenSMMulti)(b, n.cbAdressennummer)
                                                     n.btnOK.PerformClick()
                                                 End Sub)
                        a.cmstNotizen_miNeu.PerformClick()
                        a.Close()
                    End Sub)
                dc.subAufruf("EDIT")
            End Sub)
        Assert.Contains(m, Function(t) t.StartsWith("Die Kurznotiz darf nicht leer sein!"))
        ' The second note, deleted at the customer, stays with the article and the supplier
        Assert.Equal("Erste geändert|0|1|0|0; Zweite|0|0|1|1; Erste geändert|0|1|0|0; Zum Lieferanten|0|1|0|1", Notizen())
        ' The follow-up took over the note's short text and refers to customer K100 with ident 1
        ' and basis 2.
        Assert.Equal("Erste geändert|0|1|2|K100|1", Wert("SELECT CONCAT_WS('|', Kurzbeschreibung, DelFlag, VerweisIdent, VerweisbasisIdent, VerweisNummer, StammIdent) FROM tblWiedervorlagen"))
    End Sub

    <Fact>
    Public Sub Notizen_Uebersicht_zeigt_aendert_und_kopiert()
        NeueDatenbank()
        KundeMitNotizUndWiedervorlage()
        Ausfuehren("INSERT INTO tblArtikel (Artikelnummer, Artikelbezeichnung1) VALUES ('A1', 'Schraube')")
        Ausfuehren("INSERT INTO tblLieferanten (LieferantenNummer, Adresse) VALUES ('L1', 'Lief')")
        ' The third note, ident 3, is tied to article 1 and supplier 1 but to no customer, so its
        ' Adressennummer cell stays empty.
        Ausfuehren("INSERT INTO tblNotizen (AdressenIdent, ArtikelIdent, LieferantenIdent, Kurznotiz) VALUES (0, 1, 1, 'Artikel beim Lieferanten')")
        Dim gezeigt As New List(Of String)
        Dim m = Hauptfenster(
            Sub(dc, b)
                Klick(dc, "Referenzen", "Notizen")
                Dim g = Gitter(dc)
                ' Row 0 is the customer note; opened from the overview, its customer is fixed as
                ' well.
                b.Wenn(Of frmNotizenSng)(Sub(n)
                                             Assert.False(n.cbAdressennummer.Enabled)
                                             n.txbKurzNotiz.Text = "Kundennotiz geändert"
                                             n.btnOK.PerformClick()
                                         End Sub)
                dc.subAufruf("EDIT")
                ' The grid reloads after the save and shows the new short text in row 0.
                Assert.Equal("Kundennotiz geändert", g.Rows(0).Cells("KurzNotiz").Value)
                ' Copies the customer number of the selected row.
                dc.cmstDataCenterNotizen_miZA_AdressenNr.PerformClick()
                Assert.Equal("K100", Clipboard.GetText())
                ' The global note offers only the global items
                g.CurrentCell = g.Rows(1).Cells("KurzNotiz")
                Menue(g)
                Assert.False(dc.cmstDataCenterNotizen_miAdressen.Enabled)
                Assert.True(dc.cmstDataCenterNotizen_miDirektNotizGlobal.Enabled)
                ' A global note opens in its own form when EDIT is called on row 1.
                b.Wenn(Of frmNotizenGlobalSng)(Sub(n)
                                                  gezeigt.Add(n.txbKurzNotiz.Text)
                                                  n.btnAbbrechen.PerformClick()
                                              End Sub)
                dc.subAufruf("EDIT")
                ' The global-notes overview opens with the same note as its current row.
                b.Wenn(Of frmNotizenSMMulti)(Sub(n)
                                                 gezeigt.Add(n.dgvNotizen.CurrentRow.Cells("KurzNotiz").Value.ToString)
                                                 n.Close()
                                             End Sub)
                dc.cmstDataCenterNotizen_miOVNotizenGlobal.PerformClick()
                g.CurrentCell = g.Rows(2).Cells("KurzNotiz")
                Menue(g)
                b.Wenn(Of frmNotizenSng)(Sub(n)
                                             ' The combo boxes show the designation, two spaces, a
                                             ' slash and the number, for example Schraube  / A1.
                                             gezeigt.Add(n.cbArtikelnummer.Text & " " & n.cbLieferantennummer.Text)
                                             n.btnAbbrechen.PerformClick()
                                         End Sub)
                dc.cmstDataCenterNotizen_miDirektNotiz.PerformClick()
                dc.cmstDataCenterNotizen_miZA_LieferantenNr.PerformClick()
                Assert.Equal("L1", Clipboard.GetText())
                ' Row 2 has no customer, so copying the chosen field shows Feld ist leer instead.
                g.CurrentCell = g.Rows(2).Cells("Adressennummer")
                dc.cmstDataCenterNotizen_miZA_WahlFeld.PerformClick()
            End Sub)
        ' Two views of the global note and one of the article and supplier note, in call order.
        Assert.Equal({"Global", "Global", "Schraube  / A1 Lief  / L1"}, gezeigt)
        Assert.Contains("Feld ist leer", m)
        ' Only the first note changed; the cancelled forms saved nothing.
        Assert.Equal("Kundennotiz geändert|0|1|0|0; Global|0|0|0|0; Artikel beim Lieferanten|0|0|1|1", Notizen())
    End Sub

    <Fact>
    Public Sub Von_anderen_geloeschte_Notizen_gehen_aus_den_Listen()
        NeueDatenbank()
        KundeMitNotizUndWiedervorlage()
        Dim m = Hauptfenster(
            Sub(dc, b)
                Klick(dc, "Stammdaten", "Adressen")
                b.Wenn(Of frmAdressenSng)(Sub(a)
                                              a.tcAlleZusatzdaten.SelectedTab = a.tpZusatzinfos
                                              a.tcZusatzinfos.SelectedTab = a.tpNotizen
                                              ' The note is deleted while the card is open; the
                                              ' edit that follows finds it gone, shows a message
                                              ' and reloads an empty grid.
                                              Ausfuehren("DELETE FROM tblNotizen WHERE Kurznotiz = 'Kundennotiz'")
                                              a.cmstNotizen_miBearbeiten.PerformClick()
                                              Assert.Equal(0, a.dgvNotizen.Rows.Count)
                                              a.Close()
                                          End Sub)
                dc.subAufruf("EDIT")
                b.Wenn(Of frmNotizenSMMulti)(Sub(uv)
                                                 ' The same happens for the global list, where every
                                                 ' note is removed before the edit.
                                                 Ausfuehren("DELETE FROM tblNotizen")
                                                 uv.cmstNotizen_miBearbeiten.PerformClick()
                                                 Assert.Equal(0, uv.dgvNotizen.Rows.Count)
                                                 uv.Close()
                                             End Sub)
                dc.mstDC_Zusatzinfo_miNotizenGlobal.PerformClick()
                Klick(dc, "Referenzen", "Notizen")
                ' The DataCenter's notes overview, loaded afresh, is empty too.
                Assert.Equal(0, Gitter(dc).Rows.Count)
            End Sub)
        ' The only texts shown are the already-deleted notices and the exit question.
        Assert.All(m, Sub(t) Assert.True(t.StartsWith("Die Informationen wurden bereits") OrElse t = "Die Anwendung schließen?", t))
    End Sub

    <Fact>
    Public Sub Wiedervorlagen_anlegen_aendern_kopieren_loeschen()
        NeueDatenbank()
        ' DATE() in the dump yields yyyy-MM-dd, and new follow-ups are due tomorrow by default.
        Dim morgen = Today.AddDays(1).ToString("yyyy-MM-dd")
        Dim m = Hauptfenster(
            Sub(dc, b)
                b.Wenn(Of frmWiedervorlagenSMMulti)(
                    Sub(uv)
                        ' The empty third entry is refused and its form cancelled, which leaves
                        ' two saved follow-ups.
                        For Each k In {"Erste", "Zweite", ""}
                            b.Wenn(Of frmWiedervorlagenSng)(Sub(w)
                                                               Assert.True(w.txbKurzbeschreibung.Enabled)
                                                               w.txbKurzbeschreibung.Text = k
                                                               w.dtpEndeDatum.Value = Today.AddDays(30)
                                                               w.btnOK.PerformClick()
                                                               If w.Visible Then w.btnAbbrechen.PerformClick()
                                                           End Sub)
                            uv.cmstWV_miNeu.PerformClick()
                        Next
                        b.Wenn(Of frmWiedervorlagenSng)(Sub(w)
                                                           Assert.Equal("sa", w.txbDatenAnlageVon.Text)
                                                           ' The form shows dates as dd.MM.yyyy, and the
                                                           ' display date defaults to tomorrow.
                                                           Assert.Equal(Today.AddDays(1).ToString("dd.MM.yyyy"), w.dtxbStdAnzeigeDatum.Text)
                                                           w.txbKurzbeschreibung.Text = "Erste geändert"
                                                           ' Priority index 2 is stored as PrioIdent 3, while
                                                           ' the follow-ups left untouched keep 1.
                                                           w.cbPrioritaet.SelectedIndex = 2
                                                           ' Erledigt is saved as 1, but Status stays Nicht
                                                           ' angefangen, as the dump shows.
                                                           w.chbErledigt.Checked = True
                                                           w.btnOK.PerformClick()
                                                       End Sub)
                        uv.cmstWV_miBearbeiten.PerformClick()
                        ' Row 1 is Zweite: it is copied, and then the original is deleted, which
                        ' only flags it.
                        uv.dgvWV.CurrentCell = uv.dgvWV.Rows(1).Cells("Kurzbeschreibung")
                        b.Wenn(Of frmWiedervorlagenSng)(Sub(w) w.btnOK.PerformClick())
                        uv.cmstWV_miKopieren.PerformClick()
                        b.Wenn(Of frmWiedervorlagenSng)(Sub(w) w.btnOK.PerformClick())
                        uv.cmstWV_miLoeschen.PerformClick()
                        Assert.Equal(2, uv.dgvWV.Rows.Count)
                        uv.txbSuchbegriff.Text = "geä"
                        Assert.Equal(1, uv.dgvWV.Rows.Count)
                        uv.Close()
                    End Sub)
                dc.mstDC_Zusatzinfo_miWiedervorlagen.PerformClick()
                Klick(dc, "Referenzen", "Wiedervorlagen")
                ' The DataCenter list also shows only the two follow-ups that were not deleted.
                Assert.Equal(2, Gitter(dc).Rows.Count)
            End Sub)
        Assert.Contains(m, Function(t) t.StartsWith("Die Kurzbeschreibung darf nicht leer sein!"))
        Assert.All(m, Sub(t) Assert.True(t.StartsWith("Die Kurzbeschreibung") OrElse t = "Die Anwendung schließen?", t))
        Assert.Equal($"Erste geändert|0|0|0|{morgen}|3|1|Nicht angefangen|sa; Zweite|1|0|0|{morgen}|1|1|Nicht angefangen|sa; " &
                     $"Zweite|0|0|0|{morgen}|1|1|Nicht angefangen|sa", Wiedervorlagen())
        Assert.Equal("1,0,0", Wert("SELECT GROUP_CONCAT(Erledigt ORDER BY WiedervorlageIdent) FROM tblWiedervorlagen"))
        ' The end date of the new ones and of the copy is saved
        Dim ende = Today.AddDays(30).ToString("yyyy-MM-dd")
        ' All three rows, the deleted original included, kept today plus 30 days as their end
        ' date.
        Assert.Equal($"{ende},{ende},{ende}", Wert("SELECT GROUP_CONCAT(DATE(EndeDatum) ORDER BY WiedervorlageIdent) FROM tblWiedervorlagen"))
    End Sub

    <Fact>
    Public Sub Wiedervorlage_zur_globalen_Notiz_und_das_Kontextmenue_der_Uebersicht()
        NeueDatenbank()
        KundeMitNotizUndWiedervorlage()
        Ausfuehren("INSERT INTO tblArtikel (Artikelnummer, Artikelbezeichnung1) VALUES ('A1', 'Schraube')")
        Ausfuehren("INSERT INTO tblNotizen (AdressenIdent, ArtikelIdent, LieferantenIdent, Kurznotiz) VALUES (0, 1, 0, 'Artikelnotiz')")
        ' A second follow-up, Nachbestellen, refers to article A1 (VerweisIdent 3, basis 1) and is
        ' due in two days.
        Ausfuehren("INSERT INTO tblWiedervorlagen (VerweisIdent, VerweisNummer, VerweisbasisIdent, StammIdent, StdAnzeigeDatum, Kurzbeschreibung, " &
                   "VerantwortlicherIdent, PrioIdent, DatenAnlageVon) VALUES (3, 'A1', 1, 1, @p0, 'Nachbestellen', 1, 2, 'sa')", Today.AddDays(2))
        ' Filled inside the handlers and checked after the main window has closed.
        Dim karte = 0, notiz = "", artikel = ""
        Hauptfenster(
            Sub(dc, b)
                b.Wenn(Of frmNotizenSMMulti)(Sub(uv)
                                                 b.Wenn(Of frmWiedervorlagenSng)(Sub(w)
                                                                                    ' Set from the global-notes list, the follow-up's
                                                                                    ' reference basis reads Globale Notiz.
                                                                                    Assert.Equal("Globale Notiz", w.cbVerweisbasis.Text)
                                                                                    w.btnOK.PerformClick()
                                                                                End Sub)
                                                 uv.cmstNotizen_miWVSetzen.PerformClick()
                                                 uv.Close()
                                             End Sub)
                dc.mstDC_Zusatzinfo_miNotizenGlobal.PerformClick()
                Klick(dc, "Referenzen", "Wiedervorlagen")
                ' Row 0 is the customer follow-up due today: its number K100 is copied, then the
                ' customer's card and its note are opened.
                Menue(Gitter(dc))
                dc.cmstDCWV_miCopyWVNr.PerformClick()
                Assert.Equal("K100", Clipboard.GetText())
                b.Wenn(Of frmAdressenSng)(Sub(a)
                                              karte = a.AdressenIdent
                                              a.Close()
                                          End Sub)
                dc.cmstDCWV_miNotizOverAdr.PerformClick()
                b.Wenn(Of frmNotizenSng)(Sub(n)
                                             notiz = n.txbKurzNotiz.Text
                                             n.btnAbbrechen.PerformClick()
                                         End Sub)
                dc.cmstDCWV_miDirektanzeigeNotiz.PerformClick()
                ' The follow-up of the global note: its note, then it is parted from the note
                Gitter(dc).CurrentCell = Gitter(dc).Rows(1).Cells("Kurzbeschreibung")
                Menue(Gitter(dc))
                b.Wenn(Of frmWiedervorlagenSng)(Sub(w)
                                                   b.Wenn(Of frmNotizenGlobalSng)(Sub(g)
                                                                                     notiz &= "+" & g.txbKurzNotiz.Text
                                                                                     g.btnAbbrechen.PerformClick()
                                                                                 End Sub)
                                                   ' Opens the global note first; NotizTrennen then
                                                   ' drops the link, which the dump shows as
                                                   ' VerweisIdent 0 and basis 0.
                                                   w.cmstWVNotizen_miDirektAnsichtNotizGlobal.PerformClick()
                                                   w.cmstWVNotizen_miNotizTrennen.PerformClick()
                                                   w.btnOK.PerformClick()
                                               End Sub)
                dc.cmstDCWV_miDirektanzeige.PerformClick()
                ' The follow-up of the article note shows its article
                Gitter(dc).CurrentCell = Gitter(dc).Rows(2).Cells("Kurzbeschreibung")
                Menue(Gitter(dc))
                b.Wenn(Of frmArtikelSng)(Sub(a)
                                             artikel = a.ArtikelNummer
                                             a.btnCancel.PerformClick()
                                         End Sub)
                dc.cmstDCWV_miNotizOverArt.PerformClick()
            End Sub)
        ' The address card opened for K100 has ident 1.
        Assert.Equal(1, karte)
        Assert.Equal("Kundennotiz+Global", notiz)
        Assert.Equal("A1", artikel)
        ' The seeded follow-ups are unchanged and lack Status, a NULL that CONCAT_WS skips; the
        ' new one is due tomorrow with priority 1.
        Assert.Equal("Anrufen|0|1|2|" & Today.ToString("yyyy-MM-dd") & "|2|1|sa; Nachbestellen|0|3|1|" & Today.AddDays(2).ToString("yyyy-MM-dd") & "|2|1|sa; Global|0|0|0|" &
                     Today.AddDays(1).ToString("yyyy-MM-dd") & "|1|1|Nicht angefangen|sa", Wiedervorlagen())
    End Sub

    <Fact>
    Public Sub Editor_sucht_ersetzt_sichert_oeffnet_und_gibt_den_Text_zurueck()
        NeueDatenbank()
        ' Fixed names in the temp folder: the .rtf and the new .txt are deleted first so that the
        ' later reads see only this run's writes, and the .txt to open is written fresh.
        Dim rtf = IO.Path.Combine(IO.Path.GetTempPath(), "ElroNixNotiz.rtf"), txt = IO.Path.ChangeExtension(rtf, "txt")
        Dim neu = IO.Path.Combine(IO.Path.GetTempPath(), "ElroNixNeu.txt")
        IO.File.Delete(rtf)
        IO.File.Delete(neu)
        IO.File.WriteAllText(txt, "Aus der Datei")
        Dim m = Hauptfenster(
            Sub(dc, b)
                b.Wenn(Of frmNotizenSMMulti)(
                    Sub(uv)
                        b.Wenn(Of frmNotizenGlobalSng)(
                            Sub(g)
                                g.txbKurzNotiz.Text = "Mit Editor"
                                g.rtbNotiz.Text = "Alt"
                                ' Double-clicking the note text further down opens this editor
                                ' with the note's text.
                                b.Wenn(Of frmRTBSng)(
                                    Sub(ed)
                                        Assert.Equal("Alt", ed.rtbGD.Text.TrimEnd())
                                        ed.rtbGD.Text = "Hallo Welt, hallo Mond"
                                        b.Wenn(Of frmRTBSuchen)(Sub(s)
                                                                   s.txbSuchtext.Text = "HALLO"
                                                                   s.btnSuchen.PerformClick()
                                                                   s.btnWeitersuchen.PerformClick()
                                                                   ' Case is ignored by default: HALLO first finds
                                                                   ' Hallo at 0, then Weitersuchen finds hallo at 12,
                                                                   ' right after the 12 characters of "Hallo Welt, ".
                                                                   Assert.Equal(12, ed.rtbGD.SelectionStart)
                                                                   s.txbSuchtext.Text = "Sonne"
                                                                   ' Changing the search text disables Weitersuchen
                                                                   ' until a new search, and Suchen on Sonne then
                                                                   ' reports that it was not found.
                                                                   Assert.False(s.btnWeitersuchen.Enabled)
                                                                   s.btnSuchen.PerformClick()
                                                                   s.Close()
                                                               End Sub)
                                        ed.tsBearbeiten_miFinden.PerformClick()
                                        ' Waits until the search window is gone before the replace
                                        ' window is opened.
                                        b.Warte(Function() Not Application.OpenForms.OfType(Of frmRTBSuchen).Any())
                                        b.Wenn(Of frmRTBSuchenErsetzen)(Sub(s)
                                                                           s.chkGrossKlein.Checked = True
                                                                           s.txbSuchtext.Text = "Hallo"
                                                                           s.txbErsetzenText.Text = "Servus"
                                                                           ' With case matched, only Hallo is replaced; the
                                                                           ' second pass ignores case and also replaces hallo.
                                                                           s.btnAlleErsetzen.PerformClick()
                                                                           Assert.Equal("Servus Welt, hallo Mond", ed.rtbGD.Text.TrimEnd())
                                                                           s.chkGrossKlein.Checked = False
                                                                           s.txbSuchtext.Text = "hallo"
                                                                           s.btnAlleErsetzen.PerformClick()
                                                                           s.Close()
                                                                       End Sub)
                                        ed.tsBearbeiten_miSuchenErsetzen.PerformClick()
                                        b.Warte(Function() Not Application.OpenForms.OfType(Of frmRTBSuchenErsetzen).Any())
                                        b.Wenn(Of frmRTBTabs)(Sub(t)
                                                                 t.nupTabStopp.Text = "20"
                                                                 t.btnTabBelegen.PerformClick()
                                                                 ' The second 20 mm tab stop is refused as a
                                                                 ' duplicate, so the list holds one entry.
                                                                 t.btnTabBelegen.PerformClick()
                                                                 Assert.Equal(1, t.lbTabstopps.Items.Count)
                                                                 t.btnOK.PerformClick()
                                                             End Sub)
                                        ed.tsAbsatz_miTabs.PerformClick()
                                        ' A highlight taken off again through the menu keeps its text
                                        ed.rtbGD.Select(7, 4)
                                        ed.rtbGD.SelectionBackColor = Drawing.Color.Red
                                        ed.tsFont_miHintergrundfarbe.PerformClick()
                                        Assert.Equal(ed.rtbGD.BackColor.ToArgb(), ed.rtbGD.SelectionBackColor.ToArgb())
                                        ed.btnOK.PerformClick()
                                    End Sub)
                                ' OnDoubleClick is protected, so it is raised through reflection;
                                ' it opens the editor handled above, and the editor's OK writes
                                ' the edited text back into the note.
                                GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g.rtbNotiz, {EventArgs.Empty})
                                Assert.Equal("Servus Welt, Servus Mond", g.rtbNotiz.Text.TrimEnd())
                                ' The context menu's editor: saved to a file, another file opened, cancelled
                                b.Wenn(Of frmRTBSng)(Sub(ed)
                                                        ' Each Datei call is set up just before the menu
                                                        ' item whose file dialog it answers.
                                                        Datei(rtf)
                                                        ed.msDatei_miSichernAls.PerformClick()
                                                        Datei(txt)
                                                        ed.msDatei_miOeffnen.PerformClick()
                                                        Assert.Equal("Aus der Datei", ed.rtbGD.Text)
                                                        ' New after opening a file: Save asks for a name and leaves that file alone
                                                        ed.msDatei_miNeu.PerformClick()
                                                        ed.rtbGD.Text = "Neuer Text"
                                                        Datei(neu)
                                                        ' After Neu the editor has no file name, so Sichern
                                                        ' asks for one; Datei answers with neu, and the
                                                        ' opened .txt stays as it was.
                                                        ed.msDatei_miSichern.PerformClick()
                                                        Assert.Equal("Aus der Datei", IO.File.ReadAllText(txt))
                                                        Assert.Equal("Neuer Text", IO.File.ReadAllText(neu))
                                                        ' Answers No to the question that comes up when the
                                                        ' editor is cancelled, so the note text stays as it
                                                        ' was.
                                                        b.Antworte(DialogResult.No)
                                                        ed.btnAbbrechen.PerformClick()
                                                    End Sub)
                                g.rtbNotiz.Select(0, 6)
                                ' Item 3 copies the six selected characters, Servus.
                                Waehle(g.rtbNotiz, 3)
                                Assert.Equal("Servus", Clipboard.GetText())
                                ' Item 17 opens the editor handled above, and cancelling it leaves
                                ' the note's text unchanged.
                                Waehle(g.rtbNotiz, 17)
                                Assert.Equal("Servus Welt, Servus Mond", g.rtbNotiz.Text.TrimEnd())
                                g.btnOK.PerformClick()
                            End Sub)
                        uv.cmstNotizen_miNeu.PerformClick()
                        uv.Close()
                    End Sub)
                dc.mstDC_Zusatzinfo_miNotizenGlobal.PerformClick()
            End Sub)
        ' Filtered in order: the not-found message from the search, then the duplicate tab stop
        ' message.
        Assert.Equal({"Suchtext: 'Sonne' wurde nicht gefunden!", "Der Wert von 20 Millimeter" & vbNewLine & "ist schon vorhanden!"},
                     m.Where(Function(t) t.StartsWith("Suchtext") OrElse t.StartsWith("Der Wert")))
        ' The .rtf written by Sichern als holds the note's text.
        Assert.Contains("Servus Welt, Servus Mond", IO.File.ReadAllText(rtf))
        ' The saved note's Notiz column contains the replaced text.
        Assert.Contains("Servus Welt, Servus Mond", CStr(Wert("SELECT Notiz FROM tblNotizen")))
    End Sub

End Class
