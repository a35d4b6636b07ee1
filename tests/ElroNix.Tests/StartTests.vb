' These are xUnit tests that start the application against a freshly made database, drive its
' forms and check the message boxes and database rows the start leaves behind. Each test registers
' callbacks with b.Wenn for the forms it expects, then calls Starten and checks the outcome after
' the Using block closes. Licence state is arranged first with direct SQL through Lizenz or
' Ausfuehren. Oeffnet and DemoNachFreischaltung wrap that start sequence for the licence tests,
' and Zeilen and Ereignis read and drive the overview grid.
Imports ElroNix

''' <summary>Start, login and the main window, from an empty database.</summary>
Public Class StartTests

    ''' <summary>
    ''' Each row pairs a menu group with an overview; column 1 must come back as strDatenGruppe
    ''' after the click. GetLength(0) gives the 16 rows looped over.
    ''' </summary>
    Private Shared ReadOnly Uebersichten As String(,) = {
        {"Stammdaten", "Artikel"}, {"Stammdaten", "Adressen"}, {"Stammdaten", "Lieferanten"},
        {"Referenzen", "Notizen"}, {"Referenzen", "AlternativAdressen"}, {"Referenzen", "Ansprechpartner"},
        {"Referenzen", "Lager"}, {"Referenzen", "Wiedervorlagen"},
        {"Verkauf", "Rechnungen"}, {"Verkauf", "Gutschriften"}, {"Verkauf", "Angebote"}, {"Verkauf", "Lieferscheine"},
        {"Verkauf", "AuftBest"}, {"Einkauf", "Bestellungen"}, {"Finanzen", "OffenePosten"}, {"Finanzen", "Mahnungen"}}

    ''' <summary>
    ''' The first start on an empty database creates the demo licence and visits every overview. A
    ''' second start must then reopen the last group and the same bars.
    ''' </summary>
    <Fact>
    Public Sub Demo_Start_zeigt_jede_Uebersicht_und_kommt_zur_letzten_Gruppe_zurueck()
        NeueDatenbank()
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    ' The title must end with the demo end date 30 days from today, in the form
                    ' dd.MM.yyyy.
                    Assert.EndsWith("Demo-Version, gültig bis zum " & Today.AddDays(30).ToString("dd.MM.yyyy"), dc.Text)
                    For i = 0 To Uebersichten.GetLength(0) - 1
                        Klick(dc, Uebersichten(i, 0), Uebersichten(i, 1))
                        Assert.Equal(Uebersichten(i, 1), dc.strDatenGruppe)
                        ' More than one column shows that the overview loaded its layout; the
                        ' overview name is the failure message.
                        Assert.True(Gitter(dc).Columns.Count > 1, Uebersichten(i, 1))
                    Next
                    ' Angebote is chosen last so that the second start can check that this group
                    ' was stored.
                    Klick(dc, "Verkauf", "Angebote")
                    dc.Close()
                End Sub)
            Starten(b)
            ' The predicate fails on any message other than the close confirmation, so every other
            ' message box counts as an error.
            Assert.DoesNotContain(b.Meldungen, Function(m) m <> "Die Anwendung schließen?")
        End Using
        Assert.Equal(Today.AddDays(30), CDate(Wert("SELECT DemoEndedatum FROM tblAnwenderLizenzen")))
        ' Closing must clear the login flag of user 1, or the second start would find the only
        ' demo place taken.
        Assert.False(CBool(Wert("SELECT LogInAktiv FROM tblAnwenderDetails WHERE AnwenderdetailsIdent = 1")))

        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    Assert.Equal("Angebote", dc.strDatenGruppe)
                    ' The bars shown on the first start show again (Ansicht's check marks are stored)
                    Assert.True(dc.mstDataCenter.Visible AndAlso dc.panSuchen.Visible AndAlso dc.panFilter.Visible AndAlso dc.sstDataCenter.Visible)
                    dc.Close()
                End Sub)
            Starten(b)
        End Using
    End Sub

    <Fact>
    Public Sub Menueleiste_steht_im_oberen_Feld_und_kommt_ueber_das_Kontextmenue_zurueck()
        NeueDatenbank()
        Hauptfenster(Sub(dc, b)
                         Dim feld = dc.ToolStripContainer1.TopToolStripPanel
                         ' The check passes only while the bar is visible and its bounds lie
                         ' wholly inside the client area of the top panel; the failure message
                         ' prints both rectangles.
                         Dim gezeigt = Sub() Assert.True(dc.mstDataCenter.Visible AndAlso feld.ClientRectangle.Contains(dc.mstDataCenter.Bounds),
                                                         dc.mstDataCenter.Bounds.ToString() & " in " & feld.ClientRectangle.ToString())
                         gezeigt()
                         ' The bar is hidden through its own menu item, then restored through the
                         ' context menu item.
                         dc.mstDataCenter_miMenuleiste.PerformClick()
                         Assert.False(dc.mstDataCenter.Visible)
                         dc.cmstDaten_miMenuleiste.PerformClick()
                         gezeigt()
                     End Sub)
    End Sub

    ''' <summary>
    ''' The installation date is set 30 days before the given end date, so an end of today plus 30
    ''' means installed today.
    ''' </summary>
    Private Shared Sub Lizenz(ende As Date)
        Ausfuehren("INSERT INTO tblAnwenderLizenzen (InstallationsDatum, DemoEndedatum, DemoExtension, ResetNr, KeyInformation) " &
                   "VALUES (@p0, @p1, 0, 0, '')", ende.AddDays(-30), ende)
    End Sub

    ''' <summary>Starts and tells whether the main window opened; the message boxes shown go to meldungen.</summary>
    Private Shared Function Oeffnet(meldungen As List(Of String), Optional vorStart As Action(Of frmAnmeldung) = Nothing) As Boolean
        ' This stays False unless the main window callback runs, which is how a refused start
        ' shows up.
        Dim geoeffnet = False
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(Sub(dc)
                                         geoeffnet = True
                                         dc.Close()
                                     End Sub)
            Starten(b, vorStart)
            ' The messages are copied while b is still in use, before the Using block ends.
            meldungen.AddRange(b.Meldungen)
        End Using
        Return geoeffnet
    End Function

    <Fact>
    Public Sub Abgelaufene_Demo_startet_nicht_und_drei_Tage_vorher_kommt_die_Warnung()
        NeueDatenbank()
        ' An end date of yesterday makes the demo expired.
        Lizenz(Today.AddDays(-1))
        Dim m As New List(Of String)
        Assert.False(Oeffnet(m))
        ' Single requires exactly one message, so the refusal is the only box shown.
        Assert.StartsWith("Der Demo-Zeitraum ist abgelaufen!", m.Single())

        ' With three days left, the start goes ahead, but the warning comes first.
        Ausfuehren("UPDATE tblAnwenderLizenzen SET DemoEndedatum = @p0", Today.AddDays(3))
        m.Clear()
        Assert.True(Oeffnet(m))
        Assert.StartsWith("Der Demo-Zeitraum läuft in Kürze ab!", m(0))
    End Sub

    <Fact>
    Public Sub Ein_angemeldeter_Anwender_belegt_den_einzigen_Demo_Platz()
        NeueDatenbank()
        Lizenz(Today.AddDays(30))
        ' A current login time on user 1 marks that user as still signed in.
        Ausfuehren("UPDATE tblAnwenderDetails SET LogInAktiv = 1, LogInAktivCurrentTime = @p0 WHERE AnwenderdetailsIdent = 1", Date.Now)
        Dim m As New List(Of String)
        Assert.False(Oeffnet(m))
        Assert.StartsWith("Die Anzahl der Anmeldungen wurde", m.Single())
    End Sub

    ''' <summary>
    ''' Starts with a key (refused) or none under Freischaltung, then the demo on the same login form; the
    ''' demo keeps its 30 days. Returns the message boxes shown.
    ''' </summary>
    Private Shared Function DemoNachFreischaltung(schluessel As String) As List(Of String)
        NeueDatenbank()
        Dim m As New List(Of String)
        Assert.True(Oeffnet(m, Sub(f)
                                   f.rbAnmeldung.PerformClick()
                                   ' The key is split into three 4-character fields, e.g.
                                   ' "ABCDEFGHJK12" gives ABCD, EFGH, JK12. An empty key leaves
                                   ' all three fields empty.
                                   f.txbOne.Text = Mid(schluessel, 1, 4)
                                   f.txbTwo.Text = Mid(schluessel, 5, 4)
                                   f.txbThree.Text = Mid(schluessel, 9, 4)
                                   f.btnStart.PerformClick()
                                   ' After a refused key, the login form must stay open so that
                                   ' the demo can be chosen on it.
                                   Assert.True(f.Visible)
                                   f.rbDemo.PerformClick()
                               End Sub))
        ' The failed unlock must not shorten or reset the 30 days.
        Assert.Equal(Today.AddDays(30), CDate(Wert("SELECT DemoEndedatum FROM tblAnwenderLizenzen")))
        Return m
    End Function

    <Fact>
    Public Sub Ein_Schluessel_wird_abgelehnt_und_die_Demo_behaelt_ihre_30_Tage()
        ' The expected order is the code check, then the licence refusal, then the close
        ' confirmation.
        Assert.Collection(DemoNachFreischaltung("ABCDEFGHJK12"),
                          Sub(t) Assert.StartsWith("Der 12-stellige Code ist weder gültig", t),
                          Sub(t) Assert.StartsWith("Der eingegebene Lizenz-Schlüssel ist ungültig", t),
                          Sub(t) Assert.Equal("Die Anwendung schließen?", t))
    End Sub

    <Fact>
    Public Sub Ohne_Schluessel_startet_die_Freischaltung_nicht()
        Assert.Collection(DemoNachFreischaltung(""),
                          Sub(t) Assert.Equal("Bitte den 12-stelligen Lizenz-Schlüssel eingeben!", t),
                          Sub(t) Assert.Equal("Die Anwendung schließen?", t))
    End Sub

    Private Shared Function Zeilen(g As DataGridView) As Integer
        ' The placeholder row for new entries is not counted, so only data rows count.
        Return g.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow)
    End Function

    ''' <summary>Raises a grid event as the mouse or keyboard does.</summary>
    Private Shared Sub Ereignis(g As DataGridView, methode As String, e As EventArgs)
        ' The lookup matches a non-public instance method with one parameter of e's runtime type.
        ' If no method matches, GetMethod returns Nothing and Invoke throws.
        GetType(DataGridView).GetMethod(methode, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance,
                                        Nothing, {e.GetType()}, Nothing).Invoke(g, {e})
    End Sub

    <Fact>
    Public Sub Uebersicht_filtert_und_oeffnet_die_Einzelansicht()
        NeueDatenbank()
        ' Two of the three names start with M, and that is the count the M tab must show.
        For Each n In {"Meier", "Müller", "Schulz"}
            Ausfuehren("INSERT INTO tblAdressen (AdressenNummer, Adresse, DelFlag) VALUES (@p0, @p1, 0)", "K-" & n, n)
        Next
        Dim aufrufe As New List(Of String)
        Using b As New Bediener
            b.Wenn(Of frmDataCenter)(
                Sub(dc)
                    Klick(dc, "Stammdaten", "Adressen")
                    Dim g = Gitter(dc)
                    Assert.Equal(3, Zeilen(g))
                    ' A cell in Adresse is made current before the tab changes. The failure
                    ' message reports the current column, the tab and the messages.
                    g.CurrentCell = g("Adresse", 0)
                    dc.tcFilter.SelectedTab = dc.tcFilter.TabPages.Cast(Of TabPage).First(Function(t) t.Text = "M")
                    Assert.True(2 = Zeilen(g), g.CurrentCell.OwningColumn.Name & "|" & dc.tcFilter.SelectedTab.Text & "|" & String.Join(",", b.Meldungen))
                    ' Tab 0 shows all rows again.
                    dc.tcFilter.SelectedIndex = 0
                    Assert.Equal(3, Zeilen(g))

                    ' An empty search term gives a message instead of filtering.
                    dc.btnSuchen.PerformClick()
                    Assert.Equal("Der Suchbegriff ist leer", b.Meldungen.Last())
                    dc.txbSuchbegriff.Text = "Schulz"
                    dc.btnSuchen.PerformClick()
                    Assert.Equal(1, Zeilen(g))
                    dc.btnReset.PerformClick()
                    Assert.Equal(3, Zeilen(g))

                    ' The quick filter menu item hides the tab strip.
                    dc.mstDataCenter_miQuickfilter.PerformClick()
                    Assert.False(dc.tcFilter.Visible)

                    ' One callback is registered for each expected opening of frmAdressenSng. Each
                    ' one records "NEW", or the action plus the address ident, then cancels.
                    For Each a In {"NEW", "EDIT"}
                        b.Wenn(Of frmAdressenSng)(Sub(f)
                                                      aufrufe.Add(If(f.Aktion = "NEW", "NEW", f.Aktion & f.AdressenIdent))
                                                      f.btnCancel.PerformClick()
                                                  End Sub)
                    Next
                    ' Insert on the grid opens the form for a new address.
                    Ereignis(g, "OnKeyDown", New KeyEventArgs(Keys.Insert))
                    g.CurrentCell = g("Adresse", 2)
                    ' The double-click on column 1 of row 2 opens that row for editing.
                    Ereignis(g, "OnCellDoubleClick", New DataGridViewCellEventArgs(1, 2))
                    dc.Close()
                End Sub)
            Starten(b)
        End Using
        ' The expected EDIT entry carries the ident of Schulz, so the double-clicked row 2 must be
        ' Schulz.
        Assert.Equal({"NEW", "EDIT" & CInt(Wert("SELECT AdressenIdent FROM tblAdressen WHERE Adresse = 'Schulz'"))}, aufrufe)
    End Sub

    <Fact>
    Public Sub Schnellfilter_0_9_zeigt_jede_Adresse_die_mit_einer_Ziffer_beginnt()
        NeueDatenbank()
        ' Two names start with a digit and one with a letter, so the 0-9 tab must drop Meier.
        Ausfuehren("INSERT INTO tblAdressen (AdressenNummer, Adresse, DelFlag) VALUES ('K-1', '1a Bau', 0), ('K-2', '90 Grad', 0), ('K-3', 'Meier', 0)")
        Hauptfenster(Sub(dc, b)
                         Klick(dc, "Stammdaten", "Adressen")
                         Dim g = Gitter(dc)
                         g.CurrentCell = g("Adresse", 0)
                         dc.tcFilter.SelectedTab = dc.tcFilter.TabPages.Cast(Of TabPage).First(Function(t) t.Text = "0-9")
                         ' The values are sorted before comparing, so the row order in the grid
                         ' does not matter.
                         Assert.Equal({"1a Bau", "90 Grad"}, g.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells("Adresse").Value).OrderBy(Function(a) a))
                     End Sub)
    End Sub
End Class
